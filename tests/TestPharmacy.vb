''' <summary>A pharmacy of the test's own, with its settings and one department outlet, and the issues the test
''' makes of it. Items, suppliers and taxes are those of stubs/data.sql.</summary>
Public Class TestPharmacy
    Public ReadOnly Code As String = NewCode("P")
    Public ReadOnly Outlet As String = NewCode("D")
    Public ReadOnly OutletName As String = "Ward " & Outlet

    Public Sub New(Optional ByVal visible As String = "Y")
        Scalar("INSERT INTO outlet (ou_code, ouc_desc, ouc_type) VALUES (@p0, 'Pharmacy ' || @p0, 'P'), (@p1, @p2, 'D');" &
               "INSERT INTO pharmacysetting VALUES (@p0, @p3, @p3, @p3)", Code, Outlet, OutletName, visible)
    End Sub

    ''' <summary>Adds an issue to the outlet, with lines (item, quantity, MRP type, MRP, tax, strip, pack); returns its key.</summary>
    Public Function AddIssue(ByVal number As String, ByVal day As Date,
                             ByVal ParamArray lines() As (Item As String, Qty As Decimal, MrpType As String, Mrp As Decimal, Tax As String, Strip As Decimal, Pack As Decimal)) As Integer
        Dim slno As Integer = CInt(Scalar("INSERT INTO issuemast (ou_code, imc_oucode, im_no, imd_date) VALUES (@p0, @p1, @p2, @p3) RETURNING imc_slno",
                                          Code, Outlet, number, day))
        For Each line In lines
            Scalar("INSERT INTO issuedetl (imc_slno, it_code, su_code, itc_batchno, itd_expdate, itn_qty, itc_mrptype, itc_purtype, itn_mrp, " &
                   "itn_originalmrp, tx_code, itn_prate, itn_strip, itn_pack, idn_amount, itc_doctype, itc_docno) " &
                   "VALUES (@p0, @p1, 'S01', 'B' || @p1, DATE '2030-06-30', @p2, @p3, @p3, @p4, @p4, @p5, @p4 * 0.8, @p6, @p7, 0, 'PR', 'PR1')",
                   slno, line.Item, line.Qty, line.MrpType, line.Mrp, line.Tax, line.Strip, line.Pack)
        Next
        Return slno
    End Function

    ''' <summary>Saves a return (not cancelled) of the issue's lines, in line order, with the quantities (0 leaves a line out); returns its key.</summary>
    Public Function AddReturn(ByVal issue As Integer, ByVal ParamArray qty() As Decimal) As Integer
        Dim key As Integer = CInt(Scalar("INSERT INTO deptretmast (drc_no, ou_code, imc_slno, drd_date, drc_cancel) " &
                                         "SELECT COALESCE(MAX(drc_no), 0) + 1, @p0, @p1, now(), 'N' FROM deptretmast WHERE ou_code = @p0 RETURNING drc_slno",
                                         Code, issue))
        Scalar("INSERT INTO deptretdetl (drc_slno, itc_slno, it_code, drn_qty, drc_cancel, drc_oucode, drc_mrptype, drc_purtype) SELECT @p0, itc_slno, it_code, (@p1::numeric[])[n], 'N', @p3, itc_mrptype, itc_purtype " &
               "FROM (SELECT itc_slno, it_code, itc_mrptype, itc_purtype, row_number() OVER (ORDER BY itc_slno) AS n FROM issuedetl WHERE imc_slno = @p2) lines " &
               "WHERE (@p1::numeric[])[n] > 0", key, qty, issue, Outlet)
        Return key
    End Function

    ''' <summary>Signs in to the pharmacy, types the issues of today with those numbers and loads their lines (Ok).</summary>
    Public Function LoadIssues(ByVal ParamArray numbers() As String) As WebSession
        Dim web As New WebSession()
        web.SignIn(Code)
        For Each number As String In numbers
            web.PostBack("ImbtnFootAddRow", Footer(number))
        Next
        web.PostBack("btnOk")
        Return web
    End Function

    ''' <summary>The issue entry's footer with today's date and the number, as posted when a row is added.</summary>
    Public Shared Function Footer(ByVal number As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {{"footDate", Date.Today.ToString("dd/MM/yyyy")}, {"footIssueNo", number}}
    End Function
End Class
