''' <summary>
''' The page's jobs, through its real host over HTTP, on rows that each test puts in the site's own
''' database. The session's HoCode is web.config's: HO1.
''' </summary>
<Collection("Site")>
Public Class PageTests
    Private ReadOnly Site As Site

    Public Sub New(ByVal Site As Site)
        Me.Site = Site
        Site.Sql("DELETE FROM ScreenedDonors; DELETE FROM BleedingRecords")
    End Sub

    Private Sub AddDonor(ByVal ScreeningCode As String, ByVal Status As String, ByVal HoCode As String)
        Site.Sql("INSERT INTO ScreenedDonors VALUES (@0, @1, 'Voluntary', 'Name', 'O+', 450, 13.4, 'A/B', 'None', 'Fit', 'Tech', 'Bleed', 'Dr X', 'Haematology', @2, @3)",
                 ScreeningCode, "D" & ScreeningCode, Status, HoCode)
    End Sub

    <Fact>
    Public Sub OpeningThePageListsTheApprovedDonorsOfTheSessionsHoCode()
        AddDonor("S3", "A", "HO1")
        AddDonor("S1", "A", "HO1")
        AddDonor("S2", "P", "HO1")
        AddDonor("S4", "A", "HO2")
        Assert.Equal({"1:S1", "2:S3"}, New Visit(Site.Url).Donors())
    End Sub

End Class
