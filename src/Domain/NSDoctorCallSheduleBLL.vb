Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' The doctors' on-call schedule and the emergency calls made to them, kept in the database that the
    ''' CallShedule connection string names (tables in site/App_Data/schema.sql).
    ''' </summary>
    Public Class NSDoctorCallSheduleBLL

        ''' <summary>
        ''' The doctors on call in a department on the day of CallDate, in priority order.
        ''' </summary>
        Public Function GetDoctorShedule(ByVal CallDate As DateTime, ByVal DepCode As String) As DataTable
            Return Execute("SELECT DOC_NAME, DO_CODE, Contact, PRIORITY FROM DOCTOR_SCHEDULE" &
                           " WHERE DEP_CODE = @DepCode AND date(DS_DATE) = date(@CallDate) ORDER BY PRIORITY",
                           "@DepCode", DepCode, "@CallDate", CallDate)
        End Function

        ''' <summary>
        ''' A doctor's calls of that department and day for one patient, in call time order. The ward (NS)
        ''' knows the patient's stay by its IP number, casualty (CA) by its visit number.
        ''' </summary>
        Public Function GetDoctorCalldetails(ByVal CallDate As DateTime, ByVal DepCode As String, ByVal DoCode As String, ByVal PatientNo As String,
                                             ByVal IpNo As String, ByVal VisitNo As String, ByVal CallFrom As String) As DataTable
            Return Execute("SELECT DSD_CALLTIME, DSC_PURPOSE, DSC_CALLATTENDED, DSC_CALLSTATUS FROM DOCTOR_CALL" &
                           " WHERE DSC_DOCODE = @DoCode AND DSC_DEPCODE = @DepCode AND date(DSC_CALLDATE) = date(@CallDate)" &
                           " AND DSC_PTNO = @PatientNo AND " & If(CallFrom = "CA", "DSC_VISITNO = @VisitNo", "DSC_IPNO = @IpNo") &
                           " ORDER BY DSD_CALLTIME",
                           "@DoCode", DoCode, "@DepCode", DepCode, "@CallDate", CallDate, "@PatientNo", PatientNo, "@IpNo", IpNo, "@VisitNo", VisitNo)
        End Function

        ''' <summary>
        ''' Stores one call; its time is CallTime's time of day on CallDate's day.
        ''' </summary>
        Public Sub SaveDoctorsCallShedule(ByVal dto As Core.NSDoctorCallDetailsDto)
            Execute("INSERT INTO DOCTOR_CALL (DSC_DOCODE, DSC_DEPCODE, DSC_CALLSTATUS, DSC_PURPOSE, DSC_CALLATTENDED, DSC_PTNO, DSC_IPNO, DSC_VISITNO, DSC_CALLDATE, DSD_CALLTIME)" &
                    " VALUES (@DoCode, @DepCode, @CallStatus, @CallPurpose, @IsCallAttended, @PatientNo, @IPNo, @VisitNo, @CallDate, @CallTime)",
                    "@DoCode", dto.DoCode, "@DepCode", dto.DepCode, "@CallStatus", dto.CallStatus, "@CallPurpose", dto.CallPurpose,
                    "@IsCallAttended", dto.IsCallAttended, "@PatientNo", dto.PatientNo, "@IPNo", dto.IPNo, "@VisitNo", dto.VisitNo,
                    "@CallDate", dto.CallDate.Date, "@CallTime", dto.CallDate.Date + dto.CallTime.TimeOfDay)
        End Sub

        ''' <summary>
        ''' Runs one statement with its values given as name, value pairs, and returns the rows it reads.
        ''' </summary>
        Private Shared Function Execute(ByVal sql As String, ByVal ParamArray parameters As Object()) As DataTable
            Dim table As New DataTable()
            Using connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("CallShedule").ConnectionString),
                  command As New SqliteCommand(sql, connection)
                For i As Integer = 0 To parameters.Length - 1 Step 2
                    command.Parameters.AddWithValue(CStr(parameters(i)), parameters(i + 1))
                Next
                connection.Open()
                Using reader As SqliteDataReader = command.ExecuteReader()
                    table.Load(reader)
                End Using
            End Using
            Return table
        End Function

    End Class
End Namespace
