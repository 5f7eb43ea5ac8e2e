''' <summary>
''' Opens the page as a signed-in user for a ward patient (NS with IpNo) and a casualty patient (CA
''' with VisitNo). It checks that request values land in the script as quoted strings. AssertOpened
''' checks that the form controls are present, no call rows are shown yet, and the script's current
''' date and time follow the server clock.
''' </summary>
<Collection("Site")>
Public Class OpenPageTests
    Private ReadOnly site As SiteFixture

    Public Sub New(ByVal site As SiteFixture)
        Me.site = site
    End Sub

    <Fact>
    Public Sub OpensForAWardAndACasualtyPatient()
        Dim client As HttpClient = site.SignedInBrowser("H01")
        ' The ward address gives no VisitNo, so Visit is expected empty.
        Dim ward As String = client.GetStringAsync(SiteFixture.PagePath & "?CallFrom=NS&Pt_No=P'100&IpNo=IP7").Result
        AssertOpened(ward)
        ' A quote in a request value stays inside its script string.
        Assert.Matches("var IpNo = 'IP7';\s*var PTNumber = 'P\\u0027100';\s*var Visit = '';", ward)

        Dim casualty As String = client.GetStringAsync(SiteFixture.PagePath & "?CallFrom=CA&Pt_No=P100&VisitNo=V3").Result
        AssertOpened(casualty)
        Assert.Matches("var IpNo = '';\s*var PTNumber = 'P100';\s*var Visit = 'V3';", casualty)
    End Sub

    Private Shared Sub AssertOpened(ByVal page As String)
        For Each id As String In {"form1", "txtDate", "txtDepartment", "hidDepartment", "btSave", "btnCancel", "btShow"}
            Assert.Contains("id=""" & id & """", page)
        Next
        Assert.DoesNotContain("class=""trCallDetails""", page)
        Assert.Contains("var CurrentDate = '" & DateTime.Now.ToString("dd'/'MM'/'yyyy") & "';", page)
        Dim time As DateTime = DateTime.ParseExact(Regex.Match(page, "var CurrentTime = '([^']*)';").Groups(1).Value, "hh:mm tt", CultureInfo.InvariantCulture)
        ' CurrentTime has only hours and minutes, so the parsed time lies up to a minute behind
        ' now; two minutes also allows for the request.
        Assert.InRange((DateTime.Now - time).TotalMinutes, 0, 2)
    End Sub
End Class
