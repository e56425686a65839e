Imports Xunit

''' <summary>
''' This class does not inherit SignedInTest, so each test can choose its user or stay signed out.
''' The constructor still resets the data.
''' </summary>
Public Class PageTests
    Private ReadOnly site As New TheatreSite

    Public Sub New()
        TheatreSite.MakeData()
    End Sub

    <Fact>
    Public Sub SignedInUserSeesTheHospitalsBookings()
        site.SignIn("TA", "TREVERT")
        Dim rows As List(Of BookingRow) = site.Rows()
        ' With show-all off, booking 3 (OUT) and the unbooked in-patient 4 are hidden.
        Assert.Equal("PT00007701,PT00007702", site.PatientNumbers())
        Assert.Equal({"TT1", "Theatre Booked"}, {rows(0).Theatre, rows(0).Status})
        Assert.True(rows(0).ShowsIn)
        ' A booking with no status offers In, and an arrived booking offers Revert.
        Assert.False(rows(0).ShowsRevert)
        Assert.Equal({"TT2", "Arrived"}, {rows(1).Theatre, rows(1).Status})
        Assert.False(rows(1).ShowsIn)
        Assert.True(rows(1).ShowsRevert)
        Assert.Contains("<th>Patient ID</th>", site.Html)
    End Sub

    <Fact>
    Public Sub RevertIsHiddenFromAUserWithoutTheRight()
        ' TPLAIN has no user_rights row, so Revert stays hidden even on the arrived booking.
        site.SignIn("TA", "TPLAIN")
        Assert.Equal("PT00007701,PT00007702", site.PatientNumbers())
        Assert.False(site.Rows()(1).ShowsRevert)
    End Sub

    <Fact>
    Public Sub VisitWithoutSignInGoesToTheSignInPage()
        site.Open(TheatreSite.PageUrl)
        Assert.Equal("/Login.aspx", site.LastUrl.AbsolutePath)
        ' HttpUtility.UrlEncode writes lower-case hex escapes, hence %2f.
        Assert.Contains("ReturnUrl=%2fTheatre%2fTheaterReception.aspx", site.LastUrl.Query)
    End Sub
End Class
