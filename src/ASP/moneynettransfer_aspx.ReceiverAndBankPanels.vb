Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class moneynettransfer_aspx
    Inherits Global.MoneyNetTransfer

    ''' <summary>
    ''' Builds the recipient and bank-information steps of a wire-transfer form as two hidden panels
    ''' filled with server controls. Each panel builder creates its container, then appends in
    ''' render order two kinds of piece: slices of static markup read from the page's resource, and
    ''' the input controls returned by the per-field builders. Every field builder stores its new
    ''' control in the matching page field before configuring it, so page code can later read, fill
    ''' or enable that same instance through the field. Both panels and most inputs start hidden or
    ''' disabled, so other page code must switch them on before a user can reach them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxLnameReceiver() As TextBox
        Dim ctrl As New TextBox()
        uxLnameReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxLnameReceiver"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxDOBReceiver() As usercontrols_tssipldatepicker_ascx
        ' The field is assigned before any property is set, so even a failure part-way through
        ' leaves the page field pointing at this instance.
        Dim ctrl As New usercontrols_tssipldatepicker_ascx()
        uxDOBReceiver = ctrl
        ' A user control created in code is tied to its page this way before use; unlike the plain
        ' web controls in this file, it gets no ApplyStyleSheetSkin call.
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "uxDOBReceiver"
        ctrl.Width = 250
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder entry for the gender list; its explicit Value "0" lets code tell "nothing
    ''' chosen" apart from the real codes "M" and "F".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        item.Value = "0"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As ListItem
        Dim item As New ListItem()
        item.Text = "Male"
        item.Value = "M"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As ListItem
        Dim item As New ListItem()
        item.Text = "Female"
        item.Value = "F"
        Return item
    End Function

    ''' <summary>
    ''' Items are added in a fixed order, so the placeholder is index 0 and shows first, followed by
    ''' Male and Female.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control44(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(__BuildControl__control45())
        __ctrl.Add(__BuildControl__control46())
        __ctrl.Add(__BuildControl__control47())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControluxGenderReceiver() As DropDownList
        Dim ctrl As New DropDownList()
        uxGenderReceiver = ctrl
        ' Applying the theme skin before the assignments below means the explicit CssClass, width
        ' and enabled state override whatever the skin sets.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxGenderReceiver"
        ctrl.CssClass = "form-control"
        ctrl.Enabled = False
        ' With AutoPostBack off, changing the gender does not submit the page; the value is only
        ' sent with the next button click.
        ctrl.AutoPostBack = False
        ' With AppendDataBoundItems on, any later data binding adds its items after these static
        ' ones instead of replacing them, so the placeholder stays first.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        __BuildControl__control44(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Placeholder for a country list. No Value is set, so ListItem.Value falls back to the text: a
    ''' selected placeholder reads "Select", not the "0" used by the gender list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        Return item
    End Function

    ''' <summary>
    ''' Adds only the placeholder; any real country entries have to come from data binding, which
    ''' AppendDataBoundItems places after it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control48(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(__BuildControl__control49())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCountryReceiver() As DropDownList
        Dim ctrl As New DropDownList()
        uxCountryReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCountryReceiver"
        ctrl.Enabled = False
        ctrl.CssClass = "form-control"
        ' Unlike the bank country list, this one does not post back when its selection changes.
        ctrl.AutoPostBack = False
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        __BuildControl__control48(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCityReceiver() As TextBox
        Dim ctrl As New TextBox()
        uxCityReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxCityReceiver"
        ' SetAttribute through IAttributeAccessor writes a custom "Length" attribute with value
        ' "100" straight into the rendered input tag as plain markup.
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxAddressReceiver() As TextBox
        Dim ctrl As New TextBox()
        uxAddressReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxAddressReceiver"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ' Width is 99.5 percent of the containing element rather than the fixed 300 pixels used by
        ' most fields, so this box stretches with the layout.
        ctrl.Width = New Unit(99.5R, UnitType.Percentage)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxPhoneReceiver() As TextBox
        Dim ctrl As New TextBox()
        uxPhoneReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxPhoneReceiver"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxEmailReceiver() As TextBox
        Dim ctrl As New TextBox()
        uxEmailReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxEmailReceiver"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverRelation() As TextBox
        Dim ctrl As New TextBox()
        uxReceiverRelation = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxReceiverRelation"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ' Same percentage width as the address field, so relation also stretches to its container.
        ctrl.Width = New Unit(99.5R, UnitType.Percentage)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxDescriptionReceiver() As TextBox
        Dim ctrl As New TextBox()
        uxDescriptionReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxDescriptionReceiver"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(99.5R, UnitType.Percentage)
        ' Unlike the other recipient fields built in this file, the description starts enabled, so
        ' the user can type it while the rest stay locked.
        ctrl.Enabled = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBackReceiver() As Button
        ' Back and Next leave CausesValidation at its default of true, so clicking them runs the
        ' page validators before any click handler.
        Dim ctrl As New Button()
        uxBackReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxBackReceiver"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Back"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxNextReceiver() As Button
        Dim ctrl As New Button()
        uxNextReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxNextReceiver"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Next"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCancelReceiver() As Button
        Dim ctrl As New Button()
        uxCancelReceiver = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelReceiver"
        ctrl.CssClass = "btn btn-default"
        ' Cancel skips validation, so it can be clicked even when the form holds invalid input.
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        ' Cancel starts hidden, so it is neither rendered nor clickable until other code sets it
        ' visible.
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverPnl() As Panel
        Dim ctrl As New Panel()
        ' The panel field is set first, so code that shows the step toggles this exact instance.
        uxReceiverPnl = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxReceiverPnl"
        ' While invisible, the panel and all its children are left out of the rendered page, but
        ' they are still built and kept in the control tree.
        ctrl.Visible = False
        ' GroupingText makes the panel render as a fieldset, with this text as its legend.
        ctrl.GroupingText = "International Wire Transfer : Recipient"
        ' AddParsedSubObject appends each object to the panel's children in call order, and that
        ' order is the render order; moving a call moves that field on the page.
        Dim parser As IParserAccessor = ctrl
        ' CreateResourceBasedLiteralControl emits a slice of the page's stored markup given by
        ' start offset and length. The slices run back to back, for example 8379 + 428 = 8807,
        ' which is the next start, so they only line up in this exact order.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8379, 428, True))
        parser.AddParsedSubObject(__BuildControluxRecipient())
        ' Hand-written markup closes the cell that holds the recipient selector and opens a
        ' right-aligned cell, spanning two columns, for its add button.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                            "))
        parser.AddParsedSubObject(__BuildControluxAddRecipient())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8807, 402, True))
        parser.AddParsedSubObject(__BuildControluxRecipientBank())
        ' Same cell break as above, placing the add-bank button to the right of the bank selector.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                            "))
        parser.AddParsedSubObject(__BuildControluxAddRecipientBank())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9209, 384, True))
        parser.AddParsedSubObject(__BuildControluxIDReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9593, 291, True))
        parser.AddParsedSubObject(__BuildControluxIDTypeReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9884, 495, True))
        parser.AddParsedSubObject(__BuildControluxCompanyNameReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10379, 494, True))
        parser.AddParsedSubObject(__BuildControluxFnameReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10873, 409, True))
        parser.AddParsedSubObject(__BuildControluxLnameReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11282, 371, True))
        parser.AddParsedSubObject(__BuildControluxDOBReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11653, 289, True))
        parser.AddParsedSubObject(__BuildControluxGenderReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11942, 491, True))
        parser.AddParsedSubObject(__BuildControluxCountryReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12433, 404, True))
        parser.AddParsedSubObject(__BuildControluxCityReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12837, 495, True))
        parser.AddParsedSubObject(__BuildControluxAddressReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13332, 493, True))
        parser.AddParsedSubObject(__BuildControluxPhoneReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13825, 290, True))
        parser.AddParsedSubObject(__BuildControluxEmailReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14115, 387, True))
        parser.AddParsedSubObject(__BuildControluxReceiverRelation())
        ' This slice starts at 14502, which is 14115 + 387 from the previous call, keeping the
        ' chain unbroken up to the buttons.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14502, 377, True))
        parser.AddParsedSubObject(__BuildControluxDescriptionReceiver())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14879, 277, True))
        parser.AddParsedSubObject(__BuildControluxBackReceiver())
        ' The whitespace literals between buttons keep them separated by a line break in the
        ' rendered HTML.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        parser.AddParsedSubObject(__BuildControluxNextReceiver())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        parser.AddParsedSubObject(__BuildControluxCancelReceiver())
        ' Final markup ends the button cell, its row and the table before the panel closes.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control50(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(__BuildControl__control51())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCountryBank() As DropDownList
        Dim ctrl As New DropDownList()
        ' Assigned to its page field first, like every builder here.
        uxCountryBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCountryBank"
        ctrl.Enabled = False
        ctrl.CssClass = "form-control"
        ' AutoPostBack on: choosing a bank country submits the page immediately, unlike the
        ' receiver country list, so a server-side handler can react to the choice.
        ctrl.AutoPostBack = True
        ' Keeps the "Select" placeholder first when countries are bound later.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        __BuildControl__control50(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankName() As TextBox
        Dim ctrl As New TextBox()
        uxBankName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankName"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCityBank() As TextBox
        Dim ctrl As New TextBox()
        uxCityBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxCityBank"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxAddressBank() As TextBox
        Dim ctrl As New TextBox()
        uxAddressBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxAddressBank"
        ' MultiLine mode renders the box as a textarea instead of a single-line input.
        ctrl.TextMode = TextBoxMode.MultiLine
        ' This field carries "500" in its Length attribute, against "100" on most other fields.
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBranchCode() As TextBox
        Dim ctrl As New TextBox()
        uxBranchCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBranchCode"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ' Branch code and branch name start enabled, while the other bank fields built in this
        ' file start disabled.
        ctrl.Enabled = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBranchName() As TextBox
        Dim ctrl As New TextBox()
        uxBranchName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBranchName"
        ' The Length attribute here is "500", the same as IBAN, account name and branch city.
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxSwiftCode() As TextBox
        Dim ctrl As New TextBox()
        uxSwiftCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxSwiftCode"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxIBANBank() As TextBox
        Dim ctrl As New TextBox()
        uxIBANBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxIBANBank"
        ' Custom Length attribute of "500", written into the markup as-is.
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxAccNo() As TextBox
        Dim ctrl As New TextBox()
        uxAccNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxAccNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxAccName() As TextBox
        Dim ctrl As New TextBox()
        uxAccName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxAccName"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBranchAddr() As TextBox
        Dim ctrl As New TextBox()
        uxBranchAddr = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBranchAddr"
        ' Also rendered as a textarea, but with a Length attribute of "100" instead of the "500"
        ' on the bank address.
        ctrl.TextMode = TextBoxMode.MultiLine
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBranchCity() As TextBox
        Dim ctrl As New TextBox()
        uxBranchCity = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBranchCity"
        CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBackBank() As Button
        Dim ctrl As New Button()
        uxBackBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxBackBank"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Back"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxNextBank() As Button
        Dim ctrl As New Button()
        uxNextBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxNextBank"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Next"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCancelBank() As Button
        Dim ctrl As New Button()
        uxCancelBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelBank"
        ctrl.CssClass = "btn btn-default"
        ' As on the recipient step, Cancel bypasses validators and starts hidden.
        ctrl.CausesValidation = False
        ctrl.Text = "Cancel"
        ' Hidden until code elsewhere sets it visible.
        ctrl.Visible = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankPnl() As Panel
        Dim ctrl As New Panel()
        ' Page code shows this step through this field.
        uxBankPnl = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxBankPnl"
        ' Starts hidden, like the recipient panel, so only one step is shown when other code
        ' toggles them.
        ctrl.Visible = False
        ' Rendered as a fieldset whose legend is this text.
        ctrl.GroupingText = "International Wire Transfer : Bank Information"
        Dim parser As IParserAccessor = ctrl
        ' This slice starts at 15156, which is 14879 + 277 where the recipient panel's last slice
        ' ended, so both panels read one continuous run of stored markup.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15156, 526, True))
        parser.AddParsedSubObject(__BuildControluxCountryBank())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15682, 411, True))
        parser.AddParsedSubObject(__BuildControluxBankName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16093, 373, True))
        parser.AddParsedSubObject(__BuildControluxCityBank())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16466, 292, True))
        parser.AddParsedSubObject(__BuildControluxAddressBank())
        ' The slice lengths vary with each field's surrounding markup; 16758 + 500 = 17258 is the
        ' next start.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16758, 500, True))
        parser.AddParsedSubObject(__BuildControluxBranchCode())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17258, 413, True))
        parser.AddParsedSubObject(__BuildControluxBranchName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17671, 499, True))
        parser.AddParsedSubObject(__BuildControluxSwiftCode())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18170, 406, True))
        parser.AddParsedSubObject(__BuildControluxIBANBank())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18576, 503, True))
        parser.AddParsedSubObject(__BuildControluxAccNo())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19079, 414, True))
        parser.AddParsedSubObject(__BuildControluxAccName())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19493, 386, True))
        parser.AddParsedSubObject(__BuildControluxBranchAddr())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19879, 297, True))
        parser.AddParsedSubObject(__BuildControluxBranchCity())
        ' Last resource slice: 20176 + 277, immediately before the buttons.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20176, 277, True))
        parser.AddParsedSubObject(__BuildControluxBackBank())
        ' The literal between Back and Next holds two line breaks, where the recipient panel uses
        ' one; only whitespace differs.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                            "))
        parser.AddParsedSubObject(__BuildControluxNextBank())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        parser.AddParsedSubObject(__BuildControluxCancelBank())
        ' Closes the button cell, its row and the table, ending the bank step's markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
        Return ctrl
    End Function
End Class
End Namespace
