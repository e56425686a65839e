Imports System.Configuration

Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL
        ''' <summary>
        ''' The code splits off the trailing run of digits and pads only that part. With
        ''' PatientNoPrefix "PT" and PatientNoDigits 8, "7702" becomes "PT00007702", and " pt7701"
        ''' trims and upper-cases to "PT7701", which splits into "PT" and "7701" and returns
        ''' "PT00007701".
        ''' </summary>
        Public Function PatientNumberConvert(ByVal PatientNo As String) As String
            Dim typed As String = PatientNo.Trim().ToUpper()
            ' Only trailing digits are trimmed, so "A12B34" gives letters "A12B" and digits "34".
            Dim letters As String = typed.TrimEnd("0123456789".ToCharArray())
            Dim digits As String = typed.Substring(letters.Length)
            If letters.Length = 0 Then letters = ConfigurationManager.AppSettings("PatientNoPrefix")
            ' PadLeft never shortens, so a digit part longer than the configured width is kept
            ' whole.
            Return letters & digits.PadLeft(CInt(ConfigurationManager.AppSettings("PatientNoDigits")), "0"c)
        End Function
    End Class
End Namespace
