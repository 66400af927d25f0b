Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class moneynettransfer_aspx
    Inherits Global.MoneyNetTransfer

    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfReceDes() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxConfReceDes = ctrl
        ' ApplyStyleSheetSkin runs before any explicit property is set. A style-sheet-theme skin
        ' therefore applies first, and the CssClass, Width and Enabled values below override it.
        ' Moving the call after those assignments would let the skin overwrite them instead.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxConfReceDes"
        ' This value goes through IAttributeAccessor, so it is written verbatim as an HTML
        ' attribute named Length. It does not set TextBox.MaxLength, and no maxlength attribute
        ' comes from this line.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ' The box renders with a CSS width of 99.5% of its containing cell, so it stretches with
        ' the table rather than using a fixed pixel size.
        ctrl.Width = New Unit(99.5R, UnitType.Percentage)
        ' The input renders with the disabled attribute, and browsers leave disabled fields out of
        ' the posted form. The box therefore only displays whatever Text the server assigns to it.
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' This Next button of the recipient details step leaves CausesValidation at its default of
    ''' True, so page validators run before its click is handled.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmRec() As Button
        Dim ctrl As Button = New Button()
        uxConfirmRec = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmRec"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Next"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCancelConfirmRec() As Button
        Dim ctrl As Button = New Button()
        uxCancelConfirmRec = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelConfirmRec"
        ctrl.CssClass = "btn btn-default"
        ' With CausesValidation off, Back posts back without running any validators. The user can
        ' therefore leave this step even while other fields hold invalid values.
        ctrl.CausesValidation = False
        ctrl.Text = "Back"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the recipient details panel. Stored markup slices and input controls are added
    ''' alternately, and the order of the AddParsedSubObject calls is exactly the order in which
    ''' they render.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmRecipient() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        uxConfirmRecipient = ctrl
        ctrl.ID = "uxConfirmRecipient"
        ' While Visible is False, the div and every child control render nothing. The children
        ' still exist on the server and keep their properties, so they can be filled before the
        ' panel is shown.
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        ' CreateResourceBasedLiteralControl wraps a slice of the page's embedded static markup in
        ' a literal control. The two integers choose which slice is emitted, so each pair must
        ' stay matched to that resource.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28792, 396, True))
        ' Each child builder both returns its control and stores it in the page field of the same
        ' name. The instance added to the tree here is therefore the same object that code-behind
        ' reads through that field.
        Dim receId As TextBox = __BuildControluxConfReceID()
        parser.AddParsedSubObject(receId)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29188, 275, True))
        Dim receIdType As TextBox = __BuildControluxConfReceIDType()
        parser.AddParsedSubObject(receIdType)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29463, 467, True))
        Dim receCompany As TextBox = __BuildControluxConfReceCompany()
        parser.AddParsedSubObject(receCompany)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29930, 466, True))
        Dim receFname As TextBox = __BuildControluxConfReceFname()
        parser.AddParsedSubObject(receFname)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30396, 389, True))
        Dim receLName As TextBox = __BuildControluxConfReceLName()
        parser.AddParsedSubObject(receLName)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30785, 347, True))
        ' The date of birth is a user control instance rather than a TextBox. Its value is read or
        ' set through that control's type, not through TextBox.Text like the neighbouring fields.
        Dim receDob As usercontrols_tssipldatepicker_ascx = __BuildControluxConfReceDOB()
        parser.AddParsedSubObject(receDob)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31132, 273, True))
        ' Gender and country are DropDownList controls, so their values come from the selected
        ' item rather than from typed text.
        Dim receGender As DropDownList = __BuildControluxConfReceGender()
        parser.AddParsedSubObject(receGender)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31405, 463, True))
        Dim receCountry As DropDownList = __BuildControluxConfReceCountry()
        parser.AddParsedSubObject(receCountry)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31868, 384, True))
        Dim receCity As TextBox = __BuildControluxConfReceCity()
        parser.AddParsedSubObject(receCity)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32252, 467, True))
        Dim receAddress As TextBox = __BuildControluxConfReceAddress()
        parser.AddParsedSubObject(receAddress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32719, 465, True))
        Dim recePhone As TextBox = __BuildControluxConfRecePhone()
        parser.AddParsedSubObject(recePhone)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33184, 274, True))
        Dim receEmail As TextBox = __BuildControluxConfReceEmail()
        parser.AddParsedSubObject(receEmail)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33458, 363, True))
        Dim receRelation As TextBox = __BuildControluxConfReceRelation()
        parser.AddParsedSubObject(receRelation)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33821, 353, True))
        Dim receDes As TextBox = __BuildControluxConfReceDes()
        parser.AddParsedSubObject(receDes)
        ' This literal closes the last detail cell and row, then opens a bg2 footer row whose
        ' single cell spans four columns and aligns right. The colspan has to agree with the
        ' column count of the table the stored markup opens.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr class=""bg2"">" & vbCrLf & "                                    <td colspan=""4"" style=""text-align: right;"">" & vbCrLf & "                                        "))
        Dim confirmButton As Button = __BuildControluxConfirmRec()
        ' Next is added before Back, so within the right-aligned cell it renders to the left of
        ' Back.
        parser.AddParsedSubObject(confirmButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim cancelButton As Button = __BuildControluxCancelConfirmRec()
        parser.AddParsedSubObject(cancelButton)
        ' Closes the footer cell, the row and the table. The table's opening tag lives in the
        ' stored markup, so the two halves only balance while both stay in step.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Label text for the OTP entry. A Literal writes its Text with no wrapping element, so the
    ''' surrounding stored markup provides any styling.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral4() As Literal
        Dim ctrl As Literal = New Literal()
        Literal4 = ctrl
        ctrl.ID = "Literal4"
        ctrl.Text = "Enter OTP:"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmOTP() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxConfirmOTP = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ' Both class names are written into a single class attribute separated by a space. Here
        ' NotCopy is simply one more class on the element.
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxConfirmOTP"
        ' MaxLength 10 renders as maxlength="10", so the browser stops accepting characters after
        ' ten. This is a browser-side limit and does not check posted data on the server.
        ctrl.MaxLength = 10
        ' The handler returns the script function's result, and a false return from onkeypress
        ' cancels that keystroke. The validatenumerics function must be defined in the page's
        ' script for typing to work as intended.
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return validatenumerics(event);")
        ctrl.Width = New Unit(125.0R, UnitType.Pixel)
        ' The OTP box starts disabled. Because disabled inputs are not submitted, it can carry a
        ' typed code only after something sets Enabled to True.
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' The Send OTP button leaves CausesValidation at its default, so validators on the page run
    ''' when it is clicked.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxResendConfirmOTP() As Button
        Dim ctrl As Button = New Button()
        uxResendConfirmOTP = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxResendConfirmOTP"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Send OTP"
        ' The button has a fixed 120px width and sits in its own col-xs-2 column beside the 125px
        ' OTP box.
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral5() As Literal
        Dim ctrl As Literal = New Literal()
        Literal5 = ctrl
        ctrl.ID = "Literal5"
        ctrl.Text = "Login ID:"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the left cell of the login row: a bold, left-aligned, 200px-wide cell holding the
    ''' Login ID literal followed by a red asterisk.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBenLoginLabelCell() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim label As Literal = __BuildControlLiteral5()
        parser.AddParsedSubObject(label)
        ' The asterisk is static markup only. It is purely visual and carries no validation of its
        ' own.
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' The Login ID box is disabled like the OTP box, is capped at 100 characters by maxlength, and
    ''' is 245px wide to match the password box below it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmBenLoginID() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxConfirmBenLoginID = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxConfirmBenLoginID"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(245.0R, UnitType.Pixel)
        ctrl.Enabled = False
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the right cell of the login row. The whitespace literals around the TextBox only
    ''' reproduce the markup's indentation and have no effect on layout.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBenLoginInputCell() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim loginId As TextBox = __BuildControluxConfirmBenLoginID()
        parser.AddParsedSubObject(loginId)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the row's Cells collection in order, label cell first and input cell second, which is
    ''' their left-to-right render order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlBenLoginCells(ByVal cells As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControlBenLoginLabelCell()
        cells.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControlBenLoginInputCell()
        cells.Add(inputCell)
    End Sub

    ''' <summary>
    ''' Builds the login table row with class bg1 and stores it in uxConFirmBenLogin. As a
    ''' server-side row with an ID, the whole row, both cells included, can be hidden or shown
    ''' through its Visible property.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConFirmBenLogin() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        uxConFirmBenLogin = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "bg1")
        ctrl.ID = "uxConFirmBenLogin"
        ' Cells are added through the row's own Cells collection because an HtmlTableRow accepts
        ' only HtmlTableCell children.
        __BuildControlBenLoginCells(ctrl.Cells)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral15() As Literal
        Dim ctrl As Literal = New Literal()
        Literal15 = ctrl
        ctrl.ID = "Literal15"
        ctrl.Text = "Profile Password:"
        Return ctrl
    End Function

    ''' <summary>
    ''' This label cell mirrors the login label cell: the same bold class, the same 200px width and
    ''' the same red asterisk after the Profile Password text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlBenProfileLabelCell() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim label As Literal = __BuildControlLiteral15()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the login and OTP boxes, the password box is not disabled, so the user can type into
    ''' it as soon as the panel is visible.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConFirmBenProfilePassword() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxConFirmBenProfilePassword = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "NotCopy form-control"
        ctrl.ID = "uxConFirmBenProfilePassword"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(245.0R, UnitType.Pixel)
        ' In Password mode the TextBox does not write its Text into the rendered value attribute.
        ' After any postback the field comes back empty and must be typed again.
        ctrl.TextMode = TextBoxMode.Password
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlBenProfileInputCell() As HtmlTableCell
        Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim profilePassword As TextBox = __BuildControluxConFirmBenProfilePassword()
        parser.AddParsedSubObject(profilePassword)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlBenProfileCells(ByVal cells As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControlBenProfileLabelCell()
        cells.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControlBenProfileInputCell()
        cells.Add(inputCell)
    End Sub

    ''' <summary>
    ''' Builds the profile row with class bg2, so it alternates shading with the bg1 login row above
    ''' it. It is stored in uxConFirmBenProfile so it can be shown or hidden independently.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConFirmBenProfile() As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        uxConFirmBenProfile = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
        ctrl.ID = "uxConFirmBenProfile"
        __BuildControlBenProfileCells(ctrl.Cells)
        Return ctrl
    End Function

    ''' <summary>
    ''' The Confirm button of the credentials step keeps CausesValidation at its default of True, so
    ''' validators run before its click is handled.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmBenFinal() As Button
        Dim ctrl As Button = New Button()
        uxConfirmBenFinal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxConfirmBenFinal"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Confirm"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxCancelBenFinal() As Button
        Dim ctrl As Button = New Button()
        uxCancelBenFinal = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxCancelBenFinal"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Back"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden OTP-and-credentials panel in render order. First come the OTP label, the
    ''' OTP box and the Send OTP button, then the server-side login and password rows, then Confirm
    ''' and Back in a right-aligned footer.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmRecipientPass() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        uxConfirmRecipientPass = ctrl
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "main-table")
        ctrl.ID = "uxConfirmRecipientPass"
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34174, 304, True))
        Dim otpLabel As Literal = __BuildControlLiteral4()
        parser.AddParsedSubObject(otpLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34478, 369, True))
        Dim otpBox As TextBox = __BuildControluxConfirmOTP()
        parser.AddParsedSubObject(otpBox)
        ' Closes the OTP input column and opens a col-xs-2 column, so Send OTP renders next to the
        ' box in the same grid row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <div class=""col-xs-2"">" & vbCrLf & "                                                "))
        Dim resendButton As Button = __BuildControluxResendConfirmOTP()
        parser.AddParsedSubObject(resendButton)
        ' Ends the OTP grid, its cell and its row. The login and profile rows that follow become
        ' sibling rows in the same table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                "))
        Dim loginRow As HtmlTableRow = __BuildControluxConFirmBenLogin()
        parser.AddParsedSubObject(loginRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim profileRow As HtmlTableRow = __BuildControluxConFirmBenProfile()
        parser.AddParsedSubObject(profileRow)
        ' The footer cell spans two columns, matching the label cell plus input cell of the login
        ' and password rows above it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr class=""bg2"">" & vbCrLf & "                                    <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                        "))
        Dim confirmButton As Button = __BuildControluxConfirmBenFinal()
        parser.AddParsedSubObject(confirmButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim cancelButton As Button = __BuildControluxCancelBenFinal()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
        Return ctrl
    End Function

    ''' <summary>
    ''' This hidden field posts its Value back on every submit, so whatever is placed in it before a
    ''' postback can be read on the server from Value on the next request.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxselectedRecipient() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        uxselectedRecipient = ctrl
        ctrl.ID = "uxselectedRecipient"
        ' Starting at "0" means a handler reading this field sees "0", not an empty value,
        ' whenever nothing has changed it since the page was built.
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' The Back to Options button skips validation, so it can leave the flow from any inner step.
    ''' Setting Visible to True matches the default and is stated explicitly.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxbackMain3() As Button
        Dim ctrl As Button = New Button()
        uxbackMain3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxbackMain3"
        ctrl.CssClass = "btn btn-default"
        ctrl.CausesValidation = False
        ctrl.Text = "Back to Options"
        ctrl.Visible = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the outer recipient confirmation container. A fieldset holds the recipient list,
    ''' details and OTP panels in that order, and the hidden field and Back to Options button follow
    ''' outside the fieldset.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxConfirmReceipientDiv() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        uxConfirmReceipientDiv = ctrl
        ctrl.ID = "uxConfirmReceipientDiv"
        ' A control renders only when it and all its ancestors are visible. Hiding this div
        ' therefore hides all three inner panels, whatever their own Visible values are.
        ctrl.Visible = False
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <fieldset>" & vbCrLf & "                        <legend>Recipient Confirmation</legend>" & vbCrLf & "                        "))
        Dim recipientList As HtmlGenericControl = __BuildControluxConfirmRecipientList()
        parser.AddParsedSubObject(recipientList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim recipientDetails As HtmlGenericControl = __BuildControluxConfirmRecipient()
        parser.AddParsedSubObject(recipientDetails)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim recipientPass As HtmlGenericControl = __BuildControluxConfirmRecipientPass()
        parser.AddParsedSubObject(recipientPass)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </fieldset>" & vbCrLf & "                    "))
        ' The hidden field and the back button sit outside the fieldset. They render whenever this
        ' outer div is visible, regardless of which inner panel is showing.
        Dim selectedRecipient As HiddenField = __BuildControluxselectedRecipient()
        parser.AddParsedSubObject(selectedRecipient)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
        Dim backButton As Button = __BuildControluxbackMain3()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Only Text is set on this item. ListItem.Value falls back to Text when no Value is given, so
    ''' this item's posted value is "Select".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlRecipientSelectItem() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlRecipientItems(ByVal items As ListItemCollection)
        Dim item As ListItem = __BuildControlRecipientSelectItem()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' Builds the recipient drop-down with a leading Select item. It is enabled and 300px wide.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxbankrecipient() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        uxbankrecipient = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxbankrecipient"
        ctrl.Enabled = True
        ctrl.CssClass = "form-control"
        ' With AutoPostBack False, changing the selection sends nothing to the server until
        ' another control submits the form.
        ctrl.AutoPostBack = False
        ' AppendDataBoundItems keeps the Select item when data is bound. Binding items A and B
        ' gives Select, A, B, with Select still at index 0. With False, binding would clear the
        ' list and drop Select.
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        __BuildControlRecipientItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' The country placeholder works like the recipient one: its value falls back to its Text,
    ''' "Select".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlCountrySelectItem() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlCountryItems(ByVal items As ListItemCollection)
        Dim item As ListItem = __BuildControlCountrySelectItem()
        items.Add(item)
    End Sub

    ''' <summary>
    ''' The country drop-down follows the same pattern as the recipient list. The placeholder comes
    ''' first, bound entries are appended after it, and there is no automatic postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxbankCountry() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        uxbankCountry = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxbankCountry"
        ctrl.Enabled = True
        ctrl.CssClass = "form-control"
        ctrl.AutoPostBack = False
        ctrl.AppendDataBoundItems = True
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        __BuildControlCountryItems(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' These bank entry boxes are enabled and 300px wide, unlike the disabled confirmation boxes
    ''' built earlier, so their contents are posted with the form.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxbankbankName() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxbankbankName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxbankbankName"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Editable city box. Its Length attribute of 100 is written as a raw HTML attribute rather
    ''' than as maxlength.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxbankCity() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxbankCity = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxbankCity"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' MultiLine mode renders a textarea instead of an input. The raw Length attribute of 500 is
    ''' written onto that textarea unchanged.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankAddress() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxBankAddress = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankAddress"
        ctrl.TextMode = TextBoxMode.MultiLine
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Editable branch code box with a raw Length attribute of 100.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankBranchCode() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxBankBranchCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankBranchCode"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' The editable branch name box allows a raw Length attribute of 500, larger than the code
    ''' fields beside it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankBranchName() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxBankBranchName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankBranchName"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Editable SWIFT code box. It follows the same skin-then-properties order as the other bank
    ''' entry boxes.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankSwiftCode() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxBankSwiftCode = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankSwiftCode"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Editable IBAN box with a raw Length attribute of 500.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankIBAN() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxBankIBAN = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankIBAN"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Editable account number box with a raw Length attribute of 100.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankAccNo() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxBankAccNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankAccNo"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Editable account name box, the last of the bank entry fields, with a raw Length attribute of
    ''' 500.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBankAccName() As TextBox
        Dim ctrl As TextBox = New TextBox()
        uxBankAccName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBankAccName"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Enabled = True
        Return ctrl
    End Function

End Class
End Namespace
