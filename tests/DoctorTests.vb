Imports Xunit

Public Class DoctorTests
    Inherits SignedInTest

    <Fact>
    Public Sub DoctorListOffersTheDoctorsWhoseNameStartsWithThePrefix()
        ' The lower-case prefix matches the upper-case name, and the keys come out as upper-case
        ' column names. A prefix matching nobody yields an empty array.
        Assert.Equal("{""d"":[{""DOCODE"":""TD1"",""DOC_NAME"":""ZARA KHAN""}]}", site.CallMethod("GetDoctorList", "{""prefixText"":""zar""}"))
        Assert.Equal("{""d"":[]}", site.CallMethod("GetDoctorList", "{""prefixText"":""QQQ""}"))
    End Sub

    <Fact>
    Public Sub SearchByThePickedDoctorListsOnlyTheirBookings()
        ' The search filters on the hidden doctor code, so only the booking with doctor TD2
        ' remains.
        site.PostBack("btnSearch", "txtSurgon", "ZUBIN MEHTA", "hiddocode", "TD2")
        Assert.Equal("PT00007702", site.PatientNumbers())
    End Sub
End Class
