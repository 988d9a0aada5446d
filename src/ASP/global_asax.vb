Namespace ASP
    ''' <summary>The application class, mapped to /global.asax by bin/global.asax.compiled.</summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication
    End Class
End Namespace
