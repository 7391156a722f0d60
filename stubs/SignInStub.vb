' STAND-IN: the hospital system's sign-in page, which is not part of this module. It signs in any
' active user by user code alone, with no password, so that the page can be tried and tested: it
' puts the code into the session under the key that GenFunction.CheckSession reads, then sends the
' browser back to the ReturnUrl. An unknown or inactive code is refused.
Public Class SignInStub
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return False
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim code As String = context.Request.Form("UserCode")
        Dim message As String = ""
        If code IsNot Nothing Then
            Dim crit As New Criteria()
            crit.Add("UserCode", "=", code, "")
            crit.Add("Active", "=", "Y", "")
            If New UserProfileBLL().RetrieveAsDt(crit).Rows.Count > 0 Then
                context.Session(GenFunction.SessionUserKey) = code
                context.Response.Redirect(If(context.Request.QueryString("ReturnUrl"), "~/HK/UserGroupWiseSettings.aspx"), False)
                Return
            End If
            context.Response.StatusCode = 403
            message = "<p>Unknown or inactive user code.</p>"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<html><head><title>Sign in (stand-in)</title></head><body><form method=""post"">" & message &
            "<label>User code <input name=""UserCode"" /></label> <input type=""submit"" value=""Sign in"" /></form></body></html>")
    End Sub
End Class
