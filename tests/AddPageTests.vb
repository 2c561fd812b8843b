''' <summary>Drives the running site (./start.sh) over HTTP as Chrome does, signed in through stubs/users.</summary>
Public Class AddPageTests

    ''' <summary>
    ''' Redirects are not followed, so tests can check the 302 and its Location themselves. The
    ''' cookie container keeps the session cookie between requests.
    ''' </summary>
    Private Shared Function SignIn(ByVal account As String) As HttpClient
        Dim client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri("http://127.0.0.1:8080")}
        ' Presents the client as Chrome, so pages render as they would for that browser, including
        ' the validator script checked in the last test.
        client.DefaultRequestHeaders.Add("User-Agent", "Mozilla/5.0 (X11; Linux x86_64) AppleWebKit/537.36 (KHTML, like Gecko) Chrome/156.0.0.0 Safari/537.36")
        ' Basic credentials use the account name as both user and password.
        client.DefaultRequestHeaders.Add("Authorization", "Basic " & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(account & ":" & account)))
        Return client
    End Function

    ''' <summary>
    ''' Fails the test unless the response is 200, then blocks until the body has been read.
    ''' </summary>
    Private Shared Function Html(ByVal response As HttpResponseMessage) As String
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Opens Add.aspx (as formFrom where given), types the word and clicks the button: the form's hidden fields go back with it.</summary>
    Private Shared Function PostBack(ByVal client As HttpClient, ByVal button As String, ByVal word As String, Optional ByVal formFrom As HttpClient = Nothing) As HttpResponseMessage
        ' Setting __EVENTTARGET to the button's name makes WebForms raise that button's click.
        ' BadPassword carries the typed word.
        Dim fields As New Dictionary(Of String, String) From {{"__EVENTTARGET", button}, {"BadPassword", word}}
        ' Scrapes every hidden input, such as view state, from a fresh GET. With formFrom, the
        ' form comes from another client's page, so a user who cannot open it can still post it.
        For Each hidden As Match In Regex.Matches(Html(If(formFrom, client).GetAsync("/Add.aspx").Result), "type=""hidden"" name=""(\w+)"" id=""\w+"" value=""([^""]*)""")
            ' The page's own empty __EVENTTARGET is skipped so it does not overwrite the button.
            ' Values are HTML-decoded from their attribute form.
            If hidden.Groups(1).Value <> "__EVENTTARGET" Then fields(hidden.Groups(1).Value) = WebUtility.HtmlDecode(hidden.Groups(2).Value)
        Next
        Return client.PostAsync("/Add.aspx", New FormUrlEncodedContent(fields)).Result
    End Function

    ''' <summary>
    ''' Requires a 302 to exactly the target, then requires the target itself to answer 200.
    ''' </summary>
    Private Shared Sub AssertRedirect(ByVal client As HttpClient, ByVal response As HttpResponseMessage, ByVal target As String)
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal(target, response.Headers.Location.OriginalString)
        Html(client.GetAsync(target).Result)
    End Sub

    Private ReadOnly client As HttpClient = SignIn("admin")
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own client and a unique
    ''' mixed-case word that differs from its lower-case copy.
    ''' </summary>
    Private ReadOnly word As String = "Bad" & Guid.NewGuid().ToString("N")

    <Fact>
    Public Sub AdminOpensTheFormWithTheStylingInItsHead()
        Assert.Matches("<style type=""text/css"">body \{[^<]+</style></head>(.|\n)+name=""BadPassword""", Html(client.GetAsync("/Add.aspx").Result))
    End Sub

    <Fact>
    Public Sub SaveStoresANewWordAndReturnsToTheList()
        AssertRedirect(client, PostBack(client, "SaveButton", word), "/default.aspx")
    End Sub

    <Fact>
    Public Sub SaveOfAStoredWordInOtherCaseAlertsAndKeepsTheWord()
        AssertRedirect(client, PostBack(client, "SaveButton", word), "/default.aspx")
        ' The word is saved first, then posted again in lower case; the save must alert and keep
        ' the typed text.
        Dim page As String = Html(PostBack(client, "SaveButton", word.ToLowerInvariant()))
        Assert.Contains("alert(""This Bad Password already exists in the database."");", page)
        Assert.Contains("value=""" & word.ToLowerInvariant() & """", page)
    End Sub

    <Fact>
    Public Sub CancelReturnsToTheListAndStoresNothing()
        AssertRedirect(client, PostBack(client, "CancelButton", word), "/default.aspx")
        ' This save still redirects instead of alerting, which shows that Cancel stored nothing.
        AssertRedirect(client, PostBack(client, "SaveButton", word), "/default.aspx")
    End Sub

    <Fact>
    Public Sub AUserWithoutTheRoleIsSentToTheErrorPage()
        Dim user As HttpClient = SignIn("user")
        AssertRedirect(user, user.GetAsync("/Add.aspx").Result, "/error/nonsecurityadmin.aspx")
        AssertRedirect(user, PostBack(user, "SaveButton", word, client), "/error/nonsecurityadmin.aspx")
        ' The admin's save of the same word succeeding shows that the user's post stored nothing.
        AssertRedirect(client, PostBack(client, "SaveButton", word), "/default.aspx")
    End Sub

    <Fact>
    Public Sub AnEmptyFieldIsStoppedByTheValidatorsMessageBox()
        Dim page As String = Html(client.GetAsync("/Add.aspx").Result)
        ' An empty field is stopped in the browser, so the test checks the script that links the
        ' validator to the field and shows a message box.
        Assert.Contains("RequiredFieldValidator5.controltovalidate = ""BadPassword"";", page)
        Assert.Contains("RequiredFieldValidator5.errormessage = ""Password is a required field"";", page)
        Assert.Contains("ValidationSummary1.showmessagebox = ""True"";", page)
    End Sub

End Class
