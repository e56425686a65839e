Imports Xunit

''' <summary>
''' Reverts act on the fresh data, where booking 2 is IN and booking 3 is OUT.
''' </summary>
Public Class RevertTests
    Inherits SignedInTest

    <Fact>
    Public Sub RevertRemovesTheArrivalAndLogsTheReason()
        Dim booking As String = TheatreSite.Booking("PT00007702")
        Assert.Equal("{""d"":{""Flag"":""Success""}}", site.CallMethod("RevertPatient",
            "{""ParamData"":[{""TB_SLNO"":""" & booking & """,""PT_NO"":""PT00007702"",""REASON"":""Wrong patient""}]}"))
        ' Booking 2 had only its IN row, so none remain. The log row stores the given reason and
        ' the signed-in user code.
        Assert.Equal(0L, TheatreSite.Sql("SELECT count(*) FROM theatre_booking_status WHERE tb_slno = @p0", CInt(booking)))
        Assert.Equal("Wrong patient/TREVERT", TheatreSite.Sql("SELECT reason || '/' || user_code FROM theatre_revert_log WHERE tb_slno = @p0", CInt(booking)))
        site.Open(TheatreSite.PageUrl)
        ' Index 1 is still booking 2, because the list is ordered by booking number. With no
        ' status left it shows as booked again, with In offered.
        Dim row As BookingRow = site.Rows()(1)
        Assert.Equal("Theatre Booked", row.Status)
        Assert.True(row.ShowsIn)
        Assert.False(row.ShowsRevert)
    End Sub

    <Fact>
    Public Sub RevertOfARowNotInChangesNothing()
        Dim booking As String = TheatreSite.Booking("PT00007703")
        ' Booking 3's latest status is OUT, so the revert is refused.
        Assert.Equal("{""d"":{""Flag"":""Patient is not IN; nothing reverted""}}", site.CallMethod("RevertPatient",
            "{""ParamData"":[{""TB_SLNO"":""" & booking & """,""PT_NO"":""PT00007703"",""REASON"":""Wrong patient""}]}"))
        ' Both the status row and the log are left untouched.
        Assert.Equal(1L, TheatreSite.Sql("SELECT count(*) FROM theatre_booking_status WHERE tb_slno = @p0", CInt(booking)))
        Assert.Equal(0L, TheatreSite.Sql("SELECT count(*) FROM theatre_revert_log WHERE tb_slno = @p0", CInt(booking)))
    End Sub

    <Fact>
    Public Sub RevertWithoutTheRightIsRefused()
        Dim booking As String = TheatreSite.Booking("PT00007702")
        ' A second TheatreSite holds its own cookies, so it signs in as a separate user without
        ' affecting site.
        Dim nurse As New TheatreSite
        nurse.SignIn("TA", "TNORIGHT")
        ' TNORIGHT has no rights row, so the call answers "Failure" and the IN status stays.
        Assert.Equal("{""d"":{""Flag"":""Failure""}}", nurse.CallMethod("RevertPatient",
            "{""ParamData"":[{""TB_SLNO"":""" & booking & """,""PT_NO"":""PT00007702"",""REASON"":""Wrong patient""}]}"))
        Assert.Equal(1L, TheatreSite.Sql("SELECT count(*) FROM theatre_booking_status WHERE tb_slno = @p0", CInt(booking)))
    End Sub
End Class
