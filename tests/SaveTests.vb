''' <summary>
''' Drives the department return page through WebSession on a fresh TestPharmacy per test, and
''' checks the page's scripts and fields as well as the deptretmast and deptretdetl rows. The save
''' test loads issues and posts quantities with btnSave, then reads back the saved masters, their
''' lines and the remaining balances. The other tests cover the missing-quantity and empty-grid
''' warnings and the monthly closing page method.
''' </summary>
Public Class SaveTests
    <Fact>
    Public Sub ASaveOfTwoIssuesLinesSavesAMasterPerIssueWithItsLinesAndAmounts()
        Dim pharmacy As New TestPharmacy()
        ' Each tuple is item, quantity, MRP type, MRP, tax, strip and pack.
        Dim first As Integer = pharmacy.AddIssue("000091", Date.Today, ("I001", 20D, "N", 2D, "T5", 1D, 1D), ("I002", 30D, "P", 45D, "T12", 10D, 1D))
        Dim second As Integer = pharmacy.AddIssue("000092", Date.Today, ("I003", 100D, "B", 500D, "T0", 2D, 5D))
        Dim web As WebSession = pharmacy.LoadIssues("91", "92")
        Assert.Equal("000001", web.Value("txtDocNo"))
        ' Rows are numbered across both issues, so rows 0 and 1 are issue 91's lines and row 2 is
        ' issue 92's.
        web.PostBack("btnSave", New Dictionary(Of String, String) From {{"RpttxtQty_0", "5"}, {"RpttxtQty_1", "15"}, {"RpttxtQty_2", "20"}})

        Assert.Contains("ShowError('Info','Data saved successfully')", web.StartupScripts())
        ' Both masters carry number 1, so one save takes a single document number.
        Assert.Equal("000002", web.Value("txtDocNo"))
        ' N: 5 x 2.00 + 5% = 10.50; P: 15 / 10 x 45.00 + 12% = 75.60; B: 20 / 2 / 5 x 500.00 = 1000.00
        Assert.Equal("1|D|P|N|" & FinancialYear() & "|86.10", MasterOf(pharmacy, first))
        Assert.Equal("1|D|B|N|" & FinancialYear() & "|1000.00", MasterOf(pharmacy, second))
        ' Each line's fields are item, quantity, amount, tax percent and outlet, then SignIn's
        ' default user and hospital.
        Assert.Equal("I001 5 10.50 5.00 " & pharmacy.Outlet & " U1 H1;I002 15 75.60 12.00 " & pharmacy.Outlet & " U1 H1;I003 20 1000.00 0.00 " & pharmacy.Outlet & " U1 H1",
                     Scalar("SELECT string_agg(concat_ws(' ', d.it_code, d.drn_qty, d.drn_amount, d.txn_salper, d.drc_oucode, d.us_code, d.ddc_mhcode), ';' ORDER BY d.itc_slno) " &
                            "FROM deptretdetl d JOIN deptretmast m ON m.drc_slno = d.drc_slno WHERE m.ou_code = @p0", pharmacy.Code).ToString())

        Dim again As WebSession = pharmacy.LoadIssues("91")
        ' What is left to return: 20 - 5 = 15 and 30 - 15 = 15.
        Assert.Equal({"15", "15"}, again.Values("_hdBalQty_\d+$"))
    End Sub

    Private Shared Function MasterOf(ByVal pharmacy As TestPharmacy, ByVal issue As Integer) As String
        Return Scalar("SELECT concat_ws('|', drc_no, drc_type, drc_mrptype, drc_cancel, drc_finyear, drn_amount) FROM deptretmast WHERE ou_code = @p0 AND imc_slno = @p1",
                      pharmacy.Code, issue).ToString()
    End Function

    Private Shared Function FinancialYear() As String
        ' The year starts in April, so March 2026 gives 2025-2026 and April 2026 gives 2026-2027.
        Dim start As Integer = If(Date.Today.Month >= 4, Date.Today.Year, Date.Today.Year - 1)
        Return start & "-" & (start + 1)
    End Function

    <Fact>
    Public Sub ARowWithoutAQuantityWarnsAndSavesNothing()
        Dim pharmacy As New TestPharmacy()
        pharmacy.AddIssue("000093", Date.Today, ("I001", 20D, "N", 2D, "T5", 1D, 1D), ("I002", 30D, "P", 45D, "T12", 10D, 1D))
        Dim web As WebSession = pharmacy.LoadIssues("93")
        ' Row 1 gets no quantity, so nothing is saved, not even row 0.
        web.PostBack("btnSave", New Dictionary(Of String, String) From {{"RpttxtQty_0", "5"}})
        Assert.Contains("ShowError('Warning','Qty is not Entered')", web.StartupScripts())
        Assert.Equal(0L, Scalar("SELECT count(*) FROM deptretmast WHERE ou_code = @p0", pharmacy.Code))
    End Sub

    <Fact>
    Public Sub AnEmptyGridWarnsThatNoRecordsAreFound()
        Dim web As New WebSession()
        web.SignIn(New TestPharmacy().Code)
        web.PostBack("btnSave")
        Assert.Contains("ShowError('Warning','Records not found')", web.StartupScripts())
    End Sub

    <Fact>
    Public Sub TheMonthlyClosingPageMethodAnswersClosedOpenAndInvalidDate()
        Dim pharmacy As New TestPharmacy()
        Scalar("INSERT INTO monthlyclose VALUES (@p0, 2026, 11, 'O')", pharmacy.Outlet)
        Dim web As New WebSession()
        Dim ask = Function(day As String) web.PageMethod("CheckMonthlyProcessexists", "{""paramData"":{""Billdate"":""" & day & """,""Oucode"":""" & pharmacy.Outlet & """}}")
        ' With month 11 of 2026 recorded, a day in that month answers 1, a day in the next month
        ' answers 0 and a date that does not exist answers 2.
        Assert.Equal("{""d"":1}", ask("30/11/2026"))
        Assert.Equal("{""d"":0}", ask("01/12/2026"))
        Assert.Equal("{""d"":2}", ask("31/11/2026"))
    End Sub
End Class
