' Manages the confirm, modify and delete steps for transfer recipients and their bank records,
' plus the payment OTP and the transfer-slip PDF. Confirmation is a two-step sequence: a send-OTP
' link requests a code (mode 6) and on its first click reveals the OTP box and any
' profile-password rows. A final button then checks the inputs, validates the code with the same
' mode and posts parameters built by GenerateParamsForRecipient or GenerateParamsForRecipientBank
' to the MoneyNetClient service. Modify row commands load one record into the edit form and
' relabel its button "Update". Delete row commands store the row's id in a hidden field before
' building the parameters, and every successful save re-runs the matching radio handler to refresh
' its grid.
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Text
Imports Pelravia.Bank.BankBizEntity
Imports System.Web.UI.WebControls
Imports Pelravia.Bank
Imports Pelravia.UserControls
Imports MelleLio.WsHelpDesk


Partial Class MoneyNetTransfer
    Inherits System.Web.UI.Page

#Region " Designer Variables "

#End Region

#Region " Button click Events "

    ''' <summary>
    ''' Swaps the bank confirmation view for the password view, pre-filling the login name; an
    ''' exception here, for example from reading the session user, is shown as an error and the
    ''' views stay unchanged.
    ''' </summary>
    Protected Sub uxConfRecBankNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfRecBankNext.Click
        Try
            uxConfirmRecipientBanklogin.Text = SessionHelper.User.LoginName
            uxConfirmRecipientBankPass.Visible = True
            uxConfirmRecipientBank.Visible = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the visibility swap made by uxConfRecBankNext_Click; it only toggles visibility, so
    ''' it has no error handling.
    ''' </summary>
    Protected Sub uxConfRecBankFinalBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfRecBankFinalBack.Click
        uxConfirmRecipientBankPass.Visible = False
        uxConfirmRecipientBank.Visible = True
    End Sub

    ''' <summary>
    ''' Asks BizGlobalModule to send a code for the logged-in client under the given mode, with 0 as
    ''' the third argument, and shows the returned text as a success message. Exceptions are caught
    ''' and shown here, so callers carry on after a failed send.
    ''' </summary>
    Private Sub SendOTP(ByVal Mode As Integer)
        Try
            Dim retMsg As String = BizGlobalModule.SendOTP(SessionHelper.LoggedInClientId, Mode, 0)
            MessageBox.Show(retMsg, MessageBox.eMessageType.Success)
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

#End Region

#Region " LinkButton Click Events "

    Protected Sub uxConfirmRecipientSendOtp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfirmRecipientSendOtp.Click

        ' Mode 6 must match the mode uxConfRecBankFinal_Click passes to ValidateOTP; if only one
        ' of them changes, a code sent here will be checked under a different mode.
        Const Mode As Integer = 6
        SendOTP(Mode)
        ' The link caption serves as the state. The first click ("Send OTP" upper-cases without
        ' "RESEND") runs this setup; later clicks ("RESEND OTP") only resend. Because SendOTP
        ' handles its own errors, the caption changes even when the send reported an error.
        If Not UCase(uxConfirmRecipientSendOtp.Text).Contains("RESEND") Then
            If SessionHelper.IsProfilePasswordRequired Then
                ' The login name is shown but disabled, so the user can see it and cannot edit it.
                uxConfirmRecipientBanklogin.Text = SessionHelper.User.LoginName
                uxConfirmRecipientBanklogin.Enabled = False
                uxConfirmRecipientProfilePassRow.Visible = True
                uxConfirmRecipientProfilePassLoginRow.Visible = True
            Else
                uxConfirmRecipientProfilePassRow.Visible = False
                uxConfirmRecipientProfilePassLoginRow.Visible = False
            End If
            uxConfirmRecipientSendOtp.Text = "Resend OTP"
            uxConfirmRecipientOTP.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Same caption-as-state pattern as the bank link, but for the recipient confirmation panel and
    ''' its own controls. It also uses mode 6, which uxConfirmBenFinal_Click validates.
    ''' </summary>
    Protected Sub uxResendConfirmOTP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxResendConfirmOTP.Click

        Const Mode As Integer = 6
        SendOTP(Mode)
        If Not UCase(uxResendConfirmOTP.Text).Contains("RESEND") Then
            If SessionHelper.IsProfilePasswordRequired Then
                uxConFirmBenProfile.Visible = True
                uxConFirmBenLogin.Visible = True
            Else
                uxConFirmBenProfile.Visible = False
                uxConFirmBenLogin.Visible = False
            End If
            uxResendConfirmOTP.Text = "Resend OTP"
            uxConfirmOTP.Enabled = True
        End If

    End Sub

#End Region

#Region "Final confirm event-click"

    ''' <summary>
    ''' The guards run in order: empty OTP, then empty profile password when the session requires
    ''' one, then server validation. Each guard returns before the service is contacted.
    ''' </summary>
    Protected Sub uxConfirmBenFinal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfirmBenFinal.Click

        Try

            If uxConfirmOTP.Text = String.Empty Then
                MessageBox.Show("Please Enter OTP for confirmation")
                Return
            End If

            If SessionHelper.IsProfilePasswordRequired Then
                If uxConFirmBenProfilePassword.Text = String.Empty Then
                    MessageBox.Show("Please Enter Profile password for confirmation")
                    Return
                End If
            End If

            ' The profile-password text is passed even when it is not required, so it may be
            ' empty. A False result returns with no message from this method.
            If Not BizGlobalModule.ValidateOTP(SessionHelper.LoggedInClientId, uxConfirmOTP.Text, 6, uxConFirmBenProfilePassword.Text, "", Request, SessionHelper.LoggedInUserId, Session.SessionID) Then Return

            Dim objProxy As New Proxy.MoneyNetClient

            ' Confirmation passes (1, 0) to GenerateParamsForRecipient, whereas deletion passes
            ' (0, 1) to the same method and service call.
            Dim result As String = objProxy.SaveRecipientData(GenerateParamsForRecipient(1, 0).ToString())
            objProxy.Close()

            ' Success is a substring match, so any reply containing "SUCCESS" counts. Any other
            ' reply becomes the exception message that the catch below displays.
            If result.Contains("SUCCESS") Then
                ' The radio handler is re-run with Nothing for both arguments so that the view is
                ' rebuilt after the save.
                uxConfirmReceipient_CheckedChanged(Nothing, Nothing)
                MessageBox.Show("Recipient/Beneficiary confirmed successfully.", MessageBox.eMessageType.Information)

            Else
                Throw New ApplicationException(result)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Final confirm Bank event-click"

    ''' <summary>
    ''' Bank counterpart of uxConfirmBenFinal_Click, with the same guard order. It uses the bank OTP
    ''' and password controls and SaveRecipientBankData, and it shows its messages with explicit
    ''' message types.
    ''' </summary>
    Protected Sub uxConfRecBankFinal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxConfRecBankFinal.Click

        Try

            If uxConfirmRecipientOTP.Text = String.Empty Then
                MessageBox.Show("Please Enter OTP for confirmation", MessageBox.eMessageType.Information)
                Return
            End If

            If SessionHelper.IsProfilePasswordRequired Then
                If uxConfirmRecipientProfilePass.Text = String.Empty Then
                    MessageBox.Show("Please Enter Profile password for confirmation", MessageBox.eMessageType.Information)
                    Return
                End If
            End If

            ' Validates with mode 6, matching uxConfirmRecipientSendOtp_Click. An empty password
            ' is passed through when none is required.
            If Not BizGlobalModule.ValidateOTP(SessionHelper.LoggedInClientId, uxConfirmRecipientOTP.Text, 6, uxConfirmRecipientProfilePass.Text, "", Request, SessionHelper.LoggedInUserId, Session.SessionID) Then Return

            Dim objProxy As New Proxy.MoneyNetClient

            ' GenerateParamsForRecipientBank receives (1, 0) here and (0, 1) on the delete path.
            Dim result As String = objProxy.SaveRecipientBankData(GenerateParamsForRecipientBank(1, 0).ToString())
            objProxy.Close()

            If result.Contains("SUCCESS") Then
                uxConfirmReceipientBank_CheckedChanged(Nothing, Nothing)
                MessageBox.Show("Recipient/Beneficiary Bank confirmed successfully.", MessageBox.eMessageType.Information)

            Else
                Throw New ApplicationException(result)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

#End Region

#Region " Modify recipent Grid Events "

    ''' <summary>
    ''' Setting PageIndex alone does not rebind the grid, so the data is reloaded for the new page.
    ''' </summary>
    Private Sub uxModifyBank_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxModifyBank.PageIndexChanging
        uxModifyBank.PageIndex = e.NewPageIndex
        populateRecipientBankGrid(uxModifyBank)
    End Sub

    ''' <summary>
    ''' Paging commands are skipped because PageIndexChanging already handles them. Any other
    ''' command's argument is cast to an Integer record id; a non-numeric argument throws and is
    ''' shown by the catch.
    ''' </summary>
    Private Sub uxModifyBank_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles uxModifyBank.RowCommand
        If e.CommandName = "Page" Then Return

        Try
            Master.FindControl("uxMessageBoardDiv").Visible = False
            Dim objProxy As New Proxy.MoneyNetClient

            ' The loader takes the user id as its last argument, unlike LoadReceipient in
            ' uxModifyRec_RowCommand, which takes it first. Only the first row of the first table
            ' is used.
            Dim ds As DataSet = objProxy.LoadReceipientsBank(0, CType(e.CommandArgument, Integer), -1, SessionHelper.User.UserId)
            objProxy.Close()

            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then

                Dim dr As DataRow = ds.Tables(0).Rows(0)
                ' The hidden field keeps the loaded record's id across the postback, so a later
                ' save can find it.
                uxmodifyBankId.Value = CType(dr("ReceipientsBankID"), String)

                ' This is the only column copied without a DBNull check. A value not present in
                ' the dropdown's items raises an exception, which the catch below displays.
                uxbankrecipient.SelectedValue = dr("ReceipientID")
                If Not IsDBNull(dr("country")) Then
                    uxbankCountry.SelectedValue = dr("country").ToString()
                Else
                    ' The integer 0 is converted to the string "0", so the dropdown falls back to
                    ' the item whose value is "0".
                    uxbankCountry.SelectedValue = 0
                End If


                ' Each text field below follows the same rule: a DBNull column clears the box, so
                ' no value is left over from a previously edited record.
                If Not IsDBNull(dr("City")) Then
                    uxbankCity.Text = CType(dr("City"), String)
                Else
                    uxbankCity.Text = String.Empty
                End If

                If Not IsDBNull(dr("BankName")) Then
                    uxbankbankName.Text = CType(dr("BankName"), String)
                Else
                    uxbankbankName.Text = String.Empty
                End If


                If Not IsDBNull(dr("Address")) Then
                    uxBankAddress.Text = CType(dr("Address"), String)
                Else
                    uxBankAddress.Text = String.Empty
                End If

                If Not IsDBNull(dr("BranchName")) Then
                    uxBankBranchName.Text = CType(dr("BranchName"), String)
                Else
                    uxBankBranchName.Text = String.Empty
                End If

                If Not IsDBNull(dr("BranchCode")) Then
                    uxBankBranchCode.Text = CType(dr("BranchCode"), String)
                Else
                    uxBankBranchCode.Text = String.Empty
                End If

                If Not IsDBNull(dr("SwiftCode")) Then
                    uxBankSwiftCode.Text = CType(dr("SwiftCode"), String)
                Else
                    uxBankSwiftCode.Text = String.Empty
                End If

                If Not IsDBNull(dr("IBAN")) Then
                    uxBankIBAN.Text = CType(dr("IBAN"), String)
                Else
                    uxBankIBAN.Text = String.Empty
                End If

                If Not IsDBNull(dr("AccountNumber")) Then
                    uxBankAccNo.Text = CType(dr("AccountNumber"), String)
                Else
                    uxBankAccNo.Text = String.Empty
                End If

                If Not IsDBNull(dr("AccountName")) Then
                    uxBankAccName.Text = CType(dr("AccountName"), String)
                Else
                    uxBankAccName.Text = String.Empty
                End If

                If Not IsDBNull(dr("BranchAddress")) Then
                    uxbankbranchAddress.Text = CType(dr("BranchAddress"), String)
                Else
                    uxbankbranchAddress.Text = String.Empty
                End If

                If Not IsDBNull(dr("BranchCity")) Then
                    uxbankbranchCity.Text = CType(dr("BranchCity"), String)
                Else
                    uxbankbranchCity.Text = String.Empty
                End If


                ' The caption change marks the form as editing an existing record rather than
                ' registering a new one.
                uxBankRegister.Text = "Update"

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same paging pattern as the bank grid: set the page, then rebind through
    ''' populateRecipientGrid.
    ''' </summary>
    Private Sub uxModifyRec_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxModifyRec.PageIndexChanging
        uxModifyRec.PageIndex = e.NewPageIndex
        populateRecipientGrid(uxModifyRec)
    End Sub

    ''' <summary>
    ''' Loads one recipient by the row's id for this user and fills the edit form; paging commands
    ''' are skipped as in the bank grid.
    ''' </summary>
    Private Sub uxModifyRec_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles uxModifyRec.RowCommand
        If e.CommandName = "Page" Then Return

        Try
            Master.FindControl("uxMessageBoardDiv").Visible = False
            Dim objProxy As New Proxy.MoneyNetClient

            Dim ds As DataSet = objProxy.LoadReceipient(SessionHelper.User.UserId, CType(e.CommandArgument, Integer), -1)
            objProxy.Close()

            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then

                Dim dr As DataRow = ds.Tables(0).Rows(0)
                ' Unlike the bank form, the id is taken from the command argument rather than from
                ' a column of the loaded row.
                modifyRecId.Value = CType(e.CommandArgument, String)
                If Not IsDBNull(dr("IDType")) Then
                    uxReceiverIDType.Text = CType(dr("IDType"), String)
                Else
                    uxReceiverIDType.Text = String.Empty
                End If


                If Not IsDBNull(dr("IDNumber")) Then
                    uxReceiverID.Text = CType(dr("IDNumber"), String)
                Else
                    uxReceiverID.Text = String.Empty
                End If

                If Not IsDBNull(dr("CompayName")) Then
                    uxReceiverCompany.Text = CType(dr("CompayName"), String)
                Else
                    uxReceiverCompany.Text = String.Empty
                End If

                If Not IsDBNull(dr("FName")) Then
                    uxReceiverFname.Text = CType(dr("FName"), String)
                Else
                    uxReceiverFname.Text = String.Empty
                End If

                If Not IsDBNull(dr("LName")) Then
                    uxReceiverLname.Text = CType(dr("LName"), String)
                Else
                    uxReceiverLname.Text = String.Empty
                End If

                If Not IsDBNull(dr("DOB")) Then
                    ' Dates are shown as a three-letter month name, a two-digit day and a
                    ' four-digit year separated by slashes. The month name comes from the current
                    ' culture.
                    uxReceiverDOB.Text = Convert.ToDateTime(dr("DOB")).ToString("MMM/dd/yyyy")
                Else
                    uxReceiverDOB.Text = String.Empty
                End If

                ' DBNull.ToString() returns an empty string, so this check treats both null and
                ' empty gender as missing and selects the "0" item.
                If Not String.IsNullOrEmpty(dr("Gender").ToString()) Then
                    uxReceiverGender.SelectedValue = dr("Gender").ToString()
                Else
                    uxReceiverGender.SelectedValue = 0
                End If


                ' There is no else branch, so a missing country leaves whatever item the dropdown
                ' already had selected.
                If Not String.IsNullOrEmpty(dr("Country").ToString()) Then
                    uxReceiverCountry.SelectedValue = dr("Country").ToString()
                End If
                If Not IsDBNull(dr("City")) Then
                    uxReceiverCity.Text = CType(dr("City"), String)
                Else
                    uxReceiverCity.Text = String.Empty
                End If
                If Not IsDBNull(dr("Address")) Then
                    uxReceiverAddress.Text = CType(dr("Address"), String)
                Else
                    uxReceiverAddress.Text = String.Empty
                End If
                If Not IsDBNull(dr("Phone")) Then
                    uxReceiverPhone.Text = CType(dr("Phone"), String)
                Else
                    uxReceiverPhone.Text = String.Empty
                End If
                If Not IsDBNull(dr("Email")) Then
                    uxReceiverEmail.Text = CType(dr("Email"), String)
                Else
                    uxReceiverEmail.Text = String.Empty
                End If
                If Not IsDBNull(dr("RelationShip")) Then
                    uxReceiverRel.Text = CType(dr("RelationShip"), String)
                Else
                    uxReceiverRel.Text = String.Empty
                End If
                uxRegRecipient.Text = "Update"

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try

    End Sub

#End Region

#Region " RadioButton checked changed events "

    ''' <summary>
    ''' Shows the delete panel via ManagePanels and binds its grid. The row-command handler calls
    ''' this again after a delete to refresh the list.
    ''' </summary>
    Private Sub uxDeleteReceipient_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxDeleteReceipient.CheckedChanged
        Try
            ManagePanels(uxDeleteReceipient.ID)
            populateRecipientGrid(uxDeleteReceipientGrid)
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try

    End Sub

    Private Sub uxDeleteReceipientBank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxDeleteReceipientBank.CheckedChanged
        Try
            ManagePanels(uxDeleteReceipientBank.ID)
            populateRecipientBankGrid(uxDeleteReceipientBankGrid)
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try

    End Sub

#End Region

#Region " Delete recipent Grid Events "


    ''' <summary>
    ''' Paging for the bank delete grid: set the index, then rebind.
    ''' </summary>
    Private Sub uxDeleteReceipientBankGrid_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxDeleteReceipientBankGrid.PageIndexChanging
        uxDeleteReceipientBankGrid.PageIndex = e.NewPageIndex
        populateRecipientBankGrid(uxDeleteReceipientBankGrid)
    End Sub

    Private Sub uxDeleteReceipientGrid_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxDeleteReceipientGrid.PageIndexChanging
        uxDeleteReceipientGrid.PageIndex = e.NewPageIndex
        populateRecipientGrid(uxDeleteReceipientGrid)
    End Sub

    ''' <summary>
    ''' Deletes a recipient straight from the grid row command. On success the grid is refreshed
    ''' through the radio handler; otherwise the service's reply is shown.
    ''' </summary>
    Private Sub uxDeleteReceipientGrid_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles uxDeleteReceipientGrid.RowCommand
        If e.CommandName = "Page" Then Return
        Try
            Dim objProxy As New Proxy.MoneyNetClient
            ' The row's id goes into the hidden field before the parameters are built;
            ' GenerateParamsForRecipient is not handed the id directly.
            uxselectedRecipient.Value = CType(e.CommandArgument, String)

            Dim result As String = objProxy.SaveRecipientData(GenerateParamsForRecipient(0, 1).ToString())
            objProxy.Close()

            If result.Contains("SUCCESS") Then
                uxDeleteReceipient_CheckedChanged(Nothing, Nothing)
                MessageBox.Show("Recipient Deleted successfully")
            Else
                ' VB string literals have no escape sequences, so "\n" here is the two characters
                ' backslash and n found in the reply text, not a line break.
                MessageBox.Show(result.Replace("\n", "<br>"))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Bank counterpart of recipient deletion. It uses the same "SUCCESS" substring test and the
    ''' same reply formatting.
    ''' </summary>
    Private Sub uxDeleteReceipientBankGrid_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles uxDeleteReceipientBankGrid.RowCommand
        If e.CommandName = "Page" Then Return
        Try
            Dim objProxy As New Proxy.MoneyNetClient
            ' Stored before GenerateParamsForRecipientBank runs, mirroring recipient deletion.
            uxselectedrecbankid.Value = CType(e.CommandArgument, String)

            Dim result As String = objProxy.SaveRecipientBankData(GenerateParamsForRecipientBank(0, 1).ToString())
            objProxy.Close()

            If result.Contains("SUCCESS") Then
                uxDeleteReceipientBank_CheckedChanged(Nothing, Nothing)
                MessageBox.Show("Recipient Bank Deleted successfully")
            Else
                MessageBox.Show(result.Replace("\n", "<br>"))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Moves to the payment OTP panel; the Back handler below returns to the bank panel, passing
    ''' False instead of True.
    ''' </summary>
    Private Sub uxNextBank_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxNextBank.Click
        ShowPanel(uxPaymenyOTPPnl.ID, True)

    End Sub

    Private Sub uxBackPaymentOTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxBackPaymentOTP.Click

        ShowPanel(uxBankPnl.ID, False)
    End Sub

    ''' <summary>
    ''' Unlike the recipient flows, the mode comes from PaymentOTPType.InternationalTransfer rather
    ''' than the literal 6.
    ''' </summary>
    Private Sub uxPaymentOTPSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxPaymentOTPSend.Click

        SendOTP(PaymentOTPType.InternationalTransfer)
        ' Payment OTP uses the same caption-as-state rule; ValidateDetails checks it with the same
        ' mode.
        If Not UCase(uxPaymentOTPSend.Text).Contains("RESEND") Then
            uxPaymentOTPSend.Text = "Resend OTP"
            uxPaymentOTP.Enabled = True
        End If

    End Sub

    Private Sub TransferReport(ByVal RefID As Integer, ByVal TranType As Integer, ByVal Orgelementid As Integer)

        Try
            Dim ds As DataSet
            Dim ProxyTransfer As New Proxy.FundTransferClient
            Dim builder As New Text.StringBuilder

            builder.AppendFormat("@p_RefNo : {0} |", RefID)
            builder.AppendFormat("@p_TranType : {0} |", TranType)
            builder.AppendFormat("@p_Orgelementid : {0} ", Orgelementid)

            ds = ProxyTransfer.GetTransferDetail(builder.ToString())
            ProxyTransfer.Close()

            ' The proxy is already closed here, so only the data set already in memory is used to
            ' render the PDF.
            BizGlobalModule.DownLoadPDF(ds, "International Wire Transfer", "TransferSlip.rpt", 0)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Always runs the report for reference 1017, type 1 and element 4, whatever the page currently
    ''' holds.
    ''' </summary>
    Private Sub Tst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tst.Click
        TransferReport(1017, 1, 4)
    End Sub
End Class
