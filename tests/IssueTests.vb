''' <summary>
''' Drives the department return page through WebSession postbacks and page-method calls, then reads
''' back the control values and startup scripts it renders. The tests cover the typed issue grid
''' (add, edit, delete, empty and duplicate numbers), OK loading what is left to return of the typed
''' issues, the date-range issue search with its checked rows, and the outlet lookup. Each test
''' builds its own TestPharmacy and seeds issues and returns with AddIssue and AddReturn before the
''' page loads them. Row values are picked out by regular expressions over the ids that ASP.NET
''' gives repeater controls.
''' </summary>
Public Class IssueTests
    ''' <summary>
    ''' Today in the page's dd/MM/yyyy form, computed once when the class is first used.
    ''' </summary>
    Private Shared ReadOnly Today As String = Date.Today.ToString("dd/MM/yyyy")
    ''' <summary>
    ''' Ids of the entry grid's hidden issue numbers, one per row, in row order.
    ''' </summary>
    Private Const IssueRows As String = "^rptIssue_ctl\d+_HidIssueNo_\d+$"
    Private Const ReturnItems As String = "^rptReturnDetails_ctl\d+_hdit_code_\d+$"

    <Fact>
    Public Sub TypedIssuesAreAddedEditedAndDeleted()
        Dim web As New WebSession()
        web.SignIn(New TestPharmacy().Code)
        Dim yesterday As String = Date.Today.AddDays(-1).ToString("dd/MM/yyyy")
        ' The first row takes yesterday's date. The next row, added with Footer's values, ends up
        ' dated today, as asserted below.
        web.PostBack("ImbtnFootAddRow", New Dictionary(Of String, String) From {{"footDate", yesterday}, {"footIssueNo", "7"}})
        web.PostBack("ImbtnFootAddRow", TestPharmacy.Footer("8"))
        Assert.Equal({"7", "8"}, web.Values(IssueRows))

        ' Edit and Delete are clicked with the footer's number empty, as it is after adding; the edited row keeps its date.
        web.PostBack("ctl01_ImbtnEditRow_0")
        ' Edit puts row 0's number and date back into the footer.
        Assert.Equal("7", web.Value("footIssueNo"))
        Assert.Equal(yesterday, web.Value("footDate"))
        ' Adding while a row is being edited replaces that row in place instead of appending, and
        ' keeps its date, so 7 becomes 9 ahead of 8.
        web.PostBack("ImbtnFootAddRow", New Dictionary(Of String, String) From {{"footIssueNo", "9"}})
        Assert.Equal({"9", "8"}, web.Values(IssueRows))
        Assert.Equal({yesterday, Today}, web.Values("^rptIssue_ctl\d+_HidIssueDate_\d+$"))

        web.PostBack("ctl01_ImbtnDeleteRow_0")
        Assert.Equal({"8"}, web.Values(IssueRows))
        ' The remaining row's serial is renumbered to 1 after the delete.
        Assert.Equal({"1"}, web.Values("^rptIssue_ctl\d+_HdSlno_\d+$"))
    End Sub

    <Fact>
    Public Sub TheIssueEntryWarnsOfAnEmptyNumberAndOfADuplicate()
        Dim web As New WebSession()
        web.SignIn(New TestPharmacy().Code)
        web.PostBack("ImbtnFootAddRow", TestPharmacy.Footer(""))
        Assert.Contains("ShowError('Warning','Issue number cannot be null')", web.StartupScripts())
        web.PostBack("ImbtnFootAddRow", TestPharmacy.Footer("7"))
        ' The same number a second time warns and adds nothing.
        web.PostBack("ImbtnFootAddRow", TestPharmacy.Footer("7"))
        Assert.Contains("ShowError('Warning','Duplicate entry')", web.StartupScripts())
        Assert.Equal({"7"}, web.Values(IssueRows))
    End Sub

    <Fact>
    Public Sub OkLoadsTheLinesOfTheTypedIssues()
        Dim pharmacy As New TestPharmacy()
        pharmacy.AddIssue("000071", Date.Today, ("I001", 20D, "N", 2D, "T5", 1D, 1D), ("I002", 30D, "P", 45D, "T12", 10D, 1D))
        pharmacy.AddIssue("000072", Date.Today, ("I003", 100D, "B", 500D, "T0", 2D, 5D))
        Dim web As WebSession = pharmacy.LoadIssues("71", "72")
        ' Lines of both issues load, in issue order and then in line order.
        Assert.Equal({"I001", "I002", "I003"}, web.Values(ReturnItems))
        ' Nothing has been returned yet, so each balance is the whole issued quantity.
        Assert.Equal({"20", "30", "100"}, web.Values("_hdBalQty_\d+$"))
        Assert.Equal({"5.00", "12.00", "0.00"}, web.Values("_hdtxn_salper_\d+$"))
        Assert.Contains(">Pack<", web.Html)
    End Sub

    <Fact>
    Public Sub AnIssueNumberThatMatchesNoIssueWarnsNoDataFoundAndTheIssuesAfterItStillLoad()
        Dim pharmacy As New TestPharmacy()
        pharmacy.AddIssue("000074", Date.Today, ("I001", 20D, "N", 2D, "T5", 1D, 1D))
        ' The unknown 999 comes first, and 74 still loads after its warning.
        Dim web As WebSession = pharmacy.LoadIssues("999", "74")
        Assert.Contains("ShowError('Warning','No data found')", web.StartupScripts())
        Assert.Equal({"I001"}, web.Values(ReturnItems))
    End Sub

    <Fact>
    Public Sub ALineThatIsFullyReturnedIsNotListedAndAPartlyReturnedOneShowsItsBalance()
        Dim pharmacy As New TestPharmacy()
        Dim issue As Integer = pharmacy.AddIssue("000073", Date.Today, ("I001", 20D, "N", 2D, "T5", 1D, 1D), ("I002", 30D, "P", 45D, "T12", 10D, 1D))
        ' The assertions below fit 20 and 10 being taken back from the two lines in turn. I001
        ' reaches 0 and drops out of the bal_qty > 0 filter, while I002 keeps 30 − 10 = 20.
        pharmacy.AddReturn(issue, 20D, 10D)
        Dim web As WebSession = pharmacy.LoadIssues("73")
        Assert.Equal({"I002"}, web.Values(ReturnItems))
        Assert.Equal({"20"}, web.Values("_hdBalQty_\d+$"))
    End Sub

    <Fact>
    Public Sub TheSearchListsTheOutletsIssuesInTheRangeAndOkLoadsTheCheckedOnes()
        Dim pharmacy As New TestPharmacy()
        ' 15.5 hours past midnight is 15:30 today. The issue dated yesterday falls inside the
        ' searched range and the five-day-old one falls outside it.
        pharmacy.AddIssue("000081", Date.Today.AddHours(15.5), ("I001", 20D, "N", 2D, "T5", 1D, 1D))
        pharmacy.AddIssue("000082", Date.Today.AddDays(-1).AddHours(9), ("I002", 30D, "P", 45D, "T12", 10D, 1D))
        pharmacy.AddIssue("000083", Date.Today.AddDays(-5), ("I003", 5D, "B", 500D, "T0", 2D, 5D))
        Dim web As New WebSession()
        web.SignIn(pharmacy.Code)
        web.PostBack("btnIssueLoad", New Dictionary(Of String, String) From {
            {"hdOucode", pharmacy.Outlet}, {"IssueFrm", Date.Today.AddDays(-1).ToString("dd/MM/yyyy")}, {"IssueTo", Today}})
        ' Rows are listed by issue time, so yesterday's 000082 comes before today's 000081, and
        ' 000083 lies outside the range.
        Assert.Equal({"000082", "000081"}, web.Values("^RptIssueList_ctl\d+_HidIssueNo_\d+$"))
        ' The HH12 ... AM format turns 15:30 into 03:30:00 PM.
        Assert.Equal(Today & " 03:30:00 PM", web.Values("^RptIssueList_ctl\d+_HidIssueDate_\d+$")(1))

        ' Checking row 1, issue 000081, loads only its line.
        web.PostBack("btnIssueOk", New Dictionary(Of String, String) From {{"ctl02_ChkSelect_1", "on"}})
        Assert.Equal({"I001"}, web.Values(ReturnItems))
    End Sub

    <Fact>
    Public Sub IssueOkWarnsWhenNothingOfTheCheckedIssuesIsLeftToReturn()
        Dim pharmacy As New TestPharmacy()
        pharmacy.AddReturn(pharmacy.AddIssue("000084", Date.Today, ("I001", 20D, "N", 2D, "T5", 1D, 1D)), 20D)
        Dim web As New WebSession()
        web.SignIn(pharmacy.Code)
        web.PostBack("btnIssueLoad", New Dictionary(Of String, String) From {{"hdOucode", pharmacy.Outlet}})
        ' The only checked issue is fully returned, so OK warns and the grid stays empty.
        web.PostBack("btnIssueOk", New Dictionary(Of String, String) From {{"ChkSelect_0", "on"}})
        Assert.Contains("ShowError('Warning','Items already added')", web.StartupScripts())
        Assert.Empty(web.Values(ReturnItems))
    End Sub

    <Fact>
    Public Sub TheOutletsPageMethodAnswersTheDepartmentOutletsWhoseNameHoldsTheText()
        Dim pharmacy As New TestPharmacy()
        Dim web As New WebSession()
        ' The lower-cased code still matches, and the page method's result comes wrapped in
        ' ASP.NET's "d" member.
        Assert.Equal("{""d"":[{""Code"":""" & pharmacy.Outlet & """,""Name"":""" & pharmacy.OutletName & """}]}",
                     web.PageMethod("GetOutlets", "{""text"":""" & pharmacy.Outlet.ToLower() & """}"))
        ' Text naming the pharmacy matches no department outlet, so the array is empty.
        Assert.Equal("{""d"":[]}", web.PageMethod("GetOutlets", "{""text"":""Pharmacy " & pharmacy.Code & """}"))
    End Sub
End Class
