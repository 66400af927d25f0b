''' <summary>The rules, branches and error paths that the jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub SenderChecks_AccountIdPhoneAmountAndCurrency()
        Dim page As New PageBrowser()
        ' Next with no account selected gives a single message without <br>, unlike the field
        ' checks.
        page.Open().Choose("uxMakePayment").Click("uxNextSender")
        Assert.Equal("Select Account.", page.Message())
        ' Seed accounts 1004 and 1005 are expected to trip the missing-ID and missing-phone checks
        ' in turn, with amount and currency filled in.
        ChooseAccount(page, "GB29 0001 0000 1004")
        page.Click("uxNextSender", "uxToAmount", "10", "uxToCurrency", "EUR")
        Assert.Equal("Enter ID.<br>", page.Message())
        ChooseAccount(page, "GB29 0001 0000 1005")
        page.Click("uxNextSender", "uxToAmount", "10", "uxToCurrency", "EUR")
        Assert.Equal("Enter Sender Phone.<br>", page.Message())
        ChooseAccount(page, "GB29 0001 0000 1001")
        page.Click("uxNextSender")
        ' With no amount or currency posted, both messages come together, and the sender panel
        ' stays shown.
        Assert.Equal("Enter Amount.<br>Select Currency.<br>", page.Message())
        Assert.True(page.Shows("uxSenderPnl"))
    End Sub

    <Fact>
    Public Sub ReceiverChecks_RecipientBankAndPhoneForThb()
        Dim page As New PageBrowser()
        Dim recipientId As String = ConfirmedRecipient(page, Unique("Berg"))
        ChooseAccount(page, "GB29 0001 0000 1001")
        page.Click("uxNextSender", "uxToAmount", "10", "uxToCurrency", "THB", "uxSendingReason", "FAM")
        page.Click("uxNextReceiver")
        Assert.Equal("Select Recipient.", page.Message())
        page.Change("uxRecipient", recipientId).Click("uxNextReceiver")
        Assert.Equal("Select Recipient Bank.", page.Message())
        ' Recipient "1" is the seed company in Boston. Its values check that changing the
        ' recipient reloads the receiver fields, and Options().Last() reads the bank list's last
        ' option value.
        page.Change("uxRecipient", "1")
        Assert.Equal({"Boston", "0", "1"}, {page.Value("uxCityReceiver"), page.Value("uxGenderReceiver"), page.Options("uxRecipientBank").Last()})
        page.Change("uxRecipient", recipientId)
        ' Going back to the new recipient reloads its bank list, so the last option is now its own
        ' bank.
        page.Change("uxRecipientBank", page.Options("uxRecipientBank").Last()).Click("uxNextReceiver")
        ' THB is the payout currency, so the receiver phone is required before leaving this panel.
        Assert.Equal("Receiver Phone is required for payouts in THB to THA and HKD to HKG.<br>", page.Message())
        page.Click("uxNextReceiver", "uxPhoneReceiver", "+66 2 123 4567")
        Assert.True(page.Shows("uxBankPnl"))
        ' The back buttons step through the panels in reverse: bank to receiver to sender.
        page.Click("uxBackBank")
        Assert.True(page.Shows("uxReceiverPnl"))
        page.Click("uxBackReceiver")
        Assert.True(page.Shows("uxSenderPnl"))
    End Sub

    <Fact>
    Public Sub BankChecks_IbanCountryBranchForJpyAndReasonOther()
        Dim page As New PageBrowser()
        Dim recipientId As String = ConfirmedRecipient(page, Unique("Berg"))
        ChooseAccount(page, "GB29 0001 0000 1001")
        ToBankView(page, recipientId, "10", "JPY")
        ' With JPY and an emptied IBAN, three messages for Germany come back at once, joined by
        ' <br>.
        page.Click("uxNextBank", "uxIBANBank", "")
        Assert.Equal("IBAN is required in Germany.<br>Branch Code is required in Germany.<br>Branch Name is required in Germany.<br>", page.Message())
        ' Choosing the account again restarts the transfer flow for a second case.
        ChooseAccount(page, "GB29 0001 0000 1001")
        ToBankView(page, recipientId, "10", "GBP", "OTH")
        ' With a branch code supplied and GBP in place of JPY, only the OTH sending reason is
        ' refused, as a plain message.
        page.Click("uxNextBank", "uxBranchCode", "100")
        Assert.Equal("Sending reason OTHER can not be used for Germany", page.Message())
    End Sub

    <Fact>
    Public Sub PaymentOtpChecks_MissingOtpMissingPasswordWrongOtpWrongPassword()
        Dim page As New PageBrowser()
        Dim recipientId As String = ConfirmedRecipient(page, Unique("Berg"))
        ChooseAccount(page, "GB29 0001 0000 1001")
        ToBankView(page, recipientId, "10", "EUR")
        ' Going back from the OTP step must return to the bank panel without losing it.
        page.Click("uxNextBank").Click("uxBackPaymentOTP")
        Assert.True(page.Shows("uxBankPnl"))
        page.Click("uxNextBank").Click("uxPaymentOTPSend")
        ' The code is read once and reused, because no other OTP is sent before the last click.
        Dim otp As String = PageBrowser.LastOtp()
        page.Click("uxSave")
        Assert.Equal("Please Enter OTP for International Wire Transfer", page.Message())
        page.Click("uxSave", "uxPaymentOTP", otp)
        Assert.Equal("Please Enter Transaction password for International Wire Transfer", page.Message())
        ' The wrong code always differs from the real one: "000001" if the real code is "000000",
        ' otherwise "000000".
        page.Click("uxSave", "uxPaymentOTP", If(otp = "000000", "000001", "000000"), "uxPaymentOTPPass", "Transfer#1")
        Assert.Equal("Invalid or expired OTP.", page.Message())
        ' The profile password is refused here; the transfer needs the transaction password.
        page.Click("uxSave", "uxPaymentOTP", otp, "uxPaymentOTPPass", "Profile#1")
        Assert.Equal("Invalid password.", page.Message())
        ' The same OTP still works after the refused attempts, so they did not use it up.
        page.Click("uxSave", "uxPaymentOTP", otp, "uxPaymentOTPPass", "Transfer#1")
        Assert.StartsWith("Transaction saved successfully.", page.Message())
    End Sub

    <Fact>
    Public Sub RefusedTransfer_ShowsTheServiceReasonsOnLines()
        Dim page As New PageBrowser()
        Dim recipientId As String = ConfirmedRecipient(page, Unique("Berg"))
        ChooseAccount(page, "GB29 0001 0000 1001")
        ToBankView(page, recipientId, "0", "EUR")
        ' The amount of 0 and an IBAN that differs from the confirmed bank's both fail at save
        ' time.
        page.Click("uxNextBank", "uxIBANBank", "DE02120300000000202051").Click("uxPaymentOTPSend")
        page.Click("uxSave", "uxPaymentOTP", PageBrowser.LastOtp(), "uxPaymentOTPPass", "Transfer#1")
        ' The service's reasons are joined with <br> into one message, and no success panel is
        ' rendered.
        Assert.Equal("The amount must be above 0.<br>No confirmed recipient bank matches the account details.", page.Message())
        Assert.False(page.Shows("uxPaymentSuccessPanel"))
    End Sub

    <Fact>
    Public Sub BankConfirmation_RefusesAWrongOtpAndAMissingPasswordAndGoesBack()
        Dim page As New PageBrowser()
        Dim recipientId As String = AddRecipient(page, Unique("Berg"))
        Dim bank As String = Unique("Bank ")
        AddBank(page, recipientId, bank)
        OpenBankConfirmation(page, recipientId, bank)
        Dim otp As String = PageBrowser.LastOtp()
        page.Click("uxConfRecBankFinal", "uxConfirmRecipientOTP", otp)
        Assert.Equal("Please Enter Profile password for confirmation", page.Message())
        ' Same different-code trick as the payment test: whichever of "000000" and "000001" is not
        ' the real code.
        page.Click("uxConfRecBankFinal", "uxConfirmRecipientOTP", If(otp = "000000", "000001", "000000"), "uxConfirmRecipientProfilePass", "Profile#1")
        Assert.Equal("Invalid or expired OTP.", page.Message())
        ' The two back buttons step from the OTP form to the bank grid and then to the recipient
        ' details.
        page.Click("uxConfRecBankFinalBack")
        Assert.True(page.Shows("uxConfirmRecipientBank"))
        page.Click("uxConfRecBankBack")
        Assert.True(page.Shows("uxrecdetails"))
        page.Change("uxConfBankRec", recipientId)
        ' The failed attempts leave the bank unconfirmed, so it is still listed for confirmation.
        Assert.NotNull(page.RowButton("uxConfirmRecipientBankGrid", bank, "uxConfirmRec"))
    End Sub

    <Fact>
    Public Sub RecipientBank_IbanRequiredInIbanCountriesAndGridPagesByThree()
        Dim page As New PageBrowser()
        Dim recipientId As String = AddRecipient(page, Unique("Berg"))
        page.Open().Choose("uxManageReceipientBank")
        ' A bank in Germany without an IBAN is refused, as a single message without <br>.
        page.Click("uxBankRegister", "uxbankrecipient", recipientId, "uxbankCountry", "DE", "uxbankbankName", "No IBAN", "uxbankCity", "Berlin", "uxBankSwiftCode", "DEUTDEFF", "uxBankAccNo", "1")
        Assert.Equal("IBAN is required in Germany", page.Message())
        ' Only the country changes to US; the other fields are posted back as they were, so the
        ' save succeeds once the IBAN rule no longer applies.
        page.Click("uxBankRegister", "uxbankCountry", "US")
        Assert.StartsWith("Recipient Bank saved successfully.", page.Message())
        For i As Integer = 1 To 3
            AddBank(page, recipientId, Unique("Bank "))
        Next
        ' After three more banks are added, the grid shows exactly three modify buttons and a
        ' Page$2 link, so it pages by three.
        Assert.Equal(3, Regex.Matches(page.Html, "name=""[^""]*uxModifyBank\$ctl\d+\$uxModify""").Count)
        Assert.Contains("Page$2", page.Html)
    End Sub

    <Fact>
    Public Sub GridPagers_OnlyPageTheRecipientAndBankGrids()
        Dim page As New PageBrowser()
        Dim recipientId As String = Nothing
        ' Eleven recipients, each with a bank, plus five more banks for the last one, give every
        ' grid enough rows to page.
        For i As Integer = 1 To 11
            recipientId = AddRecipient(page, Unique("Berg"))
            AddBank(page, recipientId, Unique("Bank "))
        Next
        For i As Integer = 2 To 6
            AddBank(page, recipientId, "Kasse " & i)
        Next
        ' The recipient list's size is kept to check later that paging left the bank form's list
        ' unchanged.
        Dim recipients As Integer = page.Options("uxbankrecipient").Count
        For Each view As String() In {({"uxManageReceipient", "uxModifyRec", "uxRegRecipient", "uxReceiverLname"}), ({"uxManageReceipientBank", "uxModifyBank", "uxBankRegister", "uxbankbankName"}),
                                      ({"uxDeleteReceipient", "uxDeleteReceipientGrid"}), ({"uxDeleteReceipientBank", "uxDeleteReceipientBankGrid"})}
            ' After paging to Page$2, Message() must return Nothing, since no message board is
            ' rendered. A pager link back to Page$1, with its quotes HTML-encoded as &#39;, shows
            ' that page 2 is in view.
            page.Open().Choose(view(0)).PostBack(PageBrowser.Prefix & view(1), "Page$2")
            Assert.Null(page.Message())
            Assert.Contains(view(1) & "&#39;,&#39;Page$1&#39;)", page.Html)
            ' In the two edit views, paging must leave the form in Register mode with an empty
            ' first field.
            If view.Length > 2 Then Assert.Equal({"Register", ""}, {page.Value(view(2)), page.Value(view(3))})
        Next
        Assert.Equal(recipients, page.Open().Choose("uxManageReceipientBank").Options("uxbankrecipient").Count)
        ' The confirmation grid pages only after a recipient is chosen, and "Kasse 6", the last
        ' bank added, is expected on page 2.
        page.Open().Choose("uxConfirmReceipientBank").Change("uxConfBankRec", recipientId).PostBack(PageBrowser.Prefix & "uxConfirmRecipientBankGrid", "Page$2")
        Assert.Null(page.Message())
        Assert.Contains("uxConfirmRecipientBankGrid&#39;,&#39;Page$1&#39;)", page.Html)
        Assert.Contains("Kasse 6", page.Text())
        ' Paging must not open the confirmation form.
        Assert.False(page.Shows("uxConfirmRecipientBank"))
    End Sub

    <Fact>
    Public Sub AccountsGrid_ShowsAndHidesBalanceAndPagesToTheSixthAccount()
        Dim page As New PageBrowser()
        page.Open().Choose("uxMakePayment")
        Assert.Contains("var grid = document.getElementById(""ctl00_CPH_HelpDesk_uxaccountdetailsGV"");", page.Html)
        ' The regex takes the postback target of the show-balance link in row ctl02, the grid's
        ' first data row; its hide counterpart is reached by replacing the button name.
        Dim show As String = Regex.Match(page.Html, "[^;']*uxaccountdetailsGV\$ctl02\$uxShowBalance").Value
        page.PostBack(show, "")
        Assert.Contains("GB29 0001 0000 1001 Current City Branch 15250.75 Cr Hide Balance", page.Text())
        page.PostBack(show.Replace("uxShowBalance", "uxHideBalance"), "")
        Assert.Contains("GB29 0001 0000 1001 Current City Branch Show Balance", page.Text())
        ' Account 1006 is not on the grid's first page.
        Assert.DoesNotContain("1006", page.Text())
        ' On the same page, 1001's sender details give way to 1006's, which has no date of birth or gender.
        ChooseAccount(page, "GB29 0001 0000 1001")
        ' RowButton pages to 1006 and returns a full "$" name, which FullName keeps as it is;
        ' Change then posts that radio with the value "uxselectrdo".
        page.Change(page.RowButton("uxaccountdetailsGV", "GB29 0001 0000 1006", "uxselectrdo"), "uxselectrdo")
        Assert.Contains("GB29 0001 0000 1006 Deposit Harbour Branch", page.Text())
        ' Expected after switching: first name John, an empty date box, and gender "0" from the
        ' list's selected or first option.
        Assert.Equal({"John", "", "0"}, {page.Value("uxFNameSender"), page.Value("uxDOB_uxDate"), page.Value("uxGender")})
    End Sub

End Class
