''' <summary>
''' Uses fresh cookie sessions to check two things. A page request without a HoCode in the session
''' goes to sign-in and, after a HoCode is posted, back to the same address. A save with a malformed
''' call date answers false and appends an entry to the error log.
''' </summary>
<Collection("Site")>
Public Class SessionAndLogTests
    Private ReadOnly site As SiteFixture

    Public Sub New(ByVal site As SiteFixture)
        Me.site = site
    End Sub

    <Fact>
    Public Sub WithoutASessionThePageSendsToSignInAndBack()
        Dim client As HttpClient = site.NewBrowser()
        ' HttpClient follows redirects, so RequestMessage is the last request made, the sign-in
        ' page.
        Dim signIn As HttpResponseMessage = client.GetAsync(SiteFixture.PagePath & "?CallFrom=NS&Pt_No=P5&IpNo=IP5").Result
        Assert.Equal("/Login.aspx", signIn.RequestMessage.RequestUri.AbsolutePath)
        Assert.Contains("name=""HoCode""", signIn.Content.ReadAsStringAsync().Result)

        Dim form As New FormUrlEncodedContent({New KeyValuePair(Of String, String)("HoCode", "H42")})
        ' Posting to the sign-in address keeps its ReturnUrl, built by CheckSession from the raw
        ' URL, so the client lands back on the original path and query.
        Dim page As HttpResponseMessage = client.PostAsync(signIn.RequestMessage.RequestUri, form).Result
        Assert.Equal(SiteFixture.PagePath & "?CallFrom=NS&Pt_No=P5&IpNo=IP5", page.RequestMessage.RequestUri.PathAndQuery)
        Assert.Contains("var HoCode = 'H42';", page.Content.ReadAsStringAsync().Result)
    End Sub

    <Fact>
    Public Sub ACallDateNotInDayMonthYearIsRefusedAndLogged()
        Dim log As String = Path.Combine(site.Root, "site/App_Data/ErrorLog.txt")
        ' Only text past this length is examined, so entries from earlier runs cannot satisfy the
        ' test.
        Dim before As Integer = If(File.Exists(log), File.ReadAllText(log).Length, 0)
        ' The call date is year-first, unlike the dd/MM/yyyy the saving tests send, so parsing it
        ' raises a FormatException.
        Dim answer As String = site.SaveCall(site.SignedInBrowser("H01"), "DocCode", "D1", "DepCode", "LOG", "CallStatus", "", "CallPurpose", "",
                                             "IsCallAttended", "N", "PatientNo", "P1", "IPNo", "IP1", "VisitNo", "",
                                             "CallDate", "2026-12-15", "CallTime", "02:05 PM")
        Assert.Equal("{""d"":false}", answer)
        Dim entry As String = File.ReadAllText(log).Substring(before)
        Assert.Contains("Method : EmergencyCallDetails", entry)
        Assert.Contains("System.FormatException", entry)
    End Sub
End Class
