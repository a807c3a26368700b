''' <summary>
''' The page's jobs, through its real host over HTTP, on rows that each test puts in the site's own
''' database. The session's HoCode is web.config's: HO1.
''' </summary>
<Collection("Site")>
Public Class PageTests
    Private ReadOnly Site As Site

    ''' <summary>
    ''' xUnit builds a new instance for each test while the Site fixture is shared, so emptying both
    ''' tables here gives every test only the rows it adds itself.
    ''' </summary>
    Public Sub New(ByVal Site As Site)
        Me.Site = Site
        Site.Sql("DELETE FROM ScreenedDonors; DELETE FROM BleedingRecords")
    End Sub

    ''' <summary>
    ''' Only the screening code, the donor ID derived from it ("D" plus the code), the status and
    ''' the HoCode vary. Every other column gets a fixed value.
    ''' </summary>
    Private Sub AddDonor(ByVal ScreeningCode As String, ByVal Status As String, ByVal HoCode As String)
        Site.Sql("INSERT INTO ScreenedDonors VALUES (@0, @1, 'Voluntary', 'Name', 'O+', 450, 13.4, 'A/B', 'None', 'Fit', 'Tech', 'Bleed', 'Dr X', 'Haematology', @2, @3)",
                 ScreeningCode, "D" & ScreeningCode, Status, HoCode)
    End Sub

    ''' <summary>
    ''' The defaults let each test set only the columns it checks. Both dates are fixed, and the
    ''' grid shows them day first.
    ''' </summary>
    Private Sub AddRecord(ByVal Code As Integer, ByVal HoCode As String, Optional ByVal ScreeningCode As String = "SC", Optional ByVal DonorID As String = "D",
                          Optional ByVal DonorType As String = "Voluntary", Optional ByVal DonorName As String = "Ann", Optional ByVal BloodGroup As String = "O+",
                          Optional ByVal BagNo As String = "BAG", Optional ByVal Volume As Double = 450, Optional ByVal Doctor As String = "Dr Rao",
                          Optional ByVal Technician As String = "Tech One")
        Site.Sql("INSERT INTO BleedingRecords VALUES (@0, '2026-12-01', @1, '2026-11-30', @2, @3, @4, 'F', @5, @6, @7, @8, 'Haematology', @9, @10)",
                 Code, ScreeningCode, DonorID, DonorName, DonorType, BloodGroup, BagNo, Volume, Doctor, Technician, HoCode)
    End Sub

    ''' <summary>
    ''' Each call starts a new Visit, so it has a fresh session. Because Visit posts back to the URL
    ''' it was opened with, a query such as ?Mode=N still applies on the postback.
    ''' </summary>
    Private Function ViewBleeded(Optional ByVal Query As String = "") As Visit
        Dim Page As New Visit(Site.Url & Query)
        Page.Click("btnViewBleededDetails")
        Return Page
    End Function

    <Fact>
    Public Sub OpeningThePageListsTheApprovedDonorsOfTheSessionsHoCode()
        ' Rows go in out of order. S2 has another status and S4 another HoCode. The expected
        ' {"1:S1", "2:S3"} shows the list keeps only status A of HO1, sorts it by screening code
        ' and numbers it from 1.
        AddDonor("S3", "A", "HO1")
        AddDonor("S1", "A", "HO1")
        AddDonor("S2", "P", "HO1")
        AddDonor("S4", "A", "HO2")
        Dim Page As New Visit(Site.Url)
        Assert.Equal({"1:S1", "2:S3"}, Page.Donors())
        Assert.DoesNotContain("No Donors added for Bleeding", Page.Html)
        Assert.Contains("<th align=""center"" style='padding: 5px; width: 8%;'>Blood Volume Collected", Page.Html)
    End Sub

    <Fact>
    Public Sub ModeNHidesTheApprovedDonorsBloodVolume()
        AddDonor("S1", "A", "HO1")
        Dim Html As String = New Visit(Site.Url & "?Mode=N").Html
        Assert.Contains("<th align=""center"" style='Display:none'>Blood Volume Collected", Html)
        Assert.Contains("<td align=""center"" style='Display:none'>", Html)
    End Sub

    <Fact>
    Public Sub WithNoApprovedDonorsTheNoDataMessageShows()
        AddDonor("S1", "P", "HO1")
        Dim Page As New Visit(Site.Url)
        Assert.Empty(Page.Donors())
        Assert.Contains("No Donors added for Bleeding", Page.Html)
        Assert.Contains("$('#mesge').show();", Page.Html)
    End Sub

    <Fact>
    Public Sub ViewBleededDetailsListsTheBleedingRecordsOfTheSessionsHoCode()
        ' Record 3 belongs to HO2, so only codes 1 and 2 remain, sorted by code. A volume of 449.6
        ' shows as 450. Grid()(1) is the first data row, since index 0 holds the header.
        AddRecord(2, "HO1", "SC2", "D2")
        AddRecord(1, "HO1", "SC1", "D1", Volume:=449.6)
        AddRecord(3, "HO2")
        Dim Page As Visit = ViewBleeded()
        Assert.StartsWith("1|01/12/2026|SC1|30/11/2026|D1|Voluntary|F|O+|BAG|450|Dr Rao|Haematology|Tech One|", Page.Grid()(1))
        Assert.Equal({"1", "2"}, Page.Codes())
        Assert.Contains("id=""btnAddNew""", Page.Html)
        ' After viewing the records, Add New replaces the View button, the left panel is gone and
        ' DIV2 loses its hiding class.
        Assert.DoesNotContain("id=""btnViewBleededDetails""", Page.Html)
        Assert.DoesNotContain("id=""PRLeftDiv""", Page.Html)
        Assert.Contains("$('#DIV2').removeClass('disply');", Page.Html)
    End Sub

    ''' <summary>
    ''' The Mode check is case-sensitive, so "n" leaves the column shown. Hiding drops one cell from
    ''' each row, which takes a row from 14 cells to 13.
    ''' </summary>
    <Theory>
    <InlineData("?Mode=N", False)>
    <InlineData("?Mode=n", True)>
    Public Sub OnlyModeNHidesTheGridsBloodVolumeColumn(ByVal Query As String, ByVal Shown As Boolean)
        AddRecord(1, "HO1")
        Dim Grid As String() = ViewBleeded(Query).Grid()
        Assert.Equal(Shown, Grid(0).Contains("Blood Volume(ML)"))
        Assert.Equal(If(Shown, 14, 13), Grid(1).Split("|"c).Length)
    End Sub

    ''' <summary>
    ''' With 16 records, a hidHeight of "3" pages by 3. A value of "1" keeps the default page size
    ''' of 14.
    ''' </summary>
    <Theory>
    <InlineData("3", 3)>
    <InlineData("1", 14)>
    Public Sub AHiddenHeightAboveOneSetsThePageSize(ByVal Height As String, ByVal Rows As Integer)
        For Code As Integer = 1 To 16
            AddRecord(Code, "HO1")
        Next
        Dim Page As New Visit(Site.Url)
        Page.PostBack("__EVENTTARGET", "btnViewBleededDetails", "hidHeight", Height)
        Assert.Equal(Rows, Page.Codes().Length)
    End Sub

    <Fact>
    Public Sub AddBleedingDetailsBringsBackTheApprovedDonors()
        AddDonor("S1", "A", "HO1")
        Dim Page As Visit = ViewBleeded()
        Page.Click("btnAddNew")
        Assert.Equal({"1:S1"}, Page.Donors())
        Assert.Contains("id=""btnViewBleededDetails""", Page.Html)
        Assert.DoesNotContain("id=""btnAddNew""", Page.Html)
        Assert.Contains("$('#DIV2').addClass('disply');", Page.Html)
    End Sub

    <Fact>
    Public Sub APagerLinkShowsTheNextPagesRecordsAndKeepsASearchsFilter()
        ' This makes 32 records: codes 1 to 16 in group O+ and codes 17 to 32 in group AB. Page 2
        ' of all of them at 14 per page holds codes 15 to 28.
        For Code As Integer = 1 To 16
            AddRecord(Code, "HO1")
            AddRecord(Code + 16, "HO1", BloodGroup:="AB")
        Next
        Dim Page As Visit = ViewBleeded()
        Page.Click("grdCampDetails", "Page$2")
        Assert.Equal(Enumerable.Range(15, 14).Select(Function(Code) CStr(Code)), Page.Codes())
        Assert.DoesNotContain("id=""PRLeftDiv""", Page.Html)
        ' A fresh visit searches AB, which leaves the 16 codes 17 to 32. Page 2 is then 31 and 32,
        ' which shows the filter survives the pager postback.
        Page = ViewBleeded()
        Page.PostBack("btnSearch", "Search", "txtBloodGroupSearch", "AB")
        Page.Click("grdCampDetails", "Page$2")
        Assert.Equal({"31", "32"}, Page.Codes())
    End Sub

    <Theory>
    <InlineData("txtDonorTypeSearch", "Repl")>
    <InlineData("txtDonorIDSearch", "D2")>
    <InlineData("txtDonorNameSearch", "Bob")>
    <InlineData("txtBloodGroupSearch", "AB")>
    <InlineData("txtBleedingRefernceCodeSearch", "22")>
    <InlineData("txtWholeBloodBagNoSearch", "BAG2")>
    <InlineData("txtBloodVolumeInBagSearch", "35")>
    <InlineData("txtBleedingApprovedDoctorSearch", "Sen")>
    <InlineData("txtLabTechnicanSearch", "Two")>
    Public Sub EachSearchBoxNarrowsTheGridByItsColumn(ByVal Box As String, ByVal Value As String)
        ' Each value is a substring of record 22 only. For example, "D2" is in D22 but not D1,
        ' "35" is in 350 but not 450, and "Repl" is in Replacement. Record 23 matches too but
        ' belongs to HO2.
        AddRecord(1, "HO1", "SC1", "D1", "Voluntary", "Ann", "O+", "BAG1", 450, "Dr Rao", "Tech One")
        AddRecord(22, "HO1", "SC22", "D22", "Replacement", "Bob", "AB-", "BAG22", 350, "Dr Sen", "Tech Two")
        AddRecord(23, "HO2", "SC23", "D23", "Replacement", "Bob", "AB-", "BAG23", 350, "Dr Sen", "Tech Two")
        Dim Page As Visit = ViewBleeded()
        Page.PostBack("btnSearch", "Search", Box, Value)
        Assert.Equal({"22"}, Page.Codes())
        ' A search that finds rows writes no error script and hides the PRTitleDiv title.
        Assert.DoesNotContain("ShowError('", Page.Html)
        Assert.Contains("$('#PRTitleDiv').addClass('disply');", Page.Html)
    End Sub

    <Fact>
    Public Sub ASearchWithNoMatchShowsTheWarning()
        AddRecord(1, "HO1")
        Dim Page As Visit = ViewBleeded()
        ' Filters combine with AND. "D" matches the record, but "AB" does not match O+, so no row
        ' remains.
        Page.PostBack("btnSearch", "Search", "txtDonorIDSearch", "D", "txtBloodGroupSearch", "AB")
        Assert.Empty(Page.Codes())
        Assert.Contains("ShowError('Warning','No data exists ');", Page.Html)
        ' The warning must appear only in the form checked above, and not also in the "{
        ' ShowError(" form.
        Assert.DoesNotContain("{   ShowError(", Page.Html)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheBoxesAndListsEveryRecordAgain()
        AddRecord(1, "HO1", BloodGroup:="O+")
        AddRecord(2, "HO1", BloodGroup:="AB-")
        Dim Page As Visit = ViewBleeded()
        ' Two boxes are filled at once, so Clear must empty both. Before Clear, no record matches
        ' both values.
        Page.PostBack("btnSearch", "Search", "txtBloodGroupSearch", "AB", "txtDonorNameSearch", "Ann")
        Page.PostBack("btnClose", "Clear")
        Assert.Equal({"1", "2"}, Page.Codes())
        ' After Clear, the box is written with no value attribute, since type is followed directly
        ' by style.
        Assert.Contains("<input name=""txtBloodGroupSearch"" id=""txtBloodGroupSearch"" type=""text"" style", Page.Html)
        Assert.DoesNotContain("value=""Ann""", Page.Html)
    End Sub

    <Fact>
    Public Sub EditOpensTheBleedingEntryOfTheRowsRecord()
        AddRecord(1, "HO1", "SC1", "D1")
        ' The quote, double quote and backslash check how the row's values are escaped in the
        ' script: HTML-encoded and with the backslash doubled.
        AddRecord(7, "HO1", "SC'7", "D""7\")
        Dim Page As Visit = ViewBleeded()
        ' An image button posts its click point as .x and .y. ctl03 is the grid's second data row,
        ' which is code 7 because rows are sorted by code.
        Page.PostBack("grdCampDetails$ctl03$imgEdit.x", "4", "grdCampDetails$ctl03$imgEdit.y", "4")
        Assert.Contains("LoadEditTargetPage('7', 'SC&#39;7', 'D&quot;7\\')", Page.Html)
        Assert.DoesNotContain("LoadEditTargetPage('1'", Page.Html)
    End Sub

    <Fact>
    Public Sub EditIgnoresARecordWhoseCodeIsNotAboveZero()
        AddRecord(0, "HO1")
        Dim Page As Visit = ViewBleeded()
        ' ctl02 is the grid's only data row here, the record with code 0.
        Page.PostBack("grdCampDetails$ctl02$imgEdit.x", "4", "grdCampDetails$ctl02$imgEdit.y", "4")
        Assert.DoesNotContain("LoadEditTargetPage('", Page.Html)
    End Sub

    <Fact>
    Public Sub AnErrorIsLoggedAndThePageStillAnswers()
        Dim Database As String = Path.Combine(Site.Root, "App_Data/BloodBank.db")
        Dim Log As String = Path.Combine(Site.Root, "App_Data/BloodBank.log")
        ' Moving the file away makes the page's database call fail, while the page must still
        ' render.
        File.Move(Database, Database & ".away")
        Try
            Dim Page As New Visit(Site.Url)
            Assert.Contains("No Donors added for Bleeding", Page.Html)
            ' The \1 backreference requires the line's last field, the exception's own message, to
            ' repeat the text that follows "Exception: " in the logged message.
            Assert.Matches("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d \| Method : InitializeRPTcontainerApproved , Exception: (.+) Exception Path : /BloodBank/RecordBleedingProcess.aspx \| \1$", File.ReadAllLines(Log).Last())
        Finally
            ' Restoring the file in Finally keeps the shared database in place for the other tests
            ' even when an assertion fails.
            File.Move(Database & ".away", Database)
        End Try
    End Sub

    <Fact>
    Public Sub ThePageHoldsTheFunctionsAndElementsThatItsScriptsAddress()
        Dim Html As String = New Visit(Site.Url).Html
        For Each Name As String In {"loadTabs", "SetDatatableForAprovedDonors", "ShowError", "LoadEditTargetPage"}
            Assert.Contains("function " & Name & "(", Html)
        Next
        For Each Id As String In {"DIVRPT", "mesge", "PRTitleDiv", "LiOne", "LiTwo", "tab_5_contents", "tab_grid_contents"}
            Assert.Contains("id=""" & Id & """", Html)
        Next
        Assert.Contains("<div id=""DIV2"" class=""disply"">", Html)
        ' "<div[ >]" counts only div tags, so equal counts mean every opened div is closed.
        Assert.Equal(Regex.Matches(Html, "<div[ >]").Count, Regex.Matches(Html, "</div>").Count)
    End Sub

End Class
