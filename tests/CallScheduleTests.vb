''' <summary>
''' Drives the emergency call page over HTTP with a signed-in client from the shared site fixture.
''' Rows go into the database directly through sqlite3 or through the page's save method, and the
''' postback answers are read with regular expressions. NewCode gives each test its own department
''' and patient codes, so other rows in the shared database cannot match. View builds on Show by
''' clicking the first doctor's View image and turning each listed call into a
''' time|purpose|attended|status string.
''' </summary>
<Collection("Site")>
Public Class CallScheduleTests
    Private ReadOnly site As SiteFixture
    ''' <summary>
    ''' Written into DS_DATE as yyyy-MM-dd text, which date() in GetDoctorShedule reads as the same
    ''' day whether or not a time follows.
    ''' </summary>
    Private ReadOnly today As String = DateTime.Today.ToString("yyyy-MM-dd")

    Public Sub New(ByVal site As SiteFixture)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ShowListsTheDepartmentsDoctorsOnCallThatDayInPriorityOrder()
        Dim department As String = NewCode("DEP")
        ' Only D1 and D2 are in this department today: D3 is tomorrow and D4 is in another new
        ' department. D1 has a time of day but still matches through date(). D2 is inserted first
        ' with PRIORITY 2, so the order Dr First, Dr Second comes from ORDER BY PRIORITY.
        site.Sql(String.Format("INSERT INTO DOCTOR_SCHEDULE (DS_DATE, DEP_CODE, DO_CODE, DOC_NAME, Contact, PRIORITY) VALUES " &
                               "('{0}', '{2}', 'D2', 'Dr Second', '102', 2), ('{0} 08:00:00', '{2}', 'D1', 'Dr First', '101', 1), " &
                               "('{1}', '{2}', 'D3', 'Dr Tomorrow', '103', 0), ('{0}', '{3}', 'D4', 'Dr Elsewhere', '104', 0)",
                               today, DateTime.Today.AddDays(1).ToString("yyyy-MM-dd"), department, NewCode("DEP")))
        Dim client As HttpClient = site.SignedInBrowser("H01")
        Dim url As String = SiteFixture.PagePath & "?CallFrom=NS&Pt_No=P1&IpNo=IP1"
        Dim shown As String = Show(client, url, department)
        Assert.Equal({"Dr First", "Dr Second"}, Regex.Matches(shown, "class=""Doctor"">([^<]*)<").Select(Function(m) m.Groups(1).Value))

        Dim cancelled As String = SiteFixture.PostBack(client, url, shown, "__EVENTTARGET", "btnCancel")
        Assert.DoesNotContain("class=""trCallDetails""", cancelled)
    End Sub

    <Fact>
    Public Sub ViewListsThisPatientsCallsToTheDoctorThatDay()
        Dim department As String = NewCode("DEP"), patient As String = NewCode("P")
        ' View clicks the first doctor row, so this department holds only D1, the doctor the calls
        ' are saved for.
        site.Sql(String.Format("INSERT INTO DOCTOR_SCHEDULE (DS_DATE, DEP_CODE, DO_CODE, DOC_NAME, Contact, PRIORITY) VALUES ('{0}', '{1}', 'D1', 'Dr One', '101', 1)", today, department))
        Dim client As HttpClient = site.SignedInBrowser("H01")
        ' patient, IP number, visit number, time, attended, status
        For Each saved As String() In {New String() {patient, "IP1", "", "02:05 PM", "Y", "Came"},
                                      New String() {patient, "IP1", "", "09:30 AM", "N", "Busy"},
                                      New String() {NewCode("P"), "IP1", "", "10:00 AM", "Y", "Other patient"},
                                      New String() {patient, "", "V1", "11:00 AM", "Y", "Visit one"},
                                      New String() {patient, "", "V2", "11:30 AM", "Y", "Visit two"}}
            ' The stored time is today's date plus the parsed clock time, so 02:05 PM becomes
            ' 14:05 today and sorts after 09:30 AM.
            Assert.Equal("{""d"":true}", site.SaveCall(client, "DocCode", "D1", "DepCode", department, "CallStatus", saved(5), "CallPurpose", "chest pain",
                                                      "IsCallAttended", saved(4), "PatientNo", saved(0), "IPNo", saved(1), "VisitNo", saved(2),
                                                      "CallDate", DateTime.Today.ToString("dd/MM/yyyy"), "CallTime", saved(3)))
        Next
        ' A call sent without a signed-in session is refused and not saved.
        Assert.Equal("{""d"":false}", site.SaveCall(site.NewBrowser(), "DocCode", "D1", "DepCode", department, "CallStatus", "No session", "CallPurpose", "chest pain",
                                                   "IsCallAttended", "Y", "PatientNo", patient, "IPNo", "IP1", "VisitNo", "",
                                                   "CallDate", DateTime.Today.ToString("dd/MM/yyyy"), "CallTime", "10:30 AM"))
        ' A call whose attended column is empty in the database shows No.
        site.Sql(String.Format("INSERT INTO DOCTOR_CALL (DSC_DOCODE, DSC_DEPCODE, DSC_CALLSTATUS, DSC_PURPOSE, DSC_PTNO, DSC_IPNO, DSC_CALLDATE, DSD_CALLTIME) " &
                               "VALUES ('D1', '{1}', 'Not known', 'chest pain', '{2}', 'IP1', '{0}', '{0} 12:00:00')", today, department, patient))

        ' CallFrom=NS filters by patient and IP number. That leaves out the other patient, the two
        ' visit calls with an empty IP number and the refused unsigned call. The remaining three
        ' sort by DSD_CALLTIME, and both N and the empty attended column show as No.
        Assert.Equal({"09:30 AM|chest pain|No|Busy", "12:00 PM|chest pain|No|Not known", "02:05 PM|chest pain|Yes|Came"},
                     View(client, SiteFixture.PagePath & "?CallFrom=NS&Pt_No=" & patient & "&IpNo=IP1", department))
        ' CallFrom=CA filters by visit number instead, so V1's call is listed and V2's is not.
        Assert.Equal({"11:00 AM|chest pain|Yes|Visit one"},
                     View(client, SiteFixture.PagePath & "?CallFrom=CA&Pt_No=" & patient & "&VisitNo=V1", department))
    End Sub

    Private Shared Function NewCode(ByVal prefix As String) As String
        ' Eight hex digits of a new GUID keep codes apart in the shared database.
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Opens the page, picks today and the department, and shows the doctors (btShow's postback).</summary>
    Private Shared Function Show(ByVal client As HttpClient, ByVal url As String, ByVal department As String) As String
        Dim page As String = client.GetStringAsync(url).Result
        Return SiteFixture.PostBack(client, url, page, "txtDate", DateTime.Today.ToString("dd/MM/yyyy"), "txtDepartment", department,
                                    "hidDepartment", department, "__EVENTTARGET", "btShow")
    End Function

    ''' <summary>Shows the doctors, clicks the first row's View image and reads the call list: time|purpose|attended|status.</summary>
    Private Shared Function View(ByVal client As HttpClient, ByVal url As String, ByVal department As String) As IEnumerable(Of String)
        Dim shown As String = Show(client, url, department)
        ' An image input reports its click as name.x and name.y. rptDoctor$ctl01 is the first
        ' doctor row, and posting from Show's page carries its hidden fields along.
        Dim calls As String = SiteFixture.PostBack(client, url, shown, "txtDate", DateTime.Today.ToString("dd/MM/yyyy"), "hidDepartment", department,
                                                   "rptDoctor$ctl01$imgView.x", "4", "rptDoctor$ctl01$imgView.y", "4")
        ' Each lblCallTime label is paired lazily with the following purpose, attended and status
        ' labels, giving one joined string per call.
        Return Regex.Matches(calls, "lblCallTime_\d+"" class=""Doctor"">([^<]*)<[\s\S]*?lblCallPurpose_\d+"">([^<]*)<[\s\S]*?" &
                                    "lblCallAttendDetail_\d+"">([^<]*)<[\s\S]*?lblCallSatus_\d+"">([^<]*)<").
            Select(Function(m) String.Join("|", m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m.Groups(4).Value)).ToList()
    End Function
End Class
