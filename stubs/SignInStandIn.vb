' Stand-in for the EMR's sign-in page, which is not part of this project. It signs nobody in for real: it puts the
' HoCode, OutletCode and UserCode of its query string in the session and sends the browser back to ReturnUrl.
Public Class SignInStandIn
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        For Each key As String In {"HoCode", "OutletCode", "UserCode"}
            context.Session(key) = context.Request.QueryString(key)
        Next
        context.Response.Redirect(context.Request.QueryString("ReturnUrl"), False)
    End Sub

End Class
