Imports System.Reflection
Imports System.Data
Imports System.Web
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.IO
Imports System.Web.UI.WebControls
Imports System.Web.UI

Partial Class NS_EmergencyCallDetails
    Inherits System.Web.UI.Page



    ''' <summary>
    ''' Runs on every request, but the setup inside the IsPostBack check happens only on the first
    ''' GET, so this page code checks the session only there.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            Dim _GenFunction As New GenFunction()
            _GenFunction.CheckSession()

            ' An empty DataTable with no columns or rows is bound, so the doctor repeater shows no
            ' items until btnShow_Click supplies a schedule.
            Dim dtDoctor As New DataTable()
            rptDoctor.DataSource = dtDoctor
            rptDoctor.DataBind()

            RunScript("scrolltbl();", True)
        End If

        ' Page Load fires before postback event handlers, so the call details list is emptied on
        ' every request and shows rows only if rptDoctor_ItemCommand rebinds it during the same
        ' request.
        rptCallDetails.DataSource = Nothing
        rptCallDetails.DataBind()
    End Sub

    Protected Sub btnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btShow.Click


        Try
            Dim _NSDoctorCallSheduleBLL As New Cylaza.Sysatro.CAS.Domain.NSDoctorCallSheduleBLL()
            Dim dtDoc As New DataTable()
            Dim _GenFunction As New GenFunction()
            Dim CallDate As DateTime


            ' The date text is read day first, so "05/03/..." means the fifth day of the third
            ' month; the department comes from the hidden field, not from the visible
            ' txtDepartment text.
            _GenFunction.ConvertToDate(txtDate.Value, CallDate, "dd/MM/yyyy")
            dtDoc = _NSDoctorCallSheduleBLL.GetDoctorShedule(CallDate, hidDepartment.Value)
            ' Both branches bind the same table, so an empty result still rebinds and clears any
            ' doctors shown earlier.
            If dtDoc.Rows.Count > 0 Then
                rptDoctor.DataSource = dtDoc
                rptDoctor.DataBind()
            Else
                rptDoctor.DataSource = dtDoc
                rptDoctor.DataBind()
            End If
            RunScript("scrolltbl();", True)
        Catch ex As Exception
            Dim _GenFunction As New GenFunction()
            _GenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Shared page method for client script; EnableSession lets it read Session, and it returns
    ''' False when HoCode is absent, before any key of paramData is read.
    ''' </summary>
    <WebMethod(EnableSession:=True)> _
    Public Shared Function EmergencyCallDetails(ByVal paramData As System.Collections.Generic.Dictionary(Of String, String)) As Boolean

        Dim _NSDoctorCallSheduleBLL As New Cylaza.Sysatro.CAS.Domain.NSDoctorCallSheduleBLL()
        Dim _GenFunction As New GenFunction()
        Dim _NSDoctorCallDetailsDto As New Cylaza.Sysatro.CAS.Core.NSDoctorCallDetailsDto()

        If HttpContext.Current.Session("HoCode") Is Nothing Then Return False
        Try

            ' Item throws KeyNotFoundException for a missing key, which reaches the Catch below
            ' and yields False, so callers must send all ten keys used here.
            _NSDoctorCallDetailsDto.DoCode = paramData.Item("DocCode")
            _NSDoctorCallDetailsDto.DepCode = paramData.Item("DepCode")
            _NSDoctorCallDetailsDto.CallStatus = paramData.Item("CallStatus")
            _NSDoctorCallDetailsDto.CallPurpose = paramData.Item("CallPurpose")
            _NSDoctorCallDetailsDto.IsCallAttended = paramData.Item("IsCallAttended")
            _NSDoctorCallDetailsDto.PatientNo = paramData.Item("PatientNo")
            _NSDoctorCallDetailsDto.IPNo = paramData.Item("IPNo")
            _NSDoctorCallDetailsDto.VisitNo = paramData.Item("VisitNo")
            _GenFunction.ConvertToDate(paramData.Item("CallDate"), _NSDoctorCallDetailsDto.CallDate, "dd/MM/yyyy")
            ' The time is parsed on a 12-hour clock with an AM/PM designator, for example "02:30
            ' PM".
            _GenFunction.ConvertToTime(paramData.Item("CallTime"), _NSDoctorCallDetailsDto.CallTime, "hh:mm tt")

            _NSDoctorCallSheduleBLL.SaveDoctorsCallShedule(_NSDoctorCallDetailsDto)
            ' True is returned only after SaveDoctorsCallShedule completes without throwing.
            Return True
        Catch ex As Exception
            _GenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    Protected Sub rptDoctor_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptDoctor.ItemCommand


        If e.CommandName = "ViewCalls" Then


            If rptCallDetails.Items.Count > 0 Then

                rptCallDetails.DataSource = Nothing
                rptCallDetails.DataBind()
                Return

            End If

            Dim _GenFunction As New GenFunction()
            Dim dtCallDetails As New DataTable()
            Dim _NSDoctorCallSheduleBLL As New Cylaza.Sysatro.CAS.Domain.NSDoctorCallSheduleBLL()
            Dim PatientNo As String = ""
            Dim IpNo As String = ""
            Dim VisitNo As String = ""
            Dim CallFrom As String = ""
            ' Request(...) looks in the query string, form, cookies and server variables in turn;
            ' only "NS" and "CA" fill the patient fields, and any other value leaves all three as
            ' empty strings.
            CallFrom = Request("CallFrom")
            If CallFrom = "NS" Then
                PatientNo = Request.QueryString("Pt_No").ToString()
                IpNo = Request.QueryString("IpNo").ToString()
            End If
            If CallFrom = "CA" Then
                VisitNo = Request.QueryString("VisitNo").ToString()
                PatientNo = Request.QueryString("Pt_No").ToString()
            End If
            Dim CallDate As DateTime
            _GenFunction.ConvertToDate(txtDate.Value, CallDate, "dd/MM/yyyy")
            ' The clicked row's CommandArgument and the CallFrom value are passed unchanged,
            ' together with the same date and department filters used for the doctor list.
            dtCallDetails = _NSDoctorCallSheduleBLL.GetDoctorCalldetails(CallDate, hidDepartment.Value, e.CommandArgument.ToString(), PatientNo, IpNo, VisitNo, CallFrom)


            ' The scroll script is registered only when rows exist; an empty result just clears
            ' the list.
            If dtCallDetails.Rows.Count > 0 Then
                rptCallDetails.DataSource = dtCallDetails
                rptCallDetails.DataBind()
                RunScript("scrolltbl();", True)
            Else
                rptCallDetails.DataSource = Nothing
                rptCallDetails.DataBind()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the page to its first-load state: an empty doctor list, no call details, and a blank
    ''' department text and hidden code.
    ''' </summary>
    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click

        Try

            Dim dtDoctor As New DataTable()
            rptDoctor.DataSource = dtDoctor
            rptDoctor.DataBind()
            RunScript("scrolltbl();", True)
            rptCallDetails.DataSource = Nothing
            rptCallDetails.DataBind()
            txtDepartment.Value = ""
            hidDepartment.Value = ""

        Catch ex As Exception
            Dim _GenFunction As New GenFunction()
            _GenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' With addScriptTag True the script is wrapped in a jQuery document-ready callback; the final
    ''' True passed to RegisterClientScriptBlock is what adds the script tags.
    ''' </summary>
    Private Sub RunScript(ByVal [Script] As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            [Script] = "$(document).ready(function() {   " + [Script] + "});"
        End If
        ' The key is a 14-digit timestamp followed by the next fraction from Rnd. A block
        ' registered twice under the same key is emitted only once, and the random part keeps
        ' calls made within the same second distinct.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500)), [Script], True)
    End Sub

End Class
