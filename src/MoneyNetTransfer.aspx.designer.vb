Partial Public Class MoneyNetTransfer
    Inherits System.Web.UI.Page

    '''<summary>
    '''uxManageReceipient control.
    '''</summary>
    Protected WithEvents uxManageReceipient As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxConfirmReceipient control.
    '''</summary>
    Protected WithEvents uxConfirmReceipient As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxManageReceipientBank control.
    '''</summary>
    Protected WithEvents uxManageReceipientBank As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxConfirmReceipientBank control.
    '''</summary>
    Protected WithEvents uxConfirmReceipientBank As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxMakePayment control.
    '''</summary>
    Protected WithEvents uxMakePayment As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxDeleteReceipient control.
    '''</summary>
    Protected WithEvents uxDeleteReceipient As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxDeleteReceipientBank control.
    '''</summary>
    Protected WithEvents uxDeleteReceipientBank As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxMain control.
    '''</summary>
    Protected WithEvents uxMain As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Tst control.
    '''</summary>
    Protected WithEvents Tst As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxaccountdetailsGV control.
    '''</summary>
    Protected WithEvents uxaccountdetailsGV As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''AccDetails control.
    '''</summary>
    Protected WithEvents AccDetails As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxIDSender control.
    '''</summary>
    Protected WithEvents uxIDSender As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxIdTypeSender control.
    '''</summary>
    Protected WithEvents uxIdTypeSender As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxCompanyNameSender control.
    '''</summary>
    Protected WithEvents uxCompanyNameSender As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxFNameSender control.
    '''</summary>
    Protected WithEvents uxFNameSender As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxLNameSender control.
    '''</summary>
    Protected WithEvents uxLNameSender As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxDOB control.
    '''</summary>
    Protected WithEvents uxDOB As Global.ASP.usercontrols_tssipldatepicker_ascx

    '''<summary>
    '''uxGender control.
    '''</summary>
    Protected WithEvents uxGender As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxCountry control.
    '''</summary>
    Protected WithEvents uxCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxCity control.
    '''</summary>
    Protected WithEvents uxCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxPostCode control.
    '''</summary>
    Protected WithEvents uxPostCode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxAddress control.
    '''</summary>
    Protected WithEvents uxAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxPhone control.
    '''</summary>
    Protected WithEvents uxPhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxEmail control.
    '''</summary>
    Protected WithEvents uxEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxDebIBAN control.
    '''</summary>
    Protected WithEvents uxDebIBAN As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxDescription control.
    '''</summary>
    Protected WithEvents uxDescription As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxFromAmount control.
    '''</summary>
    Protected WithEvents uxFromAmount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxFromCurrency control.
    '''</summary>
    Protected WithEvents uxFromCurrency As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxToAmount control.
    '''</summary>
    Protected WithEvents uxToAmount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxToCurrency control.
    '''</summary>
    Protected WithEvents uxToCurrency As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxSendingReason control.
    '''</summary>
    Protected WithEvents uxSendingReason As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxClientTrId control.
    '''</summary>
    Protected WithEvents uxClientTrId As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxNote control.
    '''</summary>
    Protected WithEvents uxNote As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxOUR control.
    '''</summary>
    Protected WithEvents uxOUR As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''uxExpress control.
    '''</summary>
    Protected WithEvents uxExpress As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''uxNextSender control.
    '''</summary>
    Protected WithEvents uxNextSender As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelSender control.
    '''</summary>
    Protected WithEvents uxCancelSender As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxSenderPnl control.
    '''</summary>
    Protected WithEvents uxSenderPnl As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxRecipient control.
    '''</summary>
    Protected WithEvents uxRecipient As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxAddRecipient control.
    '''</summary>
    Protected WithEvents uxAddRecipient As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxRecipientBank control.
    '''</summary>
    Protected WithEvents uxRecipientBank As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxAddRecipientBank control.
    '''</summary>
    Protected WithEvents uxAddRecipientBank As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxIDReceiver control.
    '''</summary>
    Protected WithEvents uxIDReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxIDTypeReceiver control.
    '''</summary>
    Protected WithEvents uxIDTypeReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxCompanyNameReceiver control.
    '''</summary>
    Protected WithEvents uxCompanyNameReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxFnameReceiver control.
    '''</summary>
    Protected WithEvents uxFnameReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxLnameReceiver control.
    '''</summary>
    Protected WithEvents uxLnameReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxDOBReceiver control.
    '''</summary>
    Protected WithEvents uxDOBReceiver As Global.ASP.usercontrols_tssipldatepicker_ascx

    '''<summary>
    '''uxGenderReceiver control.
    '''</summary>
    Protected WithEvents uxGenderReceiver As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxCountryReceiver control.
    '''</summary>
    Protected WithEvents uxCountryReceiver As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxCityReceiver control.
    '''</summary>
    Protected WithEvents uxCityReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxAddressReceiver control.
    '''</summary>
    Protected WithEvents uxAddressReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxPhoneReceiver control.
    '''</summary>
    Protected WithEvents uxPhoneReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxEmailReceiver control.
    '''</summary>
    Protected WithEvents uxEmailReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverRelation control.
    '''</summary>
    Protected WithEvents uxReceiverRelation As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxDescriptionReceiver control.
    '''</summary>
    Protected WithEvents uxDescriptionReceiver As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBackReceiver control.
    '''</summary>
    Protected WithEvents uxBackReceiver As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxNextReceiver control.
    '''</summary>
    Protected WithEvents uxNextReceiver As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelReceiver control.
    '''</summary>
    Protected WithEvents uxCancelReceiver As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxReceiverPnl control.
    '''</summary>
    Protected WithEvents uxReceiverPnl As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxCountryBank control.
    '''</summary>
    Protected WithEvents uxCountryBank As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxBankName control.
    '''</summary>
    Protected WithEvents uxBankName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxCityBank control.
    '''</summary>
    Protected WithEvents uxCityBank As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxAddressBank control.
    '''</summary>
    Protected WithEvents uxAddressBank As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBranchCode control.
    '''</summary>
    Protected WithEvents uxBranchCode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBranchName control.
    '''</summary>
    Protected WithEvents uxBranchName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxSwiftCode control.
    '''</summary>
    Protected WithEvents uxSwiftCode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxIBANBank control.
    '''</summary>
    Protected WithEvents uxIBANBank As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxAccNo control.
    '''</summary>
    Protected WithEvents uxAccNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxAccName control.
    '''</summary>
    Protected WithEvents uxAccName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBranchAddr control.
    '''</summary>
    Protected WithEvents uxBranchAddr As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBranchCity control.
    '''</summary>
    Protected WithEvents uxBranchCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBackBank control.
    '''</summary>
    Protected WithEvents uxBackBank As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxNextBank control.
    '''</summary>
    Protected WithEvents uxNextBank As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelBank control.
    '''</summary>
    Protected WithEvents uxCancelBank As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxBankPnl control.
    '''</summary>
    Protected WithEvents uxBankPnl As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''Literal6 control.
    '''</summary>
    Protected WithEvents Literal6 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxPaymentOTP control.
    '''</summary>
    Protected WithEvents uxPaymentOTP As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxPaymentOTPSend control.
    '''</summary>
    Protected WithEvents uxPaymentOTPSend As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Literal7 control.
    '''</summary>
    Protected WithEvents Literal7 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxPaymentOTPLoginID control.
    '''</summary>
    Protected WithEvents uxPaymentOTPLoginID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxPaymentOTPLoginRow control.
    '''</summary>
    Protected WithEvents uxPaymentOTPLoginRow As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''Literal8 control.
    '''</summary>
    Protected WithEvents Literal8 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxPaymentOTPPass control.
    '''</summary>
    Protected WithEvents uxPaymentOTPPass As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxPaymentOTPPassRow control.
    '''</summary>
    Protected WithEvents uxPaymentOTPPassRow As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxBackPaymentOTP control.
    '''</summary>
    Protected WithEvents uxBackPaymentOTP As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxSave control.
    '''</summary>
    Protected WithEvents uxSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxPaymenyOTPPnl control.
    '''</summary>
    Protected WithEvents uxPaymenyOTPPnl As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxPayToAccFrom control.
    '''</summary>
    Protected WithEvents uxPayToAccFrom As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxPayToAccNo control.
    '''</summary>
    Protected WithEvents uxPayToAccNo As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxPayAmount control.
    '''</summary>
    Protected WithEvents uxPayAmount As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxPayStatus control.
    '''</summary>
    Protected WithEvents uxPayStatus As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxDownloadReceipt control.
    '''</summary>
    Protected WithEvents uxDownloadReceipt As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxGoHome control.
    '''</summary>
    Protected WithEvents uxGoHome As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxPaymentSuccessPanel control.
    '''</summary>
    Protected WithEvents uxPaymentSuccessPanel As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxbackMain control.
    '''</summary>
    Protected WithEvents uxbackMain As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxmoneyNetTransfer control.
    '''</summary>
    Protected WithEvents uxmoneyNetTransfer As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxReceiverID control.
    '''</summary>
    Protected WithEvents uxReceiverID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverIDType control.
    '''</summary>
    Protected WithEvents uxReceiverIDType As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverCompany control.
    '''</summary>
    Protected WithEvents uxReceiverCompany As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverFname control.
    '''</summary>
    Protected WithEvents uxReceiverFname As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverLname control.
    '''</summary>
    Protected WithEvents uxReceiverLname As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverDOB control.
    '''</summary>
    Protected WithEvents uxReceiverDOB As Global.ASP.usercontrols_tssipldatepicker_ascx

    '''<summary>
    '''uxReceiverGender control.
    '''</summary>
    Protected WithEvents uxReceiverGender As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxReceiverCountry control.
    '''</summary>
    Protected WithEvents uxReceiverCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxReceiverCity control.
    '''</summary>
    Protected WithEvents uxReceiverCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverAddress control.
    '''</summary>
    Protected WithEvents uxReceiverAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverPhone control.
    '''</summary>
    Protected WithEvents uxReceiverPhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverEmail control.
    '''</summary>
    Protected WithEvents uxReceiverEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverRel control.
    '''</summary>
    Protected WithEvents uxReceiverRel As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxReceiverDecription control.
    '''</summary>
    Protected WithEvents uxReceiverDecription As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxRegRecipient control.
    '''</summary>
    Protected WithEvents uxRegRecipient As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelRecipient control.
    '''</summary>
    Protected WithEvents uxCancelRecipient As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxModifyRec control.
    '''</summary>
    Protected WithEvents uxModifyRec As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''modifyRecId control.
    '''</summary>
    Protected WithEvents modifyRecId As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''uxbackMain1 control.
    '''</summary>
    Protected WithEvents uxbackMain1 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxManageReceipientdIV control.
    '''</summary>
    Protected WithEvents uxManageReceipientdIV As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxConfirmRecipientGrid control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxConfirmRecipientList control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientList As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxConfReceID control.
    '''</summary>
    Protected WithEvents uxConfReceID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceIDType control.
    '''</summary>
    Protected WithEvents uxConfReceIDType As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceCompany control.
    '''</summary>
    Protected WithEvents uxConfReceCompany As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceFname control.
    '''</summary>
    Protected WithEvents uxConfReceFname As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceLName control.
    '''</summary>
    Protected WithEvents uxConfReceLName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceDOB control.
    '''</summary>
    Protected WithEvents uxConfReceDOB As Global.ASP.usercontrols_tssipldatepicker_ascx

    '''<summary>
    '''uxConfReceGender control.
    '''</summary>
    Protected WithEvents uxConfReceGender As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxConfReceCountry control.
    '''</summary>
    Protected WithEvents uxConfReceCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxConfReceCity control.
    '''</summary>
    Protected WithEvents uxConfReceCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceAddress control.
    '''</summary>
    Protected WithEvents uxConfReceAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfRecePhone control.
    '''</summary>
    Protected WithEvents uxConfRecePhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceEmail control.
    '''</summary>
    Protected WithEvents uxConfReceEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceRelation control.
    '''</summary>
    Protected WithEvents uxConfReceRelation As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfReceDes control.
    '''</summary>
    Protected WithEvents uxConfReceDes As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfirmRec control.
    '''</summary>
    Protected WithEvents uxConfirmRec As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelConfirmRec control.
    '''</summary>
    Protected WithEvents uxCancelConfirmRec As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfirmRecipient control.
    '''</summary>
    Protected WithEvents uxConfirmRecipient As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Literal4 control.
    '''</summary>
    Protected WithEvents Literal4 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxConfirmOTP control.
    '''</summary>
    Protected WithEvents uxConfirmOTP As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxResendConfirmOTP control.
    '''</summary>
    Protected WithEvents uxResendConfirmOTP As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Literal5 control.
    '''</summary>
    Protected WithEvents Literal5 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxConfirmBenLoginID control.
    '''</summary>
    Protected WithEvents uxConfirmBenLoginID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConFirmBenLogin control.
    '''</summary>
    Protected WithEvents uxConFirmBenLogin As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''Literal15 control.
    '''</summary>
    Protected WithEvents Literal15 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxConFirmBenProfilePassword control.
    '''</summary>
    Protected WithEvents uxConFirmBenProfilePassword As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConFirmBenProfile control.
    '''</summary>
    Protected WithEvents uxConFirmBenProfile As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxConfirmBenFinal control.
    '''</summary>
    Protected WithEvents uxConfirmBenFinal As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelBenFinal control.
    '''</summary>
    Protected WithEvents uxCancelBenFinal As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfirmRecipientPass control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientPass As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxselectedRecipient control.
    '''</summary>
    Protected WithEvents uxselectedRecipient As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''uxbackMain3 control.
    '''</summary>
    Protected WithEvents uxbackMain3 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfirmReceipientDiv control.
    '''</summary>
    Protected WithEvents uxConfirmReceipientDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxbankrecipient control.
    '''</summary>
    Protected WithEvents uxbankrecipient As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxbankCountry control.
    '''</summary>
    Protected WithEvents uxbankCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxbankbankName control.
    '''</summary>
    Protected WithEvents uxbankbankName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxbankCity control.
    '''</summary>
    Protected WithEvents uxbankCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankAddress control.
    '''</summary>
    Protected WithEvents uxBankAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankBranchCode control.
    '''</summary>
    Protected WithEvents uxBankBranchCode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankBranchName control.
    '''</summary>
    Protected WithEvents uxBankBranchName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankSwiftCode control.
    '''</summary>
    Protected WithEvents uxBankSwiftCode As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankIBAN control.
    '''</summary>
    Protected WithEvents uxBankIBAN As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankAccNo control.
    '''</summary>
    Protected WithEvents uxBankAccNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankAccName control.
    '''</summary>
    Protected WithEvents uxBankAccName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxbankbranchAddress control.
    '''</summary>
    Protected WithEvents uxbankbranchAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxbankbranchCity control.
    '''</summary>
    Protected WithEvents uxbankbranchCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxBankRegister control.
    '''</summary>
    Protected WithEvents uxBankRegister As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxbankCancel control.
    '''</summary>
    Protected WithEvents uxbankCancel As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxModifyBank control.
    '''</summary>
    Protected WithEvents uxModifyBank As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxmodifyBankId control.
    '''</summary>
    Protected WithEvents uxmodifyBankId As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''uxbackMain2 control.
    '''</summary>
    Protected WithEvents uxbackMain2 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxManageReceipientBankdIV control.
    '''</summary>
    Protected WithEvents uxManageReceipientBankdIV As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxConfBankRec control.
    '''</summary>
    Protected WithEvents uxConfBankRec As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxrecdetails control.
    '''</summary>
    Protected WithEvents uxrecdetails As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>
    '''uxConfirmRecipientBankGrid control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientBankGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxConfirmRecipientBankList control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientBankList As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxconfrecbankCountry control.
    '''</summary>
    Protected WithEvents uxconfrecbankCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxconfrecbanBankame control.
    '''</summary>
    Protected WithEvents uxconfrecbanBankame As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankCity control.
    '''</summary>
    Protected WithEvents uxconfrecbankCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankAddress control.
    '''</summary>
    Protected WithEvents uxconfrecbankAddress As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankBrachCOde control.
    '''</summary>
    Protected WithEvents uxconfrecbankBrachCOde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankBrachName control.
    '''</summary>
    Protected WithEvents uxconfrecbankBrachName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankSwiftCOde control.
    '''</summary>
    Protected WithEvents uxconfrecbankSwiftCOde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankIBAN control.
    '''</summary>
    Protected WithEvents uxconfrecbankIBAN As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankAccNo control.
    '''</summary>
    Protected WithEvents uxconfrecbankAccNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankAccName control.
    '''</summary>
    Protected WithEvents uxconfrecbankAccName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankBrachAddr control.
    '''</summary>
    Protected WithEvents uxconfrecbankBrachAddr As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxconfrecbankBranchCity control.
    '''</summary>
    Protected WithEvents uxconfrecbankBranchCity As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfirmRecipientBank1 control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientBank1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxConfRecBankNext control.
    '''</summary>
    Protected WithEvents uxConfRecBankNext As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfRecBankBack control.
    '''</summary>
    Protected WithEvents uxConfRecBankBack As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfirmRecipientBank control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientBank As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Literal1 control.
    '''</summary>
    Protected WithEvents Literal1 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxConfirmRecipientOTP control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientOTP As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfirmRecipientSendOtp control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientSendOtp As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Literal2 control.
    '''</summary>
    Protected WithEvents Literal2 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxConfirmRecipientBanklogin control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientBanklogin As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfirmRecipientProfilePassLoginRow control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientProfilePassLoginRow As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''Literal3 control.
    '''</summary>
    Protected WithEvents Literal3 As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''uxConfirmRecipientProfilePass control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientProfilePass As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxConfirmRecipientProfilePassRow control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientProfilePassRow As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>
    '''uxConfRecBankFinal control.
    '''</summary>
    Protected WithEvents uxConfRecBankFinal As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfRecBankFinalBack control.
    '''</summary>
    Protected WithEvents uxConfRecBankFinalBack As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfirmRecipientBankPass control.
    '''</summary>
    Protected WithEvents uxConfirmRecipientBankPass As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxselectedrecbankid control.
    '''</summary>
    Protected WithEvents uxselectedrecbankid As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''uxBackMain4 control.
    '''</summary>
    Protected WithEvents uxBackMain4 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxConfirmReceipientBankDiv control.
    '''</summary>
    Protected WithEvents uxConfirmReceipientBankDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxDeleteReceipientGrid control.
    '''</summary>
    Protected WithEvents uxDeleteReceipientGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxBackMain5 control.
    '''</summary>
    Protected WithEvents uxBackMain5 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxDeleteReceipientDiv control.
    '''</summary>
    Protected WithEvents uxDeleteReceipientDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxDeleteReceipientBankGrid control.
    '''</summary>
    Protected WithEvents uxDeleteReceipientBankGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxBackMain6 control.
    '''</summary>
    Protected WithEvents uxBackMain6 As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxDeleteReceipientBankDiv control.
    '''</summary>
    Protected WithEvents uxDeleteReceipientBankDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''uxAccountDetailsGridView control.
    '''</summary>
    Protected WithEvents uxAccountDetailsGridView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxHelpDeskMV control.
    '''</summary>
    Protected WithEvents uxHelpDeskMV As Global.System.Web.UI.WebControls.MultiView
End Class
