<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The steps several tests take through the page, as a user does.</summary>
Public Module Steps

    Public Function Unique(ByVal name As String) As String
        Return name & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Registers a recipient in Germany; returns its id from the success message.</summary>
    Public Function AddRecipient(ByVal page As PageBrowser, ByVal lastName As String) As String
        page.Open().Choose("uxManageReceipient")
        page.Click("uxRegRecipient", "uxReceiverFname", "Anna", "uxReceiverLname", lastName, "uxReceiverCountry", "DE",
                   "uxReceiverCity", "Berlin", "uxReceiverAddress", "Hauptstr 1", "uxReceiverGender", "F", "uxReceiverDOB_uxDate", "Mar/05/1990")
        Return Regex.Match(page.Message(), "Recipient ID \[(\d+)\]").Groups(1).Value
    End Function

    ''' <summary>Registers a bank of the recipient; returns the bank's id.</summary>
    Public Function AddBank(ByVal page As PageBrowser, ByVal recipientId As String, ByVal bankName As String) As String
        page.Open().Choose("uxManageReceipientBank")
        page.Click("uxBankRegister", "uxbankrecipient", recipientId, "uxbankCountry", "DE", "uxbankbankName", bankName, "uxbankCity", "Berlin",
                   "uxBankSwiftCode", "DEUTDEFF", "uxBankIBAN", "DE89370400440532013000", "uxBankAccNo", "0532013000", "uxBankAccName", "Anna")
        Return Regex.Match(page.Message(), "Recipient ID \[(\d+)\]").Groups(1).Value
    End Function

    ''' <summary>Confirm Recipient Bank up to its OTP view: recipient, bank, Select, Next, Send OTP.</summary>
    Public Sub OpenBankConfirmation(ByVal page As PageBrowser, ByVal recipientId As String, ByVal bankName As String)
        page.Open().Choose("uxConfirmReceipientBank").Change("uxConfBankRec", recipientId)
        page.Click(page.RowButton("uxConfirmRecipientBankGrid", bankName, "uxConfirmRec"))
        page.Click("uxConfRecBankNext").Click("uxConfirmRecipientSendOtp")
    End Sub

    ''' <summary>A recipient with one bank confirmed with OTP; returns the recipient's id.</summary>
    Public Function ConfirmedRecipient(ByVal page As PageBrowser, ByVal lastName As String) As String
        Dim recipientId As String = AddRecipient(page, lastName)
        AddBank(page, recipientId, "Bank of " & lastName)
        OpenBankConfirmation(page, recipientId, "Bank of " & lastName)
        page.Click("uxConfRecBankFinal", "uxConfirmRecipientOTP", PageBrowser.LastOtp(), "uxConfirmRecipientProfilePass", "Profile#1")
        Return recipientId
    End Function

    ''' <summary>Wire Transfer with the account of that number: chooses its radio (paging to it).</summary>
    Public Sub ChooseAccount(ByVal page As PageBrowser, ByVal accountNumber As String)
        page.Open().Choose("uxMakePayment")
        Dim radio As String = page.RowButton("uxaccountdetailsGV", accountNumber, "uxselectrdo")
        page.Change(radio, "uxselectrdo")
    End Sub

    ''' <summary>From the account to the bank view: amount, currency and reason, then recipient and bank.</summary>
    Public Sub ToBankView(ByVal page As PageBrowser, ByVal recipientId As String, ByVal amount As String, ByVal currency As String, Optional ByVal reason As String = "FAM")
        page.Click("uxNextSender", "uxToAmount", amount, "uxToCurrency", currency, "uxSendingReason", reason)
        page.Change("uxRecipient", recipientId)
        page.Change("uxRecipientBank", page.Options("uxRecipientBank").Last())
        page.Click("uxNextReceiver")
    End Sub

End Module
