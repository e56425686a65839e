Imports Xunit

''' <summary>
''' Each test starts from freshly made data, signed in as TREVERT of hospital TA, through
''' SignedInTest.
''' </summary>
Public Class ArrivalTests
    Inherits SignedInTest

    <Fact>
    Public Sub MarkPatientSavesTheChosenTheatreAndTheInStatus()
        ' In the fresh data this booking has no status yet.
        Dim booking As String = TheatreSite.Booking("PT00007701")
        ' The page method's reply comes wrapped in ASP.NET's "d" object. The call should move the
        ' booking to theatre TT2.
        Assert.Equal("{""d"":{""Flag"":""Success""}}", site.CallMethod("MarkPatient",
            "{""ParamData"":[{""PT_NO"":""PT00007701"",""TB_SLNO"":""" & booking & """,""IP_NO"":"""",""TH_CODE"":""TT2""}]}"))
        Assert.Equal("TT2", TheatreSite.Sql("SELECT th_code FROM theatre_booking WHERE tb_slno = @p0", CInt(booking)))
        ' Sql returns only the first value, so this check expects the arrival to have written an
        ' IN status for hospital TA.
        Assert.Equal("IN", TheatreSite.Sql("SELECT s.tdc_desc FROM theatre_booking_status bs JOIN theatre_status s ON s.td_code = bs.td_code WHERE bs.tb_slno = @p0 AND bs.ho_code = 'TA'", CInt(booking)))
        site.Open(TheatreSite.PageUrl)
        Dim row As BookingRow = site.Rows()(0)
        ' The status row IN is shown with the title "Arrived". The In button hides, and Revert
        ' appears because TREVERT holds the revert right.
        Assert.Equal({"TT2", "Arrived"}, {row.Theatre, row.Status})
        Assert.False(row.ShowsIn)
        Assert.True(row.ShowsRevert)
    End Sub

    <Fact>
    Public Sub MarkPatientWithoutBookingIsRefused()
        ' A blank TB_SLNO is refused with the message from SavePatientArrival.
        Assert.Equal("{""d"":{""Flag"":""Theatre not booked""}}", site.CallMethod("MarkPatient",
            "{""ParamData"":[{""PT_NO"":""PT00007704"",""TB_SLNO"":"""",""IP_NO"":""IPT7704"",""TH_CODE"":""TT1""}]}"))
        ' Only booking 2's IN row from the fresh data remains, so nothing was added.
        Assert.Equal(1L, TheatreSite.Sql("SELECT count(*) FROM theatre_booking_status WHERE ho_code = 'TA' AND td_code = (SELECT td_code FROM theatre_status WHERE tdc_desc = 'IN')"))
    End Sub

    <Fact>
    Public Sub MarkPatientWithoutSessionIsRefused()
        ' A fresh TheatreSite has no session cookie, so the call is made signed out and answers
        ' "Failure".
        Assert.Equal("{""d"":{""Flag"":""Failure""}}", New TheatreSite().CallMethod("MarkPatient",
            "{""ParamData"":[{""PT_NO"":""PT00007701"",""TB_SLNO"":""" & TheatreSite.Booking("PT00007701") & """,""IP_NO"":"""",""TH_CODE"":""TT2""}]}"))
    End Sub
End Class
