Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Created by the page's LoadAjax; none of its members is called there.</summary>
    Public Class InvestigationBLL
    End Class
End Namespace
