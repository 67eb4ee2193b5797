''' <summary>
''' One signed-in browser session against the page served by ./run.sh (nginx and Mono on this
''' machine), and the database behind it.
''' </summary>
Friend Class HostedPage

    Public Const PageUrl As String = "http://127.0.0.1:8080/admin/emergencyaccess/default.aspx"
    ''' <summary>
    ''' Five folders up from the test binaries, where the site and its web.config sit.
    ''' </summary>
    Public Shared ReadOnly SiteRoot As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "site"))

    Private ReadOnly client As HttpClient
    Public Property Response As HttpResponseMessage
    Public Property Html As String

    Public Sub New(ByVal user As String, ByVal password As String)
        ' Redirects are not followed, so tests can check the 302 and its Location themselves; the
        ' cookie container carries the session cookie from request to request, which the page's
        ' session state depends on.
        client = New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New Net.CookieContainer})
        ' Every request carries the user's credentials as Basic authorization.
        client.DefaultRequestHeaders.Authorization = New Net.Http.Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(user & ":" & password)))
    End Sub

    Public Sub Open(Optional ByVal url As String = PageUrl)
        Receive(client.GetAsync(url).Result)
    End Sub

    ''' <summary>Posts the form back with its hidden fields, its password boxes and the given fields.</summary>
    Public Sub PostBack(ByVal ParamArray fields() As String)
        ' Starts the form from the HTML-decoded hidden fields whose names begin with two
        ' underscores; the pattern needs the attributes in the order type, name, id, value.
        Dim form = Text.RegularExpressions.Regex.Matches(Html, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""").Cast(Of Text.RegularExpressions.Match)().
            ToDictionary(Function(m) m.Groups(1).Value, Function(m) Net.WebUtility.HtmlDecode(m.Groups(2).Value))
        ' The password boxes go back as the last response rendered them, such as a row of
        ' asterisks, unless fields overrides them.
        form("Password") = Box("Password").Value
        form("ConfirmPassword") = Box("ConfirmPassword").Value
        ' fields alternates names and values, so it must hold an even count.
        For i = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Receive(client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result)
    End Sub

    ''' <summary>
    ''' An image button's click arrives as its name plus .x and .y coordinates; any point inside it
    ''' works.
    ''' </summary>
    Public Sub Click(ByVal imageButton As String)
        PostBack(imageButton & ".x", "5", imageButton & ".y", "5")
    End Sub

    ''' <summary>The type and value of the input named name.</summary>
    Public Function Box(ByVal name As String) As (Type As String, Value As String)
        ' Attribute order does not matter here; with no such input, both parts come back empty.
        Dim input = Text.RegularExpressions.Regex.Match(Html, "<input [^>]*name=""" & name & """[^>]*>").Value
        Return (Attribute(input, "type"), Net.WebUtility.HtmlDecode(Attribute(input, "value")))
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return Text.RegularExpressions.Regex.Match(tag, " " & name & "=""([^""]*)""").Groups(1).Value
    End Function

    Private Sub Receive(ByVal answer As HttpResponseMessage)
        Response = answer
        ' Reads the body at once, so Html always belongs to Response.
        Html = answer.Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>Runs sql on the page's database, with values as the parameters @p0, @p1, ...</summary>
    Public Shared Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' Serves updates, deletes and inserts too; ExecuteScalar gives the first column of the
        ' first row, or Nothing when there is none.
        Using cn As New NpgsqlConnection(ConnectionString()), cmd As New NpgsqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function ConnectionString() As String
        ' Reads the site's own connection string, so the tests see the database the page uses.
        Return Xml.Linq.XDocument.Load(IO.Path.Combine(SiteRoot, "web.config")).Descendants("add").First(Function(e) e.Attribute("name")?.Value = "Database").Attribute("connectionString").Value
    End Function

End Class
