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

    Private Sub uxRecipientBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxRecipientBank.SelectedIndexChanged
        Try
            Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            If uxRecipientBank.SelectedValue = "Select" Then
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
                Dim ds As DataSet = client.LoadReceipientsBank(uxRecipient.SelectedValue, uxRecipientBank.SelectedValue, 1, SessionHelper.User.UserId)
                If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    Dim dr As DataRow = ds.Tables(0).Rows(0)
                    If (Not IsDBNull(dr("country"))) Then
                        uxCountryBank.SelectedValue = dr("country").ToString()
                    Else
                        uxCountryBank.SelectedValue = 0
                    End If


                    If (Not IsDBNull(dr("City"))) Then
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


    Private Function GenerateXMLForValidation() As StringBuilder
        Try
            Dim strXML As StringBuilder = New StringBuilder()
            strXML.AppendFormat("@p_sender_id : {0} |", uxIDSender.Text)
            strXML.AppendFormat("@p_sender_id_type : {0} |", uxIdTypeSender.Text)
            strXML.AppendFormat("@p_sender_company_name : {0} |", uxCompanyNameSender.Text)
            strXML.AppendFormat("@p_sender_first_name : {0} |", uxFNameSender.Text)
            strXML.AppendFormat("@p_sender_last_name : {0} |", uxLNameSender.Text)
            strXML.AppendFormat("@p_sender_gender : {0} |", uxGender.SelectedValue)
            strXML.AppendFormat("@p_sender_address : {0} |", uxAddress.Text)
            strXML.AppendFormat("@p_sender_city : {0} |", uxCity.Text)
            If uxCountry.SelectedIndex = 0 Then
                strXML.AppendFormat("@p_sender_country : {0} |", DBNull.Value)
            Else
                strXML.AppendFormat("@p_sender_country : {0} |", uxCountry.SelectedValue)

            End If

            strXML.AppendFormat("@p_sender_phone : {0} |", uxPhone.Text)
            If String.IsNullOrEmpty(uxDOB.Text) Then
                strXML.AppendFormat("@p_sender_dob : {0} |", DBNull.Value)
            Else
                strXML.AppendFormat("@p_sender_dob : {0} |", CDate(uxDOB.Text).ToString("dd/MM/yyyy"))
            End If
            strXML.AppendFormat("@p_sender_email : {0} |", uxEmail.Text)
            strXML.AppendFormat("@p_sender_post_code : {0} |", uxPostCode.Text)
            strXML.AppendFormat("@p_sender_description : {0} |", uxDescription.Text)

            If String.IsNullOrEmpty(uxFromAmount.Text) Then
                strXML.AppendFormat("@p_from_amount : {0} |", 0)
            Else
                strXML.AppendFormat("@p_from_amount : {0} |", Convert.ToDecimal(uxFromAmount.Text))
            End If

            strXML.AppendFormat("@p_from_currency : {0} |", uxFromCurrency.SelectedValue)


            If String.IsNullOrEmpty(uxToAmount.Text) OrElse Convert.ToDecimal(uxToAmount.Text) = 0 Then
                strXML.AppendFormat("@p_to_amount : {0} |", 0)
            Else
                strXML.AppendFormat("@p_to_amount : {0} |", Convert.ToDecimal(uxToAmount.Text))
            End If

            strXML.AppendFormat("@p_to_currency : {0} |", uxToCurrency.SelectedValue)
            strXML.AppendFormat("@p_receiver_id : {0} |", uxIDReceiver.Text)
            strXML.AppendFormat("@p_receiver_id_type : {0} |", uxIDTypeReceiver.Text)
            strXML.AppendFormat("@p_receiver_company_name : {0} |", uxCompanyNameReceiver.Text)
            strXML.AppendFormat("@p_receiver_first_name : {0} |", uxFnameReceiver.Text)
            strXML.AppendFormat("@p_receiver_last_name : {0} |", uxLnameReceiver.Text)
            strXML.AppendFormat("@p_receiver_gender : {0} |", uxGenderReceiver.SelectedValue)
            strXML.AppendFormat("@p_receiver_description : {0} |", uxDescriptionReceiver.Text)
            strXML.AppendFormat("@p_receiver_address : {0} |", uxAddressReceiver.Text)
            strXML.AppendFormat("@p_receiver_city : {0} |", uxCityReceiver.Text)
            strXML.AppendFormat("@p_receiver_country : {0} |", uxCountryReceiver.SelectedValue)
            If (String.IsNullOrEmpty(uxDOBReceiver.Text)) Then
                strXML.AppendFormat("@p_receiver_dob : {0} |", DBNull.Value)
            Else
                strXML.AppendFormat("@p_receiver_dob : {0} |", CDate(uxDOBReceiver.Text).ToString("dd/MM/yyyy"))
            End If

            strXML.AppendFormat("@p_receiver_phone : {0} |", uxPhoneReceiver.Text)
            strXML.AppendFormat("@p_receiver_email : {0} |", uxEmailReceiver.Text)
            strXML.AppendFormat("@p_receiver_relationship : {0} |", uxReceiverRelation.Text)
            strXML.AppendFormat("@p_Iban : {0} |", uxIBANBank.Text)
            strXML.AppendFormat("@p_swift_code : {0} |", uxSwiftCode.Text)
            strXML.AppendFormat("@p_bank_name : {0} |", uxBankName.Text)
            strXML.AppendFormat("@p_bank_country : {0} |", uxCountryBank.Text)
            strXML.AppendFormat("@p_bank_address : {0} |", uxAddressBank.Text)
            strXML.AppendFormat("@p_bank_city : {0} |", uxCityBank.Text)
            strXML.AppendFormat("@p_branch_code : {0} |", uxBranchCode.Text)
            strXML.AppendFormat("@p_branch_name : {0} |", uxBranchName.Text)
            strXML.AppendFormat("@p_branch_address : {0} |", uxBranchAddr.Text)
            strXML.AppendFormat("@p_branch_city : {0} |", uxBranchCity.Text)
            strXML.AppendFormat("@p_account_number : {0} |", uxAccNo.Text)
            strXML.AppendFormat("@p_account_name : {0} |", uxAccName.Text)
            strXML.AppendFormat("@p_sending_reason : {0} |", uxSendingReason.SelectedValue)
            strXML.AppendFormat("@p_Note : {0} |", uxNote.Text)
            strXML.AppendFormat("@p_OUR : {0} |", 0)
            strXML.AppendFormat("@p_Express : {0} |", 0)
            strXML.AppendFormat("@p_moneynet_transaction_id : {0} |", 0)
            strXML.AppendFormat("@p_client_transaction_id : {0} |", uxClientTrId.Text)
            strXML.AppendFormat("@p_is_tran_validated : {0} |", False)
            strXML.AppendFormat("@p_send_res_response : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_send_res_message : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_send_res_from_amount : {0} |", 0)
            strXML.AppendFormat("@p_send_res_from_currency : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_send_res_to_amount : {0} |", 0)
            strXML.AppendFormat("@p_send_res_to_currency : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_send_res_exchange_rate : {0} |", 0)
            strXML.AppendFormat("@p_send_res_mid_rate : {0} |", 0)
            strXML.AppendFormat("@p_send_res_fee_amount : {0} |", 0)
            strXML.AppendFormat("@p_send_res_fee_currency : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_send_res_date_time : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_ack_res_response : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_ack_res_status : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_ack_res_correspondent : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_ack_res_message : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_is_reversal_required : {0} |", False)
            strXML.AppendFormat("@p_is_reversed : {0} |", False)
            strXML.AppendFormat("@p_reversal_last_error : {0} |", DBNull.Value)
            strXML.AppendFormat("@p_debtor_iban : {0} ", uxDebIBAN.Text)

            Return strXML

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Private Function GenerateXMLForSave() As StringBuilder
        Try
            Dim strXML As StringBuilder = New StringBuilder()
            strXML.AppendFormat("@p_mniId : {0} |", 0)
            strXML.AppendFormat("@p_mniDate: {0} |", DateTime.Now.ToShortDateString())
            strXML.AppendFormat("@p_orgElementId: {0} |", ViewState("OrgID"))
            strXML.AppendFormat("@p_AccountId: {0} |", ViewState("accountId"))
            strXML.AppendFormat("@p_sender_id: {0} |", uxIDSender.Text)
            strXML.AppendFormat("@p_sender_id_type: {0} |", uxIdTypeSender.Text)
            strXML.AppendFormat("@p_sender_company_name: {0} |", uxCompanyNameSender.Text)
            strXML.AppendFormat("@p_sender_first_name: {0} |", uxFNameSender.Text)
            strXML.AppendFormat("@p_sender_last_name: {0} |", uxLNameSender.Text)
            strXML.AppendFormat("@p_sender_gender: {0} |", uxGender.SelectedValue)
            strXML.AppendFormat("@p_sender_address: {0} |", uxAddress.Text)
            strXML.AppendFormat("@p_sender_city: {0} |", uxCity.Text)
            If uxCountry.SelectedIndex = 0 Then
                strXML.AppendFormat("@p_sender_country: {0} |", DBNull.Value)
            Else
                strXML.AppendFormat("@p_sender_country: {0} |", uxCountry.SelectedValue)

            End If

            strXML.AppendFormat("@p_sender_phone: {0} |", uxPhone.Text)
            If String.IsNullOrEmpty(uxDOB.Text) Then
                strXML.AppendFormat("@p_sender_dob: {0} |", DBNull.Value)
            Else
                strXML.AppendFormat("@p_sender_dob: {0} |", CDate(uxDOB.Text).ToShortDateString())
            End If
            strXML.AppendFormat("@p_sender_email: {0} |", uxEmail.Text)
            strXML.AppendFormat("@p_sender_post_code: {0} |", uxPostCode.Text)
            strXML.AppendFormat("@p_sender_description: {0} |", uxDescription.Text)

            If String.IsNullOrEmpty(uxFromAmount.Text) Then
                strXML.AppendFormat("@p_from_amount: {0} |", 0)
            Else
                strXML.AppendFormat("@p_from_amount: {0} |", Convert.ToDecimal(uxFromAmount.Text))
            End If

            strXML.AppendFormat("@p_from_currency: {0} |", uxFromCurrency.SelectedValue)

            If String.IsNullOrEmpty(uxToAmount.Text) Then
                strXML.AppendFormat("@p_to_amount: {0} |", 0)
            Else
                strXML.AppendFormat("@p_to_amount: {0} |", Convert.ToDecimal(uxToAmount.Text))
            End If

            strXML.AppendFormat("@p_to_currency: {0} |", uxToCurrency.SelectedValue)
            strXML.AppendFormat("@p_receiver_id: {0} |", uxIDReceiver.Text)
            strXML.AppendFormat("@p_receiver_id_type: {0} |", uxIDTypeReceiver.Text)
            strXML.AppendFormat("@p_receiver_company_name: {0} |", uxCompanyNameReceiver.Text)
            strXML.AppendFormat("@p_receiver_first_name: {0} |", uxFnameReceiver.Text)
            strXML.AppendFormat("@p_receiver_last_name: {0} |", uxLnameReceiver.Text)
            strXML.AppendFormat("@p_receiver_gender: {0} |", uxGenderReceiver.SelectedValue)
            strXML.AppendFormat("@p_receiver_description: {0} |", uxDescriptionReceiver.Text)
            strXML.AppendFormat("@p_receiver_address: {0} |", uxAddressReceiver.Text)
            strXML.AppendFormat("@p_receiver_city: {0} |", uxCityReceiver.Text)
            strXML.AppendFormat("@p_receiver_country: {0} |", uxCountryReceiver.SelectedValue)
            If (String.IsNullOrEmpty(uxDOBReceiver.Text)) Then
                strXML.AppendFormat("@p_receiver_dob: {0} |", DBNull.Value)
            Else
                strXML.AppendFormat("@p_receiver_dob: {0} |", CDate(uxDOBReceiver.Text).ToShortDateString())
            End If

            strXML.AppendFormat("@p_receiver_phone: {0} |", uxPhoneReceiver.Text)
            strXML.AppendFormat("@p_receiver_email: {0} |", uxEmailReceiver.Text)
            strXML.AppendFormat("@p_receiver_relationship: {0} |", uxReceiverRelation.Text)
            strXML.AppendFormat("@p_Iban: {0} |", uxIBANBank.Text)
            strXML.AppendFormat("@p_swift_code: {0} |", uxSwiftCode.Text)
            strXML.AppendFormat("@p_bank_name: {0} |", uxBankName.Text)
            strXML.AppendFormat("@p_bank_country: {0} |", uxCountryBank.Text)
            strXML.AppendFormat("@p_bank_address: {0} |", uxAddressBank.Text)
            strXML.AppendFormat("@p_bank_city: {0} |", uxCityBank.Text)
            strXML.AppendFormat("@p_branch_code: {0} |", uxBranchCode.Text)
            strXML.AppendFormat("@p_branch_name: {0} |", uxBranchName.Text)
            strXML.AppendFormat("@p_branch_address: {0} |", uxBranchAddr.Text)
            strXML.AppendFormat("@p_branch_city: {0} |", uxBranchCity.Text)
            strXML.AppendFormat("@p_account_number: {0} |", uxAccNo.Text)
            strXML.AppendFormat("@p_account_name: {0} |", uxAccName.Text)
            strXML.AppendFormat("@p_sending_reason: {0} |", uxSendingReason.SelectedValue)
            strXML.AppendFormat("@p_Note: {0} |", uxNote.Text)
            strXML.AppendFormat("@p_OUR: {0} |", 0)
            strXML.AppendFormat("@p_Express: {0} |", 0)
            strXML.AppendFormat("@p_moneynet_transaction_id: {0} |", 0)
            strXML.AppendFormat("@p_client_transaction_id: {0} |", 0)
            strXML.AppendFormat("@p_is_tran_validated: {0} |", True)
            strXML.AppendFormat("@p_CreatedBy: {0} |", 1)
            strXML.AppendFormat("@p_CreatedOn: {0} |", DateTime.Now.ToShortDateString())
            strXML.AppendFormat("@P_Error: {0} |", String.Empty)
            strXML.AppendFormat("@P_IBClientId: {0} |", SessionHelper.LoggedInClientId)
            strXML.AppendFormat("@p_Channel: 2")
            Return strXML
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function GenerateXMLForRecipient(Optional ByVal isConfirmation As Integer = 0, Optional ByVal isDeletion As Integer = 0) As StringBuilder
        Try

            Dim strXML As StringBuilder = New StringBuilder()

            If isConfirmation Then
                strXML.AppendFormat("@p_ReceipientID : {0} |", uxselectedRecipient.Value)
                strXML.AppendFormat("@p_Mode : {0} |", 2)
                strXML.AppendFormat("@p_Error : {0} |", String.Empty)
                strXML.AppendFormat("@p_OutId : {0} ", 0)
            ElseIf isDeletion Then
                strXML.AppendFormat("@p_ReceipientID : {0} |", uxselectedRecipient.Value)
                strXML.AppendFormat("@p_Mode : {0} |", 3)
                strXML.AppendFormat("@p_Error : {0} ", String.Empty)
            Else
                strXML.AppendFormat("@p_ReceipientID : {0} |", Val(modifyRecId.Value))
                strXML.AppendFormat("@p_LoginID : {0} |", SessionHelper.User.UserId)
                strXML.AppendFormat("@p_Mode : {0} |", 1)
                strXML.AppendFormat("@p_CompayName : {0} |", uxReceiverCompany.Text)
                strXML.AppendFormat("@p_FName : {0} |", uxReceiverFname.Text)
                strXML.AppendFormat("@p_LName : {0} |", uxReceiverLname.Text)
                strXML.AppendFormat("@p_City : {0} |", uxReceiverCity.Text)
                strXML.AppendFormat("@p_Address : {0} |", uxReceiverAddress.Text)
                strXML.AppendFormat("@p_Gender : {0} |", uxReceiverGender.SelectedValue)
                strXML.AppendFormat("@p_Phone : {0} |", uxReceiverPhone.Text)
                strXML.AppendFormat("@p_Email : {0} |", uxReceiverEmail.Text)
                strXML.AppendFormat("@p_Country : {0} |", uxReceiverCountry.SelectedValue)
                strXML.AppendFormat("@p_IDType : {0} |", uxReceiverIDType.Text)
                strXML.AppendFormat("@p_IDNumber : {0} |", uxReceiverID.Text)
                strXML.AppendFormat("@p_RelationShip : {0} |", uxReceiverRel.Text)
                If uxReceiverDOB.Text <> String.Empty Then
                    strXML.AppendFormat("@p_DOB : {0} |", CDate(uxReceiverDOB.Text).ToShortDateString())
                End If
                strXML.AppendFormat("@p_Description : {0} |", uxReceiverDecription.Text)

                strXML.AppendFormat("@p_Error : {0} |", String.Empty)
                strXML.AppendFormat("@p_OutId : {0} ", 0)

            End If

            Return strXML
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function GenerateXMLForRecipientBank(Optional ByVal isConfirmation As Integer = 0, Optional ByVal isDeletion As Integer = 0) As StringBuilder
        Try

            Dim strXML As StringBuilder = New StringBuilder()


            If isConfirmation Then

                strXML.AppendFormat("@p_ReceipientBankID : {0} |", uxselectedrecbankid.Value)
                strXML.AppendFormat("@p_Mode : {0} |", 2)
                strXML.AppendFormat("@p_Error : {0} |", String.Empty)
                strXML.AppendFormat("@p_OutId : {0} ", 0)
            ElseIf isDeletion Then

                strXML.AppendFormat("@p_ReceipientBankID : {0} |", uxselectedrecbankid.Value)
                strXML.AppendFormat("@p_Mode : {0} |", 3)
                strXML.AppendFormat("@p_Error : {0} ", String.Empty)
            Else
                strXML.AppendFormat("@p_ReceipientBankID : {0} |", Val(uxmodifyBankId.Value))
                strXML.AppendFormat("@p_ReceipientID : {0} |", uxbankrecipient.SelectedValue)
                strXML.AppendFormat("@p_Mode : {0} |", 1)
                strXML.AppendFormat("@p_BankName : {0} |", uxbankbankName.Text)
                strXML.AppendFormat("@p_BranchCode : {0} |", uxBankBranchCode.Text)
                strXML.AppendFormat("@p_BranchName : {0} |", uxBankBranchName.Text)
                strXML.AppendFormat("@p_City : {0} |", uxbankCity.Text)
                strXML.AppendFormat("@p_Address : {0} |", uxBankAddress.Text)
                strXML.AppendFormat("@p_Country : {0} |", uxbankCountry.SelectedValue)
                strXML.AppendFormat("@p_SwiftCode : {0} |", uxBankSwiftCode.Text)
                strXML.AppendFormat("@p_IBAN : {0} |", uxBankIBAN.Text)
                strXML.AppendFormat("@p_AccountNumber : {0} |", uxBankAccNo.Text)
                strXML.AppendFormat("@p_AccountName : {0} |", uxBankAccName.Text)
                strXML.AppendFormat("@p_BranchAddress : {0} |", uxbankbranchAddress.Text)
                strXML.AppendFormat("@p_BranchCity : {0} |", uxbankbranchCity.Text)
                strXML.AppendFormat("@p_Error : {0} |", String.Empty)
                strXML.AppendFormat("@p_OutId : {0} ", 0)
            End If
            Return strXML
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub ManagePanels(Options As String)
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
                AccDetails.Visible = True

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

    Private Sub uxMakePayment_CheckedChanged(sender As Object, e As EventArgs) Handles uxMakePayment.CheckedChanged
        ManagePanels(uxMakePayment.ID)
        ShowPanel(uxSenderPnl.ID, False)
        BindAccountGrid()
    End Sub

    Private Sub uxbackMain_CheckedChanged(sender As Object, e As EventArgs) Handles uxGoHome.Click, uxbackMain.Click, uxbackMain1.Click, uxbackMain3.Click, uxbackMain2.Click, uxBackMain4.Click, uxBackMain5.Click, uxBackMain6.Click
        ViewState("Receipt") = Nothing
        ManagePanels(uxMain.ID)
    End Sub
    Private Sub ManageRecipient()

        uxConfirmRecipientList.Visible = False
        uxConfirmRecipient.Visible = False
        uxConfirmRecipientPass.Visible = False
        uxConFirmBenProfile.Visible = False
        uxConFirmBenLogin.Visible = False
        uxConfirmRecipientGrid.DataSource = Nothing
        uxConfirmRecipientGrid.DataBind()

    End Sub

    Private Sub uxConfirmReceipient_CheckedChanged(sender As Object, e As EventArgs) Handles uxConfirmReceipient.CheckedChanged

        Try
            ManagePanels(uxConfirmReceipient.ID)
            ManageRecipient()

            Dim client As New MoneyNetClient
            Dim ds As DataSet = client.LoadReceipient(SessionHelper.User.UserId, 0, 0)

            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                uxConfirmRecipientGrid.DataSource = ds
                uxConfirmRecipientGrid.DataBind()
                uxConfirmRecipientList.Visible = True
            Else
                Throw New ApplicationException("No Records exists for confirmation.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub
End Class
