Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class moneynettransfer_aspx
    Inherits Global.MoneyNetTransfer

    ''' <summary>
    ''' Label text for the OTP line in the confirmation panel.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral6() As Literal
        Dim lit As New Literal()
        Literal6 = lit
        lit.ID = "Literal6"
        lit.Text = "Enter OTP:"
        Return lit
    End Function

    ''' <summary>
    ''' OTP entry box. MaxLength 10 limits typing in the browser. The onkeypress script returns the
    ''' result of validatenumerics(event), and a false return from a keypress handler cancels that
    ''' key. It starts disabled, so nothing is posted from it until server code enables it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymentOTP() As TextBox
        Dim box As New TextBox()
        uxPaymentOTP = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "NotCopy form-control"
        box.ID = "uxPaymentOTP"
        box.MaxLength = 10
        DirectCast(box, IAttributeAccessor).SetAttribute("onkeypress", "return validatenumerics(event);")
        box.Width = New Unit(125.0R, UnitType.Pixel)
        box.Enabled = False
        Return box
    End Function

    ''' <summary>
    ''' Send-OTP button. It keeps the default CausesValidation, so the page validators run on click.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymentOTPSend() As Button
        Dim btn As New Button()
        uxPaymentOTPSend = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "uxPaymentOTPSend"
        btn.CssClass = "btn btn-default"
        btn.Text = "Send OTP"
        btn.Width = New Unit(120.0R, UnitType.Pixel)
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral7() As Literal
        Dim lit As New Literal()
        Literal7 = lit
        lit.ID = "Literal7"
        lit.Text = "Login ID:"
        Return lit
    End Function

    ''' <summary>
    ''' Label cell for the login-id row: bold text at a fixed 200px width, followed by a red
    ''' asterisk span.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildLoginIdLabelCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(__BuildControlLiteral7())
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Login-id box, disabled from the start, with MaxLength 100.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymentOTPLoginID() As TextBox
        Dim box As New TextBox()
        uxPaymentOTPLoginID = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "NotCopy form-control"
        box.ID = "uxPaymentOTPLoginID"
        box.MaxLength = 100
        box.Width = New Unit(245.0R, UnitType.Pixel)
        box.Enabled = False
        Return box
    End Function

    ''' <summary>
    ''' Input cell for the login row, holding only uxPaymentOTPLoginID between whitespace literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildLoginIdInputCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(__BuildControluxPaymentOTPLoginID())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' Adds the label cell before the input cell, so the label renders on the left.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildLoginRowCells(cells As HtmlTableCellCollection)
        cells.Add(BuildLoginIdLabelCell())
        cells.Add(BuildLoginIdInputCell())
    End Sub

    ''' <summary>
    ''' Server-side row, so code can show or hide the whole login line through uxPaymentOTPLoginRow.
    ''' Its class "bg1" alternates with "bg2" on the password row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymentOTPLoginRow() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxPaymentOTPLoginRow = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg1")
        row.ID = "uxPaymentOTPLoginRow"
        BuildLoginRowCells(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteral8() As Literal
        Dim lit As New Literal()
        Literal8 = lit
        lit.ID = "Literal8"
        lit.Text = "Transaction Password:"
        Return lit
    End Function

    ''' <summary>
    ''' Same layout as the login label cell, for the transaction-password label.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildPasswordLabelCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "bold")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(__BuildControlLiteral8())
        parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                    "))
        Return cell
    End Function

    ''' <summary>
    ''' In password mode the box renders as a password input and never writes its Text back into the
    ''' page. After any postback the field comes back empty and has to be typed again. Unlike the
    ''' login-id box it is enabled by default.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymentOTPPass() As TextBox
        Dim box As New TextBox()
        uxPaymentOTPPass = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "NotCopy form-control"
        box.ID = "uxPaymentOTPPass"
        box.MaxLength = 100
        box.Width = New Unit(245.0R, UnitType.Pixel)
        box.TextMode = TextBoxMode.Password
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildPasswordInputCell() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "text-align: left")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(__BuildControluxPaymentOTPPass())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildPasswordRowCells(cells As HtmlTableCellCollection)
        cells.Add(BuildPasswordLabelCell())
        cells.Add(BuildPasswordInputCell())
    End Sub

    ''' <summary>
    ''' Second server-side row, class "bg2", shown or hidden through uxPaymentOTPPassRow.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymentOTPPassRow() As HtmlTableRow
        Dim row As New HtmlTableRow()
        uxPaymentOTPPassRow = row
        DirectCast(row, IAttributeAccessor).SetAttribute("class", "bg2")
        row.ID = "uxPaymentOTPPassRow"
        BuildPasswordRowCells(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' Skips validation, so the user can leave the OTP step with required fields empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxBackPaymentOTP() As Button
        Dim btn As New Button()
        uxBackPaymentOTP = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "uxBackPaymentOTP"
        btn.CssClass = "btn btn-default"
        btn.Text = "Back"
        btn.CausesValidation = False
        Return btn
    End Function

    ''' <summary>
    ''' Validates by default, but the click event still fires when validation fails, so its handler
    ''' has to check Page.IsValid before acting.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxSave() As Button
        Dim btn As New Button()
        uxSave = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "uxSave"
        btn.CssClass = "btn btn-default"
        btn.Text = "Save"
        Return btn
    End Function

    ''' <summary>
    ''' OTP confirmation panel, hidden at first. GroupingText makes it render as a fieldset with
    ''' this legend. Markup chunks from the page's string resource alternate with the OTP label, box
    ''' and send button, then the login and password rows, then Back and Save. The table holding
    ''' those rows is opened by resource markup and closed by the last literal, so new rows belong
    ''' between them.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymenyOTPPnl() As Panel
        Dim pnl As New Panel()
        uxPaymenyOTPPnl = pnl
        pnl.ApplyStyleSheetSkin(Me)
        pnl.ID = "uxPaymenyOTPPnl"
        pnl.Visible = False
        pnl.GroupingText = "International Wire Transfer : OTP Confirmation"
        Dim parser As IParserAccessor = pnl
        ' Reads a span of the string resource loaded in the constructor. The arguments select that
        ' span and must stay in step with the resource content.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20453, 304, True))
        parser.AddParsedSubObject(__BuildControlLiteral6())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20757, 369, True))
        parser.AddParsedSubObject(__BuildControluxPaymentOTP())
        ' Closes the OTP box's column and opens a col-xs-2 column for the send button.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <div class=""col-xs-2"">" & vbCrLf & "                                                "))
        parser.AddParsedSubObject(__BuildControluxPaymentOTPSend())
        ' Closes the OTP line's cell and row, so the server-side rows that follow render as
        ' separate table rows.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(__BuildControluxPaymentOTPLoginRow())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        parser.AddParsedSubObject(__BuildControluxPaymentOTPPassRow())
        ' Opens a right-aligned row spanning both columns for the Back and Save buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                               " & vbCrLf & "                                <tr class=""bg2"">" & vbCrLf & "                                    <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                        "))
        parser.AddParsedSubObject(__BuildControluxBackPaymentOTP())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(__BuildControluxSave())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                       </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                            "))
        Return pnl
    End Function

    ''' <summary>
    ''' One of the receipt literals in the success panel. Each starts empty and renders nothing
    ''' until server code assigns Text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPayToAccFrom() As Literal
        Dim lit As New Literal()
        uxPayToAccFrom = lit
        lit.ID = "uxPayToAccFrom"
        lit.Text = ""
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxPayToAccNo() As Literal
        Dim lit As New Literal()
        uxPayToAccNo = lit
        lit.ID = "uxPayToAccNo"
        lit.Text = ""
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxPayAmount() As Literal
        Dim lit As New Literal()
        uxPayAmount = lit
        lit.ID = "uxPayAmount"
        lit.Text = ""
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxPayStatus() As Literal
        Dim lit As New Literal()
        uxPayStatus = lit
        lit.ID = "uxPayStatus"
        lit.Text = ""
        Return lit
    End Function

    ''' <summary>
    ''' Download-receipt button, which runs validation by default.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxDownloadReceipt() As Button
        Dim btn As New Button()
        uxDownloadReceipt = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "uxDownloadReceipt"
        btn.CssClass = "btn btn-default"
        btn.Text = "Download Receipt"
        Return btn
    End Function

    ''' <summary>
    ''' Return button inside the success panel. It starts hidden and skips validation.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxGoHome() As Button
        Dim btn As New Button()
        uxGoHome = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "uxGoHome"
        btn.CssClass = "btn btn-default"
        btn.CausesValidation = False
        btn.Text = "Back To Option"
        btn.Visible = False
        Return btn
    End Function

    ''' <summary>
    ''' Success panel, hidden at first. Resource markup chunks alternate with the from-account,
    ''' to-account, amount and status literals, then the download and return buttons. Reordering
    ''' these calls moves the values relative to the surrounding markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxPaymentSuccessPanel() As Panel
        Dim pnl As New Panel()
        uxPaymentSuccessPanel = pnl
        pnl.ApplyStyleSheetSkin(Me)
        pnl.ID = "uxPaymentSuccessPanel"
        pnl.Visible = False
        Dim parser As IParserAccessor = pnl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21126, 618, True))
        parser.AddParsedSubObject(__BuildControluxPayToAccFrom())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21744, 410, True))
        parser.AddParsedSubObject(__BuildControluxPayToAccNo())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22154, 526, True))
        parser.AddParsedSubObject(__BuildControluxPayAmount())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22680, 404, True))
        parser.AddParsedSubObject(__BuildControluxPayStatus())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23084, 335, True))
        parser.AddParsedSubObject(__BuildControluxDownloadReceipt())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(__BuildControluxGoHome())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23419, 256, True))
        Return pnl
    End Function

    ''' <summary>
    ''' Shown by default and placed outside the step panels, so it remains available whichever step
    ''' is visible. It skips validation.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxbackMain() As Button
        Dim btn As New Button()
        uxbackMain = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "uxbackMain"
        btn.CssClass = "btn btn-default"
        btn.CausesValidation = False
        btn.Text = "Back to Options"
        btn.Visible = True
        Return btn
    End Function

    ''' <summary>
    ''' Container for the whole transfer flow, hidden at first. It holds the account-details block,
    ''' then the sender, receiver, bank, OTP and success panels inside a main-table div, then the
    ''' back button. While this div is hidden none of its children render, whatever their own
    ''' Visible settings, so showing a step means making both this div and that step's panel
    ''' visible.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxmoneyNetTransfer() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        uxmoneyNetTransfer = div
        div.ID = "uxmoneyNetTransfer"
        div.Visible = False
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(__BuildControlAccDetails())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <fieldset>" & vbCrLf & "                        " & vbCrLf & "                        <div class=""main-table"">" & vbCrLf & "                            "))
        parser.AddParsedSubObject(__BuildControluxSenderPnl())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(__BuildControluxReceiverPnl())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(__BuildControluxBankPnl())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(__BuildControluxPaymenyOTPPnl())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        parser.AddParsedSubObject(__BuildControluxPaymentSuccessPanel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </fieldset>" & vbCrLf & vbCrLf & "                    "))
        parser.AddParsedSubObject(__BuildControluxbackMain())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return div
    End Function

    ''' <summary>
    ''' Receiver fields are enabled, unlike the sender's, so their values are posted back. "Length"
    ''' is again only a plain attribute.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverID() As TextBox
        Dim box As New TextBox()
        uxReceiverID = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverID"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(300.0R, UnitType.Pixel)
        box.Enabled = True
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverIDType() As TextBox
        Dim box As New TextBox()
        uxReceiverIDType = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverIDType"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(300.0R, UnitType.Pixel)
        box.Enabled = True
        Return box
    End Function

    ''' <summary>
    ''' Also sets MaxLength 100 and spans 99.5 percent of the container width.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverCompany() As TextBox
        Dim box As New TextBox()
        uxReceiverCompany = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverCompany"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(99.5R, UnitType.Percentage)
        box.Enabled = True
        box.MaxLength = 100
        Return box
    End Function

    ''' <summary>
    ''' MaxLength 100 is enforced by the browser only; the server receives whatever is posted.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverFname() As TextBox
        Dim box As New TextBox()
        uxReceiverFname = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverFname"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(300.0R, UnitType.Pixel)
        box.Enabled = True
        box.MaxLength = 100
        Return box
    End Function

    ''' <summary>
    ''' Same limits as the first-name box: MaxLength 100 enforced by the browser only.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverLname() As TextBox
        Dim box As New TextBox()
        uxReceiverLname = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverLname"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(300.0R, UnitType.Pixel)
        box.Enabled = True
        box.MaxLength = 100
        Return box
    End Function

    ''' <summary>
    ''' Receiver date-of-birth picker. Width and Enabled are set through the
    ''' PELRAVIAControls_PELRAVIADatePicker type, which the picker is cast to.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverDOB() As usercontrols_tssipldatepicker_ascx
        Dim picker As New usercontrols_tssipldatepicker_ascx()
        uxReceiverDOB = picker
        picker.InitializeAsUserControl(Me.Page)
        picker.ID = "uxReceiverDOB"
        DirectCast(picker, Global.PELRAVIAControls_PELRAVIADatePicker).Width = 250
        DirectCast(picker, Global.PELRAVIAControls_PELRAVIADatePicker).Enabled = True
        Return picker
    End Function

    ''' <summary>
    ''' Placeholder value "0", matching the sender list, so "no choice" is detected the same way in
    ''' both.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildGenderSelectItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        item.Value = "0"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildGenderMaleItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Male"
        item.Value = "M"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function BuildGenderFemaleItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Female"
        item.Value = "F"
        Return item
    End Function

    ''' <summary>
    ''' Builds fresh items for this list rather than sharing them with uxGender. A ListItem stores
    ''' its own Selected state, so shared items would tie the two lists' selections together.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub BuildGenderItems(items As ListItemCollection)
        items.Add(BuildGenderSelectItem())
        items.Add(BuildGenderMaleItem())
        items.Add(BuildGenderFemaleItem())
    End Sub

    ''' <summary>
    ''' Enabled receiver list. AppendDataBoundItems keeps the three static items at the top if the
    ''' list is bound.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverGender() As DropDownList
        Dim list As New DropDownList()
        uxReceiverGender = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "uxReceiverGender"
        list.CssClass = "form-control"
        list.Enabled = True
        list.AutoPostBack = False
        list.AppendDataBoundItems = True
        list.Width = New Unit(300.0R, UnitType.Pixel)
        BuildGenderItems(list.Items)
        Return list
    End Function

    ''' <summary>
    ''' No Value is set, so the placeholder's value falls back to its text, "Select".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function BuildCountrySelectItem() As ListItem
        Dim item As New ListItem()
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub BuildCountryItems(items As ListItemCollection)
        items.Add(BuildCountrySelectItem())
    End Sub

    ''' <summary>
    ''' Receiver country list. Bound countries are appended after the placeholder rather than
    ''' replacing it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverCountry() As DropDownList
        Dim list As New DropDownList()
        uxReceiverCountry = list
        list.ApplyStyleSheetSkin(Me)
        list.ID = "uxReceiverCountry"
        list.Enabled = True
        list.CssClass = "form-control"
        list.AutoPostBack = False
        list.AppendDataBoundItems = True
        list.Width = New Unit(300.0R, UnitType.Pixel)
        BuildCountryItems(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverCity() As TextBox
        Dim box As New TextBox()
        uxReceiverCity = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverCity"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(300.0R, UnitType.Pixel)
        box.Enabled = True
        Return box
    End Function

    ''' <summary>
    ''' Address box at 99.5 percent width, with no MaxLength.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverAddress() As TextBox
        Dim box As New TextBox()
        uxReceiverAddress = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverAddress"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(99.5R, UnitType.Percentage)
        box.Enabled = True
        Return box
    End Function

    ''' <summary>
    ''' MaxLength 15 caps typed length in the browser. Unlike the OTP box, no keypress filter is
    ''' attached, so any characters can be entered.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverPhone() As TextBox
        Dim box As New TextBox()
        uxReceiverPhone = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverPhone"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(300.0R, UnitType.Pixel)
        box.Enabled = True
        box.MaxLength = 15
        Return box
    End Function

    ''' <summary>
    ''' No MaxLength is set, so only the plain "Length" attribute goes out with the email box.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControluxReceiverEmail() As TextBox
        Dim box As New TextBox()
        uxReceiverEmail = box
        box.ApplyStyleSheetSkin(Me)
        box.CssClass = "form-control"
        box.ID = "uxReceiverEmail"
        DirectCast(box, IAttributeAccessor).SetAttribute("Length", "100")
        box.Width = New Unit(300.0R, UnitType.Pixel)
        box.Enabled = True
        Return box
    End Function
End Class
End Namespace
