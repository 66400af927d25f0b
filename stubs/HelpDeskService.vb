' Stand-in for the bank's help-desk web service and its client proxies (MelleLio.WsHelpDesk.Proxy),
' which cannot be had here. Every client works on one in-memory store, seeded from HelpDeskSeed.xml
' (embedded in App.dll); OTPs and notices go out through MessageGateway.
Namespace MelleLio.WsHelpDesk.Proxy

    Public Module HelpDeskStore

        Private ReadOnly Columns As New Dictionary(Of String, String) From {
            {"User", "UserId LoginName ClientId OrgElementId ParentLoginId ProfilePassword TransactionPassword IsProfilePasswordRequired IsTranPasswordRequired Mobile Email"},
            {"Account", "AccountId UserId OrgElementId FullAccountNumber AccountType BranchName Balance CurrencyCode sender_id sender_id_type sender_company_name sender_first_name sender_last_name sender_dob sender_gender sender_country sender_city sender_post_code sender_address sender_phone sender_email"},
            {"Country", "CountryName CountryCode NeedsIBAN"},
            {"Currency", "Currency CurrencyCode"},
            {"SendingReason", "SendingReason"},
            {"Receipient", "Id ReceipientID LoginID RecName Status isConfirm CompayName FName LName DOB Gender Country City Address Phone Email IDType IDNumber RelationShip Description"},
            {"ReceipientsBank", "ID ReceipientsBankID ReceipientID RecName Status isConfirm BankName BranchCode BranchName City Address country SwiftCode IBAN AccountNumber AccountName BranchAddress BranchCity"},
            {"Transfer", "TransferId OrgElementId AccountId ClientId sender_identifier sender_name rec_identifier rec_name amount from_currency to_currency sending_reason statusmessage"}}

        Friend ReadOnly Data As DataSet = LoadSeed()
        Friend ReadOnly Otps As New Dictionary(Of String, String)

        Private Function LoadSeed() As DataSet
            Dim ds As New DataSet("HelpDesk")
            For Each table As KeyValuePair(Of String, String) In Columns
                Dim t As DataTable = ds.Tables.Add(table.Key)
                For Each name As String In table.Value.Split(" "c)
                    t.Columns.Add(name, GetType(String))
                Next
            Next
            Using seed As IO.Stream = GetType(HelpDeskStore).Assembly.GetManifestResourceStream("HelpDeskSeed.xml")
                ds.ReadXml(seed, XmlReadMode.IgnoreSchema)
            End Using
            Return ds
        End Function

        ''' <summary>Parses "@p_Name : value |@p_Other : value " (or "@p_Name: value") into names and values.</summary>
        Friend Function ParseParams(ByVal params As String) As Dictionary(Of String, String)
            Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each part As String In params.Split("|"c)
                Dim colon As Integer = part.IndexOf(":"c)
                If colon < 0 Then Continue For
                Dim name As String = part.Substring(0, colon).Trim()
                If name.StartsWith("@p_", StringComparison.OrdinalIgnoreCase) Then name = name.Substring(3)
                values(name) = part.Substring(colon + 1).Trim()
            Next
            Return values
        End Function

        ''' <summary>A DataSet holding a copy of the rows of one table that match the filter.</summary>
        Friend Function Query(ByVal table As String, ByVal filter As Func(Of DataRow, Boolean), Optional ByVal resultName As String = Nothing) As DataSet
            SyncLock Data
                Dim result As New DataSet
                Dim copy As DataTable = Data.Tables(table).Clone()
                If resultName IsNot Nothing Then copy.TableName = resultName
                For Each row As DataRow In Data.Tables(table).Rows
                    If filter(row) Then copy.ImportRow(row)
                Next
                result.Tables.Add(copy)
                Return result
            End SyncLock
        End Function

        Friend Function Find(ByVal table As String, ByVal column As String, ByVal value As Object) As DataRow
            SyncLock Data
                For Each row As DataRow In Data.Tables(table).Rows
                    If String.Equals(row(column).ToString(), Convert.ToString(value), StringComparison.OrdinalIgnoreCase) Then Return row
                Next
                Return Nothing
            End SyncLock
        End Function

        Public Function FindUser(ByVal column As String, ByVal value As Object) As DataRow
            Return Find("User", column, value)
        End Function

        Friend Function NextId(ByVal table As String, ByVal column As String) As Integer
            Dim max As Integer = 0
            For Each row As DataRow In Data.Tables(table).Rows
                max = Math.Max(max, CInt(row(column)))
            Next
            Return max + 1
        End Function

        ''' <summary>Copies the named parameters into the row's columns of the same names.</summary>
        Friend Sub Fill(ByVal row As DataRow, ByVal values As Dictionary(Of String, String), ByVal ParamArray names() As String)
            For Each name As String In names
                Dim value As String = Nothing
                row(name) = If(values.TryGetValue(name, value) AndAlso value <> String.Empty, value, CObj(DBNull.Value))
            Next
        End Sub

    End Module

    ''' <summary>What every client of the service shares: Close() ends it.</summary>
    Public MustInherit Class HelpDeskClientBase
        Private _closed As Boolean

        Protected Sub EnsureOpen()
            If _closed Then Throw New ObjectDisposedException(Me.GetType().Name)
        End Sub

        Public Sub Close()
            _closed = True
        End Sub
    End Class

    Public Class AuthenticationClient
        Inherits HelpDeskClientBase

        ''' <summary>The user's accounts, as the table "Account".</summary>
        Public Function GetHdAccountsAndMenus(ByVal userId As Integer, ByVal parentLoginId As Integer) As DataSet
            EnsureOpen()
            Return Query("Account", Function(r) CInt(r("UserId")) = userId, "Account")
        End Function
    End Class

    Public Class MoneyNetClient
        Inherits HelpDeskClientBase

        Public Function LoadCountry() As DataSet
            EnsureOpen()
            Return Query("Country", Function(r) True)
        End Function

        Public Function LoadCurrency() As DataSet
            EnsureOpen()
            Return Query("Currency", Function(r) True)
        End Function

        Public Function LoadSendingReason(ByVal orgId As Integer) As DataSet
            EnsureOpen()
            Return Query("SendingReason", Function(r) True)
        End Function

        ''' <summary>The codes of the countries whose banks need an IBAN.</summary>
        Public Function LoadIBANCountries(ByVal orgId As Integer) As DataSet
            EnsureOpen()
            Dim ds As DataSet = Query("Country", Function(r) CBool(r("NeedsIBAN")))
            ds.Tables(0).Columns("CountryCode").SetOrdinal(0)
            Return ds
        End Function

        Public Function LoadSenderDetails(ByVal accountId As Integer, ByVal orgId As Integer, ByVal mode As String, ByVal transactionId As Integer) As DataSet
            EnsureOpen()
            Return Query("Account", Function(r) CInt(r("AccountId")) = accountId AndAlso CInt(r("OrgElementId")) = orgId)
        End Function

        ''' <summary>The login's recipients (one where an id is given); isConfirm 1 confirmed, 0 unconfirmed, -1 all.</summary>
        Public Function LoadReceipient(ByVal loginId As Integer, ByVal receipientId As Integer, ByVal isConfirm As Integer) As DataSet
            EnsureOpen()
            Return Query("Receipient", Function(r) CInt(r("LoginID")) = loginId AndAlso (receipientId = 0 OrElse CInt(r("Id")) = receipientId) AndAlso Matches(r, isConfirm))
        End Function

        ''' <summary>The banks of the login's recipients, narrowed by recipient, bank and isConfirm as LoadReceipient.</summary>
        Public Function LoadReceipientsBank(ByVal receipientId As Integer, ByVal bankId As Integer, ByVal isConfirm As Integer, ByVal loginId As Integer) As DataSet
            EnsureOpen()
            Return Query("ReceipientsBank", Function(r) OwnerOf(r) = loginId AndAlso (receipientId = 0 OrElse CInt(r("ReceipientID")) = receipientId) AndAlso (bankId = 0 OrElse CInt(r("ID")) = bankId) AndAlso Matches(r, isConfirm))
        End Function

        Private Shared Function Matches(ByVal row As DataRow, ByVal isConfirm As Integer) As Boolean
            Return isConfirm = -1 OrElse CInt(row("isConfirm")) = isConfirm
        End Function

        Private Shared Function BanksOf(ByVal recipientId As Integer) As DataRow()
            Return Data.Tables("ReceipientsBank").Select("ReceipientID = '" & recipientId & "'")
        End Function

        Private Shared Function OwnerOf(ByVal bank As DataRow) As Integer
            Dim recipient As DataRow = Find("Receipient", "Id", bank("ReceipientID"))
            Return If(recipient Is Nothing, 0, CInt(recipient("LoginID")))
        End Function

        ''' <summary>Mode 1 inserts (id 0) or updates, 2 confirms, 3 deletes with its banks. Answers "SUCCESS|id" or the reason.</summary>
        Public Function SaveRecipientData(ByVal params As String) As String
            EnsureOpen()
            Dim values As Dictionary(Of String, String) = ParseParams(params)
            Dim id As Integer = CInt(Val(values("ReceipientID")))
            SyncLock Data
                Dim table As DataTable = Data.Tables("Receipient")
                Dim row As DataRow = If(id = 0, Nothing, Find("Receipient", "Id", id))
                If row Is Nothing AndAlso (id <> 0 OrElse values("Mode") <> "1") Then Return "Recipient not found."
                Select Case values("Mode")
                    Case "1"
                        If row Is Nothing Then
                            row = table.NewRow()
                            id = NextId("Receipient", "Id")
                            row("Id") = id
                            row("ReceipientID") = id
                            row("LoginID") = values("LoginID")
                            row("Status") = "Confirmed"
                            row("isConfirm") = "1"
                            table.Rows.Add(row)
                        End If
                        Fill(row, values, "CompayName", "FName", "LName", "DOB", "Gender", "Country", "City", "Address", "Phone", "Email", "IDType", "IDNumber", "RelationShip", "Description")
                        row("RecName") = If(values("CompayName") <> String.Empty, values("CompayName"), (values("FName") & " " & values("LName")).Trim())
                        For Each bank As DataRow In BanksOf(id)
                            bank("RecName") = row("RecName")
                        Next
                    Case "2"
                        row("isConfirm") = "1"
                        row("Status") = "Confirmed"
                    Case "3"
                        For Each bank As DataRow In BanksOf(id)
                            bank.Delete()
                        Next
                        row.Delete()
                        Data.AcceptChanges()
                    Case Else
                        Return "Unknown mode."
                End Select
            End SyncLock
            Return "SUCCESS|" & id
        End Function

        ''' <summary>As SaveRecipientData, for a recipient's bank; a new bank waits for confirmation with OTP.</summary>
        Public Function SaveRecipientBankData(ByVal params As String) As String
            EnsureOpen()
            Dim values As Dictionary(Of String, String) = ParseParams(params)
            Dim id As Integer = CInt(Val(values("ReceipientBankID")))
            SyncLock Data
                Dim table As DataTable = Data.Tables("ReceipientsBank")
                Dim row As DataRow = If(id = 0, Nothing, Find("ReceipientsBank", "ID", id))
                If row Is Nothing AndAlso (id <> 0 OrElse values("Mode") <> "1") Then Return "Recipient bank not found."
                Select Case values("Mode")
                    Case "1"
                        Dim recipient As DataRow = Find("Receipient", "Id", values("ReceipientID"))
                        If recipient Is Nothing Then Return "Recipient not found."
                        If row Is Nothing Then
                            row = table.NewRow()
                            id = NextId("ReceipientsBank", "ID")
                            row("ID") = id
                            row("ReceipientsBankID") = id
                            row("Status") = "Pending Confirmation"
                            row("isConfirm") = "0"
                            table.Rows.Add(row)
                        End If
                        row("ReceipientID") = recipient("Id")
                        row("RecName") = recipient("RecName")
                        Fill(row, values, "BankName", "BranchCode", "BranchName", "City", "Address", "Country", "SwiftCode", "IBAN", "AccountNumber", "AccountName", "BranchAddress", "BranchCity")
                    Case "2"
                        row("isConfirm") = "1"
                        row("Status") = "Confirmed"
                    Case "3"
                        row.Delete()
                        Data.AcceptChanges()
                    Case Else
                        Return "Unknown mode."
                End Select
            End SyncLock
            Return "SUCCESS|" & id
        End Function

        ''' <summary>
        ''' Checks the transfer and stores it pending the back office's authorisation; answers
        ''' "SUCCESS|client transaction id", or the reasons joined by the two characters \n.
        ''' </summary>
        Public Function SaveMoneyNetData(ByVal validation As String, ByVal save As String, ByVal orgId As Integer) As String
            EnsureOpen()
            Dim values As Dictionary(Of String, String) = ParseParams(save)
            Dim reasons As New List(Of String)
            SyncLock Data
                Dim account As DataRow = Find("Account", "AccountId", values("AccountId"))
                If account Is Nothing OrElse CInt(account("OrgElementId")) <> orgId Then reasons.Add("The account does not belong to this organisation.")
                If Val(values("to_amount")) <= 0 Then reasons.Add("The amount must be above 0.")
                For Each currency As String In {values("from_currency"), values("to_currency")}
                    If Find("Currency", "CurrencyCode", currency) Is Nothing Then reasons.Add("Unknown currency " & currency & ".")
                Next
                Dim user As DataRow = FindUser("ClientId", values("IBClientId"))
                Dim bank As DataRow = Nothing
                For Each candidate As DataRow In Data.Tables("ReceipientsBank").Rows
                    Dim recipient As DataRow = Find("Receipient", "Id", candidate("ReceipientID"))
                    If user IsNot Nothing AndAlso recipient IsNot Nothing AndAlso recipient("LoginID").ToString() = user("UserId").ToString() AndAlso candidate("isConfirm").ToString() = "1" AndAlso
                       candidate("IBAN").ToString() = values("Iban") AndAlso candidate("AccountNumber").ToString() = values("account_number") Then bank = candidate
                Next
                If bank Is Nothing Then reasons.Add("No confirmed recipient bank matches the account details.")
                If reasons.Count > 0 Then Return String.Join("\n", reasons)

                Dim transfer As DataRow = Data.Tables("Transfer").NewRow()
                Dim id As Integer = NextId("Transfer", "TransferId")
                transfer("TransferId") = id
                transfer("OrgElementId") = orgId
                transfer("AccountId") = account("AccountId")
                transfer("ClientId") = values("IBClientId")
                transfer("sender_identifier") = account("FullAccountNumber")
                transfer("sender_name") = If(values("sender_company_name") <> String.Empty, values("sender_company_name"), (values("sender_first_name") & " " & values("sender_last_name")).Trim())
                transfer("rec_identifier") = If(values("Iban") <> String.Empty, values("Iban"), values("account_number"))
                transfer("rec_name") = bank("RecName")
                transfer("amount") = values("to_amount")
                transfer("from_currency") = values("from_currency")
                transfer("to_currency") = values("to_currency")
                transfer("sending_reason") = values("sending_reason")
                transfer("statusmessage") = "Pending authorisation by the back office"
                Data.Tables("Transfer").Rows.Add(transfer)
                Return "SUCCESS|" & id
            End SyncLock
        End Function
    End Class

    Public Class FundTransferClient
        Inherits HelpDeskClientBase

        ''' <summary>The stored transfer that "@p_RefNo : n |@p_TranType : 1 |@p_Orgelementid : x " names.</summary>
        Public Function GetTransferDetail(ByVal params As String) As DataSet
            EnsureOpen()
            Dim values As Dictionary(Of String, String) = ParseParams(params)
            Return Query("Transfer", Function(r) r("TransferId").ToString() = values("RefNo") AndAlso r("OrgElementId").ToString() = values("Orgelementid"))
        End Function
    End Class

    Public Class AppGlobalClient
        Inherits HelpDeskClientBase

        Private Shared ReadOnly Random As New Random()

        ''' <summary>Makes a random 6-digit code for the client and mode and sends it by SMS.</summary>
        Public Function SendOTP(ByVal clientId As Integer, ByVal mode As Integer) As String
            EnsureOpen()
            Dim user As DataRow = FindUser("ClientId", clientId)
            If user Is Nothing Then Return "Unknown client."
            Dim code As String
            SyncLock Otps
                code = Random.Next(0, 1000000).ToString("000000")
                Otps(clientId & "/" & mode) = code
            End SyncLock
            MessageGateway.Send(user("Mobile").ToString(), "OTP", "Your one-time password is " & code)
            Return "OTP has been sent to your registered mobile number."
        End Function

        ''' <summary>Checks the code once, and the password when given (transaction password for the international transfer's mode, else profile password).</summary>
        Public Function ValidateOTP(ByVal clientId As Integer, ByVal otp As String, ByVal mode As Integer, ByVal password As String) As String
            EnsureOpen()
            Dim user As DataRow = FindUser("ClientId", clientId)
            Dim key As String = clientId & "/" & mode
            SyncLock Otps
                Dim code As String = Nothing
                If user Is Nothing OrElse Not Otps.TryGetValue(key, code) OrElse code <> otp Then Return "Invalid or expired OTP."
                If password <> String.Empty AndAlso password <> user(If(mode = Pelravia.Bank.PaymentOTPType.InternationalTransfer, "TransactionPassword", "ProfilePassword")).ToString() Then Return "Invalid password."
                Otps.Remove(key)
            End SyncLock
            Return "SUCCESS"
        End Function

        ''' <summary>Sends "@p_message" with "@p_subject" to the client (PassMode 999: by mail).</summary>
        Public Function SendMail_SMS(ByVal params As String) As String
            EnsureOpen()
            Dim values As Dictionary(Of String, String) = ParseParams(params)
            Dim user As DataRow = FindUser("ClientId", values("ClientID"))
            If user Is Nothing Then Return "Unknown client."
            MessageGateway.Send(user(If(values("PassMode") = "999", "Email", "Mobile")).ToString(), values("subject"), values("message"))
            Return "SUCCESS"
        End Function
    End Class

End Namespace
