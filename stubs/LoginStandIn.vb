' Stand-in for the wider hospital program's sign-in page, which is not part of this code.
' Served at ~/Login.aspx through Web.config. It checks no password: it puts HoCode, UserCode and
' UserName from the form or the query string into the session and sends the user back to ReturnUrl.
Imports System.Web
Imports System.Web.SessionState

Public Class LoginStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        If Len(request("UserCode")) = 0 Then
            context.Response.Write("<!DOCTYPE html><html><head><title>Sign in (stand-in)</title></head><body><form method=""post"">" &
                "Hospital <input name=""HoCode"" /> User code <input name=""UserCode"" /> User name <input name=""UserName"" /> " &
                "<input type=""submit"" value=""Sign in"" /></form></body></html>")
            Return
        End If
        For Each name As String In {"HoCode", "UserCode", "UserName"}
            context.Session(name) = request(name)
        Next
        Dim returnUrl As String = request.QueryString("ReturnUrl")
        If Len(returnUrl) = 0 OrElse Not returnUrl.StartsWith("/") Then returnUrl = "~/Theatre/TheaterReception.aspx"
        context.Response.Redirect(returnUrl)
    End Sub
End Class
