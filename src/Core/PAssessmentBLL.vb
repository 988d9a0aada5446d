Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Created by the page's LoadAjax; none of its members is called there.</summary>
    Public Class PAssessmentBLL
    End Class
End Namespace
