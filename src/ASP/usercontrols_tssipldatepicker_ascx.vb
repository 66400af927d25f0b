Namespace ASP

    ''' <summary>
    ''' The class generated for UserControls/PelraviaDatePicker.ascx: builds its text box.
    ''' </summary>
    Partial Public Class usercontrols_tssipldatepicker_ascx
        Inherits Global.PELRAVIAControls_PELRAVIADatePicker

        ''' <summary>
        ''' Sets the control's app-relative path to the .ascx file it was built from.
        ''' </summary>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/UserControls/PelraviaDatePicker.ascx"
        End Sub

        ''' <summary>
        ''' Runs the base initialization first, then builds the single date text box. It stores the
        ''' box in uxDate, gives it its ID, CSS class and placeholder, and adds it as a parsed child
        ''' so it renders inside the control.
        ''' </summary>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Dim box As New TextBox()
            uxDate = box
            box.ID = "uxDate"
            box.CssClass = "form-control"
            CType(box, IAttributeAccessor).SetAttribute("placeholder", "MMM/dd/yyyy")
            CType(Me, IParserAccessor).AddParsedSubObject(box)
        End Sub

    End Class

End Namespace
