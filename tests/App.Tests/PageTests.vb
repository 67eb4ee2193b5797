' The page's jobs through the hosted page. They share the site and its database, so no two run at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class PageTests

    ''' <summary>
    ''' Read once, when the class is first used; tests that change the password put this value back.
    ''' </summary>
    Private Shared ReadOnly StoredPassword As String = CStr(HostedPage.Scalar("SELECT EA_Password FROM emergencyaccess"))

    Private Shared Function OpenAsAdmin() As HostedPage
        Dim page As New HostedPage("admin", "admin-pass")
        page.Open()
        ' A 200 shows that an admin holding the role reaches the page with no redirect.
        Assert.Equal(Net.HttpStatusCode.OK, page.Response.StatusCode)
        Return page
    End Function

    <Fact>
    Public Sub AdminOpensThePageWithThePasswordMasked()
        Dim page = OpenAsAdmin()
        ' The details tab is the selected one on first load.
        Assert.Contains("<li class=""rtsSelected"">Emergency Access Details</li>", page.Html)
        For Each box In {"Password", "ConfirmPassword"}
            ' With the masking length at 0, the mask has one asterisk per stored character, so a
            ' 10-character password shows ten.
            Assert.Equal(("password", New String("*"c, StoredPassword.Length)), page.Box(box))
        Next

        ' A non-zero masking length fixes the mask at that many asterisks whatever the password's
        ' length; a fresh session is needed, because QuerySessionStatus copies the setting into
        ' the session only when it first signs the user in.
        HostedPage.Scalar("UPDATE systemsettings SET PasswordMaskingLength = 8")
        Try
            Assert.Equal(("password", "********"), OpenAsAdmin().Box("Password"))
        Finally
            ' Puts back the value the other tests expect, even when the assertion fails.
            HostedPage.Scalar("UPDATE systemsettings SET PasswordMaskingLength = 0")
        End Try
    End Sub

    ''' <summary>The page redirects the user to errorPage, and errorPage answers.</summary>
    Private Shared Sub AssertRedirectedTo(ByVal user As String, ByVal password As String, ByVal errorPage As String)
        Dim page As New HostedPage(user, password)
        page.Open()
        ' Found is the 302 status; the Location is compared exactly as the page wrote it, a
        ' site-relative path.
        Assert.Equal(Net.HttpStatusCode.Found, page.Response.StatusCode)
        Assert.Equal(errorPage, page.Response.Headers.Location.OriginalString)
        ' The client does not follow redirects, so the error page is fetched by hand.
        page.Open("http://127.0.0.1:8080" & errorPage)
        Assert.Equal(Net.HttpStatusCode.OK, page.Response.StatusCode)
    End Sub

    <Fact>
    Public Sub UserWithoutTheRoleIsRedirected()
        AssertRedirectedTo("user", "user-pass", "/error/nonsecurityadmin.aspx")

        ' A role revoked while the page is open stops the next postback too.
        Dim audits = CLng(HostedPage.Scalar("SELECT count(*) FROM auditing"))
        Dim page = OpenAsAdmin()
        ' UserID 1 is the admin whose session is already open, so only the check made on the
        ' postback can stop the click.
        HostedPage.Scalar("DELETE FROM securityadminroles WHERE UserID = 1")
        Try
            page.Click("VisibilityButton")
            Assert.Equal(Net.HttpStatusCode.Found, page.Response.StatusCode)
            Assert.Equal("/error/nonsecurityadmin.aspx", page.Response.Headers.Location.OriginalString)
            ' The redirect's body must not carry the stored password.
            Assert.DoesNotContain(StoredPassword, page.Html)
            Assert.Equal(audits, CLng(HostedPage.Scalar("SELECT count(*) FROM auditing")))
        Finally
            ' The row goes back with its columns in the table's order, user then role.
            HostedPage.Scalar("INSERT INTO securityadminroles VALUES (1, 'PS Emergency Access')")
        End Try
    End Sub

    <Fact>
    Public Sub MissingPasswordRecordIsRedirected()
        ' With the only row gone, the page has no password to show and sends the admin to the
        ' record-not-found page.
        HostedPage.Scalar("DELETE FROM emergencyaccess")
        Try
            AssertRedirectedTo("admin", "admin-pass", "/error/recordnotfound.aspx")
        Finally
            ' Puts the captured password back as the table's only row.
            HostedPage.Scalar("INSERT INTO emergencyaccess (EA_Password) VALUES (@p0)", StoredPassword)
        End Try
    End Sub

    ''' <summary>Mono restarts the site when web.config changes; waits until the page answers with the setting.</summary>
    Private Shared Function OpenWithPassiveNode(ByVal passive As Boolean) As HostedPage
        Dim config = IO.Path.Combine(HostedPage.SiteRoot, "web.config")
        ' Rewrites only the PassiveNode value, as lower-case true or false, leaving the rest of
        ' web.config as it was.
        IO.File.WriteAllText(config, Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(config), "key=""PassiveNode"" value=""\w+""", "key=""PassiveNode"" value=""" & passive.ToString().ToLower() & """"))
        ' Polls once a second for up to a minute; each try opens a new session, since
        ' QuerySessionStatus reads PassiveNode into the session only at sign-in.
        For attempt = 1 To 60
            Threading.Thread.Sleep(1000)
            Dim page As New HostedPage("admin", "admin-pass")
            page.Open()
            ' The disabled class on the save link appears exactly when the node is passive, so it
            ' tells which setting the restarted site has taken up.
            If page.Html.Contains("stLink2_Disabled") = passive Then Return page
        Next
        Throw New TimeoutException("The site did not take up PassiveNode " & passive)
    End Function

    <Fact>
    Public Sub PassiveNodeDisablesSaveAndGenerate()
        Try
            Dim page = OpenWithPassiveNode(True)
            ' Save renders as a disabled anchor with no href, while the generate button is not
            ' rendered at all.
            Assert.Matches("<a id=""SaveButton"" class=""aspNetDisabled stLink2_Disabled"">Save</a>", page.Html)
            Assert.DoesNotContain("GeneratePasswordButton", page.Html)
        Finally
            ' Always switches the site back and waits for it, so later tests see an active node
            ' even after a failure.
            OpenWithPassiveNode(False)
        End Try
    End Sub

    <Fact>
    Public Sub RevealShowsThePasswordAndIsAudited()
        Dim audits = CLng(HostedPage.Scalar("SELECT count(*) FROM auditing"))
        Dim page = OpenAsAdmin()

        ' The first click reveals: both boxes turn into text inputs holding the stored password,
        ' and one audit row is added.
        page.Click("VisibilityButton")
        For Each box In {"Password", "ConfirmPassword"}
            Assert.Equal(("text", StoredPassword), page.Box(box))
        Next
        Assert.Equal(audits + 1, CLng(HostedPage.Scalar("SELECT count(*) FROM auditing")))
        ' Joins activity and description with a bar so one query checks both; the newest row is
        ' the one with the highest AuditID.
        Assert.Equal("Emergency Access Event|Ada Admin (1) viewed the Emergency Access Password.",
                     HostedPage.Scalar("SELECT Activity || '|' || Description FROM auditing ORDER BY AuditID DESC LIMIT 1"))

        ' The second click hides the boxes again, yet they keep the real password rather than the
        ' mask, and hiding writes no audit row.
        page.Click("VisibilityButton")
        Assert.Equal(("password", StoredPassword), page.Box("Password"))
        Assert.Equal(audits + 1, CLng(HostedPage.Scalar("SELECT count(*) FROM auditing")))
    End Sub

    <Fact>
    Public Sub GenerateFillsBothBoxesFromTheStoredOptions()
        Dim page = OpenAsAdmin()
        Dim before = ""
        ' Two rounds, each of which must differ from the one before; the first is only compared
        ' with the empty string.
        For attempt = 1 To 2
            page.Click("GeneratePasswordButton")
            Dim generated = page.Box("Password").Value
            Assert.Equal(generated, page.Box("ConfirmPassword").Value)
            ' The seeded options: 12 to 20 characters of all three letter and digit classes and
            ' !@#$%^&*, with no look-alike characters.
            Assert.Matches("^(?=.*[a-z])(?=.*[A-Z])(?=.*[0-9])(?=.*[!@#$%^&*])[a-km-np-zA-HJ-NP-Z2-9!@#$%^&*]{12,20}$", generated)
            ' Two equal 12-character or longer passwords are too unlikely to make this check
            ' flaky.
            Assert.NotEqual(before, generated)
            before = generated
        Next
    End Sub

    <Fact>
    Public Sub SaveStoresThePassword()
        Dim page = OpenAsAdmin()
        Try
            ' The masked boxes left as they are keep the stored password.
            page.PostBack("__EVENTTARGET", "SaveButton")
            Assert.Equal(Net.HttpStatusCode.OK, page.Response.StatusCode)
            Assert.Equal(StoredPassword, HostedPage.Scalar("SELECT EA_Password FROM emergencyaccess"))

            ' Angle brackets and an ampersand check that the value is stored as typed, not
            ' HTML-encoded.
            page.PostBack("__EVENTTARGET", "SaveButton", "Password", "Sa<ve>&1", "ConfirmPassword", "Sa<ve>&1")
            Assert.Equal(Net.HttpStatusCode.OK, page.Response.StatusCode)
            Assert.Equal("Sa<ve>&1", HostedPage.Scalar("SELECT EA_Password FROM emergencyaccess"))
        Finally
            ' Puts the captured password back even when an assertion fails.
            HostedPage.Scalar("UPDATE emergencyaccess SET EA_Password = @p0", StoredPassword)
        End Try
    End Sub

End Class
