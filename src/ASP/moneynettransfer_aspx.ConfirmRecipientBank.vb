Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class moneynettransfer_aspx
        Inherits Global.MoneyNetTransfer

        ''' <summary>
        ''' Builds the read-only SWIFT code box for the bank confirmation view and stores it in
        ''' uxconfrecbankSwiftCOde. The skin is applied before the explicit properties so those
        ''' properties win over it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxconfrecbankSwiftCOde() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxconfrecbankSwiftCOde = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxconfrecbankSwiftCOde"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ' Disabled, so the browser does not submit this value. It only shows what the server
            ' puts into Text.
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only IBAN display box. It carries a raw Length attribute of 500 rather than a
        ''' maxlength.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxconfrecbankIBAN() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxconfrecbankIBAN = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxconfrecbankIBAN"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only account number display box. Like the others in this group, it is 300px wide
        ''' and disabled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxconfrecbankAccNo() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxconfrecbankAccNo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxconfrecbankAccNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only account name display box with a raw Length attribute of 500.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxconfrecbankAccName() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxconfrecbankAccName = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxconfrecbankAccName"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' The branch address box is multiline, so it renders as a disabled textarea. A disabled
        ''' textarea is likewise left out of the posted form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxconfrecbankBrachAddr() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxconfrecbankBrachAddr = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxconfrecbankBrachAddr"
            ctrl.TextMode = TextBoxMode.MultiLine
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "100")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Read-only branch city display box. It is the last field added to the bank details grid
        ''' below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxconfrecbankBranchCity() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxconfrecbankBranchCity = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "form-control"
            ctrl.ID = "uxconfrecbankBranchCity"
            CType(ctrl, IAttributeAccessor).SetAttribute("Length", "500")
            ctrl.Width = New Unit(300.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the bank details grid. Stored markup slices alternate with a country drop-down
        ''' and eleven TextBox fields, and the order of the AddParsedSubObject calls is the order in
        ''' which they render.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientBank1() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.uxConfirmRecipientBank1 = ctrl
            ctrl.ID = "uxConfirmRecipientBank1"
            ' This div is visible by default, but it is placed inside uxConfirmRecipientBank,
            ' which starts hidden. It therefore renders only after that parent is made visible.
            ctrl.Visible = True
            Dim countryList As DropDownList
            ' These locals are declared up front and assigned below in render order. Only the
            ' order in which they are added to the parser matters, not the order in which they are
            ' declared.
            Dim accNameBox, branchAddrBox, branchCityBox, bankNameBox, cityBox, addressBox, branchCodeBox, branchNameBox, swiftCodeBox, ibanBox, accNoBox As TextBox
            Dim parser As IParserAccessor = ctrl
            ' CreateResourceBasedLiteralControl emits a slice of the page's stored static markup.
            ' Each integer pair selects one slice and must stay matched to that resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40135, 525, True))
            ' Each builder returns its control and also stores it in the page field of the same
            ' name. Code-behind sees the same instance that is placed in this grid.
            countryList = Me.__BuildControluxconfrecbankCountry()
            parser.AddParsedSubObject(countryList)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40660, 411, True))
            bankNameBox = Me.__BuildControluxconfrecbanBankame()
            parser.AddParsedSubObject(bankNameBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41071, 373, True))
            cityBox = Me.__BuildControluxconfrecbankCity()
            parser.AddParsedSubObject(cityBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41444, 292, True))
            addressBox = Me.__BuildControluxconfrecbankAddress()
            parser.AddParsedSubObject(addressBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41736, 500, True))
            branchCodeBox = Me.__BuildControluxconfrecbankBrachCOde()
            parser.AddParsedSubObject(branchCodeBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42236, 413, True))
            branchNameBox = Me.__BuildControluxconfrecbankBrachName()
            parser.AddParsedSubObject(branchNameBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42649, 499, True))
            swiftCodeBox = Me.__BuildControluxconfrecbankSwiftCOde()
            parser.AddParsedSubObject(swiftCodeBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43148, 406, True))
            ibanBox = Me.__BuildControluxconfrecbankIBAN()
            parser.AddParsedSubObject(ibanBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43554, 503, True))
            accNoBox = Me.__BuildControluxconfrecbankAccNo()
            parser.AddParsedSubObject(accNoBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44057, 414, True))
            accNameBox = Me.__BuildControluxconfrecbankAccName()
            parser.AddParsedSubObject(accNameBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44471, 386, True))
            branchAddrBox = Me.__BuildControluxconfrecbankBrachAddr()
            parser.AddParsedSubObject(branchAddrBox)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44857, 297, True))
            branchCityBox = Me.__BuildControluxconfrecbankBranchCity()
            parser.AddParsedSubObject(branchCityBox)
            ' Closes the final cell, row and table. The table's opening tag comes from the stored
            ' markup at the start, so the two halves must stay in step.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & vbCrLf & "                                 </table>" & vbCrLf & "                                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The Next button of the bank details step leaves CausesValidation at True, so page
        ''' validators run before its click is handled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfRecBankNext() As Button
            Dim ctrl As Button = New Button()
            Me.uxConfRecBankNext = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfRecBankNext"
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Next"
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike the other Back buttons in these panels, this one leaves CausesValidation at its
        ''' default of True. Validators therefore run when it is clicked, and invalid fields can
        ''' stop the postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfRecBankBack() As Button
            Dim ctrl As Button = New Button()
            Me.uxConfRecBankBack = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfRecBankBack"
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Back"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the hidden bank wrapper with class main-table. It holds the details div first,
        ''' then Next and Back in a footer.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientBank() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.uxConfirmRecipientBank = ctrl
            ctrl.ID = "uxConfirmRecipientBank"
            ' While this wrapper is hidden, its always-visible details child renders nothing
            ' either.
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "main-table")
            Dim detailsDiv As HtmlGenericControl
            Dim nextButton, backButton As Button
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            detailsDiv = Me.__BuildControluxConfirmRecipientBank1()
            parser.AddParsedSubObject(detailsDiv)
            ' A stored markup slice sits between the details div and the buttons. The closing
            ' literal at the end of this method ends the cell, row and table that this slice and
            ' the markup around it open.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45154, 307, True))
            nextButton = Me.__BuildControluxConfRecBankNext()
            parser.AddParsedSubObject(nextButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            backButton = Me.__BuildControluxConfRecBankBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The OTP label for the bank step has the same text as the recipient step's label. It is a
        ''' separate control stored in its own field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteral1() As Literal
            Dim ctrl As Literal = New Literal()
            Me.Literal1 = ctrl
            ctrl.ID = "Literal1"
            ctrl.Text = "Enter OTP:"
            Return ctrl
        End Function

        ''' <summary>
        ''' The bank-step OTP box is capped at ten characters by maxlength, filtered on each
        ''' keypress and disabled at first. It mirrors uxConfirmOTP in the recipient step.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientOTP() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxConfirmRecipientOTP = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "NotCopy form-control"
            ctrl.ID = "uxConfirmRecipientOTP"
            ctrl.MaxLength = 10
            ' The keypress handler returns the script's result, and a false return cancels the
            ' keystroke. The validatenumerics function must exist in the page's script.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return validatenumerics(event);")
            ctrl.Width = New Unit(125.0R, UnitType.Pixel)
            ' Starts disabled, so it submits no code until something sets Enabled to True.
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' The Send OTP button of the bank step is 120px wide and placed next to the OTP box.
        ''' Validators run on its click.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientSendOtp() As Button
            Dim ctrl As Button = New Button()
            Me.uxConfirmRecipientSendOtp = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfirmRecipientSendOtp"
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Send OTP"
            ctrl.Width = New Unit(120.0R, UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteral2() As Literal
            Dim ctrl As Literal = New Literal()
            Me.Literal2 = ctrl
            ctrl.ID = "Literal2"
            ctrl.Text = "Login ID:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the login label cell of the bank credentials step: bold, left-aligned, 200px
        ''' wide, with the Login ID text and a red asterisk.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control131() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bold")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
            Dim label As Literal
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            label = Me.__BuildControlLiteral2()
            parser.AddParsedSubObject(label)
            ' The red asterisk is static markup only and does no validation of its own.
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The bank-step login box is disabled with a maxlength of 100, so its shown value is not
        ''' posted back.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientBanklogin() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxConfirmRecipientBanklogin = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "NotCopy form-control"
            ctrl.ID = "uxConfirmRecipientBanklogin"
            ctrl.MaxLength = 100
            ctrl.Width = New Unit(245.0R, UnitType.Pixel)
            ctrl.Enabled = False
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the value cell holding the login box. The surrounding literals are whitespace
        ''' only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control132() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            Dim loginBox As TextBox
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            loginBox = Me.__BuildControluxConfirmRecipientBanklogin()
            parser.AddParsedSubObject(loginBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds the label cell, then the value cell, to the row's cell collection, which fixes
        ''' their left-to-right order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control130(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = Me.__BuildControl__control131()
            __ctrl.Add(labelCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control132()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Builds the bank login row with class bg1 and stores it in a page field. The row, both
        ''' cells included, can then be shown or hidden as one unit.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientProfilePassLoginRow() As HtmlTableRow
            Dim ctrl As HtmlTableRow = New HtmlTableRow()
            Me.uxConfirmRecipientProfilePassLoginRow = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg1")
            ctrl.ID = "uxConfirmRecipientProfilePassLoginRow"
            ' Cells are filled through the Cells collection because an HtmlTableRow accepts only
            ' HtmlTableCell children.
            Me.__BuildControl__control130(ctrl.Cells)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteral3() As Literal
            Dim ctrl As Literal = New Literal()
            Me.Literal3 = ctrl
            ctrl.ID = "Literal3"
            ctrl.Text = "Profile Password:"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the Profile Password label cell with the same bold class, 200px width and red
        ''' asterisk as the login label cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control134() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bold")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 200px")
            Dim label As Literal
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            label = Me.__BuildControlLiteral3()
            parser.AddParsedSubObject(label)
            parser.AddParsedSubObject(New LiteralControl("<span" & vbCrLf & "                                            style=""color: #ff0000"">*</span>" & vbCrLf & "                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' The bank-step profile password box stays enabled, so it is the field the user types into
        ''' while the login box is disabled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientProfilePass() As TextBox
            Dim ctrl As TextBox = New TextBox()
            Me.uxConfirmRecipientProfilePass = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "NotCopy form-control"
            ctrl.ID = "uxConfirmRecipientProfilePass"
            ctrl.MaxLength = 100
            ctrl.Width = New Unit(245.0R, UnitType.Pixel)
            ' Password mode does not render the Text back into the value attribute. After a
            ' postback this box is empty and must be filled again.
            ctrl.TextMode = TextBoxMode.Password
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the value cell holding the password box, wrapped only in whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control135() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            Dim passwordBox As TextBox
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            passwordBox = Me.__BuildControluxConfirmRecipientProfilePass()
            parser.AddParsedSubObject(passwordBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds the password label cell, then its value cell, in render order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control133(ByVal __ctrl As HtmlTableCellCollection)
            Dim labelCell As HtmlTableCell = Me.__BuildControl__control134()
            __ctrl.Add(labelCell)
            Dim valueCell As HtmlTableCell = Me.__BuildControl__control135()
            __ctrl.Add(valueCell)
        End Sub

        ''' <summary>
        ''' Builds the bank password row with class bg2, alternating with the bg1 login row. It is
        ''' stored in a field so it can be toggled separately.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientProfilePassRow() As HtmlTableRow
            Dim ctrl As HtmlTableRow = New HtmlTableRow()
            Me.uxConfirmRecipientProfilePassRow = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            ctrl.ID = "uxConfirmRecipientProfilePassRow"
            Me.__BuildControl__control133(ctrl.Cells)
            Return ctrl
        End Function

        ''' <summary>
        ''' The Confirm button of the bank credentials step. Validators run before its click is
        ''' handled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfRecBankFinal() As Button
            Dim ctrl As Button = New Button()
            Me.uxConfRecBankFinal = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfRecBankFinal"
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Confirm"
            Return ctrl
        End Function

        ''' <summary>
        ''' This Back button turns off CausesValidation, so it posts back even while the OTP or
        ''' password fields are invalid.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfRecBankFinalBack() As Button
            Dim ctrl As Button = New Button()
            Me.uxConfRecBankFinalBack = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxConfRecBankFinalBack"
            ctrl.CssClass = "btn btn-default"
            ctrl.CausesValidation = False
            ctrl.Text = "Back"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the hidden bank OTP-and-credentials panel. It has the same layout as the
        ''' recipient credentials panel: OTP row, login row, password row, then Confirm and Back in
        ''' a two-column footer.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmRecipientBankPass() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.uxConfirmRecipientBankPass = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "main-table")
            ctrl.ID = "uxConfirmRecipientBankPass"
            ctrl.Visible = False
            Dim otpLabel As Literal
            Dim otpBox As TextBox
            Dim sendOtpButton As Button
            Dim loginRow, passRow As HtmlTableRow
            Dim finalButton, finalBackButton As Button
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45461, 304, True))
            otpLabel = Me.__BuildControlLiteral1()
            parser.AddParsedSubObject(otpLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45765, 369, True))
            otpBox = Me.__BuildControluxConfirmRecipientOTP()
            parser.AddParsedSubObject(otpBox)
            ' Closes the OTP input column and opens a col-xs-2 column, so Send OTP renders beside
            ' the OTP box.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            <div class=""col-xs-2"">" & vbCrLf & "                                                "))
            sendOtpButton = Me.__BuildControluxConfirmRecipientSendOtp()
            parser.AddParsedSubObject(sendOtpButton)
            ' Ends the OTP grid, cell and row. The two server-side rows that follow become sibling
            ' rows in the same table.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & vbCrLf & "                                        </div>" & vbCrLf & vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                "))
            loginRow = Me.__BuildControluxConfirmRecipientProfilePassLoginRow()
            parser.AddParsedSubObject(loginRow)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            passRow = Me.__BuildControluxConfirmRecipientProfilePassRow()
            parser.AddParsedSubObject(passRow)
            ' The footer cell spans two columns to match the label and value cells of the login
            ' and password rows.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                               " & vbCrLf & "                                <tr class=""bg2"">" & vbCrLf & "                                    <td colspan=""2"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            finalButton = Me.__BuildControluxConfRecBankFinal()
            parser.AddParsedSubObject(finalButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            finalBackButton = Me.__BuildControluxConfRecBankFinalBack()
            parser.AddParsedSubObject(finalBackButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
            Return ctrl
        End Function

        ''' <summary>
        ''' This hidden field has no initial Value. It round-trips whatever is assigned to it, so
        ''' code reading it on postback gets the last value set before the form was submitted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxselectedrecbankid() As HiddenField
            Dim ctrl As HiddenField = New HiddenField()
            Me.uxselectedrecbankid = ctrl
            ctrl.ID = "uxselectedrecbankid"
            Return ctrl
        End Function

        ''' <summary>
        ''' The Back to Options button for the bank flow skips validation, so it can leave from any
        ''' inner step. Visible True matches the default.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxBackMain4() As Button
            Dim ctrl As Button = New Button()
            Me.uxBackMain4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxBackMain4"
            ctrl.CssClass = "btn btn-default"
            ctrl.CausesValidation = False
            ctrl.Text = "Back to Options"
            ctrl.Visible = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the outer bank confirmation container. A fieldset holds a details table, the bank
        ''' list, the bank details panel and the bank credentials panel in that order, and the
        ''' hidden field and Back to Options button follow outside it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControluxConfirmReceipientBankDiv() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.uxConfirmReceipientBankDiv = ctrl
            ctrl.ID = "uxConfirmReceipientBankDiv"
            ' Hidden by default. Since a control renders only when all its ancestors are visible,
            ' this hides every panel inside as well.
            ctrl.Visible = False
            Dim detailsTable As HtmlTable
            Dim bankListDiv, bankDiv, bankPassDiv As HtmlGenericControl
            Dim selectedBankField As HiddenField
            Dim backMainButton As Button
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <fieldset>" & vbCrLf & "                        <legend>Recipients Bank Confirmation</legend>" & vbCrLf & "                        "))
            ' Unlike the recipient container, this container places an HtmlTable ahead of its
            ' panels. The table is built by __BuildControluxrecdetails.
            detailsTable = Me.__BuildControluxrecdetails()
            parser.AddParsedSubObject(detailsTable)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            bankListDiv = Me.__BuildControluxConfirmRecipientBankList()
            parser.AddParsedSubObject(bankListDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            bankDiv = Me.__BuildControluxConfirmRecipientBank()
            parser.AddParsedSubObject(bankDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            bankPassDiv = Me.__BuildControluxConfirmRecipientBankPass()
            parser.AddParsedSubObject(bankPassDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </fieldset>" & vbCrLf & "                    "))
            ' The hidden field and back button sit outside the fieldset. They render whenever the
            ' outer div is visible, whichever inner panel is showing.
            selectedBankField = Me.__BuildControluxselectedrecbankid()
            parser.AddParsedSubObject(selectedBankField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      "))
            backMainButton = Me.__BuildControluxBackMain4()
            parser.AddParsedSubObject(backMainButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Header style for the name column: CSS class selnora-th, with the header text
        ''' right-aligned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control138(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        ''' <summary>
        ''' Data cells of the name column are left-aligned, while its header is right-aligned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control139(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Builds a bound column that shows each data item's RecName under the header Recipient
        ''' Name. Data binding fails at run time if an item has no RecName field.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control137() As BoundField
            Dim field As BoundField = New BoundField()
            field.HeaderText = "Recipient Name"
            field.DataField = "RecName"
            Me.__BuildControl__control138(field.HeaderStyle)
            Me.__BuildControl__control139(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Builds the Delete button. It is created once per row when the template is instantiated.
        ''' Its ID uxDeleteRec repeats in each row, but each row is its own naming container, so the
        ''' rendered IDs differ.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control142() As Button
            Dim ctrl As Button = New Button()
            ' Setting TemplateControl to the page makes Eval in the data-binding handler resolve
            ' against this page's current data item.
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxDeleteRec"
            ctrl.Text = "Delete"
            ctrl.CssClass = "btn btn-default"
            ' OnClientClick runs before the postback. When ConfirmDelete returns false, the click
            ' is cancelled and nothing is sent to the server.
            ctrl.OnClientClick = "return ConfirmDelete()"
            ' The handler runs while each row binds and copies that row's Id onto its own button.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control142
            Return ctrl
        End Function

        ''' <summary>
        ''' Gives the Delete button of each row a CommandArgument equal to that row's Id, so a
        ''' command handler can tell which row was clicked. For example, a row whose Id is 42 gets
        ''' CommandArgument "42".
        ''' </summary>
        Public Sub __DataBinding__control142(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As IDataItemContainer
            Dim target As Button = CType(sender, Button)
            container = CType(target.BindingContainer, IDataItemContainer)
            ' Eval reads Id from the data item on top of the page's binding stack, which during a
            ' row's binding is that row's item. The value is converted to text with the current
            ' culture's formatting.
            target.CommandArgument = Convert.ToString(Me.Eval("Id"), CType(CultureInfo.CurrentCulture, IFormatProvider))
        End Sub

        ''' <summary>
        ''' Template body called for each row. It adds the Delete button between two whitespace
        ''' literals to that row's container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control141(ByVal __ctrl As Control)
            Dim deleteButton As Button
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            deleteButton = Me.__BuildControl__control142()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' Header style for the delete column: CSS class selnora-th, left-aligned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control143(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        ''' <summary>
        ''' Delete buttons are centred in their cells.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control144(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        ''' <summary>
        ''' Builds a template column in which every row gets its own Delete button through
        ''' __BuildControl__control141.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control140() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' The template builder invokes the build method once per row. Passing Nothing as the
            ' second argument means no values are extracted back from the template for two-way
            ' binding.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control141), Nothing)
            Me.__BuildControl__control143(field.HeaderStyle)
            Me.__BuildControl__control144(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Adds the name column first and the delete column second. This order fixes the
        ''' left-to-right column order of the grid.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control136(ByVal __ctrl As DataControlFieldCollection)
            Dim nameField As BoundField = Me.__BuildControl__control137()
            __ctrl.Add(nameField)
            Dim deleteField As TemplateField = Me.__BuildControl__control140()
            __ctrl.Add(deleteField)
        End Sub
    End Class
End Namespace
