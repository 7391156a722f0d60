''' <summary>
''' Starts the site as start.sh does, on the port TEST_PORT (default 8090), for every test of the
''' collection "Site", and stops it afterwards. The tests share the site's database file and add
''' their own rows to it.
''' </summary>
Public Class Site
    Implements IDisposable

    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", ".."))
    Public Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("TEST_PORT"), "8090")
    Public Shared ReadOnly LogFile As String = Path.Combine(Root, "App_Data", "log.txt")
    Public ReadOnly PageUrl As String

    Public Sub New()
        Dim output As String = StartScript("")
        PageUrl = output.Trim().Split(ControlChars.Lf).Last()
        Assert.StartsWith("http://127.0.0.1:" & Port & "/", PageUrl)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StartScript("stop")
    End Sub

    Private Shared Function StartScript(ByVal argument As String) As String
        Dim info As New ProcessStartInfo("bash", "start.sh " & argument) With {
            .WorkingDirectory = Root, .UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("PORT") = Port
        Using p As Process = Process.Start(info)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, output)
            Return output
        End Using
    End Function

    ''' <summary>Runs SQL on the site's database; values go in as @p0, @p1, ...</summary>
    Public Shared Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As DataTable
        Using con As New SqliteConnection("Data Source=" & Path.Combine(Root, "App_Data", "cas.db")), cmd As New SqliteCommand(text, con)
            con.Open()
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable()
            dt.Load(cmd.ExecuteReader())
            Return dt
        End Using
    End Function
End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class

''' <summary>
''' A browser of the page: keeps the session cookie, signs in through the sign-in stand-in and posts
''' the page's form back as the browser would.
''' </summary>
Public Class Browser
    Private ReadOnly _site As Site
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New Net.CookieContainer()})

    Public Sub New(ByVal site As Site)
        _site = site
    End Sub

    ''' <summary>Requests the page, is sent to the sign-in page, signs in and returns the page.</summary>
    Public Function SignIn(ByVal userCode As String) As String
        Dim signInUrl As Uri = _client.GetAsync(_site.PageUrl).Result.RequestMessage.RequestUri
        Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"UserCode", userCode}})
        Return _client.PostAsync(signInUrl, form).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Posts the page's form, as the event target's postback does.</summary>
    Public Function PostBack(ByVal form As Dictionary(Of String, String), ByVal target As String, Optional ByVal inPanel As Boolean = False) As String
        form("__EVENTTARGET") = target
        Dim request As New HttpRequestMessage(HttpMethod.Post, _site.PageUrl)
        If inPanel Then
            form("scripmanager1") = "UpdParameter|" & target
            form("__ASYNCPOST") = "true"
            request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        End If
        ' Encoded by hand: FormUrlEncodedContent refuses a value as long as a large page's view state.
        request.Content = New StringContent(String.Join("&", form.Select(Function(f) Net.WebUtility.UrlEncode(f.Key) & "=" & Net.WebUtility.UrlEncode(f.Value))),
                                            Text.Encoding.UTF8, "application/x-www-form-urlencoded")
        Return _client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>The form fields the page would post: hidden fields, ticked boxes and the chosen user.</summary>
    Public Shared Function Form(ByVal html As String) As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(html, "<input ([^>]*)>")
            Dim name As String = Attribute(m.Value, "name"), type As String = Attribute(m.Value, "type")
            If name Is Nothing OrElse type = "button" OrElse (type = "checkbox" AndAlso Not m.Value.Contains("checked=""checked""")) Then Continue For
            fields(name) = If(type = "checkbox", "on", If(Attribute(m.Value, "value"), ""))
        Next
        fields("cmbUsers") = Regex.Match(html, "<option selected=""selected"" value=""([^""]*)""").Groups(1).Value
        Return fields
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, " " & name & "=""([^""]*)""")
        Return If(m.Success, m.Groups(1).Value, Nothing)
    End Function

    ''' <summary>The codes of the rows whose box is ticked: rowAttribute is data-locode or data-bdcode.</summary>
    Public Shared Function Ticked(ByVal html As String, ByVal rowAttribute As String) As String()
        Return (From m As Match In Regex.Matches(html, "<tr " & rowAttribute & "='([^']*)'>(.*?)</tr>", RegexOptions.Singleline)
                Where m.Groups(2).Value.Contains("checked=""checked""") Select m.Groups(1).Value).ToArray()
    End Function

    ''' <summary>Ticks the box of the row with that code in the form.</summary>
    Public Shared Sub Tick(ByVal form As Dictionary(Of String, String), ByVal html As String, ByVal rowAttribute As String, ByVal code As String)
        Dim row As Match = Regex.Match(html, "<tr " & rowAttribute & "='" & code & "'>.*?name=""([^""]*chkRoWSelect)""", RegexOptions.Singleline)
        form(row.Groups(1).Value) = "on"
    End Sub
End Class
