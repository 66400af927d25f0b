''' <summary>One test for each job of the page, through the page as a user runs it.</summary>
Public Class JobTests

    <Fact>
    Public Sub OpenPage_ShowsTheOptionsAndTheMsgText()
        ' Message() returns the message board's inner text, so the Msg query value is expected
        ' back verbatim; Text() strips scripts and select lists first, so the six labels must come
        ' from rendered text, not from option values.
        Dim page As PageBrowser = New PageBrowser().Open("?Msg=Welcome back")
        Assert.Equal("Welcome back", page.Message())
        For Each item As String In {"Add Receipient/Beneficiary", "Add Receipient/Beneficiary Bank", "Confirm Receipient/Beneficiary Bank", "Wire Transfer", "Delete Receipient/Beneficiary", "Delete Receipient/Beneficiary Bank"}
            Assert.Contains(item, page.Text())
        Next
        ' Shows() only checks whether an element with that id is in the markup, so false means the
        ' confirmation view is not rendered on first load.
        Assert.False(page.Shows("uxConfirmReceipient"))
    End Sub

    <Fact>
    Public Sub AddRecipient_SavesItAndListsItInTheGrid()
        Dim page As New PageBrowser()
        page.Open().Choose("uxManageReceipient").Click("uxRegRecipient")
        ' Registering with an empty form gives four required-field messages, each ending in <br>;
        ' field checks use this format, while single refusals elsewhere have no <br>.
        Assert.Equal("Enter recipient Company Name or First Name and Last Name.<br>Select Country.<br>Enter City.<br>Enter Address.<br>", page.Message())
        Dim name As String = Unique("Berg")
        Dim id As String = AddRecipient(page, name)
        Assert.Equal("Recipient saved successfully. Recipient ID [" & id & "]", page.Message())
        ' An empty last name after the save shows the form is cleared for the next entry.
        Assert.Equal("", page.Value("uxReceiverLname"))
        ' RowButton pages through the grid until it finds the row, so the new recipient is found
        ' even when it lands past the first page.
        Assert.NotNull(page.RowButton("uxModifyRec", "Anna " & name, "uxModify"))
    End Sub

    <Fact>
    Public Sub ModifyRecipient_FillsTheFormAndUpdatesTheSameRecord()
        Dim page As New PageBrowser()
        Dim name As String = Unique("Berg")
        AddRecipient(page, name)
        ' Value() turns "uxReceiverDOB_uxDate" into "ctl00$CPH_HelpDesk$uxReceiverDOB$uxDate"
        ' through FullName, which replaces "_" with "$", and reads the date box in the Mon/dd/yyyy
        ' form.
        page.Click(page.RowButton("uxModifyRec", "Anna " & name, "uxModify"))
        Assert.Equal("Berlin", page.Value("uxReceiverCity"))
        Assert.Equal("Mar/05/1990", page.Value("uxReceiverDOB_uxDate"))
        Assert.Equal("DE", page.Value("uxReceiverCountry"))
        ' The Update caption marks edit mode; the Register caption checked after saving shows the
        ' page leaves that mode.
        Assert.Equal("Update", page.Value("uxRegRecipient"))
        ' Only the first name and city are changed; every other field is posted back as FormFields
        ' reads it from the loaded form.
        page.Click("uxRegRecipient", "uxReceiverFname", "Hanna", "uxReceiverCity", "Munich")
        Assert.Equal("Recipient updated successfully.", page.Message())
        Assert.Equal("Register", page.Value("uxRegRecipient"))
        ' The old row no longer matching shows that the update rewrote the loaded record rather
        ' than adding a second one.
        Assert.Null(page.RowButton("uxModifyRec", "Anna " & name, "uxModify"))
        page.Open().Choose("uxManageReceipient")
        page.Click(page.RowButton("uxModifyRec", "Hanna " & name, "uxModify"))
        Assert.Equal("Munich", page.Value("uxReceiverCity"))
        ' The seed's company recipient has no date of birth and no gender: none is carried over.
        page.PostBack(PageBrowser.Prefix & "uxModifyRec", "Page$1").Click(page.RowButton("uxModifyRec", "Harbor Supply Co", "uxModify"))
        ' Paging back to Page$1 brings the seed company row into view. An empty date box reads as
        ' "", and the gender list reads as its selected or first option value, "0".
        Assert.Equal({"Boston", "", "0"}, {page.Value("uxReceiverCity"), page.Value("uxReceiverDOB_uxDate"), page.Value("uxReceiverGender")})
        ' Cancel must clear a loaded record and restore Register, not just hide it.
        page.Click("uxCancelRecipient")
        Assert.Equal("", page.Value("uxReceiverCity"))
        Assert.Equal("", page.Value("uxReceiverFname"))
        Assert.Equal("Register", page.Value("uxRegRecipient"))
    End Sub

    <Fact>
    Public Sub AddAndModifyRecipientBank_RegistersThenUpdatesIt()
        Dim page As New PageBrowser()
        Dim recipientId As String = AddRecipient(page, Unique("Berg"))
        Dim bank As String = Unique("Bank ")
        Dim bankId As String = AddBank(page, recipientId, bank)
        Assert.Equal("Recipient Bank saved successfully. Recipient ID [" & bankId & "]", page.Message())
        page.Click(page.RowButton("uxModifyBank", bank, "uxModify"))
        ' Value() reads a list's selected option, so the recipient list is expected to hold the
        ' recipient's id after the bank row is loaded.
        Assert.Equal(recipientId, page.Value("uxbankrecipient"))
        Assert.Equal("DE89370400440532013000", page.Value("uxBankIBAN"))
        Assert.Equal("Update", page.Value("uxBankRegister"))
        ' The city is the only changed field. Reopening the row afterwards proves the change was
        ' stored and not just echoed.
        page.Click("uxBankRegister", "uxbankCity", "Hamburg")
        Assert.Equal("Recipient Bank updated successfully.", page.Message())
        page.Click(page.RowButton("uxModifyBank", bank, "uxModify"))
        Assert.Equal("Hamburg", page.Value("uxbankCity"))
        page.Click("uxbankCancel")
        Assert.Equal("", page.Value("uxbankCity"))
        Assert.Equal("Register", page.Value("uxBankRegister"))
    End Sub

    <Fact>
    Public Sub ConfirmRecipientBank_WithTheOtpAndProfilePassword()
        Dim page As New PageBrowser()
        Dim recipientId As String = AddRecipient(page, Unique("Berg"))
        Dim bank As String = Unique("Bank ")
        AddBank(page, recipientId, bank)
        OpenBankConfirmation(page, recipientId, bank)
        Assert.Equal("OTP has been sent to your registered mobile number.", page.Message())
        Assert.Equal("jsmith", page.Value("uxConfirmRecipientBanklogin"))
        ' LastOtp takes the last six-digit code in the outbox, the one this confirmation sent, as
        ' long as no other coded message was appended in between.
        page.Click("uxConfRecBankFinal", "uxConfirmRecipientOTP", PageBrowser.LastOtp(), "uxConfirmRecipientProfilePass", "Profile#1")
        Assert.Equal("Recipient/Beneficiary Bank confirmed successfully.", page.Message())
        ' Change posts the recipient list as __EVENTTARGET, as its auto-postback does; once the
        ' bank is confirmed, nothing is left to confirm for that recipient.
        page.Change("uxConfBankRec", recipientId)
        Assert.Equal("No Records exists for confirmation.", page.Message())
    End Sub

    <Fact>
    Public Sub WireTransfer_SavesItMailsANoticeAndShowsTheReceipt()
        Dim page As New PageBrowser()
        Dim recipientId As String = ConfirmedRecipient(page, Unique("Berg"))
        ChooseAccount(page, "GB29 0001 0000 1001")
        Assert.Equal("John", page.Value("uxFNameSender"))
        ToBankView(page, recipientId, "250.5", "EUR")
        Assert.Equal("DE89370400440532013000", page.Value("uxIBANBank"))
        ' The first click moves past the bank view. The second sends the OTP, after which the
        ' button's caption becomes Resend OTP.
        page.Click("uxNextBank").Click("uxPaymentOTPSend")
        Assert.Equal("Resend OTP", page.Value("uxPaymentOTPSend"))
        ' The payment takes the transaction password, not the profile password used for bank
        ' confirmation.
        page.Click("uxSave", "uxPaymentOTP", PageBrowser.LastOtp(), "uxPaymentOTPPass", "Transfer#1")
        Assert.Matches("^Transaction saved successfully. Client Transaction ID \[\d+\]$", page.Message())
        Assert.Contains("From: GB29 0001 0000 1001 - John Smith To: DE89370400440532013000 - Anna Berg", page.Text())
        Assert.Contains("Amount: 250.50 Status: Pending authorisation by the back office", page.Text())
        ' MessageGateway ends each outbox line with vbLf, so EndsWith confirms that the notice was
        ' the last message written.
        Assert.EndsWith("International Wire Transfer Request sent to back office. Once Back office authorize it, processing will complete" & vbLf, IO.File.ReadAllText(PageBrowser.Outbox))
    End Sub

    <Fact>
    Public Sub DownloadReceipt_SendsThePdfOfThatTransfer()
        Dim page As New PageBrowser()
        Dim recipientId As String = ConfirmedRecipient(page, Unique("Berg"))
        ChooseAccount(page, "GB29 0001 0000 1002")
        ToBankView(page, recipientId, "99", "EUR")
        page.Click("uxNextBank").Click("uxPaymentOTPSend")
        page.Click("uxSave", "uxPaymentOTP", PageBrowser.LastOtp(), "uxPaymentOTPPass", "Transfer#1")
        ' The response to this click is the PDF itself, so Html holds the PDF decoded as text;
        ' hence the %PDF header check and the searches for Tj text operators.
        page.Click("uxDownloadReceipt")
        Assert.Equal("application/pdf", page.Response.Content.Headers.ContentType.MediaType)
        Assert.Equal("attachment; filename=""International Wire Transfer.pdf""", page.Response.Content.Headers.GetValues("Content-Disposition").Single())
        Assert.StartsWith("%PDF-1.4", page.Html)
        Assert.Contains("(sender_identifier: GB29 0001 0000 1002) Tj", page.Html)
        Assert.Contains("(amount: 99) Tj", page.Html)
    End Sub

    <Fact>
    Public Sub DeleteRecipient_RemovesItFromTheGrid()
        Dim page As New PageBrowser()
        Dim name As String = Unique("Berg")
        AddRecipient(page, name)
        page.Open().Choose("uxDeleteReceipient")
        ' The ConfirmDelete script is in the page, but Click posts directly over HTTP, so no
        ' client-side confirmation runs.
        Assert.Contains("function ConfirmDelete()", page.Html)
        page.Click(page.RowButton("uxDeleteReceipientGrid", name, "uxDeleteRec"))
        Assert.Equal("Recipient Deleted successfully", page.Message())
        ' RowButton returns Nothing only after searching every grid page, so the row is gone from
        ' all of them.
        Assert.Null(page.RowButton("uxDeleteReceipientGrid", name, "uxDeleteRec"))
    End Sub

    <Fact>
    Public Sub DeleteRecipientBank_RemovesItFromTheGrid()
        Dim page As New PageBrowser()
        Dim bank As String = Unique("Bank ")
        AddBank(page, AddRecipient(page, Unique("Berg")), bank)
        page.Open().Choose("uxDeleteReceipientBank")
        Assert.Contains("function ConfirmDelete()", page.Html)
        ' As with recipients, the delete button is posted without the browser's confirmation.
        page.Click(page.RowButton("uxDeleteReceipientBankGrid", bank, "uxDeleteRec"))
        Assert.Equal("Recipient Bank Deleted successfully", page.Message())
        Assert.Null(page.RowButton("uxDeleteReceipientBankGrid", bank, "uxDeleteRec"))
    End Sub

    <Fact>
    Public Sub BackToOptions_ReturnsFromEveryView()
        Dim page As New PageBrowser()
        ' Each pair holds an option radio and the back button of the view it opens.
        For Each view As String() In {({"uxManageReceipient", "uxbackMain1"}), ({"uxManageReceipientBank", "uxbackMain2"}), ({"uxConfirmReceipientBank", "uxBackMain4"}),
                                      ({"uxMakePayment", "uxbackMain"}), ({"uxDeleteReceipient", "uxBackMain5"}), ({"uxDeleteReceipientBank", "uxBackMain6"})}
            page.Open().Choose(view(0))
            ' The view id is passed as the failure message, so a failing pair is named.
            Assert.False(page.Shows("uxMain"), view(0))
            page.Click(view(1))
            Assert.True(page.Shows("uxMain"), view(1))
        Next
    End Sub

End Class
