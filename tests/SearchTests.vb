Imports Xunit

''' <summary>
''' Each test posts the signed-in page back through the search button, with the given fields
''' changed.
''' </summary>
Public Class SearchTests
    Inherits SignedInTest

    <Fact>
    Public Sub PatientIdIsExpandedAndFound()
        ' A bare number is expanded to the full patient number and written back into the field.
        site.PostBack("btnSearch", "txtID", "7702")
        Assert.Equal("PT00007702", site.FieldValue("txtID"))
        Assert.Equal("PT00007702", site.PatientNumbers())
        ' A lower-case prefix is upper-cased the same way.
        site.PostBack("btnSearch", "txtID", "pt7701")
        Assert.Equal("PT00007701", site.FieldValue("txtID"))
        Assert.Equal("PT00007701", site.PatientNumbers())
    End Sub

    <Fact>
    Public Sub IpNumberSearch()
        ' cmbWiseSelection switches the ID field to search by in-patient number.
        site.PostBack("btnSearch", "cmbWiseSelection", "IP", "txtID", "IPT7702")
        Assert.Equal("PT00007702", site.PatientNumbers())
    End Sub

    <Fact>
    Public Sub NameSearchInAnyCase()
        ' The name search ignores case and matches inside the name, since "a tw" lies within
        ' "TESTA TWO".
        site.PostBack("btnSearch", "txtPtName", "a tw")
        Assert.Equal("PT00007702", site.PatientNumbers())
    End Sub

    <Fact>
    Public Sub ShowAllAddsCompletedAndUnbookedInPatients()
        site.PostBack("btnSearch", "chkShowAll", "on")
        Dim rows As List(Of BookingRow) = site.Rows()
        Assert.Equal("PT00007701,PT00007702,PT00007703,PT00007704", site.PatientNumbers())
        ' Booking 3 shows its OUT status as "Out", and the in-patient without a booking shows
        ' "NB".
        Assert.Equal({"Out", "NB"}, {rows(2).Status, rows(3).Status})
        ' PostBack resends only text and hidden inputs, so the checkbox is off again unless it is
        ' passed.
        site.PostBack("btnSearch")
        Assert.Equal("PT00007701,PT00007702", site.PatientNumbers())
    End Sub

    <Fact>
    Public Sub FiltersCombine()
        site.PostBack("btnSearch", "txtPtName", "testa", "chkShowAll", "on")
        ' Booking 3's patient name starts with TESTB, so it drops out even though show-all is on.
        Assert.Equal("PT00007701,PT00007702,PT00007704", site.PatientNumbers())
    End Sub

    <Fact>
    Public Sub NoMatchShowsAnEmptyListAndThePageGoesOn()
        site.PostBack("btnSearch", "txtPtName", "NOBODY")
        Assert.Empty(site.Rows())
        ' An empty result still renders the table header.
        Assert.Contains("<th>Patient ID</th>", site.Html)
        site.PostBack("imgClear")
        Assert.Equal("PT00007701,PT00007702", site.PatientNumbers())
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheFiltersAndListsAllAgain()
        ' All the filters apply together, narrowing the list to the one booking that meets every
        ' condition.
        site.PostBack("btnSearch", "txtID", "7702", "txtPtName", "TESTA", "txtSurgon", "ZUBIN MEHTA", "hiddocode", "TD2")
        Assert.Equal("PT00007702", site.PatientNumbers())
        site.PostBack("imgClear")
        Assert.Equal({"", "", "", ""}, {site.FieldValue("txtID"), site.FieldValue("txtPtName"), site.FieldValue("txtSurgon"), site.FieldValue("hiddocode")})
        Assert.Equal("PT00007701,PT00007702", site.PatientNumbers())
    End Sub

    <Fact>
    Public Sub OtherHospitalSeesOnlyItsOwnRows()
        ' Signing in again on the same client replaces the session values, so hospital TB sees
        ' only its booking 5.
        site.SignIn("TB", "TREVERT")
        site.PostBack("btnSearch", "txtPtName", "TEST", "chkShowAll", "on")
        Assert.Equal("PT00007705", site.PatientNumbers())
    End Sub
End Class
