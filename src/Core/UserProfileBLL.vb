Namespace Cylaza.Mediware.CAS.Core
    Public Class UserProfileBLL
        ''' <summary>The clinics of the user's groups.</summary>
        Public Function GetUserGroups(ByVal UserCode As String) As DataTable
            ' The inner join drops any group whose clinic has no clinic row. The quoted aliases
            ' give callers the upper-case columns MH_CODE and MHC_DESC.
            Return DataAccess.GetDataTable("SELECT g.mh_code AS ""MH_CODE"", c.mhc_desc AS ""MHC_DESC"" FROM user_group g " &
                "JOIN clinic c ON c.mh_code = g.mh_code WHERE g.user_code = @p0 ORDER BY g.mh_code", UserCode)
        End Function
    End Class
End Namespace
