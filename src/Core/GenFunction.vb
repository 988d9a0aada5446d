Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        ''' <summary>Sends the browser to the sign-in page (appSettings "SignInUrl") when the session
        ''' has no user or no clinic.</summary>
        Public Sub CheckTVSession()
            Dim _Session As System.Web.SessionState.HttpSessionState = System.Web.HttpContext.Current.Session
            If IsNothing(_Session("UserCode")) OrElse IsNothing(_Session("HoCode")) Then
                System.Web.HttpContext.Current.Response.Redirect(System.Configuration.ConfigurationManager.AppSettings("SignInUrl"))
            End If
        End Sub

        ''' <summary>Appends one entry to App_Data/ErrorLog.txt; never throws. The end of a response
        ''' that a redirect asks for (ThreadAbortException) is no error and is not written.</summary>
        Public Sub AddToLogFile(ByVal Message As String, ByVal ex As Exception, ByVal Info1 As String, ByVal Info2 As String)
            If TypeOf ex Is System.Threading.ThreadAbortException Then Exit Sub
            Try
                Dim _Entry As New System.Text.StringBuilder
                _Entry.AppendLine(Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & Message)
                If Not IsNothing(ex) Then _Entry.AppendLine(ex.ToString)
                If Not String.IsNullOrEmpty(Info1) Then _Entry.AppendLine(Info1)
                If Not String.IsNullOrEmpty(Info2) Then _Entry.AppendLine(Info2)
                SyncLock GetType(GenFunction)
                    System.IO.File.AppendAllText(System.Web.Hosting.HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt"), _Entry.ToString)
                End SyncLock
            Catch
            End Try
        End Sub

        ''' <summary>Runs the script in the browser once the page, or the UpdatePanel's partial
        ''' postback, has loaded. Each call has a key of its own, so every script of a response runs;
        ''' the flag is kept for the callers and stops no script.</summary>
        Public Sub RunScript(ByVal Page As System.Web.UI.Page, ByVal Script As String, ByVal Flag As Boolean)
            System.Web.UI.ScriptManager.RegisterStartupScript(Page, Page.GetType(), Guid.NewGuid().ToString(), Script, True)
        End Sub
    End Class
End Namespace
