Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' One emergency call to a doctor, as the page sends it to be saved.
    ''' </summary>
    Public Class NSDoctorCallDetailsDto
        Public Property DoCode As String
        Public Property DepCode As String
        Public Property CallStatus As String
        Public Property CallPurpose As String
        Public Property IsCallAttended As String
        Public Property PatientNo As String
        Public Property IPNo As String
        Public Property VisitNo As String
        Public Property CallDate As DateTime
        Public Property CallTime As DateTime
    End Class
End Namespace
