' Runs the recipient and recipient-bank parts of the money transfer page: switching to the add or
' manage panels, filling grids and lists from the MoneyNetClient service, saving entries, and a
' confirmation flow that loads one recipient or bank record and copies its fields into display
' controls. Handlers call each other: after a successful save, a register handler calls the
' matching cancel handler, which clears the form and reloads the grid, and the add buttons reuse
' the radio-change handlers. Hidden fields (modifyRecId, uxmodifyBankId, uxselectedRecipient,
' uxselectedrecbankid) carry record ids from one postback to the next. Most handlers catch any
' exception and show its message in the page message box, so a service failure is reported to the
' user rather than ending the request.
Imports System.Text
Imports System.Web.UI.WebControls
Imports MelleLio.WsHelpDesk.Proxy
Imports Pelravia
Imports Pelravia.Bank
Imports Pelravia.WebLibrary
Partial Class MoneyNetTransfer
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Clears the date of birth, refills the country list and the recipient grid, and then passes
    ''' this radio's ID to ManagePanels. There is no Try block here, but the grid fill method
    ''' catches its own errors.
    ''' </summary>
    Private Sub uxManageReceipient_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxManageReceipient.CheckedChanged
        uxReceiverDOB.Text = String.Empty
        PopulateCountry(uxReceiverCountry)
        populateRecipientGrid(uxModifyRec)
        ManagePanels(uxManageReceipient.ID)
    End Sub

    ''' <summary>
    ''' Bank counterpart of the recipient view: fills the recipient dropdown that the new bank entry
    ''' will belong to, then the countries and the user's existing bank entries, and finally passes
    ''' this radio's ID to ManagePanels.
    ''' </summary>
    Private Sub uxManageReceipientBank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxManageReceipientBank.CheckedChanged
        populateRecipientDetails(uxbankrecipient)
        PopulateCountry(uxbankCountry)
        populateRecipientBankGrid(uxModifyBank)
        ManagePanels(uxManageReceipientBank.ID)

    End Sub
    ''' <summary>
    ''' Loads every bank entry for the signed-in user, passing Nothing, Nothing and -1 before the
    ''' user id. It binds the result to Ctrl, or binds Nothing when there are no rows so that rows
    ''' from an earlier bind do not stay on screen.
    ''' </summary>
    Private Sub populateRecipientBankGrid(ByVal Ctrl As GridView)

        Try
            Dim oMoneyNetClient As New MoneyNetClient
            Dim Ds As DataSet = oMoneyNetClient.LoadReceipientsBank(Nothing, Nothing, -1, SessionHelper.User.UserId)
            ' Tables.Count is checked first, and AndAlso short-circuits, so Tables(0) is never
            ' read on a DataSet with no tables. A Nothing DataSet raises an exception that the
            ' Catch below shows.
            If Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count <> 0 Then
                Ctrl.DataSource = Ds
                Ctrl.DataBind()
            Else
                Ctrl.DataSource = Nothing
                Ctrl.DataBind()
            End If
            ' Delete confirmations are attached to the rows of uxDeleteReceipientBankGrid,
            ' whichever grid was passed as Ctrl. DirectCast throws if a row's uxDeleteRec control
            ' is not a Button.
            For Each Row As GridViewRow In uxDeleteReceipientBankGrid.Rows
                UserControls.MessageBox.AddDeleteConfirmation(DirectCast(Row.FindControl("uxDeleteRec"), Button))
            Next
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the bank grid, but the arguments to LoadReceipient come in a different
    ''' order: the user id first, then Nothing and -1.
    ''' </summary>
    Private Sub populateRecipientGrid(ByRef CTrl As GridView)

        Try
            Dim oMoneyNetClient As New MoneyNetClient
            Dim Ds As DataSet = oMoneyNetClient.LoadReceipient(SessionHelper.User.UserId, Nothing, -1)
            If Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count <> 0 Then
                CTrl.DataSource = Ds
                CTrl.DataBind()
            Else
                CTrl.DataSource = Nothing
                CTrl.DataBind()
            End If
            ' Confirmations are added to uxDeleteReceipientGrid's rows, whichever grid was passed
            ' as CTrl.
            For Each Row As GridViewRow In uxDeleteReceipientGrid.Rows
                UserControls.MessageBox.AddDeleteConfirmation(DirectCast(Row.FindControl("uxDeleteRec"), Button))
            Next
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub
    Private Sub EnableDisableCtrl()
    End Sub


    ''' <summary>
    ''' Returns the recipient form to its new-entry state and reloads the grid. This also runs after
    ''' every successful save, through uxRegRecipient_Click.
    ''' </summary>
    Private Sub uxCancelRecipient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCancelRecipient.Click
        Try
            ' PageHelper.ResetControls resets the listed text inputs. The dropdowns and the date
            ' are set separately below.
            PageHelper.ResetControls(eControlState.Value, _
                                     uxReceiverID, _
                                     uxReceiverIDType, _
                                     uxReceiverCompany, _
                                     uxReceiverFname, _
                                     uxReceiverLname, _
                                     uxReceiverCity, _
                                     uxReceiverAddress, _
                                     uxReceiverPhone, _
                                     uxReceiverEmail, _
                                     uxReceiverRel, _
                                     uxReceiverDecription
                                     )
            uxReceiverGender.SelectedValue = 0
            uxReceiverDOB.Text = String.Empty
            uxReceiverCountry.SelectedValue = "Select"
            uxReceiverGender.SelectedValue = "Select"
            ' Setting the caption back to "Register" and modifyRecId to 0 makes the next save
            ' count as a new recipient, because uxRegRecipient_Click treats only a positive
            ' modifyRecId as an update.
            uxRegRecipient.Text = "Register"
            modifyRecId.Value = 0
            ' Reloads the grid so that a just-saved or just-updated recipient shows up.
            populateRecipientGrid(uxModifyRec)
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Bank-form counterpart of uxCancelRecipient_Click. It is also called after every successful
    ''' bank save.
    ''' </summary>
    Private Sub uxbankCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxbankCancel.Click
        Try
            PageHelper.ResetControls(eControlState.Value, _
                                     uxbankbankName, _
                                     uxbankCity, _
                                     uxBankAddress, _
                                     uxBankBranchCode, _
                                     uxBankBranchName, _
                                     uxBankIBAN, _
                                     uxBankSwiftCode, _
                                     uxBankAccName, _
                                     uxBankAccNo, _
                                     uxbankbranchAddress, _
                                     uxbankbranchCity)
            uxbankCountry.SelectedValue = "Select"
            uxbankrecipient.SelectedValue = "Select"
            uxBankRegister.Text = "Register"
            ' A 0 in uxmodifyBankId makes the next bank save count as a new entry, not an update.
            uxmodifyBankId.Value = 0
            populateRecipientBankGrid(uxModifyBank)
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' ValidateDetails returning True stops the save before any service call. The form values are
    ''' turned into a parameter string by GenerateParamsForRecipient(0, 0) and sent in one call.
    ''' </summary>
    Private Sub uxRegRecipient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxRegRecipient.Click
        Try
            Dim oMoneyNetClient As New MoneyNetClient()
            If ValidateDetails(uxAddRecipient.ID) Then
                Exit Sub
            End If
            ' The service returns a status string. Any text containing "SUCCESS" counts as
            ' success, and anything else is shown to the user as the error text.
            Dim desc As String = oMoneyNetClient.SaveRecipientData(GenerateParamsForRecipient(0, 0).ToString)
            If desc.Contains("SUCCESS") Then
                ' Val yields 0 for an empty or non-numeric hidden value, so only a positive id is
                ' reported as an update.
                If Val(modifyRecId.Value) > 0 Then
                    UserControls.MessageBox.Show("Recipient updated successfully.")
                Else
                    ' The new id is the second pipe-separated field: "SUCCESS|1234" is shown as
                    ' "Recipient ID [1234]". If the reply has no pipe, Split returns one element,
                    ' index 1 throws, and the Catch shows that exception's message.
                    UserControls.MessageBox.Show("Recipient saved successfully. Recipient ID [" & desc.Split("|")(1) & "]")
                End If
                ' Resets the form, the hidden id and the grid by calling the cancel handler, which
                ' does not read its sender or e.
                uxCancelRecipient_Click(Nothing, Nothing)
            Else
                ' In Visual Basic "\n" is the two characters backslash and n, not a newline, so
                ' each such pair in the reply becomes an HTML line break.
                UserControls.MessageBox.Show(desc.Replace("\n", "<br>"))
            End If
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors uxRegRecipient_Click for bank entries, with uxmodifyBankId deciding between the
    ''' update and the new-entry message.
    ''' </summary>
    Private Sub uxBankRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxBankRegister.Click
        Try
            Dim oMoneyNetClient As New MoneyNetClient()
            If ValidateDetails(uxAddRecipientBank.ID) Then
                Exit Sub
            End If
            Dim desc As String = oMoneyNetClient.SaveRecipientBankData(GenerateParamsForRecipientBank(0, 0).ToString)
            If desc.Contains("SUCCESS") Then
                If Val(uxmodifyBankId.Value) > 0 Then
                    UserControls.MessageBox.Show("Recipient Bank updated successfully.")
                Else
                    ' As with recipients, the id shown is the second pipe-separated field of the
                    ' reply.
                    UserControls.MessageBox.Show("Recipient Bank saved successfully. Recipient ID [" & desc.Split("|")(1) & "]")
                End If
                uxbankCancel_Click(Nothing, Nothing)
            Else
                UserControls.MessageBox.Show(desc.Replace("\n", "<br>"))
            End If
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Reuses the radio handler, which ignores its arguments, so clicking the add button and
    ''' picking the radio set up the same panel.
    ''' </summary>
    Private Sub uxAddRecipientBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxAddRecipientBank.Click
        uxManageReceipientBank_CheckedChanged(Nothing, Nothing)
    End Sub
    Private Sub uxAddRecipient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxAddRecipient.Click
        uxManageReceipient_CheckedChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Restarts the bank confirmation flow at choosing a recipient. The recipient picker is filled
    ''' and shown, and the bank list, bank detail and password rows are hidden until a recipient and
    ''' then a bank are chosen.
    ''' </summary>
    Private Sub uxConfirmReceipientBank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfirmReceipientBank.CheckedChanged
        Try
            ManagePanels(uxConfirmReceipientBank.ID)
            populateRecipientDetails(uxConfBankRec)
            uxrecdetails.Visible = True
            uxConfirmRecipientBankPass.Visible = False
            uxConfirmRecipientBankList.Visible = False
            uxConfirmRecipientBank.Visible = False
            uxConfirmRecipientProfilePassRow.Visible = False
            uxConfirmRecipientProfilePassLoginRow.Visible = False
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Hides the master page's message board and clears the bank grid first, so neither an old
    ''' message nor the last recipient's banks stay on screen when the selection changes.
    ''' </summary>
    Private Sub uxConfBankRec_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfBankRec.SelectedIndexChanged
        Try
            Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            uxConfirmRecipientBankList.Visible = False
            uxConfirmRecipientBankGrid.DataSource = Nothing
            uxConfirmRecipientBankGrid.DataBind()
            ' "Select" is the placeholder item, so choosing it leaves the list hidden and empty
            ' without a service call.
            If uxConfBankRec.SelectedValue <> "Select" Then
                Dim oMoneyNetClient As New MoneyNetClient
                Dim Ds As DataSet = oMoneyNetClient.LoadReceipientsBank(uxConfBankRec.SelectedValue, Nothing, Nothing, SessionHelper.User.UserId)
                If Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0 Then
                    uxConfirmRecipientBankGrid.DataSource = Ds
                    uxConfirmRecipientBankGrid.DataBind()
                    uxConfirmRecipientBankList.Visible = True
                Else
                    ' Throwing here sends the text through the Catch below to the message box, and
                    ' the bank list stays hidden.
                    Throw New ApplicationException("No Records exists for confirmation.")
                End If
            End If
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fires when the user picks a recipient row to confirm. CommandArgument holds the recipient
    ''' id, which is used to load that single record and, if found, is kept in uxselectedRecipient
    ''' for the later confirm steps.
    ''' </summary>
    Private Sub uxConfirmRecipientGrid_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles uxConfirmRecipientGrid.RowCommand
        Try
            uxConfirmRecipientList.Visible = False
            uxConfirmRecipientGrid.DataSource = Nothing
            uxConfirmRecipientGrid.DataBind()
            Dim oMoneyNetClient As New MoneyNetClient
            Dim Ds As DataSet = oMoneyNetClient.LoadReceipient(SessionHelper.User.UserId, e.CommandArgument, Nothing)
            ' If no row comes back, nothing is shown and the grid stays cleared.
            If Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0 Then
                uxConfirmRecipient.Visible = True
                uxselectedRecipient.Value = e.CommandArgument
                Dim dr As DataRow = Ds.Tables(0).Rows(0)
                ' Each column is checked with IsDBNull because converting DBNull to a String
                ' throws. A null value becomes an empty text instead.
                If Not IsDBNull(dr("IDType")) Then
                    uxConfReceIDType.Text = dr("IDType")
                Else
                    uxConfReceIDType.Text = String.Empty
                End If
                If Not IsDBNull(dr("IDNumber")) Then
                    uxConfReceID.Text = dr("IDNumber")
                Else
                    uxConfReceID.Text = String.Empty
                End If

                If Not IsDBNull(dr("CompayName")) Then
                    uxConfReceCompany.Text = dr("CompayName")
                Else
                    uxConfReceCompany.Text = String.Empty
                End If
                If Not IsDBNull(dr("FName")) Then
                    uxConfReceFname.Text = dr("FName")
                Else
                    uxConfReceFname.Text = String.Empty
                End If
                If Not IsDBNull(dr("LName")) Then
                    uxConfReceLName.Text = dr("LName")
                Else
                    uxConfReceLName.Text = String.Empty
                End If
                If Not IsDBNull(dr("DOB")) Then
                    ' The "/" in the custom format is the current culture's date separator, so 5
                    ' March 1990 shows as "Mar/05/1990" under a culture that uses "/".
                    uxConfReceDOB.Text = Convert.ToDateTime(dr("DOB")).ToString("MMM/dd/yyyy")
                Else
                    uxConfReceDOB.Text = String.Empty
                End If
                ' Unlike the text fields, a null gender or country leaves whatever selection the
                ' list already had.
                If Not IsDBNull(dr("Gender")) Then
                    uxConfReceGender.SelectedValue = dr("Gender").ToString
                End If
                If Not IsDBNull(dr("Country")) Then
                    ' The country list is refilled before the value is selected. Setting
                    ' SelectedValue to a value that is not in a filled list throws, which the
                    ' Catch reports.
                    PopulateCountry(uxConfReceCountry)
                    uxConfReceCountry.SelectedValue = dr("Country").ToString
                End If

                If Not IsDBNull(dr("City")) Then
                    uxConfReceCity.Text = dr("City")
                Else
                    uxConfReceCity.Text = String.Empty
                End If
                If Not IsDBNull(dr("Address")) Then
                    uxConfReceAddress.Text = dr("Address")
                Else
                    uxConfReceAddress.Text = String.Empty
                End If
                If Not IsDBNull(dr("Phone")) Then
                    uxConfRecePhone.Text = dr("Phone")
                Else
                    uxConfRecePhone.Text = String.Empty
                End If
                If Not IsDBNull(dr("Email")) Then
                    uxConfReceEmail.Text = dr("Email")
                Else
                    uxConfReceEmail.Text = String.Empty
                End If
                If Not IsDBNull(dr("RelationShip")) Then
                    uxConfReceRelation.Text = dr("RelationShip")
                Else
                    uxConfReceRelation.Text = String.Empty
                End If

            End If
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Goes back to the start of recipient confirmation by running the same handler as its radio
    ''' button.
    ''' </summary>
    Protected Sub uxCancelConfirmRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCancelConfirmRec.Click
        Try
            uxConfirmReceipient_CheckedChanged(Nothing, Nothing)
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs ManageRecipient, then shows the password step with the signed-in user's login name
    ''' filled in.
    ''' </summary>
    Protected Sub uxConfirmRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfirmRec.Click
        Try
            ManageRecipient()
            uxConfirmBenLoginID.Text = SessionHelper.User.LoginName
            uxConfirmRecipientPass.Visible = True
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Backs out of the password step by running ManageRecipient again and showing the recipient
    ''' details panel once more.
    ''' </summary>
    Protected Sub uxCancelBenFinal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCancelBenFinal.Click
        Try
            ManageRecipient()
            uxConfirmRecipient.Visible = True
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub


    Private Sub uxConfirmRecipientBankGrid_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxConfirmRecipientBankGrid.PageIndexChanging
        ' Set the new page before rebinding the chosen recipient's banks.
        uxConfirmRecipientBankGrid.PageIndex = e.NewPageIndex
        ' Rebinds through the selection handler, which reloads the banks of the recipient still
        ' chosen in uxConfBankRec. The page event arguments are passed on but not read.
        uxConfBankRec_SelectedIndexChanged(sender, e)
    End Sub

    Protected Sub uxConfirmRecipientBankGrid_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles uxConfirmRecipientBankGrid.RowCommand
        ' The GridView also raises RowCommand for paging, with CommandName "Page". Returning here
        ' leaves paging to PageIndexChanging and keeps the page number from being used as a bank
        ' id.
        If e.CommandName = "Page" Then Return
        Try

            uxConfirmRecipientBankList.Visible = False
            uxConfirmRecipientBankGrid.DataSource = Nothing
            uxConfirmRecipientBankGrid.DataBind()
            Dim oMoneyNetClient As New MoneyNetClient
            ' The bank id comes from the clicked row and is looked up only among the banks of the
            ' recipient chosen in uxConfBankRec for the current user.
            Dim Ds As DataSet = oMoneyNetClient.LoadReceipientsBank(uxConfBankRec.SelectedValue, e.CommandArgument, Nothing, SessionHelper.User.UserId)
            If Ds.Tables.Count > 0 AndAlso Ds.Tables(0).Rows.Count > 0 Then
                uxrecdetails.Visible = False
                uxConfirmRecipientBank.Visible = True
                uxselectedrecbankid.Value = e.CommandArgument
                Dim dr As DataRow = Ds.Tables(0).Rows(0)
                Dim DivHtml As New StringBuilder()
                Dim Index As Integer = 0
                Dim colName As String
                ' Builds an HTML table with two label and value pairs per row. For example, if
                ' only BankName, SwiftCode and IBAN have values, the first row holds Bank Name and
                ' Swift Code, and the second holds IBAN alone and is closed after the loop.
                DivHtml.Append("<table class='customer-details' border='1' cellpadding='0' cellspacing='0' width='100%'>")
                For Each col As DataColumn In Ds.Tables(0).Columns
                    Select Case col.ColumnName
                        ' Id, status and flag columns never appear in the table. Null or empty
                        ' values are skipped too and do not take up a cell, so Index counts only
                        ' the pairs actually written.
                        Case "ID", "ReceipientsBankID", "ReceipientID", "isConfirm", "Status", "RecName"
                        Case Else
                            If Not IsDBNull(dr(col)) AndAlso dr(col).ToString <> String.Empty Then
                                If Index = 0 Then
                                    DivHtml.Append(" <tr class='bg1'> ")
                                End If
                                Select Case col.ColumnName
                                    Case "BankName"
                                        colName = "Bank Name"
                                    Case "SwiftCode"
                                        colName = "Swift Code"
                                    Case "RecName"
                                        colName = "Receiver Name"
                                    Case "BranchCode"
                                        colName = "Branch Code"
                                    Case "BranchName"
                                        colName = "Branch Name"
                                    Case "BranchName"
                                        colName = "Branch Name"
                                    Case "AccountNumber"
                                        colName = "Account Number"
                                    Case "AccountName"
                                        colName = "Account Name"
                                    Case "BranchAddress"
                                        colName = "Branch Address"
                                    Case "BranchCity"
                                        colName = "Branch City"
                                    Case Else
                                        colName = col.ColumnName
                                End Select

                                ' Both the label and the value are HTML-encoded because the
                                ' finished markup is assigned to InnerHtml.
                                DivHtml.Append("<td class='bold' style='text-align: left; width: 150px'>" + Server.HtmlEncode(colName) + ": </td>")
                                DivHtml.AppendFormat("<td style='text-align: left; width: 150px'>{0} </td>", Server.HtmlEncode(dr(col).ToString))
                                Index = Index + 1
                                ' After the second pair, the row is closed and Index goes back to
                                ' 0, so the next shown field opens a new row.
                                If Index = 2 Then
                                    Index = 0
                                    DivHtml.Append("  </tr> ")
                                End If
                            End If
                    End Select
                Next
                ' An odd number of shown fields leaves the last row open; it is closed here.
                If Index = 1 Then
                    DivHtml.Append("</Tr>")
                End If
                DivHtml.Append("</table>")
                uxConfirmRecipientBank1.InnerHtml = DivHtml.ToString()
                ' Along with the generated table, the same record is copied field by field into
                ' the display controls. A null country sets SelectedValue to 0 without refilling
                ' the list.
                If Not IsDBNull(dr("country")) Then
                    PopulateCountry(uxconfrecbankCountry)
                    uxconfrecbankCountry.SelectedValue = dr("country").ToString
                Else
                    uxconfrecbankCountry.SelectedValue = 0
                End If
                ' As in the recipient view, every field is checked with IsDBNull before being
                ' assigned to Text, and a null becomes an empty string.
                If Not IsDBNull(dr("City")) Then
                    uxconfrecbankCity.Text = dr("City")
                Else
                    uxconfrecbankCity.Text = String.Empty
                End If
                If Not IsDBNull(dr("BankName")) Then
                    uxconfrecbanBankame.Text = dr("BankName")
                Else
                    uxconfrecbanBankame.Text = String.Empty
                End If
                If Not IsDBNull(dr("Address")) Then
                    uxconfrecbankAddress.Text = dr("Address")
                Else
                    uxconfrecbankAddress.Text = String.Empty
                End If
                If Not IsDBNull(dr("BranchName")) Then
                    uxconfrecbankBrachName.Text = dr("BranchName")
                Else
                    uxconfrecbankBrachName.Text = String.Empty
                End If

                If Not IsDBNull(dr("BranchCode")) Then
                    uxconfrecbankBrachCOde.Text = dr("BranchCode")
                Else
                    uxconfrecbankBrachCOde.Text = String.Empty
                End If

                If Not IsDBNull(dr("SwiftCode")) Then
                    uxconfrecbankSwiftCOde.Text = dr("SwiftCode")
                Else
                    uxconfrecbankSwiftCOde.Text = String.Empty
                End If
                If Not IsDBNull(dr("IBAN")) Then
                    uxconfrecbankIBAN.Text = dr("IBAN")
                Else
                    uxconfrecbankIBAN.Text = String.Empty
                End If
                If Not IsDBNull(dr("AccountNumber")) Then
                    uxconfrecbankAccNo.Text = dr("AccountNumber")
                Else
                    uxconfrecbankAccNo.Text = String.Empty
                End If
                If Not IsDBNull(dr("AccountName")) Then
                    uxconfrecbankAccName.Text = dr("AccountName")
                Else
                    uxconfrecbankAccName.Text = String.Empty
                End If
            End If
        Catch ex As Exception
            UserControls.MessageBox.Show(ex.Message, UserControls.MessageBox.eMessageType.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Goes back to choosing a recipient by running the confirm-bank radio handler. Any exception
    ''' here is discarded with no message.
    ''' </summary>
    Protected Sub uxConfRecBankBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfRecBankBack.Click
        Try
            uxConfirmReceipientBank_CheckedChanged(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

End Class
