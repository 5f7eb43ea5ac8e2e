''' <summary>
''' Starts the site with the README's start command on a free loopback port, reaches it as a browser does, and
''' stops it after the tests.
''' </summary>
Public Class SiteFixture
    Implements IDisposable

    Public Const PagePath As String = "/NS/EmergencyCallDetails.aspx"
    Public ReadOnly Root As String
    Public ReadOnly BaseUrl As String
    Private ReadOnly site As Process

    Public Sub New()
        Root = AppContext.BaseDirectory
        Do Until File.Exists(Path.Combine(Root, "start"))
            Root = Path.GetDirectoryName(Root.TrimEnd("/"c))
        Loop
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        BaseUrl = "http://127.0.0.1:" & port
        Dim info As New ProcessStartInfo("bash", "start") With {.WorkingDirectory = Root, .RedirectStandardOutput = True}
        info.Environment("PORT") = port.ToString()
        site = Process.Start(info)
        ' The start command prints the page's address once nginx and the FastCGI server are started.
        Dim line As String = site.StandardOutput.ReadLine()
        Do Until line Is Nothing OrElse line.StartsWith(BaseUrl)
            line = site.StandardOutput.ReadLine()
        Loop
        If line Is Nothing Then Throw New InvalidOperationException("./start ended without serving the site")
        Using client As New HttpClient()
            For attempt As Integer = 1 To 120
                Try
                    If client.GetAsync(BaseUrl & "/Login.aspx").Result.IsSuccessStatusCode Then Return
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
        Throw New TimeoutException("the site did not answer at " & BaseUrl)
    End Sub

    ''' <summary>A client with its own cookies, so its own session.</summary>
    Public Function NewBrowser() As HttpClient
        Return New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(BaseUrl)}
    End Function

    ''' <summary>A client signed in through the sign-in stand-in with the given HoCode.</summary>
    Public Function SignedInBrowser(ByVal hoCode As String) As HttpClient
        Dim client As HttpClient = NewBrowser()
        client.GetStringAsync("/Login.aspx?HoCode=" & hoCode & "&ReturnUrl=" & Uri.EscapeDataString(PagePath & "?CallFrom=NS")).Wait()
        Return client
    End Function

    ''' <summary>Posts the form of a served page back, with the hidden fields it was given and the fields named.</summary>
    Public Shared Function PostBack(ByVal client As HttpClient, ByVal url As String, ByVal page As String, ParamArray fields As String()) As String
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(page, "<input type=""hidden"" name=""([^""]+)"" id=""[^""]+"" value=""([^""]*)""")
            form(input.Groups(1).Value) = WebUtility.HtmlDecode(input.Groups(2).Value)
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Dim response As HttpResponseMessage = client.PostAsync(url, New FormUrlEncodedContent(form)).Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return response.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Calls the page method as the page's script does and returns its JSON answer.</summary>
    Public Function SaveCall(ByVal client As HttpClient, ByVal ParamArray fields As String()) As String
        Dim json As New Text.StringBuilder("{""paramData"":{")
        For i As Integer = 0 To fields.Length - 1 Step 2
            json.AppendFormat("{0}""{1}"":""{2}""", If(i = 0, "", ","), fields(i), fields(i + 1))
        Next
        json.Append("}}")
        Dim content As New StringContent(json.ToString(), Text.Encoding.UTF8, "application/json")
        Return client.PostAsync(PagePath & "/EmergencyCallDetails", content).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Runs SQL on the site's database, as the README shows for the schedule.</summary>
    Public Sub Sql(ByVal statements As String)
        Dim sqlite As Process = Process.Start(New ProcessStartInfo("sqlite3", {Path.Combine(Root, "site/App_Data/CallShedule.db"), statements}))
        sqlite.WaitForExit()
        Assert.Equal(0, sqlite.ExitCode)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", "-TERM " & site.Id).WaitForExit()
        If Not site.WaitForExit(30000) Then site.Kill(True)
    End Sub
End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of SiteFixture)
End Class
