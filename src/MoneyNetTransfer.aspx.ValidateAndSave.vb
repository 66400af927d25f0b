' Validates and submits an international wire transfer form, then shows a receipt for it, and also
' fills in the receiver fields when a saved recipient is chosen. ValidateDetails takes the ID of a
' panel or button and checks that step's fields. If the step must stop, it shows the errors in a
' message box and returns True. uxSave_Click runs the OTP-panel checks, then sends two parameter
' strings to the transfer service. On a SUCCESS reply it sends a notification, and
' DownLoadPaymentReceipt resets the form, fetches the transfer details by reference number and
' keeps them in ViewState("Receipt") for uxDownloadReceipt_Click to render as a PDF.
#Region " Namespace Imports "

Imports System.Text
Imports System.Data

Imports Pelravia.Common
Imports Pelravia.Bank.XmlHelper
Imports Pelravia.UserControls

Imports MelleLio.UserAccount
Imports MelleLio.WsHelpDesk
Imports Pelravia.Bank
#End Region

Partial Public Class MoneyNetTransfer
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Validate Data"

    ''' <summary>
    ''' Returns True when the step is invalid and False when it may proceed, which is the reverse of
    ''' what the name suggests. ctrlname picks the rule set by comparing it with control IDs, and
    ''' any ID that matches no case returns False. The IBAN country list is fetched on every call,
    ''' but only the two bank cases read it.
    ''' </summary>
    Private Function ValidateDetails(ByVal ctrlname As String) As Boolean
        Try
            Dim ds As DataSet
            ' Loads the IBAN countries for the user's organisation element. The first column of
            ' each row in the first table is later compared with a country dropdown's
            ' SelectedValue, so both must use the same codes. A Nothing result or an empty table
            ' set leaves the list empty, and then no IBAN-required error can fire.
            Dim proxy As New MelleLio.WsHelpDesk.Proxy.MoneyNetClient
            ds = proxy.LoadIBANCountries(SessionHelper.User.OrgElementId)
            proxy.Close()
            Dim listCountries As New List(Of String)
            If Not ds Is Nothing Then
                If ds.Tables.Count > 0 Then
                    Dim dr As DataRow
                    For Each dr In ds.Tables(0).Rows
                        listCountries.Add(dr(0).ToString)
                    Next
                End If
            End If
            ' These are the to-currencies for which the bank panel demands a branch code. For
            ' example, with uxToCurrency "INR" and uxBranchCode empty, the uxBankPnl case appends
            ' a branch code error.
            Dim listBranchCodeCurrencies As New List(Of String)
            listBranchCodeCurrencies.Add("JPY")
            listBranchCodeCurrencies.Add("ILS")
            listBranchCodeCurrencies.Add("GBP")
            listBranchCodeCurrencies.Add("INR")
            listBranchCodeCurrencies.Add("USD")
            listBranchCodeCurrencies.Add("CAD")
            listBranchCodeCurrencies.Add("AUD")

            ' Each case collects all of its failures here, separated by <br>, so the user sees
            ' every problem at once. A non-empty builder at the end of a case means the message is
            ' shown and the function returns True.
            Dim ErrMsg As New StringBuilder()
            Select Case ctrlname
                ' Validates the add-recipient form. A company name alone is enough; without one,
                ' both first and last name are needed. For example, company empty, first name
                ' filled and last name empty gives an error.
                Case uxAddRecipient.ID
                    If String.IsNullOrEmpty(uxReceiverCompany.Text) Then
                        If String.IsNullOrEmpty(uxReceiverFname.Text) OrElse String.IsNullOrEmpty(uxReceiverLname.Text) Then
                            ErrMsg.Append("Enter recipient Company Name or First Name and Last Name.<br>")
                        End If
                    End If
                    ' "Select" is the placeholder value of the dropdowns, so a match means nothing
                    ' was chosen.
                    If uxReceiverCountry.SelectedValue = "Select" Then
                        ErrMsg.Append("Select Country.<br>")
                    End If
                    If String.IsNullOrEmpty(uxReceiverCity.Text) Then
                        ErrMsg.Append("Enter City.<br>")
                    End If
                    If String.IsNullOrEmpty(uxReceiverAddress.Text) Then
                        ErrMsg.Append("Enter Address.<br>")
                    End If
                    If Not ErrMsg.ToString = String.Empty Then
                        Pelravia.UserControls.MessageBox.Show(ErrMsg.ToString, MessageBox.eMessageType.Error)
                        Return True
                    End If
                ' Validates the form for adding a bank to a recipient. The recipient, country,
                ' bank name, city and swift code are all mandatory.
                Case uxAddRecipientBank.ID
                    If uxbankrecipient.SelectedValue = "Select" Then
                        ErrMsg.Append("Select Recipient.<br>")
                    End If
                    If uxbankCountry.SelectedValue = "Select" Then
                        ErrMsg.Append("Select Country.<br>")
                    End If
                    If String.IsNullOrEmpty(uxbankbankName.Text) Then
                        ErrMsg.Append("Enter Bank Name.<br>")
                    End If
                    If String.IsNullOrEmpty(uxbankCity.Text) Then
                        ErrMsg.Append("Enter City.<br>")
                    End If
                    If String.IsNullOrEmpty(uxBankSwiftCode.Text) Then
                        ErrMsg.Append("Enter Swift Code.<br>")
                    End If
                    ' At least one of IBAN or account number must be given.
                    If String.IsNullOrEmpty(uxBankIBAN.Text) AndAlso String.IsNullOrEmpty(uxBankAccNo.Text) Then
                        ErrMsg.Append("Enter Either IBAN or Account Number.<br>")
                    End If
                    ' For countries in the IBAN list, the IBAN is needed even if an account number
                    ' is present. For example, with an IBAN country, the account number filled and
                    ' the IBAN empty, the check above passes but this one fails.
                    If listCountries.Contains(uxbankCountry.SelectedValue) AndAlso String.IsNullOrEmpty(uxBankIBAN.Text) Then
                        ErrMsg.Append(String.Format("IBAN is required in {0}", uxbankCountry.SelectedItem.Text))
                    End If
                    If Not ErrMsg.ToString = String.Empty Then
                        Pelravia.UserControls.MessageBox.Show(ErrMsg.ToString, MessageBox.eMessageType.Error)
                        Return True
                    End If
                Case uxSenderPnl.ID
                    ' The sender account must already be recorded in ViewState("accountId"). If it
                    ' is missing, the function returns at once with this single message and skips
                    ' the other sender checks.
                    If ViewState("accountId") Is Nothing Then
                        Pelravia.UserControls.MessageBox.Show("Select Account.", MessageBox.eMessageType.Error)
                        Return True
                    End If
                    If uxCountry.SelectedValue = "Select" Then
                        ErrMsg.Append("Select Sender Country.<br>")
                    End If
                    If String.IsNullOrEmpty(uxCity.Text) Then
                        ErrMsg.Append("Enter Sender City.<br>")
                    End If
                    If String.IsNullOrEmpty(uxAddress.Text) Then
                        ErrMsg.Append("Enter Sender Address.<br>")
                    End If
                    Dim listsdMndtryCurrencies As New List(Of String)
                    listsdMndtryCurrencies.Add("GBP")
                    listsdMndtryCurrencies.Add("CAD")
                    listsdMndtryCurrencies.Add("LKR")
                    listsdMndtryCurrencies.Add("THB")
                    listsdMndtryCurrencies.Add("PHP")
                    listsdMndtryCurrencies.Add("INR")
                    ' A sender ID is mandatory only when the from-currency is one of the listed
                    ' codes.
                    If String.IsNullOrEmpty(uxIDSender.Text) AndAlso listsdMndtryCurrencies.Contains(uxFromCurrency.SelectedValue) Then
                        ErrMsg.Append("Enter ID.<br>")
                    End If
                    ' These two name checks overlap. With company, first and last name all empty,
                    ' both messages are appended. With only one of the two names missing, only the
                    ' first message is appended.
                    If String.IsNullOrEmpty(uxCompanyNameSender.Text) Then
                        If String.IsNullOrEmpty(uxFNameSender.Text) OrElse String.IsNullOrEmpty(uxLNameSender.Text) Then
                            ErrMsg.Append("Enter at least Sender Company Name or First Name and Last Name.<br>")
                        End If
                    End If
                    If String.IsNullOrEmpty(uxCompanyNameSender.Text) Then
                        If String.IsNullOrEmpty(uxFNameSender.Text) AndAlso String.IsNullOrEmpty(uxLNameSender.Text) Then
                            ErrMsg.Append("Enter First Name and Last Name.<br>")
                        End If
                    End If
                    ' The sender phone is required only for THB or HKD as the from-currency.
                    If uxFromCurrency.SelectedValue = "THB" OrElse uxFromCurrency.SelectedValue = "HKD" Then
                        If String.IsNullOrEmpty(uxPhone.Text) Then
                            ErrMsg.Append("Enter Sender Phone.<br>")
                        End If
                    End If

                    If String.IsNullOrEmpty(uxToAmount.Text) Then
                        ErrMsg.Append("Enter Amount.<br>")
                    End If
                    ' Index 0 is the placeholder item, so this catches a currency that was never
                    ' chosen, whatever the placeholder's value is.
                    If uxFromCurrency.SelectedIndex = 0 Then
                        ErrMsg.Append("Select from Currency.<br>")
                    End If
                    If uxToCurrency.SelectedIndex = 0 Then
                        ErrMsg.Append("Select Currency.<br>")
                    End If
                    If Not ErrMsg.ToString = String.Empty Then
                        Pelravia.UserControls.MessageBox.Show(ErrMsg.ToString, MessageBox.eMessageType.Error)
                        Return True
                    End If
                ' In the receiver panel, a missing recipient or recipient bank selection returns
                ' immediately with a single message. This happens before any field errors are
                ' collected.
                Case uxReceiverPnl.ID
                    If uxRecipient.SelectedValue = "Select" Then
                        Pelravia.UserControls.MessageBox.Show("Select Recipient.", MessageBox.eMessageType.Error)
                        Return True
                    End If
                    If uxRecipientBank.SelectedValue = "Select" Then
                        Pelravia.UserControls.MessageBox.Show("Select Recipient Bank.", MessageBox.eMessageType.Error)
                        Return True
                    End If
                    If String.IsNullOrEmpty(uxCompanyNameReceiver.Text) Then
                        If String.IsNullOrEmpty(uxFnameReceiver.Text) OrElse String.IsNullOrEmpty(uxLnameReceiver.Text) Then
                            ErrMsg.Append("Enter receiver Company Name or First Name and Last Name or Account Name.<br>")
                        End If
                    End If
                    If String.IsNullOrEmpty(uxCompanyNameReceiver.Text) Then
                        If String.IsNullOrEmpty(uxFnameReceiver.Text) AndAlso String.IsNullOrEmpty(uxLnameReceiver.Text) Then
                            ErrMsg.Append("Enter receiver First Name and Last Name.<br>")
                        End If
                    End If
                    If uxCountryReceiver.SelectedValue = "Select" Then
                        ErrMsg.Append("Enter Receiver Country.<br>")
                    End If
                    ' The receiver phone is required when the to-currency is THB or HKD.
                    If uxToCurrency.SelectedValue = "THB" OrElse uxToCurrency.SelectedValue = "HKD" Then
                        If String.IsNullOrEmpty(uxPhoneReceiver.Text) Then
                            ErrMsg.Append("Receiver Phone is required for payouts in THB to THA and HKD to HKG.<br>")
                        End If
                    End If
                    If Not ErrMsg.ToString = String.Empty Then
                        Pelravia.UserControls.MessageBox.Show(ErrMsg.ToString, MessageBox.eMessageType.Error)
                        Return True
                    End If
                ' Validates the receiver's bank details.
                Case uxBankPnl.ID
                    If uxCountryBank.SelectedValue = "Select" Then
                        ErrMsg.Append("Enter Bank Country.<br>")
                    End If
                    ' Here an account name can stand in for the receiver's names. For example,
                    ' with company empty, first name empty and uxAccName filled, no name error is
                    ' added.
                    If String.IsNullOrEmpty(uxCompanyNameReceiver.Text) Then
                        If String.IsNullOrEmpty(uxFnameReceiver.Text) OrElse String.IsNullOrEmpty(uxLnameReceiver.Text) Then
                            If String.IsNullOrEmpty(uxAccName.Text) Then
                                ErrMsg.Append("Enter receiver Company Name or First Name and Last Name or Account Name.<br>")
                            End If
                        End If
                    End If
                    If String.IsNullOrEmpty(uxIBANBank.Text) AndAlso String.IsNullOrEmpty(uxAccNo.Text) Then
                        ErrMsg.Append("Enter Either IBAN or Account Number.<br>")
                    End If
                    If listCountries.Contains(uxCountryBank.SelectedValue) AndAlso String.IsNullOrEmpty(uxIBANBank.Text) Then
                        ErrMsg.Append(String.Format("IBAN is required in {0}.<br>", uxCountryBank.SelectedItem.Text))
                    End If
                    If listBranchCodeCurrencies.Contains(uxToCurrency.SelectedValue) AndAlso String.IsNullOrEmpty(uxBranchCode.Text) Then
                        ErrMsg.Append(String.Format("Branch Code is required in {0}.<br>", uxCountryBank.SelectedItem.Text))
                    End If
                    ' This uses a substring test on the selected value rather than an equality
                    ' test.
                    If uxToCurrency.SelectedValue.Contains("JPY") AndAlso String.IsNullOrEmpty(uxBranchName.Text) Then
                        ErrMsg.Append(String.Format("Branch Name is required in {0}.<br>", uxCountryBank.SelectedItem.Text))
                    End If
                    Dim listsdMndtryCurrencies As New List(Of String)
                    listsdMndtryCurrencies.Add("GBP")
                    listsdMndtryCurrencies.Add("CAD")
                    listsdMndtryCurrencies.Add("LKR")
                    listsdMndtryCurrencies.Add("THB")
                    listsdMndtryCurrencies.Add("PHP")
                    listsdMndtryCurrencies.Add("INR")
                    ' The sending reason "OTH" is rejected when the to-currency is in this list.
                    ' For example, a to-currency of "PHP" with "OTH" selected gives an error.
                    If listsdMndtryCurrencies.Contains(uxToCurrency.SelectedValue) AndAlso uxSendingReason.SelectedValue = "OTH" Then
                        ErrMsg.Append(String.Format("Sending reason OTHER can not be used for {0}", uxCountryBank.SelectedItem.Text))
                    End If
                    If Not ErrMsg.ToString = String.Empty Then
                        Pelravia.UserControls.MessageBox.Show(ErrMsg.ToString, MessageBox.eMessageType.Error)
                        Return True
                    End If
                ' Final step before saving. The OTP must be entered first. Then the transaction
                ' password is needed only when the session flag is non-zero, and only after both
                ' are present is the OTP checked with the server.
                Case uxPaymenyOTPPnl.ID
                    If uxPaymentOTP.Text = String.Empty Then
                        Pelravia.UserControls.MessageBox.Show("Please Enter OTP for International Wire Transfer", Pelravia.UserControls.MessageBox.eMessageType.Error)
                        Return True
                    Else
                        ' Session("IS_TRANPASSWORD_REQUIRED") must be set and numeric. Otherwise
                        ' ToString or CDbl throws, and the Catch below rethrows the exception to
                        ' the caller.
                        Dim blnchkISTransPwdFld As Boolean = CDbl(Session("IS_TRANPASSWORD_REQUIRED").ToString) <> 0
                        If (blnchkISTransPwdFld) AndAlso uxPaymentOTPPass.Text = String.Empty Then
                            Pelravia.UserControls.MessageBox.Show("Please Enter Transaction password for International Wire Transfer", Pelravia.UserControls.MessageBox.eMessageType.Error)
                            Return True
                        Else
                            ' When ValidateOTP reports failure, this method returns True without
                            ' showing any message of its own.
                            If Not BizGlobalModule.ValidateOTP(SessionHelper.LoggedInClientId, uxPaymentOTP.Text, PaymentOTPType.InternationalTransfer, uxPaymentOTPPass.Text, String.Empty, Request, SessionHelper.LoggedInUserId, Session.SessionID) Then
                                Return True
                            Else
                                If Not ErrMsg.ToString = String.Empty Then
                                    Pelravia.UserControls.MessageBox.Show(ErrMsg.ToString, MessageBox.eMessageType.Error)
                                    Return True
                                End If
                            End If
                        End If
                    End If
            End Select
            ' Reached when every check in the chosen case passed or no case matched.
            Return False
        Catch ex As Exception
            ' Exceptions go back to the caller. uxSave_Click catches them and shows the message.
            Throw ex
        End Try
    End Function
#End Region

#Region "Save Data"

    ''' <summary>
    ''' Only the OTP-panel rules run at save time. The other panels' rule sets are applied when
    ''' ValidateDetails is called with their IDs.
    ''' </summary>
    Private Sub uxSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxSave.Click
        Try
            Dim proxy As New MelleLio.WsHelpDesk.Proxy.MoneyNetClient
            If ValidateDetails(uxPaymenyOTPPnl.ID) Then Exit Sub
            ' Val turns ViewState("OrgID") into a number by reading its leading digits.
            ' Non-numeric text gives 0.
            Dim result As String = proxy.SaveMoneyNetData(GenerateParamsForValidation.ToString, GenerateParamsForSave.ToString, Val(ViewState("OrgID")))
            ' Success is detected by a substring test. DownLoadPaymentReceipt then takes the
            ' second "|"-separated field as the transaction ID, so a reply like "SUCCESS|12345"
            ' yields "12345".
            If result.Contains("SUCCESS") = True Then
                Dim p As New MelleLio.WsHelpDesk.Proxy.AppGlobalClient
                Dim mailmessage As New StringBuilder
                ' The notification is built as "@p_Name : value |" pairs in one string, the same
                ' format used for the receipt query in DownLoadPaymentReceipt.
                mailmessage.AppendFormat("@p_PassMode : {0} |", 999) '//PassMode, 999 for sending mail
                mailmessage.AppendFormat("@p_ClientID : {0} |", SessionHelper.LoggedInClientId)
                mailmessage.AppendFormat("@p_message : {0} |", "International Wire Transfer Request sent to back office. Once Back office authorize it, processing will complete") '//Message
                mailmessage.AppendFormat("@p_subject : {0} ", "International Wire Transfer") '// / Subject ** always leave this line at the last with out [orders] '
                ' The notification is sent before the form is reset and the receipt is loaded.
                p.SendMail_SMS(mailmessage.ToString)
                p.Close()
                DownLoadPaymentReceipt(result)
            Else
                ' In Visual Basic "\n" is a literal backslash followed by n, not a newline. The
                ' service's failure text is expected to contain that two-character sequence, which
                ' is turned into HTML line breaks here.
                Pelravia.UserControls.MessageBox.Show(result.Replace("\n", "<br>"))
            End If
            proxy.Close()
        Catch ex As Exception
            ' Any exception raised by validation, the save call or the notification ends up here
            ' as a plain message.
            Pelravia.UserControls.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after a successful save. The order matters: the form is reset and the success panel
    ''' shown first, then the receipt is loaded. The transaction ID is the second "|"-separated
    ''' field of the service reply, so a reply with no "|" throws inside this Try and is shown as a
    ''' message.
    ''' </summary>
    Private Sub DownLoadPaymentReceipt(ByVal Result As String)
        Try
            ' Clears the form, including ViewState("accountId"), so the next transfer must select
            ' an account again.
            Clear()
            BindAccountGrid()
            ShowPanel(uxPaymentSuccessPanel.ID, False)
            MessageBox.Show("Transaction saved successfully. Client Transaction ID [" + Result.Split("|")(1) + "]", MessageBox.eMessageType.Information)
            Dim dsReceipt As DataSet
            Dim proxy As New MelleLio.WsHelpDesk.Proxy.FundTransferClient
            Dim param As New StringBuilder
            param.AppendFormat("@p_RefNo : {0} |", Result.Split("|")(1)) '//RefNo
            param.AppendFormat("@p_TranType : {0} |", 1) '//International Wire Transfer = 1
            param.AppendFormat("@p_Orgelementid : {0} ", Val(ViewState("OrgID"))) '//Org
            ' The old receipt and the payment labels are cleared before the fetch. If the lookup
            ' returns no rows, the labels stay blank and the download button does nothing.
            ViewState("Receipt") = Nothing
            uxPayToAccFrom.Text = String.Empty
            uxPayToAccNo.Text = String.Empty
            uxPayStatus.Text = String.Empty
            uxPayAmount.Text = String.Empty
            dsReceipt = proxy.GetTransferDetail(param.ToString)
            proxy.Close()
            ' Only the first row of the first table is used.
            If Not dsReceipt Is Nothing AndAlso dsReceipt.Tables.Count > 0 AndAlso dsReceipt.Tables(0).Rows.Count > 0 Then
                ' Each label is built as "identifier - name", for example "12345 - A Sender".
                uxPayToAccFrom.Text = dsReceipt.Tables(0).Rows(0)("sender_identifier") + " - " + dsReceipt.Tables(0).Rows(0)("sender_name")
                uxPayToAccNo.Text = dsReceipt.Tables(0).Rows(0)("rec_identifier") + " - " + dsReceipt.Tables(0).Rows(0)("rec_name")
                ' The amount is shown with two decimals, so 1234.5 becomes "1234.50".
                uxPayAmount.Text = Val(dsReceipt.Tables(0).Rows(0)("amount")).ToString("#0.00")
                uxPayStatus.Text = dsReceipt.Tables(0).Rows(0)("statusmessage")
                ' The whole DataSet is kept in ViewState so that a later postback from the
                ' download button can still reach it.
                ViewState("Receipt") = dsReceipt
            End If
        Catch ex As Exception
            Pelravia.UserControls.MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Renders the stored receipt DataSet with the TransferSlip report. It does nothing until
    ''' DownLoadPaymentReceipt has stored a receipt.
    ''' </summary>
    Private Sub uxDownloadReceipt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxDownloadReceipt.Click
        If Not ViewState("Receipt") Is Nothing Then
            BizGlobalModule.DownLoadPDF(ViewState("Receipt"), "International Wire Transfer", "TransferSlip.rpt", 0)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Resets the sender, receiver and bank inputs and returns the dropdowns to their placeholders.
    ''' The recipient lists are emptied, and the cancel handlers are called directly with Nothing
    ''' arguments, so those handlers must not rely on sender or e.
    ''' </summary>
    Private Sub Clear()
        Pelravia.WebLibrary.PageHelper.ResetControls(Pelravia.WebLibrary.eControlState.Value, uxIDSender, uxIdTypeSender, uxCompanyNameSender, uxFNameSender, uxLNameSender, uxCity, uxPostCode, uxAddress, uxPhone, uxEmail, uxDescription, uxFromAmount, uxToAmount, uxNote, uxOUR, uxExpress, uxDebIBAN, uxIDReceiver, uxIDTypeReceiver, uxCompanyNameReceiver, uxFnameReceiver, uxLnameReceiver, uxCityReceiver, uxAddressReceiver, uxPhoneReceiver, uxEmailReceiver, uxReceiverRelation, uxDescriptionReceiver, uxBankName, uxCityBank, uxAddressBank, uxBranchCode, uxBranchName, uxSwiftCode, uxIBANBank, uxAccNo, uxAccName, uxBranchAddr, uxBranchCity)
        ' The integer 0 is converted to the string "0". The gender lists need an item with that
        ' value, because ASP.NET throws when SelectedValue names a missing item.
        uxGender.SelectedValue = 0
        uxGenderReceiver.SelectedValue = 0
        uxCountry.SelectedValue = "Select"
        uxCountryReceiver.SelectedValue = "Select"
        uxCountryBank.SelectedValue = "Select"
        uxFromCurrency.SelectedValue = "Select"
        uxToCurrency.SelectedValue = "Select"
        uxSendingReason.SelectedValue = "Select"
        uxRecipient.Items.Clear()
        uxRecipientBank.Items.Clear()
        uxDOBReceiver.Text = String.Empty
        uxDOB.Text = String.Empty
        ' Clearing the account forces the sender-panel check to fail until a new account is
        ' chosen.
        ViewState("accountId") = Nothing
        uxCancelRecipient_Click(Nothing, Nothing)
        uxbankCancel_Click(Nothing, Nothing)
    End Sub

#Region "Load Recipient"

    ''' <summary>
    ''' Hides the master page's message board. Choosing the placeholder blanks every receiver field;
    ''' choosing a recipient loads its details and its banks from the service.
    ''' </summary>
    Private Sub uxRecipient_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxRecipient.SelectedIndexChanged
        Try
            Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            If uxRecipient.SelectedValue = "Select" Then
                uxIDTypeReceiver.Text = String.Empty
                uxIDReceiver.Text = String.Empty
                uxCompanyNameReceiver.Text = String.Empty
                uxFnameReceiver.Text = String.Empty
                uxLnameReceiver.Text = String.Empty
                uxDOBReceiver.Text = String.Empty
                uxGenderReceiver.SelectedValue = 0
                uxCountryReceiver.SelectedValue = "Select"
                uxCityReceiver.Text = String.Empty
                uxAddressReceiver.Text = String.Empty
                uxPhoneReceiver.Text = String.Empty
                uxEmailReceiver.Text = String.Empty
                uxReceiverRelation.Text = String.Empty
                uxDescriptionReceiver.Text = String.Empty
            Else
                Dim proxyRecipient As New MelleLio.WsHelpDesk.Proxy.MoneyNetClient
                '' Load Receipent
                Dim ds As DataSet = proxyRecipient.LoadReceipient(SessionHelper.User.UserId, uxRecipient.SelectedValue, 1)
                ' Only the first returned row is used. Each DBNull column becomes an empty string,
                ' so a previous recipient's values never remain. The column name CompayName must
                ' match the service's result exactly.
                If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    With ds.Tables(0).Rows(0)
                        If Not IsDBNull(.Item("IDType")) Then
                            uxIDTypeReceiver.Text = .Item("IDType")
                        Else
                            uxIDTypeReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("IDNumber")) Then
                            uxIDReceiver.Text = .Item("IDNumber")
                        Else
                            uxIDReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("CompayName")) Then
                            uxCompanyNameReceiver.Text = .Item("CompayName")
                        Else
                            uxCompanyNameReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("FName")) Then
                            uxFnameReceiver.Text = .Item("FName")
                        Else
                            uxFnameReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("LName")) Then
                            uxLnameReceiver.Text = .Item("LName")
                        Else
                            uxLnameReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("DOB")) Then
                            ' The date of birth is shown as an abbreviated month, then day, then
                            ' four-digit year. The month abbreviation follows the current culture.
                            uxDOBReceiver.Text = Convert.ToDateTime(.Item("DOB")).ToString("MMM/dd/yyyy")
                        Else
                            uxDOBReceiver.Text = String.Empty
                        End If
                        ' Gender and Country use ToString, so DBNull yields an empty string. An
                        ' empty Country leaves the dropdown's previous selection unchanged, unlike
                        ' the other fields, which are reset.
                        If Not String.IsNullOrEmpty(.Item("Gender").ToString()) Then
                            uxGenderReceiver.SelectedValue = .Item("Gender").ToString()
                        Else
                            uxGenderReceiver.SelectedValue = 0
                        End If
                        If Not String.IsNullOrEmpty(.Item("Country").ToString()) Then
                            uxCountryReceiver.SelectedValue = .Item("Country").ToString()
                        End If
                        If Not IsDBNull(.Item("City")) Then
                            uxCityReceiver.Text = .Item("City")
                        Else
                            uxCityReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("Address")) Then
                            uxAddressReceiver.Text = .Item("Address")
                        Else
                            uxAddressReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("Phone")) Then
                            uxPhoneReceiver.Text = .Item("Phone")
                        Else
                            uxPhoneReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("Email")) Then
                            uxEmailReceiver.Text = .Item("Email")
                        Else
                            uxEmailReceiver.Text = String.Empty
                        End If
                        If Not IsDBNull(.Item("RelationShip")) Then
                            uxReceiverRelation.Text = .Item("RelationShip")
                        Else
                            uxReceiverRelation.Text = String.Empty
                        End If
                    End With
                End If

                '' Load Recipent Bank
                ds = proxyRecipient.LoadReceipientsBank(uxRecipient.SelectedValue, 0, 1, SessionHelper.User.UserId)
                ' Banks are rebound only when the first table has rows. Otherwise uxRecipientBank
                ' keeps whatever items it held before.
                If Not ds Is Nothing Then
                    If ds.Tables(0).Rows.Count > 0 Then
                        uxRecipientBank.Items.Clear()
                        ' The "Select" entry is the value the receiver-panel validation compares
                        ' against to detect that no bank was chosen.
                        uxRecipientBank.Items.Add("Select")
                        uxRecipientBank.DataSource = ds
                        uxRecipientBank.DataTextField = "BankName"
                        uxRecipientBank.DataValueField = "ReceipientsBankID"
                        uxRecipientBank.DataBind()
                    End If
                End If
                ' The proxy exists only in this branch, so it is closed here.
                proxyRecipient.Close()
            End If
        Catch ex As Exception
            ' Failures are shown to the user rather than raised, which leaves the receiver fields
            ' partly filled.
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

#End Region

End Class
