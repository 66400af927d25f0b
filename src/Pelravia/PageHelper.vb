Namespace Pelravia.WebLibrary

    Public Enum eControlState
        Value = 0
    End Enum

    Public Class PageHelper

        ''' <summary>Empties the given controls' values.</summary>
        Public Shared Sub ResetControls(ByVal state As eControlState, ByVal ParamArray controls() As Control)
            ' A Nothing entry fails both TypeOf tests and is skipped; any control that is neither
            ' an ITextControl nor a CheckBox is left unchanged.
            For Each ctrl As Control In controls
                If TypeOf ctrl Is ITextControl Then
                    ' Covers every control that implements ITextControl, such as TextBox and
                    ' Label.
                    CType(ctrl, ITextControl).Text = String.Empty
                ElseIf TypeOf ctrl Is CheckBox Then
                    CType(ctrl, CheckBox).Checked = False
                End If
            Next
        End Sub

    End Class

End Namespace
