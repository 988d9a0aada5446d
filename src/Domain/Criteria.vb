Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>Search criteria for a Retrieve call; the page passes it empty, for all records.</summary>
    Public Class Criteria
    End Class
End Namespace
