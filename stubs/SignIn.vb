' Sign-in stand-in, not part of the page's own code: the real sign-in belongs to the larger program.
' It checks no password. Given a user code and a clinic code it stores them as Session("UserCode")
' and Session("HoCode") and sends the browser to the mapping screen; asked with neither, it answers a
' small form for them. web.config maps it to ~/SignIn.axd.
Namespace Stubs
    Public Class SignIn
        Implements System.Web.IHttpHandler, System.Web.SessionState.IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements System.Web.IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
            Dim _UserCode As String = context.Request("UserCode"), _HoCode As String = context.Request("HoCode")
            If String.IsNullOrEmpty(_UserCode) OrElse String.IsNullOrEmpty(_HoCode) Then
                context.Response.ContentType = "text/html"
                context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"" action=""SignIn.axd"">" &
                    "<label>User code <input name=""UserCode"" /></label> <label>Clinic code <input name=""HoCode"" /></label> " &
                    "<input type=""submit"" value=""Sign in"" /></form></body></html>")
                Return
            End If
            context.Session("UserCode") = _UserCode
            context.Session("HoCode") = _HoCode
            context.Response.Redirect("~/TV/TVOPTokenCallMapping.aspx", False)
        End Sub
    End Class
End Namespace
