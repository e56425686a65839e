Namespace Cylaza.Mediware.CAS.Domain
    Public Class LabResultBLL
        ''' <summary>
        ''' The result is the number of matching user_rights rows, so 0 means the right is absent.
        ''' UserName is accepted but not used in the query. count(*) always returns one row, so
        ''' Rows(0)(0) exists even when nothing matches.
        ''' </summary>
        Public Function GetUserRightsCount(ByVal HoCode As String, ByVal UserCode As String, ByVal UserName As String, ByVal ModuleCode As String, ByVal RightType As String, ByVal RightName As String) As Integer
            Return CInt(FillTable("SELECT count(*) FROM user_rights WHERE ho_code = @p0 AND user_code = @p1 AND module_code = @p2 AND right_type = @p3 AND right_name = @p4",
                                  HoCode, UserCode, ModuleCode, RightType, RightName).Rows(0)(0))
        End Function
    End Class
End Namespace
