Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.Web.Services

Partial Class Pharmacy_DepartmentReturn
    Inherits System.Web.UI.Page

    'Variables
    Dim dt As New DataTable
    ''' <summary>
    ''' Page fields are rebuilt on every request, so nothing here carries over between postbacks.
    ''' State that must survive lives in the hidden fields (hdIssueEdited, hdOucode, hfDecimalCount,
    ''' hdIssueDivEnabled) and in Session("PHCode"). _genFun handles date formatting, client-script
    ''' registration, the session check and logging for every handler.
    ''' </summary>
    Dim _genFun As New GenFunction
    Dim _pharmacyBLL As New PharmacyBLL
    Dim IpparamDT As New DataTable
    Dim _ipDischargeBillBLL As New IpDischargeBillBLL
    ''' <summary>
    ''' Page_Load sets this from the hospital's decimal places, and Initialise may then replace it
    ''' with IPN_NETDECROUND. The two values reach the browser separately through hfDecimalCount and
    ''' hddecimalcount.
    ''' </summary>
    Dim decimalcount As Decimal
#Region "Page Load"
    ''' <summary>
    ''' Runs on every request before any click handler. txtDate is set to today on each request, so
    ''' the handlers never see a date the user posted in it. The one exception is the open-existing
    ''' branch below, which replaces txtDate with the stored return date.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        txtDate.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
        _genFun.RunScript(Me, "dateload();", True)
        _genFun.RunScript(Me, "DateIssueLoad();", True)
        ' Client-side, copies the header date into the date field in rptIssue's footer so a new
        ' issue row defaults to the same day.
        _genFun.RunScript(Me, "var a = $('#txtDate').val();$('#rptIssue_footDate').val(a);", True)
        _genFun.CheckSession()
        ' The client sets hdIssueDivEnabled to "1" to keep the issue search panel open across
        ' postbacks, since the server re-renders it hidden.
        If hdIssueDivEnabled.Value = "1" Then
            _genFun.RunScript(Me, "$('#DivIssueSearch').css('display', 'block');", False)
        End If
        If Not IsPostBack Then
            Dim _hospitalDTO As New HospitalDto
            Dim _hospitalBLL As New HospitalBLL
            Dim _genCriteria As New Criteria
            ' An unfiltered Criteria returns every hospital record, and only the first one is
            ' used.
            _hospitalDTO = _hospitalBLL.Retrieve(_genCriteria).ElementAtOrDefault(0)
            ' A value of zero means "not configured" and falls back to 2. For example,
            ' HospitalDecimal 0 gives 2 and HospitalDecimal 3 gives 3. IIf evaluates both
            ' branches, so Convert runs twice.
            decimalcount = IIf(Convert.ToDecimal(_hospitalDTO.HospitalDecimal) = 0, 2, Convert.ToDecimal(_hospitalDTO.HospitalDecimal))
            hfDecimalCount.Value = decimalcount
            ' Initialise must run before the DrcSlNo branch, because that branch overwrites the
            ' txtDate, txtDocNo and txtOutlet values Initialise has just set.
            Initialise()
            IssueFrm.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
            IssueTo.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
            ' A DrcSlNo in the query string opens a saved department return for viewing. Without
            ' it the page starts a new return.
            If Request("DrcSlNo") <> "" Then
                Dim dtIssuedDets As DataTable
                Dim slno As String
                Dim dtGrid As New DataTable
                Dim drslNo As String = Request("DrcSlNo")
                dtIssuedDets = New DataTable
                ' Maps the return key to its issue serial so the issue's remaining balances can be
                ' shown beside the returned rows.
                slno = _pharmacyBLL.GetSlno(drslNo)
                dtIssuedDets = _pharmacyBLL.GetIssueDetails(slno)
                dtGrid = _pharmacyBLL.LoadSearchData(drslNo)
                ' Issued_qty is not part of the search result but is bound by the return grid
                ' template, so it is added here and filled below.
                dtGrid.Columns.Add("Issued_qty")
                If dtIssuedDets.Rows.Count > 0 Then
                    ' Rows are paired by position, not by item. Row i of the return gets BAL_QTY
                    ' from row i of the issue. For example, with 3 return rows and 2 issue rows,
                    ' rows 0 and 1 are filled and row 2 stays DBNull.
                    For iRows = 0 To Math.Min(dtIssuedDets.Rows.Count, dtGrid.Rows.Count) - 1
                        dtGrid.Rows(iRows)("Issued_qty") = dtIssuedDets.Rows(iRows)("BAL_QTY").ToString
                    Next
                ElseIf dtGrid.Rows.Count > 0 Then
                    ' With no issue rows only the first return row gets 0; the rest stay DBNull.
                    dtGrid.Rows(0)("Issued_qty") = 0
                End If
                If dtGrid.Rows.Count > 0 Then
                    ' The empty filter sums idn_amount over all rows to fill the header total.
                    txtTotAmnt.Value = dtGrid.Compute("Sum(idn_amount)", "").ToString
                    txtDate.Value = dtGrid.Rows(0).Item("DRD_DATE").ToString
                    txtDocNo.Value = Request("Drno")
                    ' Document numbers are shown six digits wide; for example, "42" becomes
                    ' "000042".
                    hdDrNo.Value = dtGrid.Rows(0).Item("DRC_NO").ToString.PadLeft(6, "0")
                    txtOutlet.Value = dtGrid.Rows(0).Item("OUC_DESC").ToString
                    hdOucode.Value = dtGrid.Rows(0).Item("imc_oucode").ToString
                    rptReturnDetails.DataSource = dtGrid
                    rptReturnDetails.DataBind()
                End If
                ' An opened return is read-only here. Issue selection is hidden, Save is disabled
                ' and only Delete is offered.
                _genFun.RunScript(Me, "$('#DivDeptIssue').css('display', 'none');", False)
                _genFun.RunScript(Me, "converttodecimal();", True)
                _genFun.RunScript(Me, "HideControls();", False)
                btSave.Disabled = True
                btDelete.Disabled = False
                ' A cancelled return ("Y") shows the cancelled label and cannot be deleted again.
                If Request("DrcCancel") = "Y" Then
                    _genFun.RunScript(Me, "$('#lbCan').css('display','block')", True)
                    btDelete.Disabled = True
                End If
            Else
                ' A new return has nothing stored yet, so there is nothing to delete.
                btDelete.Disabled = True
            End If
        Else
            ' Paging is client-side state and is lost on each postback, so it is re-applied.
            _genFun.RunScript(Me, "setPageNation();", False)
        End If
        ' When entered from the indent module, the outlet is fixed to the indent outlet.
        ' Session("PHCode") is also replaced with that outlet, so the issue lookups, the document
        ' number and OU_CODE on save all use it from here on, in later requests too.
        If Len(Request("Module")) > 0 Then
            If Request("Module") = "IT" Then
                txtOutlet.Value = Session("IndentOutletName")
                hdOucode.Value = Session("IndentOutletCode")
                txtOutlet.Disabled = True
                Session("PHCode") = Session("IndentOutletCode")
            End If
        End If
        ' Registered last so number formatting runs after every other script and grid binding of
        ' this request.
        _genFun.RunScript(Me, "converttodecimal();", False)
    End Sub
#End Region

#Region "rptIssue_ItemCommand"
    ''' <summary>
    ''' Keeps the hand-typed list of issues (date, number) in rptIssue without any server-side
    ''' store. Each command rebuilds a DataTable from the hidden fields of the rendered rows,
    ''' changes it, and rebinds. The footer (the repeater's last child control) holds the entry
    ''' fields footDate, footIssueNo and HidFootSlno. "Edit" loads a row into the footer, and the
    ''' next "AddRow" writes it back.
    ''' </summary>
    Protected Sub rptIssue_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptIssue.ItemCommand
        Dim count As Integer = 0, i As Integer, ichk As Integer
        Dim NewRow As DataRow
        Dim DtIssueList As DataTable
        DtIssueList = New DataTable

        DtIssueList.Columns.Add("Slno")
        DtIssueList.Columns.Add("IssueDate")
        DtIssueList.Columns.Add("IssueNo")
        ' An empty issue number in the footer stops AddRow before the list is touched.
        If e.CommandName = "AddRow" AndAlso (CType(rptIssue.Controls(rptIssue.Controls.Count - 1).Controls(0).FindControl("footIssueNo"), HtmlInputText).Value = "") Then
            _genFun.RunScript(Me, "ShowError('Warning','Issue number cannot be null');", False)
            CType(rptIssue.Controls(rptIssue.Controls.Count - 1).Controls(0).FindControl("footIssueNo"), HtmlInputText).Focus()
            Return
        End If

        If e.CommandName = "AddRow" Then
            With rptIssue
                ' Copies the current rows and renumbers Slno from 1 in display order, leaving
                ' count equal to the number of rows.
                For j As Integer = 0 To rptIssue.Items.Count - 1
                    NewRow = DtIssueList.NewRow
                    count = count + 1
                    NewRow("Slno") = count
                    NewRow("IssueDate") = DirectCast(.Items(j).FindControl("HidIssueDate"), HtmlInputHidden).Value
                    NewRow("IssueNo") = DirectCast(.Items(j).FindControl("HidIssueNo"), HtmlInputHidden).Value
                    DtIssueList.Rows.Add(NewRow)
                Next
            End With
            With rptIssue.Controls(rptIssue.Controls.Count - 1).Controls(0)
                Dim issueDate, issueNo As String
                issueDate = "" : issueNo = ""
                ' A date and number pair that is already listed counts as a duplicate. In edit
                ' mode ("E") the check is skipped, because the edited row is resubmitted with
                ' values that already exist.
                For ichk = 0 To rptIssue.Items.Count - 1
                    issueDate = CType(rptIssue.Items(ichk).FindControl("HidIssueDate"), HtmlInputHidden).Value
                    issueNo = CType(rptIssue.Items(ichk).FindControl("HidIssueNo"), HtmlInputHidden).Value
                    If ((issueDate = CType(.FindControl("footDate"), HtmlInputText).Value) And (issueNo = CType(.FindControl("footIssueNo"), HtmlInputText).Value) And hdIssueEdited.Value <> "E") Then
                        _genFun.RunScript(Me, "ShowError('Warning','Duplicate entry');", False)
                        CType(.FindControl("footIssueNo"), HtmlInputText).Value = ""
                        CType(.FindControl("footIssueNo"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                Next ichk

                NewRow = DtIssueList.NewRow
                count = count + 1
                Dim editedRow As Integer = 0
                ' In edit mode HidFootSlno names the row being edited. It still matches because
                ' rows were renumbered 1..n above in the same order they were displayed, and that
                ' row is overwritten in place instead of being added. For example, with 3 rows and
                ' Slno 2 edited, row 2 changes and the table keeps 3 rows. Otherwise the new row
                ' gets Slno n+1.
                If Not DtIssueList.Select("Slno='" & CType(.FindControl("HidFootSlno"), HtmlInputHidden).Value & "'").Count = 0 And hdIssueEdited.Value = "E" Then
                    hdIssueEdited.Value = "0"
                    editedRow = 1
                    NewRow = DtIssueList.Select("Slno='" & CType(.FindControl("HidFootSlno"), HtmlInputHidden).Value & "'").FirstOrDefault
                Else
                    NewRow("Slno") = count
                End If

                NewRow("IssueDate") = CType(.FindControl("footDate"), HtmlInputText).Value
                NewRow("IssueNo") = CType(.FindControl("footIssueNo"), HtmlInputText).Value
                If editedRow <> 1 Then
                    DtIssueList.Rows.Add(NewRow)
                End If
            End With
            ' Rebinding re-creates every item, including the footer, from this table.
            DtIssueList.AcceptChanges()

            rptIssue.DataSource = DtIssueList
            rptIssue.DataBind()

            ' The footer is new after the rebind, so its date is reset to today and the date
            ' picker is attached again.
            CType(rptIssue.Controls(rptIssue.Controls.Count - 1).Controls(0).FindControl("footDate"), HtmlInputText).Value = Date.Today.ToString("dd/MM/yyyy")
            _genFun.RunScript(Me, "dateload();", False)
        End If

        ' Only stages the edit. The flag and footer values wait for the next AddRow, which
        ' replaces the row instead of appending it.
        If e.CommandName = "Edit" Then
            hdIssueEdited.Value = "E"
            CType(rptIssue.Controls(rptIssue.Controls.Count - 1).Controls(0).FindControl("footDate"), HtmlInputText).Value = Date.Today.ToString("dd/MM/yyyy")
            With rptIssue
                For i = 0 To rptIssue.Items.Count - 1
                    ' CommandArgument carries the Slno of the clicked row and is matched against
                    ' each row's HdSlno.
                    If e.CommandArgument = DirectCast(.Items(i).FindControl("HdSlno"), HtmlInputHidden).Value Then
                        With rptIssue.Controls(rptIssue.Controls.Count - 1).Controls(0)
                            CType(.FindControl("HidFootSlno"), HtmlInputHidden).Value = _
                                DirectCast(rptIssue.Items(i).FindControl("HdSlno"), HtmlInputHidden).Value
                            CType(.FindControl("footDate"), HtmlInputText).Value = _
                                DirectCast(rptIssue.Items(i).FindControl("HidIssueDate"), HtmlInputHidden).Value
                            CType(.FindControl("footIssueNo"), HtmlInputText).Value = _
                                DirectCast(rptIssue.Items(i).FindControl("HidIssueNo"), HtmlInputHidden).Value
                        End With
                    End If
                Next i
            End With
            _genFun.RunScript(Me, "dateload();", False)
        End If

        ' Rebuilds the list without the row whose HdSlno equals the argument, renumbering the
        ' rest. For example, deleting 2 from rows 1,2,3 leaves rows 1 and 2, and the old row 3 is
        ' now 2.
        If e.CommandName = "Delete" Then
            With rptIssue
                DtIssueList.Clear()
                For i = 0 To rptIssue.Items.Count - 1
                    If e.CommandArgument <> DirectCast(.Items(i).FindControl("HdSlno"), HtmlInputHidden).Value Then
                        NewRow = DtIssueList.NewRow
                        count = count + 1
                        NewRow("Slno") = count
                        NewRow("IssueDate") = DirectCast(.Items(i).FindControl("HidIssueDate"), HtmlInputHidden).Value
                        NewRow("IssueNo") = DirectCast(.Items(i).FindControl("HidIssueNo"), HtmlInputHidden).Value
                        DtIssueList.Rows.Add(NewRow)
                    End If
                Next i
            End With
            DtIssueList.AcceptChanges()
            rptIssue.DataSource = DtIssueList
            rptIssue.DataBind()
            CType(rptIssue.Controls(rptIssue.Controls.Count - 1).Controls(0).FindControl("footDate"), HtmlInputText).Value = Date.Today.ToString("dd/MM/yyyy")
            _genFun.RunScript(Me, "dateload();", False)
        End If
    End Sub
#End Region


#Region "Accept button Click"
    ''' <summary>
    ''' For each issue typed into rptIssue, finds its serial from number, date and pharmacy code,
    ''' and reads its detail lines. All lines are gathered into one table, which replaces the return
    ''' grid's contents. The column set must cover every field the rptReturnDetails template binds.
    ''' </summary>
    Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        Dim slno As String = ""
        Dim issueDate As String = "", issueNo As String = ""
        Dim rowdet As DataRow
        Dim phCode As String = Session("PHCode")
        Dim dtGrid As New DataTable
        Dim dtIssueDetailGrid As New DataTable
        Try
            dtIssueDetailGrid.Columns.Add("pdn_barcode")
            dtIssueDetailGrid.Columns.Add("imc_slno")
            dtIssueDetailGrid.Columns.Add("it_code")
            dtIssueDetailGrid.Columns.Add("ITC_DESC")
            dtIssueDetailGrid.Columns.Add("su_code")
            dtIssueDetailGrid.Columns.Add("SUC_NAME")
            dtIssueDetailGrid.Columns.Add("itc_batchno")
            dtIssueDetailGrid.Columns.Add("itd_expdate")
            dtIssueDetailGrid.Columns.Add("Issued_qty")
            dtIssueDetailGrid.Columns.Add("bal_qty")
            dtIssueDetailGrid.Columns.Add("itc_mrptype")
            dtIssueDetailGrid.Columns.Add("itn_mrp")
            dtIssueDetailGrid.Columns.Add("tx_code")
            dtIssueDetailGrid.Columns.Add("TXC_ALIAS")
            dtIssueDetailGrid.Columns.Add("itc_purtype")
            dtIssueDetailGrid.Columns.Add("itn_prate")
            dtIssueDetailGrid.Columns.Add("ou_code")
            dtIssueDetailGrid.Columns.Add("ouc_stock")
            dtIssueDetailGrid.Columns.Add("imc_oucode")
            dtIssueDetailGrid.Columns.Add("itn_strip")
            dtIssueDetailGrid.Columns.Add("mcc_batchrqd")
            dtIssueDetailGrid.Columns.Add("idn_amount")
            dtIssueDetailGrid.Columns.Add("imc_cancel")
            dtIssueDetailGrid.Columns.Add("itn_pack")
            dtIssueDetailGrid.Columns.Add("txn_salper")
            dtIssueDetailGrid.Columns.Add("itc_doctype")
            dtIssueDetailGrid.Columns.Add("itc_docno")
            dtIssueDetailGrid.Columns.Add("itc_slno")
            dtIssueDetailGrid.Columns.Add("imd_date")
            dtIssueDetailGrid.Columns.Add("ITN_ORIGINALMRP")
            dtIssueDetailGrid.Columns.Add("itc_breakable")
            dtIssueDetailGrid.Columns.Add("itn_breakqty")

            ' The For bound is evaluated once and this list holds the original items, so the loop
            ' still walks the typed issues even if rptIssue is rebound to an empty table part-way
            ' through.
            Dim issueItems As List(Of RepeaterItem) = rptIssue.Items.Cast(Of RepeaterItem)().ToList()
            With rptIssue
                For j As Integer = 0 To rptIssue.Items.Count - 1
                    issueDate = DirectCast(issueItems(j).FindControl("HidIssueDate"), HtmlInputHidden).Value
                    Dim parsedIssueDate As Date
                    ' The footer entry uses day/month/year without a time, matching the format
                    ' written by rptIssue_ItemCommand.
                    _genFun.ConvertToDate(issueDate, parsedIssueDate, "dd/MM/yyyy")
                    issueNo = DirectCast(issueItems(j).FindControl("HidIssueNo"), HtmlInputHidden).Value
                    ' Issue numbers are stored six digits wide; for example, a typed "57" is
                    ' looked up as "000057".
                    issueNo = issueNo.PadLeft(6, "0")
                    slno = _pharmacyBLL.GetIssueSlno(issueNo, parsedIssueDate, phCode)
                    dtGrid = _pharmacyBLL.GetIssueDetails(slno)
                    If dtGrid.Rows.Count > 0 Then
                        For k As Integer = 0 To dtGrid.Rows.Count - 1
                            rowdet = dtIssueDetailGrid.NewRow
                            rowdet("pdn_barcode") = dtGrid.Rows(k)("pdn_barcode").ToString
                            rowdet("imc_slno") = dtGrid.Rows(k)("imc_slno").ToString
                            rowdet("it_code") = dtGrid.Rows(k)("it_code").ToString
                            rowdet("ITC_DESC") = dtGrid.Rows(k)("ITC_DESC").ToString
                            rowdet("su_code") = dtGrid.Rows(k)("su_code").ToString
                            rowdet("SUC_NAME") = dtGrid.Rows(k)("SUC_NAME").ToString
                            rowdet("itc_batchno") = dtGrid.Rows(k)("itc_batchno").ToString
                            rowdet("itd_expdate") = dtGrid.Rows(k)("itd_expdate").ToString
                            ' The grid's Issued_qty shows the issue's remaining balance (bal_qty),
                            ' which bounds what can still be returned.
                            rowdet("Issued_qty") = dtGrid.Rows(k)("bal_qty").ToString
                            rowdet("itc_mrptype") = dtGrid.Rows(k)("itc_mrptype").ToString
                            rowdet("itn_mrp") = dtGrid.Rows(k)("itn_mrp").ToString
                            rowdet("tx_code") = dtGrid.Rows(k)("tx_code").ToString
                            rowdet("TXC_ALIAS") = dtGrid.Rows(k)("TXC_ALIAS").ToString
                            rowdet("itc_purtype") = dtGrid.Rows(k)("itc_purtype").ToString
                            rowdet("itn_prate") = dtGrid.Rows(k)("itn_prate").ToString
                            rowdet("ou_code") = dtGrid.Rows(k)("ou_code").ToString
                            rowdet("ouc_stock") = dtGrid.Rows(k)("ouc_stock").ToString
                            rowdet("imc_slno") = dtGrid.Rows(k)("imc_slno").ToString
                            rowdet("imc_oucode") = dtGrid.Rows(k)("imc_oucode").ToString
                            rowdet("itn_strip") = dtGrid.Rows(k)("itn_strip").ToString
                            rowdet("mcc_batchrqd") = dtGrid.Rows(k)("mcc_batchrqd").ToString
                            rowdet("idn_amount") = dtGrid.Rows(k)("idn_amount").ToString
                            rowdet("imc_cancel") = dtGrid.Rows(k)("imc_cancel").ToString
                            rowdet("itn_pack") = dtGrid.Rows(k)("itn_pack").ToString
                            rowdet("txn_salper") = dtGrid.Rows(k)("txn_salper").ToString
                            rowdet("itc_doctype") = dtGrid.Rows(k)("itc_doctype").ToString
                            rowdet("itc_docno") = dtGrid.Rows(k)("itc_docno").ToString
                            rowdet("itc_slno") = dtGrid.Rows(k)("itc_slno").ToString
                            rowdet("imd_date") = dtGrid.Rows(k)("imd_date").ToString
                            rowdet("ITN_ORIGINALMRP") = dtGrid.Rows(k)("ITN_ORIGINALMRP").ToString
                            rowdet("itc_breakable") = dtGrid.Rows(k)("itc_breakable").ToString
                            rowdet("itn_breakqty") = dtGrid.Rows(k)("itn_breakqty").ToString
                            dtIssueDetailGrid.Rows.Add(rowdet)
                        Next
                    Else
                        ' An issue with no detail lines warns and empties rptIssue. Lines already
                        ' gathered from earlier issues are still bound below.
                        _genFun.RunScript(Me, "ShowError('Warning','No data found');", False)
                        Dim dtIssueGrid = New DataTable
                        rptIssue.DataSource = dtIssueGrid
                        rptIssue.DataBind()
                    End If
                Next j
            End With
            rptReturnDetails.DataSource = dtIssueDetailGrid
            rptReturnDetails.DataBind()
            _genFun.RunScript(Me, "$('#DivDeptIssue').css('display', 'none');", False)
            _genFun.RunScript(Me, "converttodecimal();", False)
            _genFun.RunScript(Me, "HideControls();", False)
        Catch ex As Exception
            ' Failures are only logged. No message is shown and the return grid keeps what it had
            ' before the click.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

#End Region

#Region "Save Button Click"

    ''' <summary>
    ''' Turns the return grid into one detail per row and one master per distinct issue serial
    ''' (IMC_SLNO). Every amount is recomputed on the server from MRP, strip, pack and tax, not
    ''' taken from the client. Both lists are stored by a single SaveDepartmentReturn call. A single
    ''' row with no quantity cancels the whole save.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Dim _deptRetMast As New List(Of DeptReturnDto)
        Dim _deptRetDetl As New List(Of DeptReturnDetl)
        Dim dtIssue As New DataTable
        Dim mrp As Double = 0
        Dim strip As Double = 0
        Dim vattax As Double = 0
        Dim dr_search_no As String = ""
        Dim issueSlnos As New List(Of String)
        Dim financialYear As String
        Dim _SettingsBLL As New SettingsBLL
        ' The financial year comes from the server's current date, not from the date shown on the
        ' page.
        financialYear = _SettingsBLL.GetFinancialYear(DateTime.Now)
        Try
            If (rptReturnDetails.Items.Count > 0) Then

                With rptReturnDetails
                    For j As Integer = 0 To rptReturnDetails.Items.Count - 1
                        ' An empty quantity on any row exits at the warning below before anything
                        ' is saved. Rows read so far are discarded, so the grid is saved whole or
                        ' not at all.
                        If CType(.Items(j).FindControl("RpttxtQty"), HtmlInputText).Value <> "" Then
                            Dim _deptRetDtl As New DeptReturnDetl()
                            Dim detailAmount As Double = 0
                            ' Each value is read by control ID from the row template, so renaming
                            ' a template control breaks this mapping.
                            _deptRetDtl.IT_CODE = CType(.Items(j).FindControl("hdit_code"), HtmlInputHidden).Value
                            _deptRetDtl.IMC_SLNO = CType(.Items(j).FindControl("hdimc_slno"), HtmlInputHidden).Value
                            _deptRetDtl.SU_CODE = CType(.Items(j).FindControl("hdsu_code"), HtmlInputHidden).Value
                            _deptRetDtl.DRC_BATCHNO = CType(.Items(j).FindControl("lblitc_batchno"), Label).Text
                            Dim expiryDate As Date
                            ' Expiry labels are parsed as day/month/year, the format the grid
                            ' renders them in.
                            _genFun.ConvertToDate(CType(.Items(j).FindControl("lblitd_expdate"), Label).Text, expiryDate, "dd/MM/yyyy")
                            _deptRetDtl.DRD_EXPDATE = expiryDate
                            _deptRetDtl.DRN_QTY = CType(.Items(j).FindControl("RpttxtQty"), HtmlInputText).Value
                            _deptRetDtl.DRC_MRPTYPE = CType(.Items(j).FindControl("hdmrptype"), HtmlInputHidden).Value
                            _deptRetDtl.DRN_MRP = CType(.Items(j).FindControl("lblitn_mrp"), HtmlGenericControl).InnerText.Trim
                            _deptRetDtl.TX_CODE = CType(.Items(j).FindControl("Hdtx_code"), HtmlInputHidden).Value
                            _deptRetDtl.TXN_SALPER = CType(.Items(j).FindControl("hdtxn_salper"), HtmlInputHidden).Value
                            _deptRetDtl.DRC_PURTYPE = CType(.Items(j).FindControl("hdpurtype"), HtmlInputHidden).Value
                            _deptRetDtl.DRN_PRATE = CType(.Items(j).FindControl("lblitn_prate"), HtmlGenericControl).InnerText
                            _deptRetDtl.OUC_STOCK = CType(.Items(j).FindControl("hdouc_stock"), HtmlInputHidden).Value
                            _deptRetDtl.DRC_OUCODE = CType(.Items(j).FindControl("hdimc_oucode"), HtmlInputHidden).Value
                            _deptRetDtl.OUC_STOCK = CType(.Items(j).FindControl("hdouc_stock"), HtmlInputHidden).Value
                            _deptRetDtl.DRN_STRIP = CType(.Items(j).FindControl("hditn_strip"), HtmlInputHidden).Value
                            _deptRetDtl.DRC_BATCHRQD = CType(.Items(j).FindControl("hdmcc_batchrqd"), HtmlInputHidden).Value
                            ' The detail date is the server's current time, independent of
                            ' txtDate.
                            _deptRetDtl.DRD_DATE = DateTime.Now
                            _deptRetDtl.DRC_CANCEL = CType(.Items(j).FindControl("hdimc_cancel"), HtmlInputHidden).Value
                            _deptRetDtl.DRN_PACK = CType(.Items(j).FindControl("hditn_pack"), HtmlInputHidden).Value
                            _deptRetDtl.ITC_DOCTYPE = CType(.Items(j).FindControl("hditc_doctype"), HtmlInputHidden).Value
                            _deptRetDtl.ITC_SLNO = CType(.Items(j).FindControl("hditc_slno"), HtmlInputHidden).Value
                            _deptRetDtl.ITC_DOCNO = CType(.Items(j).FindControl("hditc_docno"), HtmlInputHidden).Value
                            _deptRetDtl.PDN_BARCODE = CType(.Items(j).FindControl("lblpdn_barcode"), Label).Text
                            _deptRetDtl.ITN_ORIGINALMRP = CType(.Items(j).FindControl("hdITN_ORIGINALMRP"), HtmlInputHidden).Value
                            _deptRetDtl.DPC_ITC_BREAKABLE = CType(.Items(j).FindControl("hditc_breakable"), HtmlInputHidden).Value
                            _deptRetDtl.DPN_ITN_BREAKQTY = CType(.Items(j).FindControl("hditn_breakqty"), HtmlInputHidden).Value
                            _deptRetDtl.DDC_MHCODE = Session("HoCode")
                            _deptRetDtl.US_CODE = Session("UserCode")
                            _deptRetDtl.DRC_FINYEAR = financialYear
                            _deptRetDtl.OU_CODE = Session("PHCode")

                            ' Blank MRP counts as 0, blank strip as 1 (so the division below stays
                            ' finite) and blank tax as 0. Non-numeric text throws and ends in the
                            ' generic "cannot be saved" message.
                            mrp = Convert.ToDouble(IIf(_deptRetDtl.DRN_MRP = "", "0", _deptRetDtl.DRN_MRP))

                            strip = Convert.ToDouble(IIf(_deptRetDtl.DRN_STRIP = "", "1", _deptRetDtl.DRN_STRIP))

                            vattax = Convert.ToDouble(IIf(_deptRetDtl.TXN_SALPER = "", "0", _deptRetDtl.TXN_SALPER))
                            ' The rate type picks the unit MRP is quoted in. For "N" (per number),
                            ' qty 10, MRP 5 and tax 12 give 50 + 6 = 56.
                            If (_deptRetDtl.DRC_MRPTYPE = "N") Then
                                'Calculation 1 - formula --- MRP * QTY + ((MRP * QTY )*tax/100) = amount
                                detailAmount = Convert.ToDouble(_deptRetDtl.DRN_QTY) * mrp + Convert.ToDouble(_deptRetDtl.DRN_QTY) * mrp * vattax / 100
                            ElseIf (_deptRetDtl.DRC_MRPTYPE = "P") Then
                                'calculation 2 - formula ---   Quantity / noofpacks * MRP + ( Quantity / noofpacks * MRP) * % of tax  = amount
                                Dim mrpvalue As Double = Convert.ToDouble(_deptRetDtl.DRN_MRP)
                                ' For "P" (per pack) the quantity is divided by the strip size
                                ' first. For example, qty 20, strip 10, MRP 30 and tax 5 give 2 ×
                                ' 30 = 60, plus 3, for 63.
                                detailAmount = Convert.ToDouble(_deptRetDtl.DRN_QTY) / strip * mrp + Convert.ToDecimal(_deptRetDtl.DRN_QTY) / strip * mrp * vattax / 100
                            ElseIf (_deptRetDtl.DRC_MRPTYPE = "B") Then
                                ' For "B" (per box) the quantity is divided by strip and then by
                                ' pack. For example, qty 40, strip 10, pack 2, MRP 100 and tax 0
                                ' give 2 × 100 = 200. A rate type outside N, P and B leaves the
                                ' amount at 0.
                                detailAmount = Convert.ToDouble(_deptRetDtl.DRN_QTY) / strip / Convert.ToDouble(_deptRetDtl.DRN_PACK) * mrp + Convert.ToDouble(_deptRetDtl.DRN_QTY) / strip / Convert.ToDouble(_deptRetDtl.DRN_PACK) * mrp * vattax / 100
                            End If
                            _deptRetDtl.DRN_AMOUNT = detailAmount.ToString
                            _deptRetDetl.Add(_deptRetDtl)
                            ' The issue serial of each row is collected so the details can be
                            ' grouped into one master per issue below.
                            issueSlnos.Add(_deptRetDtl.IMC_SLNO)
                        Else
                            _genFun.RunScript(Me, "ShowError('Warning','Qty is not Entered');", False)
                            CType(.Items(j).FindControl("RpttxtQty"), HtmlInputText).Focus()
                            _genFun.RunScript(Me, "$('#DivIssueSearch').css('display', 'none');", False)

                            Exit Sub
                        End If
                    Next j
                End With

                ' Distinct keeps first-seen order, so masters follow the order their issues first
                ' appear in the grid.
                Dim distinctIssueSlnos As List(Of String) = issueSlnos.Distinct.ToList
                Dim detailMrp As Double = 0
                Dim detailStrip As Double = 0
                Dim detailVattax As Double = 0
                ' Each master sums its issue's details with the same three formulas as above. For
                ' example, two rows of one issue at 56 and 63 give a DRN_AMOUNT of 119. Master
                ' fields are rewritten by every matching detail, so the last matching row's MRP
                ' type and cancel flag are the ones kept.
                For Each issueSlno In distinctIssueSlnos
                    Dim totalsaleamount As Double = 0
                    Dim _deptRetMaster As New DeptReturnDto()
                    For Each detail As DeptReturnDetl In _deptRetDetl

                        If (issueSlno = detail.IMC_SLNO) Then
                            _deptRetMaster.DRC_MRPTYPE = detail.DRC_MRPTYPE
                            ' Every master built here is marked as type "D".
                            _deptRetMaster.DRC_TYPE = "D"
                            _deptRetMaster.DRC_CANCEL = detail.DRC_CANCEL
                            _deptRetMaster.DRC_FINYEAR = detail.DRC_FINYEAR
                            _deptRetMaster.DRC_SLNO = detail.IMC_SLNO

                            detailMrp = Convert.ToDouble(IIf(detail.DRN_MRP = "", "0", detail.DRN_MRP))

                            detailStrip = Convert.ToDouble(IIf(detail.DRN_STRIP = "", "1", detail.DRN_STRIP))

                            detailVattax = Convert.ToDouble(IIf(detail.TXN_SALPER = "", "0", detail.TXN_SALPER))
                            If (detail.DRC_MRPTYPE = "N") Then
                                'Calculation 1 - formula --- MRP * QTY + ((MRP * QTY )*tax/100) = amount
                                totalsaleamount = totalsaleamount + Convert.ToDouble(detail.DRN_QTY) * detailMrp + Convert.ToDouble(detail.DRN_QTY) * detailMrp * detailVattax / 100
                            ElseIf (detail.DRC_MRPTYPE = "P") Then
                                'calculation 2 - formula ---   Quantity / noofpacks * MRP + ( Quantity / noofpacks * MRP) * % of tax  = amount
                                totalsaleamount = totalsaleamount + Convert.ToDouble(detail.DRN_QTY) / detailStrip * detailMrp + Convert.ToDecimal(detail.DRN_QTY) / detailStrip * detailMrp * detailVattax / 100
                            ElseIf (detail.DRC_MRPTYPE = "B") Then
                                totalsaleamount = totalsaleamount + Convert.ToDouble(detail.DRN_QTY) / detailStrip / Convert.ToDouble(detail.DRN_PACK) * detailMrp + Convert.ToDouble(detail.DRN_QTY) / detailStrip / Convert.ToDouble(detail.DRN_PACK) * detailMrp * detailVattax / 100
                            End If
                        End If
                    Next
                    _deptRetMaster.DRN_AMOUNT = totalsaleamount
                    _deptRetMast.Add(_deptRetMaster)
                Next
                dtIssue = _pharmacyBLL.GetIssuemaster(dr_search_no)
                ' Masters and details go to the data layer together, and its boolean result alone
                ' decides the message shown.
                Dim Result As Boolean = _pharmacyBLL.SaveDepartmentReturn(_deptRetMast, _deptRetDetl)

                If Result = True Then
                    _genFun.RunScript(Me, " ShowError('Info','Data saved successfully');", False)
                    ' After a successful save Initialise empties the grids and fetches the next
                    ' document number for another return.
                    Initialise()
                Else
                    _genFun.RunScript(Me, " ShowError('Warning','Data cannot be saved');", False)
                End If

            Else
                _genFun.RunScript(Me, " ShowError('Warning','Records not found');", False)
            End If
            _genFun.RunScript(Me, "$('#DivDeptIssue').css('display', 'none');", False)
            ' The field dt is an empty table, so the issue search list is cleared whatever the
            ' save result.
            RptIssueList.DataSource = dt
            RptIssueList.DataBind()
            _genFun.RunScript(Me, "$('#DivIssueSearch').css('display', 'none');", False)
            _genFun.RunScript(Me, "converttodecimal();", False)
        Catch ex As Exception
            ' Any exception, including a failed number conversion above, is logged and reported to
            ' the user with the same generic message.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, " ShowError('Warning','Data cannot be saved');", False)
        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Used by the grid template to label the rate type: "N", "P" and "B" map to "No.", "Pack" and
    ''' "Box", and any other value gives an empty label.
    ''' </summary>
    Protected Function ChekVar(ByVal rateType As Object) As String
        Dim unit As String = ""
        If (rateType = "N") Then
            unit = "No."
        ElseIf (rateType = "P") Then
            unit = "Pack"
        ElseIf (rateType = "B") Then
            unit = "Box"
        End If
        Return unit
    End Function


    ''' <summary>
    ''' Resets the page for a new return. All three repeaters are bound to the empty field dt, the
    ''' pharmacy's column-visibility flags and rounding are loaded into hidden fields for client
    ''' scripts, and the next document number is fetched. Called on first load and after a
    ''' successful save or delete.
    ''' </summary>
    Sub Initialise()
        'DataTables
        Dim dtVisibility As New DataTable

        rptReturnDetails.DataSource = dt
        rptReturnDetails.DataBind()
        rptIssue.DataSource = dt
        rptIssue.DataBind()
        RptIssueList.DataSource = dt
        RptIssueList.DataBind()
        ' Flags come from the first row for the current pharmacy. With no row, the hidden fields
        ' keep their posted values.
        dtVisibility = _pharmacyBLL.CheckVisibility(Session("PHCode"))
        If dtVisibility.Rows.Count > 0 Then
            hdVisibleBarCode.Value = dtVisibility.Rows(0).Item("PHC_BARCODE").ToString
            hdVisiblePurRate.Value = dtVisibility.Rows(0).Item("PHC_PURRATE_DEPTRET").ToString
            hdVisibleSuCode.Value = dtVisibility.Rows(0).Item("su_code").ToString
        End If
        ' The head-office parameter row, when present, overrides decimalcount with
        ' IPN_NETDECROUND. hfDecimalCount has already been set from the hospital value, so the two
        ' hidden fields can differ; for example, hospital 3 and parameter 2 give 3 and 2.
        IpparamDT = _ipDischargeBillBLL.GET_IPPARAMDATA(Session("HoCode").ToString())
        If IpparamDT.Rows.Count > 0 Then
            decimalcount = IIf(IpparamDT.Rows.Count > 0, IpparamDT.Rows(0).Item("IPN_NETDECROUND").ToString(), 2)
        End If
        hddecimalcount.Value = decimalcount
        txtDate.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")

        _genFun.RunScript(Me, "dateload();", True)
        If hdIssueDivEnabled.Value = "1" Then
            _genFun.RunScript(Me, "$('#DivIssueSearch').css('display', 'block');", False)

        End If

        txtTotAmnt.Value = ""
        ' The document number shown is the next one for the pharmacy in Session("PHCode"), so a
        ' change of PHCode in Page_Load affects it.
        txtDocNo.Value = _pharmacyBLL.GetDeptRetMastDrNo(Session("PHCode"))
        txtOutlet.Value = ""
    End Sub


#Region "Delete button click"
    ''' <summary>
    ''' Deletes the opened return. It passes the return key, every row's itc_slno and the header
    ''' total to DeleteDeptReturn. The key is read from the first grid row, so the grid must hold at
    ''' least one row; Delete is enabled only when an existing return is opened.
    ''' </summary>
    Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        Dim drCode As String
        Dim itcSlno As New List(Of String)
        Dim delete As Boolean
        With rptReturnDetails
            For i As Integer = 0 To rptReturnDetails.Items.Count - 1
                itcSlno.Add(CType(.Items(i).FindControl("hditc_slno"), HtmlInputHidden).Value)
            Next
        End With
        drCode = CType(rptReturnDetails.Items(0).FindControl("hdimc_slno"), HtmlInputHidden).Value
        delete = _pharmacyBLL.DeleteDeptReturn(drCode, itcSlno, txtTotAmnt.Value)
        If delete = True Then
            _genFun.RunScript(Me, " ShowError('Info','Data deleted successfully');", False)
            ' After a successful delete the page is reset as for a new return.
            Initialise()
        Else
            _genFun.RunScript(Me, " ShowError('Warning','Data cannot be deleted');", False)
        End If
        _genFun.RunScript(Me, "$('#DivDeptIssue').css('display', 'none');", False)
        _genFun.RunScript(Me, "converttodecimal();", False)
    End Sub
#End Region

#Region "Clear Button Click"
    ''' <summary>
    ''' Clears only the return grid, by binding an empty table that carries the columns the template
    ''' evaluates. The typed issue list and document number are left as they are, and Save is
    ''' re-enabled on the client.
    ''' </summary>
    Protected Sub btnclear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnclear.Click

        txtDate.Value = _genFun.GetDateString(DateTime.Now, "dd/MM/yyyy")
        txtOutlet.Value = ""
        ' This local table hides the page-level dt field within this handler.
        Dim dt As New DataTable
        dt.Columns.Add("pdn_barcode")
        dt.Columns.Add("imc_slno")
        dt.Columns.Add("it_code")
        dt.Columns.Add("ITC_DESC")
        dt.Columns.Add("su_code")
        dt.Columns.Add("SUC_NAME")
        dt.Columns.Add("itc_batchno")
        dt.Columns.Add("itd_expdate")
        dt.Columns.Add("Issued_qty")
        dt.Columns.Add("itc_mrptype")
        dt.Columns.Add("itn_mrp")
        dt.Columns.Add("tx_code")
        dt.Columns.Add("TXC_ALIAS")
        dt.Columns.Add("itc_purtype")
        dt.Columns.Add("itn_prate")
        dt.Columns.Add("ou_code")
        dt.Columns.Add("ouc_stock")
        dt.Columns.Add("imc_oucode")
        dt.Columns.Add("itn_strip")
        dt.Columns.Add("mcc_batchrqd")
        dt.Columns.Add("idn_amount")
        dt.Columns.Add("imc_cancel")
        dt.Columns.Add("itn_pack")
        dt.Columns.Add("txn_salper")
        dt.Columns.Add("itc_doctype")
        dt.Columns.Add("itc_docno")
        dt.Columns.Add("itc_slno")
        dt.Columns.Add("imd_date")
        dt.Columns.Add("ITN_ORIGINALMRP")
        dt.Columns.Add("itc_breakable")
        dt.Columns.Add("itn_breakqty")

        rptReturnDetails.DataSource = dt
        rptReturnDetails.DataBind()
        _genFun.RunScript(Me, "$('#btSave').removeAttr('disabled','disabled');", False)
    End Sub
#End Region

#Region "Issue Ok Click"
    ''' <summary>
    ''' Same gathering as btnOk_Click, but over the rows ticked in the issue search results
    ''' (RptIssueList) instead of the typed list. The new table replaces whatever the return grid
    ''' held.
    ''' </summary>
    Protected Sub btnIssueOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIssueOk.Click
        Dim slno As String = ""
        Dim issueDate As String = "", issueNo As String = ""
        Dim rowdet As DataRow
        Dim phCode As String = Session("PHCode")
        Dim dtGrid As New DataTable
        Dim dtIssueDetailGrid As New DataTable
        Try
            dtIssueDetailGrid.Columns.Add("pdn_barcode")
            dtIssueDetailGrid.Columns.Add("imc_slno")
            dtIssueDetailGrid.Columns.Add("it_code")
            dtIssueDetailGrid.Columns.Add("ITC_DESC")
            dtIssueDetailGrid.Columns.Add("su_code")
            dtIssueDetailGrid.Columns.Add("SUC_NAME")
            dtIssueDetailGrid.Columns.Add("itc_batchno")
            dtIssueDetailGrid.Columns.Add("itd_expdate")
            dtIssueDetailGrid.Columns.Add("bal_qty")
            dtIssueDetailGrid.Columns.Add("Issued_qty")
            dtIssueDetailGrid.Columns.Add("itc_mrptype")
            dtIssueDetailGrid.Columns.Add("itn_mrp")
            dtIssueDetailGrid.Columns.Add("tx_code")
            dtIssueDetailGrid.Columns.Add("TXC_ALIAS")
            dtIssueDetailGrid.Columns.Add("itc_purtype")
            dtIssueDetailGrid.Columns.Add("itn_prate")
            dtIssueDetailGrid.Columns.Add("ou_code")
            dtIssueDetailGrid.Columns.Add("ouc_stock")
            dtIssueDetailGrid.Columns.Add("imc_oucode")
            dtIssueDetailGrid.Columns.Add("itn_strip")
            dtIssueDetailGrid.Columns.Add("mcc_batchrqd")
            dtIssueDetailGrid.Columns.Add("idn_amount")
            dtIssueDetailGrid.Columns.Add("imc_cancel")
            dtIssueDetailGrid.Columns.Add("itn_pack")
            dtIssueDetailGrid.Columns.Add("txn_salper")
            dtIssueDetailGrid.Columns.Add("itc_doctype")
            dtIssueDetailGrid.Columns.Add("itc_docno")
            dtIssueDetailGrid.Columns.Add("itc_slno")
            dtIssueDetailGrid.Columns.Add("imd_date")
            dtIssueDetailGrid.Columns.Add("ITN_ORIGINALMRP")
            dtIssueDetailGrid.Columns.Add("itc_breakable")
            dtIssueDetailGrid.Columns.Add("itn_breakqty")

            With RptIssueList
                For j As Integer = 0 To RptIssueList.Items.Count - 1
                    ' Only ticked search results are loaded; unticked rows are skipped.
                    If CType(.Items(j).FindControl("ChkSelect"), HtmlInputCheckBox).Checked Then
                        issueDate = DirectCast(.Items(j).FindControl("HidIssueDate"), HtmlInputHidden).Value
                        Dim parsedIssueDate As Date
                        ' Dates in the search results carry a 12-hour time with AM/PM, so the
                        ' parse format differs from the date-only one in btnOk_Click.
                        _genFun.ConvertToDate(issueDate, parsedIssueDate, "dd/MM/yyyy hh:mm:ss tt")
                        issueNo = DirectCast(.Items(j).FindControl("HidIssueNo"), HtmlInputHidden).Value
                        issueNo = issueNo.PadLeft(6, "0")
                        slno = _pharmacyBLL.GetIssueSlno(issueNo, parsedIssueDate, phCode)

                        dtGrid = _pharmacyBLL.GetIssueDetails(slno)

                        If dtGrid.Rows.Count > 0 Then
                            For k As Integer = 0 To dtGrid.Rows.Count - 1
                                rowdet = dtIssueDetailGrid.NewRow
                                rowdet("pdn_barcode") = dtGrid.Rows(k)("pdn_barcode").ToString
                                rowdet("imc_slno") = dtGrid.Rows(k)("imc_slno").ToString
                                rowdet("it_code") = dtGrid.Rows(k)("it_code").ToString
                                rowdet("ITC_DESC") = dtGrid.Rows(k)("ITC_DESC").ToString
                                rowdet("su_code") = dtGrid.Rows(k)("su_code").ToString
                                rowdet("SUC_NAME") = dtGrid.Rows(k)("SUC_NAME").ToString
                                rowdet("itc_batchno") = dtGrid.Rows(k)("itc_batchno").ToString
                                rowdet("itd_expdate") = dtGrid.Rows(k)("itd_expdate").ToString
                                rowdet("Issued_qty") = dtGrid.Rows(k)("bal_qty").ToString
                                rowdet("itc_mrptype") = dtGrid.Rows(k)("itc_mrptype").ToString
                                rowdet("itn_mrp") = dtGrid.Rows(k)("itn_mrp").ToString
                                rowdet("tx_code") = dtGrid.Rows(k)("tx_code").ToString
                                rowdet("TXC_ALIAS") = dtGrid.Rows(k)("TXC_ALIAS").ToString
                                rowdet("itc_purtype") = dtGrid.Rows(k)("itc_purtype").ToString
                                rowdet("itn_prate") = dtGrid.Rows(k)("itn_prate").ToString
                                rowdet("ou_code") = dtGrid.Rows(k)("ou_code").ToString
                                rowdet("ouc_stock") = dtGrid.Rows(k)("ouc_stock").ToString
                                rowdet("imc_slno") = dtGrid.Rows(k)("imc_slno").ToString
                                rowdet("imc_oucode") = dtGrid.Rows(k)("imc_oucode").ToString
                                rowdet("itn_strip") = dtGrid.Rows(k)("itn_strip").ToString
                                rowdet("mcc_batchrqd") = dtGrid.Rows(k)("mcc_batchrqd").ToString
                                rowdet("idn_amount") = dtGrid.Rows(k)("idn_amount").ToString
                                rowdet("imc_cancel") = dtGrid.Rows(k)("imc_cancel").ToString
                                rowdet("itn_pack") = dtGrid.Rows(k)("itn_pack").ToString
                                rowdet("txn_salper") = dtGrid.Rows(k)("txn_salper").ToString
                                rowdet("itc_doctype") = dtGrid.Rows(k)("itc_doctype").ToString
                                rowdet("itc_docno") = dtGrid.Rows(k)("itc_docno").ToString
                                rowdet("itc_slno") = dtGrid.Rows(k)("itc_slno").ToString
                                rowdet("imd_date") = dtGrid.Rows(k)("imd_date").ToString
                                rowdet("ITN_ORIGINALMRP") = dtGrid.Rows(k)("ITN_ORIGINALMRP").ToString
                                rowdet("itc_breakable") = dtGrid.Rows(k)("itc_breakable").ToString
                                rowdet("itn_breakqty") = dtGrid.Rows(k)("itn_breakqty").ToString
                                dtIssueDetailGrid.Rows.Add(rowdet)
                            Next k
                        Else
                            ' The warning appears only while no lines have been gathered yet.
                            ' rptIssue is emptied in either case.
                            If dtIssueDetailGrid.Rows.Count < 1 Then
                                _genFun.RunScript(Me, "ShowError('Warning','Items already added');", False)
                            End If

                            Dim dtIssueGrid = New DataTable
                            rptIssue.DataSource = dtIssueGrid
                            rptIssue.DataBind()
                        End If
                    End If
                Next j
            End With
            ' Bound even when nothing was gathered, which leaves the return grid empty.
            rptReturnDetails.DataSource = dtIssueDetailGrid
            rptReturnDetails.DataBind()
            _genFun.RunScript(Me, "$('#DivDeptIssue').css('display', 'none');", False)
            _genFun.RunScript(Me, "$('#DivIssueSearch').css('display', 'none');", False)
            _genFun.RunScript(Me, "converttodecimal();", False)
            _genFun.RunScript(Me, "HideControls();", False)
            _genFun.RunScript(Me, "setScrolling();", False)
            ' Scrolling and paging are client-side and are re-applied after the rebinds above.
            _genFun.RunScript(Me, "setPageNation();", False)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

#End Region

#Region "btnIssueLoad_ServerClick"
    ''' <summary>
    ''' Fills the issue search list with the issues for the current outlet dated from IssueFrm to
    ''' IssueTo (day/month/year). The old list is cleared first.
    ''' </summary>
    Protected Sub btnIssueLoad_ServerClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnIssueLoad.Click
        Dim dtFrom, dtTo As DateTime
        Dim dt As New DataTable
        ' hdOucode is filled by Page_Load in open mode or the indent module, or on the client when
        ' an outlet is picked.
        Dim outletCode As String = hdOucode.Value
        RptIssueList.DataSource = Nothing
        RptIssueList.DataBind()
        _genFun.ConvertToDate(IssueTo.Value, dtTo, "dd/MM/yyyy")
        _genFun.ConvertToDate(IssueFrm.Value, dtFrom, "dd/MM/yyyy")
        dt = _pharmacyBLL.GetIssueNumbers(dtFrom, dtTo, outletCode)
        RptIssueList.DataSource = dt
        RptIssueList.DataBind()
        _genFun.RunScript(Me, "setScrolling();", False)
    End Sub
#End Region

#Region "Webmethod"
    ''' <summary>
    ''' Page method called from the browser before saving. It returns CheckMonthlyProcessExists for
    ''' the outlet and date with "O". It returns 2 when the date does not parse and 3 for any other
    ''' failure, such as a missing "Oucode" or "Billdate" key.
    ''' </summary>
    <WebMethod()>
    Public Shared Function CheckMonthlyProcessexists(ByVal paramData As Dictionary(Of String, String)) As Integer
        Dim _genFun As New GenFunction
        Dim billdate As Date
        Try
            ' The parse failure is thrown so it shares the catch block, where its message is
            ' mapped to 2.
            If Not _genFun.ConvertToDate(paramData("Billdate"), billdate, "dd/MM/yyyy") Then
                Throw New Exception("Invalid date")
            End If
            Dim monthlyprocess As Integer = (New PharmacyStoreBLL).CheckMonthlyProcessExists(paramData("Oucode"), billdate, "O")
            Return monthlyprocess
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            If ex.Message.Contains("Invalid date") Then
                Return 2
            Else
                Return 3
            End If
        End Try
    End Function

    ''' <summary>The department outlets whose name holds the typed text, for the outlet's autocomplete.</summary>
    <WebMethod()>
    Public Shared Function GetOutlets(ByVal text As String) As List(Of Dictionary(Of String, String))
        ' Each outlet row becomes a {Code, Name} pair for the client; no matches give an empty
        ' list.
        Return (New PharmacyBLL).GetDepartmentOutlets(text).Rows.Cast(Of DataRow)().Select(Function(row) New Dictionary(Of String, String) From {
            {"Code", row("ou_code").ToString()}, {"Name", row("ouc_desc").ToString()}}).ToList()
    End Function

    ''' <summary>The signed-in pharmacy's department returns, for the search popup that opens one of them.</summary>
    <WebMethod(EnableSession:=True)>
    Public Shared Function GetDeptReturns() As List(Of Dictionary(Of String, String))
        ' A Shared method has no page instance, so the session is read through HttpContext.
        ' EnableSession:=True is what makes Session available to this call.
        Return (New PharmacyBLL).GetDeptReturns(System.Web.HttpContext.Current.Session("PHCode")).Rows.Cast(Of DataRow)().Select(Function(row) New Dictionary(Of String, String) From {
            {"Key", row("drc_slno").ToString()}, {"Number", row("drc_no").ToString()}, {"Date", row("drd_date").ToString()},
            {"Outlet", row("ouc_desc").ToString()}, {"Cancelled", row("drc_cancel").ToString()}}).ToList()
    End Function
#End Region

End Class
