Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports MySqlConnector
Imports Xunit

' Goes through the site that ./start serves, over HTTP, with the rows it needs put into MariaDB.
Public Class EditLinkedURLTests

    Private Const Site As String = "http://127.0.0.1:8080"
    ''' <summary>
    ''' Every test appends a LinkedURLID to this address.
    ''' </summary>
    Private Const Page As String = Site & "/passwords/shared/editlinkedurl.aspx?LinkedURLID="
    ''' <summary>
    ''' Two levels above the test binaries' folder; NewRow reads this file, and the PassiveNode test
    ''' rewrites it.
    ''' </summary>
    Private Shared ReadOnly WebConfig As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../src/web.config")

    Private Shared Function NewRow() As Long
        ' Takes the first connectionString attribute in web.config, so rows go into the database
        ' the site itself uses.
        Dim connectionString = Regex.Match(File.ReadAllText(WebConfig), "connectionString=""([^""]+)""").Groups(1).Value
        Using conn As New MySqlConnection(connectionString)
            conn.Open()
            Dim cmd As New MySqlCommand("INSERT INTO LinkedURLs (URL, WebUser_ID, WebPassword_ID) VALUES ('https://example.com/login', 'user', 'pass')", conn)
            cmd.ExecuteNonQuery()
            ' The new row's auto-increment ID becomes the LinkedURLID that the tests open.
            Return cmd.LastInsertedId
        End Using
    End Function

    ' A browser of its own, taken by the site for one that runs scripts.
    Private Shared Function NewClient(Optional ByVal sessionId As String = Nothing) As HttpClient
        Dim handler As New HttpClientHandler
        ' A preset cookie lets a test arrive with a session ID for which the site has not started
        ' a session.
        If sessionId IsNot Nothing Then handler.CookieContainer.Add(New Uri(Site), New Cookie("ASP.NET_SessionId", sessionId))
        Dim client As New HttpClient(handler)
        client.DefaultRequestHeaders.Add("User-Agent", "Mozilla/5.0")
        Return client
    End Function

    Private Shared Function Fetch(ByVal client As HttpClient, ByVal url As String, Optional ByVal form As Dictionary(Of String, String) = Nothing) As (Path As String, Body As String)
        ' Blocks on each task with Result; the handler follows redirects, so the path returned is
        ' where the request finally landed, which the error-page tests compare.
        Dim response = If(form Is Nothing, client.GetAsync(url), client.PostAsync(url, New FormUrlEncodedContent(form))).Result
        Return (response.RequestMessage.RequestUri.AbsolutePath, response.Content.ReadAsStringAsync().Result)
    End Function

    Private Shared Function Box(ByVal body As String, ByVal name As String) As String
        ' Expects value to come before name inside the same input tag, and HTML-decodes it; with
        ' no match the result is an empty string.
        Return WebUtility.HtmlDecode(Regex.Match(body, "value=""([^""]*)""[^>]*name=""" & name & """").Groups(1).Value)
    End Function

    <Fact>
    Public Sub OpenShowsTheStoredValuesWithTheURLBoxFocused()
        Dim body = Fetch(NewClient(), Page & NewRow()).Body
        Assert.Equal("https://example.com/login", Box(body, "URL"))
        Assert.Equal("user", Box(body, "WebUser_ID"))
        Assert.Equal("pass", Box(body, "WebPassword_ID"))
        ' The page must register focus on the URL box through the WebForms auto-focus script.
        Assert.Contains("WebForm_AutoFocus('URL')", body)
    End Sub

    <Fact>
    Public Sub SaveStoresTheValuesAndRunsSaveRecord()
        Dim id = NewRow()
        Dim client = NewClient()
        Dim form As New Dictionary(Of String, String)
        ' Copies every hidden field whose name starts with two underscores, such as the view
        ' state, so that the postback carries the state the server handed out.
        For Each m As Match In Regex.Matches(Fetch(client, Page & id).Body, "name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            form(m.Groups(1).Value) = m.Groups(2).Value
        Next
        ' Naming SaveButton as the event target is how a WebForms link posts back its click.
        form("__EVENTTARGET") = "SaveButton"
        form("URL") = "https://example.org/sign-in"
        form("WebUser_ID") = "login"
        form("WebPassword_ID") = "secret"
        ' The postback's own response must contain the SaveRecord(); script call.
        Assert.Contains("SaveRecord();", Fetch(client, Page & id, form).Body)

        ' A fresh client, and so a new session, reads the row back, so the checks see the stored
        ' values.
        Dim body = Fetch(NewClient(), Page & id).Body
        Assert.Equal("https://example.org/sign-in", Box(body, "URL"))
        Assert.Equal("login", Box(body, "WebUser_ID"))
        Assert.Equal("secret", Box(body, "WebPassword_ID"))
    End Sub

    <Fact>
    Public Sub AMissingRecordLandsOnRecordNotFoundWithTheFunctionCall()
        ' The page must redirect for an ID with no row, and the error page must name the page and
        ' the method that sent it there.
        Dim result = Fetch(NewClient(), Page & "0")
        Assert.Equal("/error/recordnotfound.aspx", result.Path)
        Assert.Contains("Page = /passwords/shared/editlinkedurl.aspx, Method = PopulateFields", result.Body)
    End Sub

    <Fact>
    Public Sub AnExpiredSessionLandsOnSessionExpiredAndOpeningAgainWorks()
        ' The cookie arrives with a session the site has not started, which is the case
        ' QuerySessionStatus redirects.
        Dim client = NewClient("ABCDEFGHIJKLMNOPQRSTUVWX")
        Dim id = NewRow()
        Assert.Equal("/error/sessionexpired.aspx", Fetch(client, Page & id).Path)
        ' The same client, with whatever cookies the first exchange left, must then get the page
        ' with its stored values.
        Assert.Equal("https://example.com/login", Box(Fetch(client, Page & id).Body, "URL"))
    End Sub

    ' Writes web.config, again every few seconds since the site can miss a change while it restarts, until the Save link shows the class wanted.
    Private Shared Function Configure(ByVal text As String, ByVal wanted As String) As String
        Dim seen = ""
        ' Sixty one-second rounds, rewriting the file at rounds 0, 5, …, 55 (twelve writes), so
        ' the wait is at most about a minute plus fetch time.
        For i = 0 To 59
            If i Mod 5 = 0 Then File.WriteAllText(WebConfig, text)
            Threading.Thread.Sleep(1000)
            ' Each round uses a new client, and so a new session that reads PassiveNode afresh,
            ' and a new row because the page needs an existing record.
            seen = Regex.Match(Fetch(NewClient(), Page & NewRow()).Body, "id=""SaveButton"" class=""([^""]+)""").Groups(1).Value
            If seen = wanted Then Exit For
        Next
        Return seen
    End Function

    <Fact>
    Public Sub PassiveNodeDisablesSave()
        ' Kept so that the Finally block can restore web.config whatever the assertion does.
        Dim shipped = File.ReadAllText(WebConfig)
        Try
            ' Only the exact text "PassiveNode" value="False" is flipped; if web.config lacks it,
            ' nothing changes and Configure returns the last class it saw.
            Assert.Equal("aspNetDisabled stLink2_Disabled", Configure(shipped.Replace("""PassiveNode"" value=""False""", """PassiveNode"" value=""True"""), "aspNetDisabled stLink2_Disabled"))
        Finally
            ' Waits for the enabled class stLink2, so that later tests do not run against a site
            ' where Save is disabled.
            Configure(shipped, "stLink2")
        End Try
    End Sub

End Class
