Imports System.IO
Imports System.Web

Public Class GenFunction
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session Is Nothing OrElse Len(Trim(Convert.ToString(context.Session("UserCode")))) = 0 Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
        Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " " & source & " " & detail & " " & Convert.ToString(ex).Replace(vbCrLf, " ").Replace(vbLf, " ") & Environment.NewLine)
    End Sub
End Class
