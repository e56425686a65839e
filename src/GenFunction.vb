Imports System.IO
Imports System.Web

Public Class GenFunction
    ''' <summary>
    ''' The user counts as signed in only when a session exists and its UserCode is non-blank.
    ''' Convert.ToString turns a missing key into an empty string.
    ''' </summary>
    Public Function IsSignedIn() As Boolean
        Dim context As HttpContext = HttpContext.Current
        Return context.Session IsNot Nothing AndAlso Len(Trim(Convert.ToString(context.Session("UserCode")))) > 0
    End Function

    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        ' The current raw URL is passed, encoded, as ReturnUrl so the sign-in page can send the
        ' user back. Response.Redirect with one argument also ends the current response.
        If Not IsSignedIn() Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
        Dim folder As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data")
        Directory.CreateDirectory(folder)
        ' Each call appends exactly one line. Line breaks in the exception text become spaces so
        ' that multi-line stack traces do not split an entry. A Nothing exception adds nothing.
        File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " " & source & " " & detail & " " & Convert.ToString(ex).Replace(vbCrLf, " ").Replace(vbLf, " ") & Environment.NewLine)
    End Sub
End Class
