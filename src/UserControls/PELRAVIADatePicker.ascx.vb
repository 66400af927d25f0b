''' <summary>
''' Code-behind of UserControls/PelraviaDatePicker.ascx: one date text box.
''' </summary>
Partial Public Class PELRAVIAControls_PELRAVIADatePicker
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Text, Width and Enabled all pass straight through to this box and hold no state of their
    ''' own.
    ''' </summary>
    Protected WithEvents uxDate As TextBox

    Public Property Text() As String
        Get
            Return uxDate.Text
        End Get
        Set(ByVal value As String)
            uxDate.Text = value
        End Set
    End Property

    ''' <summary>Width of the text box in pixels.</summary>
    Public Property Width() As Integer
        Get
            ' Only the Unit's number is returned, rounded by CInt, so 120.6px reads as 121 and a
            ' width set in another unit gives its bare number.
            Return CInt(uxDate.Width.Value)
        End Get
        Set(ByVal value As Integer)
            uxDate.Width = Unit.Pixel(value)
        End Set
    End Property

    Public Property Enabled() As Boolean
        Get
            Return uxDate.Enabled
        End Get
        Set(ByVal value As Boolean)
            uxDate.Enabled = value
        End Set
    End Property

End Class
