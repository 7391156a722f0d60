Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>
    ''' The page's helpers for the session, browser scripts and the log file.
    ''' </summary>
    Public Class GenFunction
        ''' <summary>
        ''' The session key that holds the signed-in user's code.
        ''' </summary>
        Public Const SessionUserKey As String = "UserCode"

        ''' <summary>
        ''' Sends a request with no signed-in user to the sign-in page (the setting "LoginUrl"),
        ''' with the page's URL to come back to, and ends the request.
        ''' </summary>
        Public Sub CheckSession()
            Dim context As HttpContext = HttpContext.Current
            If context.Session Is Nothing OrElse context.Session(SessionUserKey) Is Nothing Then
                context.Response.Redirect(VirtualPathUtility.ToAbsolute(ConfigurationManager.AppSettings("LoginUrl")) & "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
            End If
        End Sub

        ''' <summary>
        ''' Has the browser run the script after a full or a partial postback: as a startup script,
        ''' once the page's elements are in place, or else as a script block. Scripts are keyed by
        ''' their text, so every distinct one registered in a response runs.
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal startup As Boolean)
            If startup Then
                ScriptManager.RegisterStartupScript(page, page.GetType(), script, script, True)
            Else
                ScriptManager.RegisterClientScriptBlock(page, page.GetType(), script, script, True)
            End If
        End Sub

        ''' <summary>
        ''' Appends a dated entry to the log file (the setting "LogFile").
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal detail As String, ByVal remarks As String)
            IO.File.AppendAllText(HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile")),
                String.Join(Environment.NewLine, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message, ex, detail, remarks, ""))
        End Sub
    End Class
End Namespace
