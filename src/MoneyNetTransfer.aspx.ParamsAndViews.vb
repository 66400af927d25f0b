Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Pelravia.Bank
Imports MelleLio.WsHelpDesk.Proxy
Imports Pelravia.UserControls
Imports System.Text
Imports System.ServiceModel

Partial Public Class MoneyNetTransfer
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs when the customer picks a bank entry for the transfer. The "Select" entry clears every
    ''' bank field. Any other entry loads that bank's row and copies it into the read-only bank
    ''' fields that GenerateParamsForValidation and GenerateParamsForSave later read. Errors,
    ''' including a missing master control or a list value that is not present, end in the catch and
    ''' appear as a plain message.
    ''' </summary>
    Private Sub uxRecipientBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxRecipientBank.SelectedIndexChanged
        Try
            ' If the master page has no "uxMessageBoardDiv", FindControl returns Nothing, and the
            ' NullReferenceException is shown by the catch before any field is touched.
            Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            ' "Select" is the placeholder value of the bank list. Choosing it again after a real
            ' bank empties the form, so values from the earlier bank are not sent with the
            ' transfer.
            If uxRecipientBank.SelectedValue = "Select" Then
                ' The country list must contain an item whose value is "Select". Setting
                ' SelectedValue to a value missing from a bound list throws
                ' ArgumentOutOfRangeException, and the text boxes below then keep their old
                ' values.
                uxCountryBank.SelectedValue = "Select"
                uxCityBank.Text = String.Empty
                uxBankName.Text = String.Empty
                uxAddressBank.Text = String.Empty
                uxBranchName.Text = String.Empty
                uxBranchCode.Text = String.Empty
                uxSwiftCode.Text = String.Empty
                uxIBANBank.Text = String.Empty
                uxAccNo.Text = String.Empty
                uxAccName.Text = String.Empty
                uxBranchAddr.Text = String.Empty
                uxBranchCity.Text = String.Empty
            Else
                Dim client As New MoneyNetClient
                ' The recipient id comes from uxRecipient and the bank id from the chosen item.
                ' The third argument here is 1, where uxModifyBank_RowCommand passes -1 with a
                ' recipient id of 0. Both ids go in as the lists' string values, so a non-numeric
                ' value fails in the call.
                Dim ds As DataSet = client.LoadReceipientsBank(uxRecipient.SelectedValue, uxRecipientBank.SelectedValue, 1, SessionHelper.User.UserId)
                ' Only the first row is used. With no table or no row nothing is changed, so the
                ' fields still show the previously selected bank.
                If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = ds.Tables(0).Rows(0)
                    If (Not IsDBNull(dr("country"))) Then
                        uxCountryBank.SelectedValue = dr("country").ToString()
                    Else
                        ' The integer 0 is converted to the string "0", so the country list must
                        ' hold an item with value "0" or the catch fires.
                        uxCountryBank.SelectedValue = 0
                    End If


                    If (Not IsDBNull(dr("City"))) Then
                        ' The Object column value is assigned to Text by implicit late-bound
                        ' conversion, so a non-string column is turned into its string form. Null
                        ' columns take the Else branch because converting DBNull to String would
                        ' throw.
                        uxCityBank.Text = dr("City")
                    Else
                        uxCityBank.Text = String.Empty
                    End If

                    If (Not IsDBNull(dr("BankName"))) Then
                        uxBankName.Text = dr("BankName")
                    Else
                        uxBankName.Text = String.Empty
                    End If

                    If (Not IsDBNull(dr("Address"))) Then
                        uxAddressBank.Text = dr("Address")
                    Else
                        uxAddressBank.Text = String.Empty
                    End If

                    If (Not IsDBNull(dr("BranchName"))) Then
                        uxBranchName.Text = dr("BranchName")
                    Else
                        uxBranchName.Text = String.Empty
                    End If


                    If (Not IsDBNull(dr("BranchCode"))) Then
                        uxBranchCode.Text = dr("BranchCode")
                    Else
                        uxBranchCode.Text = String.Empty
                    End If


                    If (Not IsDBNull(dr("SwiftCode"))) Then
                        uxSwiftCode.Text = dr("SwiftCode")
                    Else
                        uxSwiftCode.Text = String.Empty
                    End If


                    If (Not IsDBNull(dr("IBAN"))) Then
                        uxIBANBank.Text = dr("IBAN")
                    Else
                        uxIBANBank.Text = String.Empty
                    End If

                    If (Not IsDBNull(dr("AccountNumber"))) Then
                        uxAccNo.Text = dr("AccountNumber")
                    Else
                        uxAccNo.Text = String.Empty
                    End If

                    If (Not IsDBNull(dr("AccountName"))) Then
                        uxAccName.Text = dr("AccountName")
                    Else
                        uxAccName.Text = String.Empty
                    End If


                    If (Not IsDBNull(dr("BranchAddress"))) Then
                        uxBranchAddr.Text = dr("BranchAddress")
                    Else
                        uxBranchAddr.Text = String.Empty
                    End If

                    If (Not IsDBNull(dr("BranchCity"))) Then
                        uxBranchCity.Text = dr("BranchCity")
                    Else
                        uxBranchCity.Text = String.Empty
                    End If
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Function GenerateParamsForValidation() As StringBuilder
        Try
            Dim strParams As StringBuilder = New StringBuilder()
            strParams.AppendFormat("@p_sender_id : {0} |", uxIDSender.Text)
            strParams.AppendFormat("@p_sender_id_type : {0} |", uxIdTypeSender.Text)
            strParams.AppendFormat("@p_sender_company_name : {0} |", uxCompanyNameSender.Text)
            strParams.AppendFormat("@p_sender_first_name : {0} |", uxFNameSender.Text)
            strParams.AppendFormat("@p_sender_last_name : {0} |", uxLNameSender.Text)
            strParams.AppendFormat("@p_sender_gender : {0} |", uxGender.SelectedValue)
            strParams.AppendFormat("@p_sender_address : {0} |", uxAddress.Text)
            strParams.AppendFormat("@p_sender_city : {0} |", uxCity.Text)
            ' Index 0 is taken as the list's placeholder. DBNull.Value formats as an empty string,
            ' so the entry reads "@p_sender_country :  |", which looks the same as an empty text
            ' box.
            If uxCountry.SelectedIndex = 0 Then
                strParams.AppendFormat("@p_sender_country : {0} |", DBNull.Value)
            Else
                strParams.AppendFormat("@p_sender_country : {0} |", uxCountry.SelectedValue)

            End If

            strParams.AppendFormat("@p_sender_phone : {0} |", uxPhone.Text)
            If String.IsNullOrEmpty(uxDOB.Text) Then
                strParams.AppendFormat("@p_sender_dob : {0} |", DBNull.Value)
            Else
                ' CDate parses the text with the current culture. The "/" in the format is the
                ' culture's date separator, so "Mar/05/1990" becomes "05/03/1990" under a culture
                ' that uses "/". Text that does not parse throws InvalidCastException.
                strParams.AppendFormat("@p_sender_dob : {0} |", CDate(uxDOB.Text).ToString("dd/MM/yyyy"))
            End If
            strParams.AppendFormat("@p_sender_email : {0} |", uxEmail.Text)
            strParams.AppendFormat("@p_sender_post_code : {0} |", uxPostCode.Text)
            strParams.AppendFormat("@p_sender_description : {0} |", uxDescription.Text)

            ' An empty box becomes 0. Text that is not a number throws FormatException, and the
            ' decimal is written with the current culture's decimal separator, for example
            ' "1250.5" or "1250,5".
            If String.IsNullOrEmpty(uxFromAmount.Text) Then
                strParams.AppendFormat("@p_from_amount : {0} |", 0)
            Else
                strParams.AppendFormat("@p_from_amount : {0} |", Convert.ToDecimal(uxFromAmount.Text))
            End If

            strParams.AppendFormat("@p_from_currency : {0} |", uxFromCurrency.SelectedValue)


            ' OrElse stops before Convert.ToDecimal when the box is empty. Both "" and "0.00" end
            ' up as the literal 0, and anything else is parsed and written as a decimal.
            If String.IsNullOrEmpty(uxToAmount.Text) OrElse Convert.ToDecimal(uxToAmount.Text) = 0 Then
                strParams.AppendFormat("@p_to_amount : {0} |", 0)
            Else
                strParams.AppendFormat("@p_to_amount : {0} |", Convert.ToDecimal(uxToAmount.Text))
            End If

            strParams.AppendFormat("@p_to_currency : {0} |", uxToCurrency.SelectedValue)
            strParams.AppendFormat("@p_receiver_id : {0} |", uxIDReceiver.Text)
            strParams.AppendFormat("@p_receiver_id_type : {0} |", uxIDTypeReceiver.Text)
            strParams.AppendFormat("@p_receiver_company_name : {0} |", uxCompanyNameReceiver.Text)
            strParams.AppendFormat("@p_receiver_first_name : {0} |", uxFnameReceiver.Text)
            strParams.AppendFormat("@p_receiver_last_name : {0} |", uxLnameReceiver.Text)
            strParams.AppendFormat("@p_receiver_gender : {0} |", uxGenderReceiver.SelectedValue)
            strParams.AppendFormat("@p_receiver_description : {0} |", uxDescriptionReceiver.Text)
            strParams.AppendFormat("@p_receiver_address : {0} |", uxAddressReceiver.Text)
            strParams.AppendFormat("@p_receiver_city : {0} |", uxCityReceiver.Text)
            ' Unlike the sender country, the receiver country is sent as SelectedValue with no
            ' placeholder check, so the placeholder's own value is sent when nothing is chosen.
            strParams.AppendFormat("@p_receiver_country : {0} |", uxCountryReceiver.SelectedValue)
            If (String.IsNullOrEmpty(uxDOBReceiver.Text)) Then
                strParams.AppendFormat("@p_receiver_dob : {0} |", DBNull.Value)
            Else
                strParams.AppendFormat("@p_receiver_dob : {0} |", CDate(uxDOBReceiver.Text).ToString("dd/MM/yyyy"))
            End If

            strParams.AppendFormat("@p_receiver_phone : {0} |", uxPhoneReceiver.Text)
            strParams.AppendFormat("@p_receiver_email : {0} |", uxEmailReceiver.Text)
            strParams.AppendFormat("@p_receiver_relationship : {0} |", uxReceiverRelation.Text)
            ' The bank entries read the fields that uxRecipientBank_SelectedIndexChanged fills, so
            ' that handler must run before this string is built.
            strParams.AppendFormat("@p_Iban : {0} |", uxIBANBank.Text)
            strParams.AppendFormat("@p_swift_code : {0} |", uxSwiftCode.Text)
            strParams.AppendFormat("@p_bank_name : {0} |", uxBankName.Text)
            ' For a list control, Text returns SelectedValue, so this sends the selected country
            ' value rather than its display text.
            strParams.AppendFormat("@p_bank_country : {0} |", uxCountryBank.Text)
            strParams.AppendFormat("@p_bank_address : {0} |", uxAddressBank.Text)
            strParams.AppendFormat("@p_bank_city : {0} |", uxCityBank.Text)
            strParams.AppendFormat("@p_branch_code : {0} |", uxBranchCode.Text)
            strParams.AppendFormat("@p_branch_name : {0} |", uxBranchName.Text)
            strParams.AppendFormat("@p_branch_address : {0} |", uxBranchAddr.Text)
            strParams.AppendFormat("@p_branch_city : {0} |", uxBranchCity.Text)
            strParams.AppendFormat("@p_account_number : {0} |", uxAccNo.Text)
            strParams.AppendFormat("@p_account_name : {0} |", uxAccName.Text)
            strParams.AppendFormat("@p_sending_reason : {0} |", uxSendingReason.SelectedValue)
            strParams.AppendFormat("@p_Note : {0} |", uxNote.Text)
            ' These entries are fixed defaults that are not read from the form. The validated flag
            ' is False here, and GenerateParamsForSave sends True.
            strParams.AppendFormat("@p_OUR : {0} |", 0)
            strParams.AppendFormat("@p_Express : {0} |", 0)
            strParams.AppendFormat("@p_moneynet_transaction_id : {0} |", 0)
            ' The validation string takes the client transaction id from uxClientTrId, while
            ' GenerateParamsForSave always sends 0 for it.
            strParams.AppendFormat("@p_client_transaction_id : {0} |", uxClientTrId.Text)
            strParams.AppendFormat("@p_is_tran_validated : {0} |", False)
            strParams.AppendFormat("@p_send_res_response : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_send_res_message : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_send_res_from_amount : {0} |", 0)
            strParams.AppendFormat("@p_send_res_from_currency : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_send_res_to_amount : {0} |", 0)
            strParams.AppendFormat("@p_send_res_to_currency : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_send_res_exchange_rate : {0} |", 0)
            strParams.AppendFormat("@p_send_res_mid_rate : {0} |", 0)
            strParams.AppendFormat("@p_send_res_fee_amount : {0} |", 0)
            strParams.AppendFormat("@p_send_res_fee_currency : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_send_res_date_time : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_ack_res_response : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_ack_res_status : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_ack_res_correspondent : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_ack_res_message : {0} |", DBNull.Value)
            strParams.AppendFormat("@p_is_reversal_required : {0} |", False)
            strParams.AppendFormat("@p_is_reversed : {0} |", False)
            strParams.AppendFormat("@p_reversal_last_error : {0} |", DBNull.Value)
            ' The last entry ends with a space and no " |", following the same pattern as
            ' TransferReport's string.
            strParams.AppendFormat("@p_debtor_iban : {0} ", uxDebIBAN.Text)

            Return strParams

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Private Function GenerateParamsForSave() As StringBuilder
        Try
            Dim strParams As StringBuilder = New StringBuilder()
            strParams.AppendFormat("@p_mniId : {0} |", 0)
            ' ToShortDateString follows the server's current culture. Both this date and
            ' @p_CreatedOn therefore change format with the culture, unlike the fixed dd/MM/yyyy
            ' of the validation string.
            strParams.AppendFormat("@p_mniDate: {0} |", DateTime.Now.ToShortDateString())
            ' Reads values kept in ViewState by earlier steps of the page. If a key was never
            ' stored, the Nothing argument formats as empty text instead of throwing.
            strParams.AppendFormat("@p_orgElementId: {0} |", ViewState("OrgID"))
            strParams.AppendFormat("@p_AccountId: {0} |", ViewState("accountId"))
            strParams.AppendFormat("@p_sender_id: {0} |", uxIDSender.Text)
            strParams.AppendFormat("@p_sender_id_type: {0} |", uxIdTypeSender.Text)
            strParams.AppendFormat("@p_sender_company_name: {0} |", uxCompanyNameSender.Text)
            strParams.AppendFormat("@p_sender_first_name: {0} |", uxFNameSender.Text)
            strParams.AppendFormat("@p_sender_last_name: {0} |", uxLNameSender.Text)
            strParams.AppendFormat("@p_sender_gender: {0} |", uxGender.SelectedValue)
            strParams.AppendFormat("@p_sender_address: {0} |", uxAddress.Text)
            strParams.AppendFormat("@p_sender_city: {0} |", uxCity.Text)
            If uxCountry.SelectedIndex = 0 Then
                strParams.AppendFormat("@p_sender_country: {0} |", DBNull.Value)
            Else
                strParams.AppendFormat("@p_sender_country: {0} |", uxCountry.SelectedValue)

            End If

            strParams.AppendFormat("@p_sender_phone: {0} |", uxPhone.Text)
            If String.IsNullOrEmpty(uxDOB.Text) Then
                strParams.AppendFormat("@p_sender_dob: {0} |", DBNull.Value)
            Else
                ' The date of birth is also written with ToShortDateString here, so the same typed
                ' date can reach the validation and save strings in two different layouts.
                strParams.AppendFormat("@p_sender_dob: {0} |", CDate(uxDOB.Text).ToShortDateString())
            End If
            strParams.AppendFormat("@p_sender_email: {0} |", uxEmail.Text)
            strParams.AppendFormat("@p_sender_post_code: {0} |", uxPostCode.Text)
            strParams.AppendFormat("@p_sender_description: {0} |", uxDescription.Text)

            If String.IsNullOrEmpty(uxFromAmount.Text) Then
                strParams.AppendFormat("@p_from_amount: {0} |", 0)
            Else
                strParams.AppendFormat("@p_from_amount: {0} |", Convert.ToDecimal(uxFromAmount.Text))
            End If

            strParams.AppendFormat("@p_from_currency: {0} |", uxFromCurrency.SelectedValue)

            ' Only emptiness is special-cased. "0" or "0.00" is parsed and written as the decimal
            ' 0, which gives the same value the validation string sends.
            If String.IsNullOrEmpty(uxToAmount.Text) Then
                strParams.AppendFormat("@p_to_amount: {0} |", 0)
            Else
                strParams.AppendFormat("@p_to_amount: {0} |", Convert.ToDecimal(uxToAmount.Text))
            End If

            strParams.AppendFormat("@p_to_currency: {0} |", uxToCurrency.SelectedValue)
            strParams.AppendFormat("@p_receiver_id: {0} |", uxIDReceiver.Text)
            strParams.AppendFormat("@p_receiver_id_type: {0} |", uxIDTypeReceiver.Text)
            strParams.AppendFormat("@p_receiver_company_name: {0} |", uxCompanyNameReceiver.Text)
            strParams.AppendFormat("@p_receiver_first_name: {0} |", uxFnameReceiver.Text)
            strParams.AppendFormat("@p_receiver_last_name: {0} |", uxLnameReceiver.Text)
            strParams.AppendFormat("@p_receiver_gender: {0} |", uxGenderReceiver.SelectedValue)
            strParams.AppendFormat("@p_receiver_description: {0} |", uxDescriptionReceiver.Text)
            strParams.AppendFormat("@p_receiver_address: {0} |", uxAddressReceiver.Text)
            strParams.AppendFormat("@p_receiver_city: {0} |", uxCityReceiver.Text)
            strParams.AppendFormat("@p_receiver_country: {0} |", uxCountryReceiver.SelectedValue)
            If (String.IsNullOrEmpty(uxDOBReceiver.Text)) Then
                strParams.AppendFormat("@p_receiver_dob: {0} |", DBNull.Value)
            Else
                strParams.AppendFormat("@p_receiver_dob: {0} |", CDate(uxDOBReceiver.Text).ToShortDateString())
            End If

            strParams.AppendFormat("@p_receiver_phone: {0} |", uxPhoneReceiver.Text)
            strParams.AppendFormat("@p_receiver_email: {0} |", uxEmailReceiver.Text)
            strParams.AppendFormat("@p_receiver_relationship: {0} |", uxReceiverRelation.Text)
            strParams.AppendFormat("@p_Iban: {0} |", uxIBANBank.Text)
            strParams.AppendFormat("@p_swift_code: {0} |", uxSwiftCode.Text)
            strParams.AppendFormat("@p_bank_name: {0} |", uxBankName.Text)
            strParams.AppendFormat("@p_bank_country: {0} |", uxCountryBank.Text)
            strParams.AppendFormat("@p_bank_address: {0} |", uxAddressBank.Text)
            strParams.AppendFormat("@p_bank_city: {0} |", uxCityBank.Text)
            strParams.AppendFormat("@p_branch_code: {0} |", uxBranchCode.Text)
            strParams.AppendFormat("@p_branch_name: {0} |", uxBranchName.Text)
            strParams.AppendFormat("@p_branch_address: {0} |", uxBranchAddr.Text)
            strParams.AppendFormat("@p_branch_city: {0} |", uxBranchCity.Text)
            strParams.AppendFormat("@p_account_number: {0} |", uxAccNo.Text)
            strParams.AppendFormat("@p_account_name: {0} |", uxAccName.Text)
            strParams.AppendFormat("@p_sending_reason: {0} |", uxSendingReason.SelectedValue)
            strParams.AppendFormat("@p_Note: {0} |", uxNote.Text)
            strParams.AppendFormat("@p_OUR: {0} |", 0)
            strParams.AppendFormat("@p_Express: {0} |", 0)
            strParams.AppendFormat("@p_moneynet_transaction_id: {0} |", 0)
            ' The client transaction id is fixed at 0 and the validated flag at True in the save
            ' string.
            strParams.AppendFormat("@p_client_transaction_id: {0} |", 0)
            strParams.AppendFormat("@p_is_tran_validated: {0} |", True)
            strParams.AppendFormat("@p_CreatedBy: {0} |", 1)
            strParams.AppendFormat("@p_CreatedOn: {0} |", DateTime.Now.ToShortDateString())
            strParams.AppendFormat("@P_Error: {0} |", String.Empty)
            strParams.AppendFormat("@P_IBClientId: {0} |", SessionHelper.LoggedInClientId)
            ' AppendFormat with no arguments appends the text as it stands. This is the final
            ' entry, with no separator and no trailing space.
            strParams.AppendFormat("@p_Channel: 2")
            Return strParams
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Builds the recipient save string in one of three shapes. With isConfirmation nonzero it
    ''' builds mode 2, with isDeletion nonzero mode 3, and otherwise mode 1 from the form fields.
    ''' The Integers are tested as Booleans and confirmation is checked first, so (1, 1) builds a
    ''' confirmation. uxConfirmBenFinal_Click passes (1, 0) and uxDeleteReceipientGrid_RowCommand
    ''' passes (0, 1).
    ''' </summary>
    Private Function GenerateParamsForRecipient(Optional ByVal isConfirmation As Integer = 0, Optional ByVal isDeletion As Integer = 0) As StringBuilder
        Try

            Dim strParams As StringBuilder = New StringBuilder()

            If isConfirmation Then
                ' The id is not a parameter: the caller must have stored it in uxselectedRecipient
                ' beforehand. The hidden field's text is written as is, so an empty field sends an
                ' empty id.
                strParams.AppendFormat("@p_ReceipientID : {0} |", uxselectedRecipient.Value)
                strParams.AppendFormat("@p_Mode : {0} |", 2)
                strParams.AppendFormat("@p_Error : {0} |", String.Empty)
                strParams.AppendFormat("@p_OutId : {0} ", 0)
            ElseIf isDeletion Then
                strParams.AppendFormat("@p_ReceipientID : {0} |", uxselectedRecipient.Value)
                strParams.AppendFormat("@p_Mode : {0} |", 3)
                ' The deletion shape is shorter. It ends at @p_Error with a trailing space and has
                ' no @p_OutId entry.
                strParams.AppendFormat("@p_Error : {0} ", String.Empty)
            Else
                ' Val turns an empty hidden field into 0, so adding a new recipient sends id 0.
                ' After uxModifyRec_RowCommand has stored, for example, "42", the same call sends
                ' 42, and Val("42abc") would also give 42.
                strParams.AppendFormat("@p_ReceipientID : {0} |", Val(modifyRecId.Value))
                strParams.AppendFormat("@p_LoginID : {0} |", SessionHelper.User.UserId)
                strParams.AppendFormat("@p_Mode : {0} |", 1)
                strParams.AppendFormat("@p_CompayName : {0} |", uxReceiverCompany.Text)
                strParams.AppendFormat("@p_FName : {0} |", uxReceiverFname.Text)
                strParams.AppendFormat("@p_LName : {0} |", uxReceiverLname.Text)
                strParams.AppendFormat("@p_City : {0} |", uxReceiverCity.Text)
                strParams.AppendFormat("@p_Address : {0} |", uxReceiverAddress.Text)
                ' The gender list's SelectedValue is sent as is. uxModifyRec_RowCommand sets it to
                ' 0 when the row has no gender, so that value is saved back unless the customer
                ' changes it.
                strParams.AppendFormat("@p_Gender : {0} |", uxReceiverGender.SelectedValue)
                strParams.AppendFormat("@p_Phone : {0} |", uxReceiverPhone.Text)
                strParams.AppendFormat("@p_Email : {0} |", uxReceiverEmail.Text)
                strParams.AppendFormat("@p_Country : {0} |", uxReceiverCountry.SelectedValue)
                strParams.AppendFormat("@p_IDType : {0} |", uxReceiverIDType.Text)
                strParams.AppendFormat("@p_IDNumber : {0} |", uxReceiverID.Text)
                strParams.AppendFormat("@p_RelationShip : {0} |", uxReceiverRel.Text)
                ' With an empty date box the @p_DOB entry is left out entirely rather than sent
                ' empty. When present, it is parsed by CDate and written in the current culture's
                ' short date format.
                If uxReceiverDOB.Text <> String.Empty Then
                    strParams.AppendFormat("@p_DOB : {0} |", CDate(uxReceiverDOB.Text).ToShortDateString())
                End If
                ' uxModifyRec_RowCommand does not fill this description box, so an update sends
                ' whatever text the box currently holds.
                strParams.AppendFormat("@p_Description : {0} |", uxReceiverDecription.Text)

                strParams.AppendFormat("@p_Error : {0} |", String.Empty)
                strParams.AppendFormat("@p_OutId : {0} ", 0)

            End If

            Return strParams
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Same three-shape pattern as GenerateParamsForRecipient, for bank entries. The confirmation
    ''' and deletion shapes read uxselectedrecbankid, and the mode 1 shape reads the bank form and
    ''' uxmodifyBankId. uxConfRecBankFinal_Click passes (1, 0) and
    ''' uxDeleteReceipientBankGrid_RowCommand passes (0, 1).
    ''' </summary>
    Private Function GenerateParamsForRecipientBank(Optional ByVal isConfirmation As Integer = 0, Optional ByVal isDeletion As Integer = 0) As StringBuilder
        Try

            Dim strParams As StringBuilder = New StringBuilder()


            If isConfirmation Then

                strParams.AppendFormat("@p_ReceipientBankID : {0} |", uxselectedrecbankid.Value)
                strParams.AppendFormat("@p_Mode : {0} |", 2)
                strParams.AppendFormat("@p_Error : {0} |", String.Empty)
                strParams.AppendFormat("@p_OutId : {0} ", 0)
            ElseIf isDeletion Then

                strParams.AppendFormat("@p_ReceipientBankID : {0} |", uxselectedrecbankid.Value)
                strParams.AppendFormat("@p_Mode : {0} |", 3)
                strParams.AppendFormat("@p_Error : {0} ", String.Empty)
            Else
                ' An empty uxmodifyBankId gives 0 through Val. Once uxModifyBank_RowCommand has
                ' stored the row's id, the same call sends that id.
                strParams.AppendFormat("@p_ReceipientBankID : {0} |", Val(uxmodifyBankId.Value))
                ' The recipient list's selected value links the bank entry to a recipient.
                ' uxModifyBank_RowCommand sets it from the loaded row.
                strParams.AppendFormat("@p_ReceipientID : {0} |", uxbankrecipient.SelectedValue)
                strParams.AppendFormat("@p_Mode : {0} |", 1)
                strParams.AppendFormat("@p_BankName : {0} |", uxbankbankName.Text)
                strParams.AppendFormat("@p_BranchCode : {0} |", uxBankBranchCode.Text)
                strParams.AppendFormat("@p_BranchName : {0} |", uxBankBranchName.Text)
                strParams.AppendFormat("@p_City : {0} |", uxbankCity.Text)
                strParams.AppendFormat("@p_Address : {0} |", uxBankAddress.Text)
                strParams.AppendFormat("@p_Country : {0} |", uxbankCountry.SelectedValue)
                strParams.AppendFormat("@p_SwiftCode : {0} |", uxBankSwiftCode.Text)
                strParams.AppendFormat("@p_IBAN : {0} |", uxBankIBAN.Text)
                strParams.AppendFormat("@p_AccountNumber : {0} |", uxBankAccNo.Text)
                strParams.AppendFormat("@p_AccountName : {0} |", uxBankAccName.Text)
                strParams.AppendFormat("@p_BranchAddress : {0} |", uxbankbranchAddress.Text)
                strParams.AppendFormat("@p_BranchCity : {0} |", uxbankbranchCity.Text)
                strParams.AppendFormat("@p_Error : {0} |", String.Empty)
                strParams.AppendFormat("@p_OutId : {0} ", 0)
            End If
            Return strParams
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Switches the page to one view. It clears the form through Clear(), hides the message board
    ''' and all eight view panels, then shows the single panel matching the given control ID. An ID
    ''' matching no Case leaves every panel hidden. Each radio handler and the home buttons call
    ''' this first, before filling grids, so a grid is bound into a panel that is already visible.
    ''' </summary>
    Private Sub ManagePanels(Options As String)
        ' Clear() runs on every switch, so values typed into one view do not carry into the next.
        Clear()
        Page.Master.FindControl("uxMessageBoardDiv").Visible = False
        uxMain.Visible = False
        uxmoneyNetTransfer.Visible = False
        uxManageReceipientdIV.Visible = False
        uxManageReceipientBankdIV.Visible = False
        uxConfirmReceipientDiv.Visible = False
        uxConfirmReceipientBankDiv.Visible = False
        uxDeleteReceipientDiv.Visible = False
        uxDeleteReceipientBankDiv.Visible = False

        ' The cases compare against the radio buttons' ID strings. Callers must pass a control's
        ' ID, not its text or client id.
        Select Case Options
            Case uxManageReceipient.ID
                uxManageReceipientdIV.Visible = True
            Case uxConfirmReceipient.ID
                uxConfirmReceipientDiv.Visible = True
            Case uxManageReceipientBank.ID
                uxManageReceipientBankdIV.Visible = True
            Case uxConfirmReceipientBank.ID
                uxConfirmReceipientBankDiv.Visible = True
            Case uxMakePayment.ID
                uxmoneyNetTransfer.Visible = True
                ' Only the payment case shows AccDetails. ManagePanels does not hide it in the
                ' other cases, so it keeps whatever visibility it already had.
                AccDetails.Visible = True

            ' Only the home case unchecks every option radio. Choosing the same option again after
            ' returning home is then a change in checked state, and its CheckedChanged handler
            ' runs again.
            Case uxMain.ID
                uxMain.Visible = True
                uxManageReceipient.Checked = False
                uxConfirmReceipient.Checked = False
                uxManageReceipientBank.Checked = False
                uxConfirmReceipientBank.Checked = False
                uxMakePayment.Checked = False
                uxDeleteReceipient.Checked = False
                uxDeleteReceipientBank.Checked = False
            Case uxDeleteReceipient.ID
                uxDeleteReceipientDiv.Visible = True
            Case uxDeleteReceipientBank.ID
                uxDeleteReceipientBankDiv.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' The panel switch runs first, then the sender step is shown and the account grid is bound.
    ''' Because the grid is bound after ManagePanels, the Clear() call there cannot undo it.
    ''' </summary>
    Private Sub uxMakePayment_CheckedChanged(sender As Object, e As EventArgs) Handles uxMakePayment.CheckedChanged
        ManagePanels(uxMakePayment.ID)
        ShowPanel(uxSenderPnl.ID, False)
        BindAccountGrid()
    End Sub

    ''' <summary>
    ''' One handler serves eight buttons: uxGoHome and seven back buttons. It drops the stored
    ''' "Receipt" value from ViewState before showing the main view.
    ''' </summary>
    Private Sub uxbackMain_Click(sender As Object, e As EventArgs) Handles uxGoHome.Click, uxbackMain.Click, uxbackMain1.Click, uxbackMain3.Click, uxbackMain2.Click, uxBackMain4.Click, uxBackMain5.Click, uxBackMain6.Click
        ViewState("Receipt") = Nothing
        ManagePanels(uxMain.ID)
    End Sub
    ''' <summary>
    ''' Resets the confirmation view to its starting state. The grid is bound to Nothing so rows
    ''' from an earlier load are not shown if the new load finds none.
    ''' </summary>
    Private Sub ManageRecipient()

        uxConfirmRecipientList.Visible = False
        uxConfirmRecipient.Visible = False
        uxConfirmRecipientPass.Visible = False
        uxConFirmBenProfile.Visible = False
        uxConFirmBenLogin.Visible = False
        uxConfirmRecipientGrid.DataSource = Nothing
        uxConfirmRecipientGrid.DataBind()

    End Sub

    ''' <summary>
    ''' Shows the recipient confirmation view and lists the user's recipients.
    ''' uxConfirmBenFinal_Click also calls this handler with Nothing for both arguments to redraw
    ''' the list after a confirmation, and it reads neither. The third argument to LoadReceipient is
    ''' 0 here, where uxModifyRec_RowCommand passes -1.
    ''' </summary>
    Private Sub uxConfirmReceipient_CheckedChanged(sender As Object, e As EventArgs) Handles uxConfirmReceipient.CheckedChanged

        Try
            ' ManagePanels must run before ManageRecipient. Otherwise Clear() inside ManagePanels
            ' would run after the confirmation controls were reset.
            ManagePanels(uxConfirmReceipient.ID)
            ManageRecipient()

            Dim client As New MoneyNetClient
            Dim ds As DataSet = client.LoadReceipient(SessionHelper.User.UserId, 0, 0)

            ' Only a first table with at least one row is bound and reveals the list. In every
            ' other case the list stays hidden by ManageRecipient.
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                uxConfirmRecipientGrid.DataSource = ds
                uxConfirmRecipientGrid.DataBind()
                uxConfirmRecipientList.Visible = True
            Else
                ' Thrown so the catch shows the text as an error. After the last pending recipient
                ' is confirmed, the redraw in uxConfirmBenFinal_Click raises this message before
                ' that handler shows its own success message.
                Throw New ApplicationException("No Records exists for confirmation.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub
End Class
