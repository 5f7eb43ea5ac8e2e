' A stand-in for the hospital's sign-in service, which is not rebuilt here. Served by the site at ~/Login.aspx,
' it puts the HoCode it is given into the session and sends the user back to ReturnUrl; without a HoCode it
' shows a form that asks for one.
Public Class LoginStandIn
    Implements IHttpHandler, SessionState.IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim hoCode As String = context.Request("HoCode")
        If String.IsNullOrEmpty(hoCode) Then
            context.Response.Write("<!DOCTYPE html><html><body><form method=""post"">Sign-in stand-in. HoCode: " &
                                   "<input name=""HoCode"" /> <input type=""submit"" value=""Sign in"" /></form></body></html>")
        Else
            context.Session("HoCode") = hoCode
            context.Response.Redirect(If(context.Request("ReturnUrl"), "~/"), False)
        End If
    End Sub
End Class
