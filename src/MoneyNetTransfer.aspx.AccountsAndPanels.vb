Imports System.Data
Imports MelleLio
Imports MelleLio.BAL
Imports UserFields
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Pelravia.Bank
Imports Pelravia.UserControls

Partial Class MoneyNetTransfer
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' On the first request only, binds the account grid, fills the currency and country lists, and
    ''' shows any Msg value passed with the request. Postbacks skip all of this and rely on the
    ''' controls' view state. Any exception, including ones rethrown by BindAccountGrid or the
    ''' Populate methods, is shown as a message box instead of failing the page.
    ''' </summary>
    Protected Overloads Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (Not Page.IsPostBack) Then
            Try
                BindAccountGrid()
                Initialize()
                If Not String.IsNullOrEmpty(Request.Item("Msg")) Then
                    MessageBox.Show(Request.Item("Msg"))
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Walks every row of the account grid. For each row whose radio button is checked, it loads
    ''' sending reasons, the sender's saved details and the user's recipients from the MoneyNet
    ''' service into the sender and receiver controls. If more than one row is checked, later rows
    ''' overwrite the controls and the stored ids, so the last checked row wins. Any failure sends
    ''' the user to Error.aspx with a label and the exception message in the id query value, which
    ''' that page HTML-encodes before display.
    ''' </summary>
    Public Sub checked_changed()
        Try
            Dim ds As DataSet
            Dim hd As HiddenField
            For I = 0 To uxaccountdetailsGV.Rows.Count - 1
                Dim rdo As RadioButton = CType(uxaccountdetailsGV.Rows(I).Cells(0).FindControl("uxselectrdo"), RadioButton)
                hd = CType(uxaccountdetailsGV.Rows(I).Cells(0).FindControl("hidgridaccountId"), HiddenField)
                ' Requires OrgElementId among the grid's data key names. It is read for every row,
                ' checked or not, so a missing or non-numeric key fails the whole method.
                Dim OrgID As Integer = Convert.ToInt32(uxaccountdetailsGV.DataKeys(I)("OrgElementId"))
                If rdo.Checked Then
                    Dim objMN As New WsHelpDesk.Proxy.MoneyNetClient
                    ' Sending reasons are rebound only when a result with rows in its first table
                    ' comes back; a null or empty result leaves the previous list in place.
                    ds = objMN.LoadSendingReason(OrgID)
                    If Not ds Is Nothing Then
                        If ds.Tables(0).Rows.Count > 0 Then
                            uxSendingReason.Items.Clear()
                            uxSendingReason.Items.Add("Select")
                            uxSendingReason.DataSource = ds
                            uxSendingReason.DataTextField = "SendingReason"
                            uxSendingReason.DataValueField = "SendingReason"
                            uxSendingReason.DataBind()
                        End If
                    End If
                    ' The hidden field holds the account id; a non-numeric value throws here and
                    ' ends in the error redirect.
                    ds = objMN.LoadSenderDetails(CType(hd.Value, Integer), OrgID, "NEW", 0)

                    ' Both ids are kept in view state under these keys; selecting another row
                    ' replaces them.
                    ViewState.Add("accountId", hd.Value)
                    ViewState.Add("OrgID", OrgID)
                    If Not ds Is Nothing Then
                        If ds.Tables.Count > 0 Then
                            If ds.Tables(0).Rows.Count > 0 Then
                                Dim sender_det As DataRow = ds.Tables(0).Rows(0)
                                uxIDSender.Text = sender_det("sender_id").ToString()
                                uxIdTypeSender.Text = sender_det("sender_id_type").ToString()
                                uxCompanyNameSender.Text = sender_det("sender_company_name").ToString()
                                uxFNameSender.Text = sender_det("sender_first_name").ToString()
                                uxLNameSender.Text = sender_det("sender_last_name").ToString()
                                ' A blank date of birth clears the box. Otherwise the value is
                                ' formatted as month abbreviation, day and year, so 5 March 1990
                                ' becomes Mar/05/1990, the same pattern the date picker shows as
                                ' its placeholder.
                                If Not String.IsNullOrEmpty(sender_det("sender_dob").ToString()) Then
                                    uxDOB.Text = Convert.ToDateTime(sender_det("sender_dob")).ToString("MMM/dd/yyyy")
                                Else
                                    uxDOB.Text = String.Empty
                                End If
                                If Not String.IsNullOrEmpty(sender_det("sender_gender").ToString()) Then
                                    uxGender.SelectedValue = sender_det("sender_gender").ToString()
                                Else
                                    ' The integer 0 is converted to the string "0" for the
                                    ' selection.
                                    uxGender.SelectedValue = 0
                                End If

                                ' An empty country leaves the current selection unchanged, unlike
                                ' gender above, which is reset.
                                If Not String.IsNullOrEmpty(sender_det("sender_country").ToString()) Then
                                    uxCountry.SelectedValue = sender_det("sender_country").ToString()
                                End If
                                uxCity.Text = sender_det("sender_city").ToString()
                                uxPostCode.Text = sender_det("sender_post_code").ToString()
                                uxAddress.Text = sender_det("sender_address").ToString()
                                uxPhone.Text = sender_det("sender_phone").ToString()
                                uxEmail.Text = sender_det("sender_email").ToString()
                                ' The amount is reset to "0" each time a sender is loaded. The
                                ' source currency is selected from the account's CurrencyCode
                                ' among the items Initialize loaded into uxFromCurrency.
                                uxFromAmount.Text = 0
                                uxFromCurrency.SelectedValue = sender_det("CurrencyCode").ToString()
                            End If
                        End If
                    End If
                    ' Recipients are loaded with the same call and bindings as
                    ' populateRecipientDetails, but directly into uxRecipient.
                    ds = objMN.LoadReceipient(SessionHelper.User.UserId, 0, 1)
                    If Not ds Is Nothing Then
                        If ds.Tables(0).Rows.Count > 0 Then
                            uxRecipient.Items.Clear()
                            uxRecipient.Items.Add("Select")
                            uxRecipient.DataSource = ds
                            uxRecipient.DataTextField = "RecName"
                            uxRecipient.DataValueField = "ReceipientID"
                            uxRecipient.DataBind()
                        End If
                    End If
                    objMN.Close()
                End If
            Next
        Catch ex As Exception
            Response.Redirect("~/Error.aspx?id=" & Server.UrlEncode("Error from -> pr_b_AccountMNIDetails") & Server.UrlEncode(ex.Message) & "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the given list with the signed-in user's recipients, showing RecName and posting
    ''' ReceipientID. If the service returns nothing or an empty first table, the list is left as it
    ''' was.
    ''' </summary>
    Private Sub populateRecipientDetails(ByVal ctrl As DropDownList)
        Dim objMN As New WsHelpDesk.Proxy.MoneyNetClient
        Dim ds As DataSet
        ds = objMN.LoadReceipient(SessionHelper.User.UserId, 0, 1)
        If Not ds Is Nothing Then
            If ds.Tables(0).Rows.Count > 0 Then
                ctrl.Items.Clear()
                ctrl.Items.Add("Select")
                ctrl.DataSource = ds
                ctrl.DataTextField = "RecName"
                ctrl.DataValueField = "ReceipientID"
                ctrl.DataBind()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills the two currency lists and three country lists. Each Populate call opens and closes
    ''' its own MoneyNet client, so this makes five service calls.
    ''' </summary>
    Private Sub Initialize()
        PopulateCurrency(uxFromCurrency)
        PopulateCurrency(uxToCurrency)

        PopulateCountry(uxCountry)
        PopulateCountry(uxCountryReceiver)
        PopulateCountry(uxCountryBank)

    End Sub

    ''' <summary>
    ''' Switches the multi-view to the grid view and binds the grid to the Account table of the
    ''' accounts-and-menus result. That result is requested for the current user and the
    ''' ParentLoginId stored in session, which must be a value CInt accepts. Exceptions are rethrown
    ''' to the caller, such as Page_Load's message box.
    ''' </summary>
    Public Sub BindAccountGrid()
        Try
            uxHelpDeskMV.SetActiveView(uxAccountDetailsGridView)
            Dim objAuth As New WsHelpDesk.Proxy.AuthenticationClient
            Dim ds As DataSet
            ds = objAuth.GetHdAccountsAndMenus(SessionHelper.User.UserId, CInt(Session("ParentLoginId")))
            objAuth.Close()
            uxaccountdetailsGV.DataSource = ds.Tables("Account")
            uxaccountdetailsGV.DataBind()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The grid's edit command serves as a show/hide toggle for the row's balance. When the link
    ''' reads "Show Balance", the hidden balance is shown as an absolute value with two decimals,
    ''' plus Cr for positive amounts and Dr otherwise: -1234.5 becomes "1234.50 Dr " and 0 becomes
    ''' "0.00 Dr ". Any other link text hides the Hide link and restores the label.
    ''' </summary>
    Private Sub uxaccountdetailsGV_RowEditing(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs) Handles uxaccountdetailsGV.RowEditing
        Dim Tlbal As String
        If CType(uxaccountdetailsGV.Rows(e.NewEditIndex).FindControl("uxShowBalance"), LinkButton).Text = "Show Balance" Then
            Tlbal = CType(uxaccountdetailsGV.Rows(e.NewEditIndex).FindControl("hdBalance"), HiddenField).Value
            CType(uxaccountdetailsGV.Rows(e.NewEditIndex).FindControl("uxShowBalance"), LinkButton).Text = Math.Abs(CDbl(Tlbal)).ToString("F2") + IIf(CDbl(Tlbal) > 0, " Cr ", " Dr ")

            CType(uxaccountdetailsGV.Rows(e.NewEditIndex).FindControl("uxShowBalance"), LinkButton).ForeColor = System.Drawing.Color.Navy
            CType(uxaccountdetailsGV.Rows(e.NewEditIndex).FindControl("uxHideBalance"), LinkButton).Visible = True
        Else
            CType(uxaccountdetailsGV.Rows(e.NewEditIndex).FindControl("uxHideBalance"), LinkButton).Visible = False
            CType(uxaccountdetailsGV.Rows(e.NewEditIndex).FindControl("uxShowBalance"), LinkButton).Text = "Show Balance"
        End If

    End Sub
    ''' <summary>
    ''' Moves the grid to the requested page, rebinds it, then runs checked_changed over the rebound
    ''' rows.
    ''' </summary>
    Protected Sub uxaccountdetailsGV_Pageindexchanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs)

        uxaccountdetailsGV.PageIndex = e.NewPageIndex

        BindAccountGrid()
        checked_changed()

    End Sub
    'uxNextSender
    Private Sub uxNextSender_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxNextSender.Click
        ' With validation on, ShowPanel checks the sender panel through ValidateDetails before
        ' deciding which panel to show.
        ShowPanel(uxReceiverPnl.ID, True)
    End Sub
    Private Sub uxNextReceiver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxNextReceiver.Click
        ShowPanel(uxBankPnl.ID, True)
    End Sub
    ''' <summary>
    ''' Back buttons call ShowPanel without validation, so the named earlier panel is shown
    ''' directly.
    ''' </summary>
    Private Sub uxBackReceiver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxBackReceiver.Click
        ShowPanel(uxSenderPnl.ID)
    End Sub
    Private Sub uxBackBank_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxBackBank.Click
        ShowPanel(uxReceiverPnl.ID)
    End Sub

    ''' <summary>
    ''' Hides the master page's message board, every step panel and the account details, then the
    ''' Select Case turns on only what the named panel needs; a name matching no case leaves
    ''' everything hidden. With isValidate set, the step before the named one is checked through
    ''' ValidateDetails. When it returns True the earlier panel is shown again, and when it returns
    ''' False the named panel is shown.
    ''' </summary>
    Private Sub ShowPanel(ByVal PnlName As String, Optional ByVal isValidate As Boolean = False)
        Me.Page.Master.FindControl("uxMessageBoardDiv").Visible = False
        uxSenderPnl.Visible = False
        uxReceiverPnl.Visible = False
        uxBankPnl.Visible = False
        AccDetails.Visible = False
        uxPaymenyOTPPnl.Visible = False
        uxPaymentSuccessPanel.Visible = False

        Select Case PnlName
            Case uxSenderPnl.ID
                If (isValidate) Then
                End If
                uxSenderPnl.Visible = True
                AccDetails.Visible = True
            Case uxReceiverPnl.ID
                If (isValidate) Then
                    If ValidateDetails(uxSenderPnl.ID) Then
                        AccDetails.Visible = True
                        uxSenderPnl.Visible = True
                    Else
                        AccDetails.Visible = False
                        uxReceiverPnl.Visible = True
                    End If
                Else
                    AccDetails.Visible = False
                    uxReceiverPnl.Visible = True
                End If


            Case uxBankPnl.ID
                If (isValidate) Then
                    If ValidateDetails(uxReceiverPnl.ID) Then
                        uxReceiverPnl.Visible = True
                    Else
                        AccDetails.Visible = False
                        uxBankPnl.Visible = True
                    End If
                Else
                    AccDetails.Visible = False
                    uxBankPnl.Visible = True
                End If


            Case uxPaymenyOTPPnl.ID
                If (isValidate) Then
                    If ValidateDetails(uxBankPnl.ID) Then
                        uxBankPnl.Visible = True
                    Else
                        AccDetails.Visible = False
                        uxPaymenyOTPPnl.Visible = True
                    End If

                Else
                    AccDetails.Visible = False
                    uxPaymenyOTPPnl.Visible = True
                End If
                ' The OTP fields are reset whenever the OTP panel ends up visible: the code box is
                ' emptied and disabled, and the send button text is restored.
                If uxPaymenyOTPPnl.Visible Then
                    uxPaymentOTP.Text = String.Empty
                    uxPaymentOTP.Enabled = False
                    uxPaymentOTPSend.Text = "Send OTP"
                    ' IS_TRANPASSWORD_REQUIRED must be in session as a numeric string. Any nonzero
                    ' value shows the login and password rows with the login name filled in and
                    ' locked, and zero hides both rows.
                    If CDbl(Session("IS_TRANPASSWORD_REQUIRED").ToString()) <> 0 Then
                        uxPaymentOTPLoginID.Text = SessionHelper.User.LoginName
                        uxPaymentOTPLoginID.Enabled = False
                        uxPaymentOTPLoginRow.Visible = True
                        uxPaymentOTPPassRow.Visible = True
                    Else
                        uxPaymentOTPLoginRow.Visible = False
                        uxPaymentOTPPassRow.Visible = False
                    End If

                End If

            Case uxPaymentSuccessPanel.ID
                uxPaymentSuccessPanel.Visible = True

        End Select


    End Sub


    ''' <summary>
    ''' Loads currencies from the MoneyNet service into the given list, showing Currency and posting
    ''' CurrencyCode. The client is closed right after the call, and binding uses only the returned
    ''' DataSet. A null result or empty first table leaves the list's current items, and errors are
    ''' rethrown.
    ''' </summary>
    Public Sub PopulateCurrency(ByRef Ctrl As DropDownList)
        Try
            Dim ds As DataSet
            Dim objMN As New WsHelpDesk.Proxy.MoneyNetClient
            ds = objMN.LoadCurrency()
            objMN.Close()
            If Not ds Is Nothing Then
                If ds.Tables(0).Rows.Count > 0 Then
                    Ctrl.Items.Clear()
                    Ctrl.Items.Add("Select")
                    Ctrl.DataSource = ds
                    Ctrl.DataTextField = "Currency"
                    Ctrl.DataValueField = "CurrencyCode"
                    Ctrl.DataBind()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same steps as PopulateCurrency for countries, showing CountryName and posting
    ''' CountryCode; used for the sender, receiver and bank country lists.
    ''' </summary>
    Public Sub PopulateCountry(ByRef Ctrl As DropDownList)
        Try
            Dim ds As DataSet
            Dim objMN As New WsHelpDesk.Proxy.MoneyNetClient
            ds = objMN.LoadCountry()
            objMN.Close()
            If Not ds Is Nothing Then
                If ds.Tables(0).Rows.Count > 0 Then
                    Ctrl.Items.Clear()
                    Ctrl.Items.Add("Select")
                    Ctrl.DataSource = ds
                    Ctrl.DataTextField = "CountryName"
                    Ctrl.DataValueField = "CountryCode"
                    Ctrl.DataBind()
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
