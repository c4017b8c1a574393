' The Encryption Keys page as a browser uses it, through the site that ./start serves.
Public Class EncryptionKeysPageTests

    Private Const Page As String = "http://127.0.0.1:8080/admin/encryptionkeys/default.aspx"
    ''' <summary>
    ''' Climbs four folders from the test binaries to the site's web.config, which the styling test
    ''' reads and the passive node test rewrites.
    ''' </summary>
    Private Shared ReadOnly WebConfig As String = Path.Combine(AppContext.BaseDirectory, "../../../../src/web.config")

    ' A new session, signed in as the web server's Basic sign-in does.
    Private Shared Function SignedIn(user As String) As HttpClient
        ' Each client gets its own cookie container, and so its own ASP.NET session; redirects are
        ' not followed so that tests can check the 302 and its Location.
        Dim client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False})
        client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(Encoding.ASCII.GetBytes(user & ":secret")))
        Return client
    End Function

    Private Shared Function Hidden(html As String, name As String) As String
        ' Relies on id coming straight before value in the markup, and gives an empty string when
        ' nothing matches.
        Return Regex.Match(html, "id=""" & name & """ value=""([^""]*)""").Groups(1).Value
    End Function

    <Fact>
    Public Async Function SecurityAdminGetsBothLinksAndTheSiteStyling() As Task
        Dim response = Await SignedIn("alice").GetAsync(Page)
        Dim html = Await response.Content.ReadAsStringAsync()
        Dim styling = XDocument.Load(WebConfig).Descendants("add").First(Function(a) a.@key = "CSSStyling").@value

        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        ' &#39; is the apostrophe as HTML-encoded in the rendered link.
        Assert.Contains("__doPostBack(&#39;ExportKeysButton", html)
        Assert.Contains("__doPostBack(&#39;KeyRotationButton", html)
        ' Only the text before </head> is searched, so the style block must sit in the head.
        Assert.Contains("<style type=""text/css"">" & styling & "</style>", html.Substring(0, html.IndexOf("</head>")))
    End Function

    <Fact>
    Public Async Function UserWithoutTheRoleIsSentToTheErrorPage() As Task
        Dim response = Await SignedIn("bob").GetAsync(Page)

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/error/nonsecurityadmin.aspx", response.Headers.Location.OriginalString)
    End Function

    <Theory>
    <InlineData("ExportKeysButton", "exportkeys.aspx")>
    <InlineData("KeyRotationButton", "keyrotation1.aspx")>
    Public Async Function LinkPostsBackAndSendsTheUserOn(button As String, nextPage As String) As Task
        Dim client = SignedIn("alice")
        Dim html = Await client.GetStringAsync(Page)
        ' Replays a link's postback: the target is the link's ID, and the view state and event
        ' validation fields are echoed back from the page so that ASP.NET accepts the post.
        Dim form As New Dictionary(Of String, String) From {
            {"__EVENTTARGET", button}, {"__EVENTARGUMENT", ""},
            {"__VIEWSTATE", Hidden(html, "__VIEWSTATE")}, {"__EVENTVALIDATION", Hidden(html, "__EVENTVALIDATION")}}

        Dim response = Await client.PostAsync(Page, New FormUrlEncodedContent(form))

        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/admin/encryptionkeys/" & nextPage, response.Headers.Location.OriginalString)
    End Function

    ' Opens the page in new sessions until it holds what is wanted: ASP.NET restarts the application when
    ' web.config changes, and Mono can leave a request that comes in during the restart unanswered.
    Private Shared Async Function OpenUntilAsync(wanted As String) As Task(Of String)
        ' With 30 attempts, a 10-second timeout each and a 1-second pause, the wait is bounded at
        ' about 30 × 11 = 330 seconds.
        For attempt = 1 To 30
            Dim client = SignedIn("alice")
            client.Timeout = TimeSpan.FromSeconds(10)
            ' Failed connections and timeouts, which HttpClient raises as TaskCanceledException,
            ' lead to another attempt; other exceptions fail the test.
            Try
                Dim html = Await client.GetStringAsync(Page)
                If html.Contains(wanted) Then Return html
            Catch ex As Exception When TypeOf ex Is HttpRequestException OrElse TypeOf ex Is TaskCanceledException
            End Try
            Await Task.Delay(1000)
        Next
        ' Gives an empty string after the last attempt, so the caller's assertions fail instead of
        ' this loop throwing.
        Return ""
    End Function

    <Fact>
    Public Async Function PassiveNodeDisablesBothLinks() As Task
        Dim original = File.ReadAllText(WebConfig)
        Dim html As String
        Try
            ' The Replace acts only on the exact text value="False" for PassiveNode; the wait then
            ' looks for the disabled class.
            File.WriteAllText(WebConfig, original.Replace("""PassiveNode"" value=""False""", """PassiveNode"" value=""True"""))
            html = Await OpenUntilAsync("stLink2_Disabled")
        Finally
            ' Restores the file even if the wait throws, so later tests run against the original
            ' settings.
            File.WriteAllText(WebConfig, original)
        End Try
        ' Waits until the restarted application shows live links again, so the next test does not
        ' land in a restart.
        Await OpenUntilAsync("__doPostBack")

        Assert.Matches("id=""ExportKeysButton"" class=""[^""]*stLink2_Disabled""", html)
        Assert.Matches("id=""KeyRotationButton"" class=""[^""]*stLink2_Disabled""", html)
        Assert.DoesNotContain("__doPostBack", html)
    End Function

End Class
