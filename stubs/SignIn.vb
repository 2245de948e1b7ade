' STAND-IN: signing in belongs to another part of the hospital system and is not rebuilt here.
' This handler only puts the given user name and user code into the session, as the real sign-in
' does, and sends the browser back to the page that asked. It checks no password.
Imports System.Web
Imports System.Web.SessionState

Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userName As String = context.Request("UserName")
        Dim returnUrl As String = If(context.Request("ReturnUrl"), "")
        If String.IsNullOrEmpty(userName) Then
            context.Response.ContentType = "text/html"
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body><form method=""post"">" &
                                   "<input type=""hidden"" name=""ReturnUrl"" value=""" & HttpUtility.HtmlAttributeEncode(returnUrl) & """ />" &
                                   "<label>User name <input name=""UserName"" /></label> <label>User code <input name=""UserCode"" /></label> " &
                                   "<button type=""submit"">Sign in</button></form></body></html>")
            Return
        End If
        context.Session("UserName") = userName
        context.Session("UserCode") = context.Request("UserCode")
        context.Response.Redirect(If(returnUrl = "", "~/", returnUrl), False)
    End Sub

End Class
