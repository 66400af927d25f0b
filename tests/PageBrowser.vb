''' <summary>
''' Drives the running page over HTTP as a browser does: keeps the session cookie and posts the
''' form's fields back, with __EVENTTARGET for auto-postback controls and the button's name for buttons.
''' </summary>
Public Class PageBrowser
    Public Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8181/MoneyNetTransfer.aspx")
    Public Shared ReadOnly Outbox As String = If(Environment.GetEnvironmentVariable("OUTBOX"), IO.Path.Combine(AppContext.BaseDirectory, "../../../../src/App_Data/outbox.txt"))
    Public Const Prefix As String = "ctl00$CPH_HelpDesk$"

    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Property Html As String
    Public Property Response As HttpResponseMessage

    Public Function Open(Optional ByVal query As String = "") As PageBrowser
        Response = _client.GetAsync(Site & query).Result
        Html = Response.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    ''' <summary>Checks one of the page's option radios (group "A"), which posts back.</summary>
    Public Function Choose(ByVal optionId As String) As PageBrowser
        Return Post(Prefix & optionId, Nothing, "A", optionId)
    End Function

    ''' <summary>Sets an auto-postback control's value and posts back as its change does.</summary>
    Public Function Change(ByVal id As String, ByVal value As String, ByVal ParamArray fields() As String) As PageBrowser
        Return Post(FullName(id), Nothing, {id, value}.Concat(fields).ToArray())
    End Function

    ''' <summary>Fills the fields (id, value, id, value ...) and presses the button.</summary>
    Public Function Click(ByVal button As String, ByVal ParamArray fields() As String) As PageBrowser
        Return Post(String.Empty, FullName(button), fields)
    End Function

    ''' <summary>A link's or pager's __doPostBack(target, argument).</summary>
    Public Function PostBack(ByVal target As String, ByVal argument As String) As PageBrowser
        Return Post(target, Nothing, "__EVENTARGUMENT", argument)
    End Function

    Private Function Post(ByVal target As String, ByVal button As String, ByVal ParamArray fields() As String) As PageBrowser
        Dim form As Dictionary(Of String, String) = FormFields()
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = String.Empty
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(If(fields(i).StartsWith("__"), fields(i), FullName(fields(i)))) = fields(i + 1)
        Next
        If button IsNot Nothing Then form(button) = "x"
        Response = _client.PostAsync(Site, New FormUrlEncodedContent(form)).Result
        Html = Response.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    Private Function FullName(ByVal id As String) As String
        If id.Contains("$") Then Return id
        Return If(id = "A", Prefix & "A", Prefix & id.Replace("_", "$"))
    End Function

    ''' <summary>The values a browser would send: enabled inputs, checked boxes, selected options (of disabled lists too, if asked).</summary>
    Private Function FormFields(Optional ByVal disabledLists As Boolean = False) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim name As String = Attr(input.Value, "name"), type As String = If(Attr(input.Value, "type"), "text")
            If name Is Nothing OrElse input.Value.Contains("disabled=") OrElse type = "submit" Then Continue For
            If (type = "radio" OrElse type = "checkbox") AndAlso Not input.Value.Contains("checked=") Then Continue For
            form(name) = If(Attr(input.Value, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each sel As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            If sel.Groups(1).Value.Contains("disabled=") AndAlso Not disabledLists Then Continue For
            Dim opts As MatchCollection = Regex.Matches(sel.Groups(2).Value, "<option( selected=""selected"")? value=""([^""]*)""")
            Dim chosen As Match = opts.Cast(Of Match)().FirstOrDefault(Function(o) o.Groups(1).Success)
            If chosen Is Nothing AndAlso opts.Count > 0 Then chosen = opts(0)
            If chosen IsNot Nothing Then form(Attr(sel.Value, "name")) = WebUtility.HtmlDecode(chosen.Groups(2).Value)
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea\b[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            form(Attr(area.Value, "name")) = WebUtility.HtmlDecode(area.Groups(1).Value)
        Next
        Return form
    End Function

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\b" & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The message board's text, or Nothing when it is hidden.</summary>
    Public Function Message() As String
        Dim m As Match = Regex.Match(Html, "id=""ctl00_uxMessageBoardDiv""[^>]*>(.*?)</div>", RegexOptions.Singleline)
        Return If(m.Success, m.Groups(1).Value, Nothing)
    End Function

    ''' <summary>A text box's value, or a list's selected value.</summary>
    Public Function Value(ByVal id As String) As String
        Dim form As Dictionary(Of String, String) = FormFields(True)
        Dim tag As Match = Regex.Match(Html, "<input\b[^>]*name=""" & Regex.Escape(FullName(id)) & """[^>]*>")
        If tag.Success Then Return If(Attr(tag.Value, "value"), "")
        Return If(form.ContainsKey(FullName(id)), form(FullName(id)), Nothing)
    End Function

    ''' <summary>The values of a list's options.</summary>
    Public Function Options(ByVal id As String) As List(Of String)
        Dim sel As Match = Regex.Match(Html, "<select\b[^>]*name=""" & Regex.Escape(FullName(id)) & """[^>]*>(.*?)</select>", RegexOptions.Singleline)
        Return Regex.Matches(sel.Groups(1).Value, "value=""([^""]*)""").Cast(Of Match)().Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value)).ToList()
    End Function

    ''' <summary>The page's visible text, tags left out.</summary>
    Public Function Text() As String
        Dim body As String = Regex.Replace(Html, "<script.*?</script>|<select.*?</select>", " ", RegexOptions.Singleline)
        Return Regex.Replace(WebUtility.HtmlDecode(Regex.Replace(body, "<[^>]+>", " ")), "\s+", " ")
    End Function

    Public Function Shows(ByVal id As String) As Boolean
        Return Html.Contains("id=""ctl00_CPH_HelpDesk_" & id & """")
    End Function

    ''' <summary>
    ''' The name of the button (id suffix) in the grid row that holds the text, paging through the
    ''' grid until it is found.
    ''' </summary>
    Public Function RowButton(ByVal grid As String, ByVal rowText As String, ByVal buttonId As String) As String
        For page As Integer = 2 To 50
            For Each row As Match In Regex.Matches(Html, "<tr[^>]*>((?:(?!<tr).)*?" & Regex.Escape(rowText) & ".*?)</tr>", RegexOptions.Singleline)
                Dim button As Match = Regex.Match(row.Groups(1).Value, "name=""([^""]*" & Regex.Escape(grid) & "\$[^""]*\$" & buttonId & ")""")
                If button.Success Then Return button.Groups(1).Value
            Next
            If Not Html.Contains("Page$" & page) Then Exit For
            PostBack(Prefix & grid, "Page$" & page)
        Next
        Return Nothing
    End Function

    ''' <summary>The newest one-time password sent to the outbox.</summary>
    Public Shared Function LastOtp() As String
        Return Regex.Matches(IO.File.ReadAllText(Outbox), "one-time password is (\d{6})").Cast(Of Match)().Last().Groups(1).Value
    End Function
End Class
