''' <summary>
''' Reads the served page as raw text and checks fixed pieces of its style block, date field and
''' doctor table heads. It also checks the script variables in order, with HoCode taken from the
''' signed-in session, and that the jQuery and date picker files answer 200. Finally it copies the
''' inline script that starts at var CurrentDate to a temporary file so node can check that it
''' parses.
''' </summary>
<Collection("Site")>
Public Class PageTextTests
    Private ReadOnly site As SiteFixture

    Public Sub New(ByVal site As SiteFixture)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ServedPageHoldsItsTextAndItsScriptParses()
        Dim client As HttpClient = site.SignedInBrowser("H07")
        Dim page As String = client.GetStringAsync(SiteFixture.PagePath & "?CallFrom=NS&Pt_No=P1&IpNo=IP1").Result
        Assert.Matches("#UpdatePanel2 \{ height: 90%; \}[\s\S]*</head>", page)
        Assert.Matches("<td>Date</td>\s*<td>\s*<input name=""txtDate""", page)
        Assert.Matches("<th[^>]*>Doctor</th>\s*<th[^>]*>Contact</th>\s*<th[^>]*>Priority</th>\s*<th[^>]*>View</th>", page)
        Assert.Matches("var CurrentDate = '\d\d/\d\d/\d{4}';\s*var HoCode = 'H07';\s*var CurrentTime = '\d\d:\d\d [AP]M';\s*var IpNo = 'IP1';", page)
        For Each asset As String In {"/Scripts/jquery.min.js", "/Scripts/jquery.datetimepicker.full.min.js", "/CSS/jquery.datetimepicker.css"}
            Assert.Equal(HttpStatusCode.OK, client.GetAsync(asset).Result.StatusCode)
        Next

        Dim script As String = Path.GetTempFileName() & ".js"
        File.WriteAllText(script, Regex.Match(page, "<script type=""text/javascript"">(\s*var CurrentDate[\s\S]*?)</script>").Groups(1).Value)
        ' node --check parses the script without running it. Its error output becomes the
        ' assertion message, and it is read before WaitForExit so a full pipe cannot block the
        ' process.
        Dim node As Process = Process.Start(New ProcessStartInfo("node", {"--check", script}) With {.RedirectStandardError = True})
        Dim errors As String = node.StandardError.ReadToEnd()
        node.WaitForExit()
        File.Delete(script)
        Assert.True(node.ExitCode = 0, errors)
    End Sub
End Class
