Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalDto
        ''' <summary>
        ''' HospitalBLL.Retrieve fills this from the hospital table's central_hospital column.
        ''' </summary>
        Public Property CentralHospital As Boolean
    End Class
End Namespace
