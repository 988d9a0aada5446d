Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalBLL
        ''' <summary>The hospital records; the criteria carries no filter, so all come back.</summary>
        Public Function Retrieve(ByVal Cri As Domain.Criteria) As List(Of Domain.HospitalDto)
            Dim _List As New List(Of Domain.HospitalDto)
            ' Only central_hospital is read, and ho_code ordering fixes the order of the returned
            ' list.
            For Each _Row As DataRow In DataAccess.GetDataTable("SELECT central_hospital FROM hospital ORDER BY ho_code").Rows
                _List.Add(New Domain.HospitalDto With {.CentralHospital = _Row("central_hospital")})
            Next
            Return _List
        End Function

        Public Function RetrieveAsDt() As DataTable
            ' The quoted aliases keep the mixed-case names HospitalCode and HospitalName, because
            ' PostgreSQL folds unquoted identifiers to lower case.
            Return DataAccess.GetDataTable("SELECT ho_code AS ""HospitalCode"", ho_name AS ""HospitalName"" FROM hospital ORDER BY ho_code")
        End Function
    End Class
End Namespace
