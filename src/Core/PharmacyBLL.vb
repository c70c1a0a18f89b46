Imports System.Globalization
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The pharmacy's issues to departments and the departments' returns of them.</summary>
    Public Class PharmacyBLL

        ''' <summary>The pharmacy's next return number: one past its highest.</summary>
        Private Const NextDrNoSql As String = "SELECT COALESCE(MAX(drc_no), 0) + 1 FROM deptretmast WHERE ou_code = @p0"

        ''' <summary>What is left to return of an issued line: its quantity less what returns that are not cancelled took back.</summary>
        Private Const BalanceSql As String = "d.itn_qty - COALESCE((SELECT SUM(r.drn_qty) FROM deptretdetl r JOIN deptretmast rm ON rm.drc_slno = r.drc_slno " &
            "WHERE r.itc_slno = d.itc_slno AND rm.drc_cancel <> 'Y'), 0)"

        ''' <summary>Which columns the pharmacy shows (PHC_BARCODE, PHC_PURRATE_DEPTRET, su_code: Y or N).</summary>
        Public Function CheckVisibility(ByVal phCode As String) As DataTable
            Return DataAccess.GetTable("SELECT phc_barcode, phc_purrate_deptret, su_code FROM pharmacysetting WHERE ou_code = @p0", phCode)
        End Function

        ''' <summary>The pharmacy's next department return number, six digits.</summary>
        Public Function GetDeptRetMastDrNo(ByVal phCode As String) As String
            Return DataAccess.GetValue(NextDrNoSql, phCode).ToString().PadLeft(6, "0"c)
        End Function

        ''' <summary>The key of the pharmacy's issue with that number on that day; "" when there is none.</summary>
        Public Function GetIssueSlno(ByVal issueNo As String, ByVal issueDate As Date, ByVal phCode As String) As String
            Return If(DataAccess.GetValue("SELECT imc_slno FROM issuemast WHERE im_no = @p0 AND imd_date::date = @p1::date AND ou_code = @p2 AND imc_cancel <> 'Y'",
                                          issueNo, issueDate, phCode), "").ToString()
        End Function

        ''' <summary>The issue's lines that still have something to return, bal_qty being what is left.</summary>
        Public Function GetIssueDetails(ByVal slno As String) As DataTable
            Return DataAccess.GetTable("SELECT * FROM (SELECT i.pdn_barcode, d.imc_slno, d.it_code, i.itc_desc, d.su_code, s.suc_name, d.itc_batchno, " &
                "to_char(d.itd_expdate, 'DD/MM/YYYY') AS itd_expdate, " & BalanceSql & " AS bal_qty, d.itc_mrptype, d.itc_purtype, d.itn_mrp, " &
                "d.tx_code, t.txc_alias, COALESCE(t.txn_salper, 0) AS txn_salper, d.itn_prate, m.ou_code, o.ouc_stock, m.imc_oucode, d.itn_strip, d.itn_pack, " &
                "i.mcc_batchrqd, d.idn_amount, m.imc_cancel, d.itc_doctype, d.itc_docno, d.itc_slno, m.imd_date, d.itn_originalmrp, i.itc_breakable, i.itn_breakqty " &
                "FROM issuedetl d JOIN issuemast m ON m.imc_slno = d.imc_slno JOIN item i ON i.it_code = d.it_code JOIN outlet o ON o.ou_code = m.ou_code " &
                "LEFT JOIN supplier s ON s.su_code = d.su_code LEFT JOIN tax t ON t.tx_code = d.tx_code " &
                "WHERE d.imc_slno::text = @p0) lines WHERE bal_qty > 0 ORDER BY itc_slno", slno)
        End Function

        ''' <summary>The issues to the outlet between the two days; IMD_DATE as text dd/MM/yyyy hh:mm:ss tt.</summary>
        Public Function GetIssueNumbers(ByVal fromDate As Date, ByVal toDate As Date, ByVal ouCode As String) As DataTable
            Return DataAccess.GetTable("SELECT row_number() OVER (ORDER BY imd_date, imc_slno) AS slno, imc_slno, " &
                "to_char(imd_date, 'DD/MM/YYYY HH12:MI:SS AM') AS imd_date, im_no FROM issuemast " &
                "WHERE imc_oucode = @p2 AND imd_date::date BETWEEN @p0::date AND @p1::date AND imc_cancel <> 'Y' ORDER BY imd_date, imc_slno",
                fromDate, toDate, ouCode)
        End Function

        ''' <summary>The issues with that number.</summary>
        Public Function GetIssuemaster(ByVal issueNo As String) As DataTable
            Return DataAccess.GetTable("SELECT * FROM issuemast WHERE im_no = @p0", issueNo)
        End Function

        ''' <summary>Saves one return master per issue, each with its lines, under the pharmacy's next return number,
        ''' in one transaction. False when it could not be saved.</summary>
        Public Function SaveDepartmentReturn(ByVal masters As List(Of DeptReturnDto), ByVal details As List(Of DeptReturnDetl)) As Boolean
            Try
                Using conn As NpgsqlConnection = DataAccess.Connect(), tran As NpgsqlTransaction = conn.BeginTransaction()
                    DataAccess.Command(conn, "LOCK TABLE deptretmast IN EXCLUSIVE MODE").ExecuteNonQuery()
                    Dim drNo As Integer = CInt(DataAccess.Command(conn, NextDrNoSql, details(0).OU_CODE).ExecuteScalar())
                    For Each master As DeptReturnDto In masters
                        Dim lines As List(Of DeptReturnDetl) = details.Where(Function(d) d.IMC_SLNO = master.DRC_SLNO).ToList()
                        Dim key As Object = DataAccess.Command(conn, "INSERT INTO deptretmast (drc_no, ou_code, imc_slno, drd_date, drc_type, drc_mrptype, " &
                            "drc_cancel, drc_finyear, drn_amount, us_code) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9) RETURNING drc_slno",
                            drNo, lines(0).OU_CODE, CInt(master.DRC_SLNO), lines(0).DRD_DATE, master.DRC_TYPE, master.DRC_MRPTYPE,
                            master.DRC_CANCEL, master.DRC_FINYEAR, CDec(master.DRN_AMOUNT), lines(0).US_CODE).ExecuteScalar()
                        For Each line As DeptReturnDetl In lines
                            DataAccess.Command(conn, "INSERT INTO deptretdetl (drc_slno, itc_slno, it_code, su_code, drc_batchno, drd_expdate, drn_qty, " &
                                "drc_mrptype, drn_mrp, tx_code, txn_salper, drc_purtype, drn_prate, ouc_stock, drc_oucode, drn_strip, drn_pack, drc_batchrqd, " &
                                "drd_date, drc_cancel, itc_doctype, itc_docno, pdn_barcode, itn_originalmrp, dpc_itc_breakable, dpn_itn_breakqty, ddc_mhcode, " &
                                "us_code, drc_finyear, ou_code, drn_amount) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, " &
                                "@p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30)",
                                key, CInt(line.ITC_SLNO), line.IT_CODE, Text(line.SU_CODE), Text(line.DRC_BATCHNO), line.DRD_EXPDATE.Date,
                                Number(line.DRN_QTY), line.DRC_MRPTYPE, Number(line.DRN_MRP), Text(line.TX_CODE), Number(line.TXN_SALPER),
                                line.DRC_PURTYPE, Number(line.DRN_PRATE), line.OUC_STOCK, line.DRC_OUCODE, Number(line.DRN_STRIP), Number(line.DRN_PACK),
                                line.DRC_BATCHRQD, line.DRD_DATE, line.DRC_CANCEL, line.ITC_DOCTYPE, line.ITC_DOCNO, Text(line.PDN_BARCODE),
                                Number(line.ITN_ORIGINALMRP), line.DPC_ITC_BREAKABLE, Number(line.DPN_ITN_BREAKQTY), line.DDC_MHCODE, line.US_CODE,
                                line.DRC_FINYEAR, line.OU_CODE, Number(line.DRN_AMOUNT)).ExecuteNonQuery()
                        Next
                    Next
                    tran.Commit()
                End Using
                Return True
            Catch ex As Exception
                Call New GenFunction().AddToLogFile("Method : SaveDepartmentReturn , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function

        ''' <summary>The issue that a return (its key) took back lines of.</summary>
        Public Function GetSlno(ByVal drcSlno As String) As String
            Return If(DataAccess.GetValue("SELECT imc_slno FROM deptretmast WHERE drc_slno::text = @p0", drcSlno), "").ToString()
        End Function

        ''' <summary>A saved return's lines under the columns of the return grid; imc_slno holds the return's key,
        ''' bal_qty the returned quantity and idn_amount its amount.</summary>
        Public Function LoadSearchData(ByVal drcSlno As String) As DataTable
            Return DataAccess.GetTable("SELECT d.pdn_barcode, m.drc_slno AS imc_slno, d.it_code, i.itc_desc, d.su_code, s.suc_name, d.drc_batchno AS itc_batchno, " &
                "to_char(d.drd_expdate, 'DD/MM/YYYY') AS itd_expdate, d.drn_qty AS bal_qty, d.drc_mrptype AS itc_mrptype, d.drn_mrp AS itn_mrp, d.tx_code, " &
                "t.txc_alias, d.drn_amount AS idn_amount, d.drc_purtype AS itc_purtype, d.drn_prate AS itn_prate, d.drc_oucode AS imc_oucode, d.ouc_stock, " &
                "d.drn_strip AS itn_strip, d.drc_batchrqd AS mcc_batchrqd, m.drc_cancel AS imc_cancel, d.drn_pack AS itn_pack, d.txn_salper, d.itc_doctype, " &
                "d.itc_docno, d.itc_slno, im.imd_date, d.itn_originalmrp, d.dpc_itc_breakable AS itc_breakable, d.dpn_itn_breakqty AS itn_breakqty, d.ou_code, " &
                "to_char(m.drd_date, 'DD/MM/YYYY') AS drd_date, m.drc_no, o.ouc_desc " &
                "FROM deptretdetl d JOIN deptretmast m ON m.drc_slno = d.drc_slno JOIN issuemast im ON im.imc_slno = m.imc_slno " &
                "JOIN item i ON i.it_code = d.it_code JOIN outlet o ON o.ou_code = d.drc_oucode " &
                "LEFT JOIN supplier s ON s.su_code = d.su_code LEFT JOIN tax t ON t.tx_code = d.tx_code " &
                "WHERE m.drc_slno::text = @p0 ORDER BY d.itc_slno", drcSlno)
        End Function

        ''' <summary>Marks the return (its key) and its lines cancelled, so that their quantities count again in what is
        ''' left to return. False when there is no such return that is not cancelled yet.</summary>
        Public Function DeleteDeptReturn(ByVal drCode As String, ByVal itcSlno As List(Of String), ByVal totalAmount As String) As Boolean
            Using conn As NpgsqlConnection = DataAccess.Connect(), tran As NpgsqlTransaction = conn.BeginTransaction()
                If DataAccess.Command(conn, "UPDATE deptretmast SET drc_cancel = 'Y' WHERE drc_slno::text = @p0 AND drc_cancel <> 'Y'", drCode).ExecuteNonQuery() = 0 Then
                    Return False
                End If
                DataAccess.Command(conn, "UPDATE deptretdetl SET drc_cancel = 'Y' WHERE drc_slno::text = @p0 AND itc_slno::text = ANY(@p1)",
                                   drCode, itcSlno.ToArray()).ExecuteNonQuery()
                tran.Commit()
            End Using
            Return True
        End Function

        ''' <summary>The department outlets whose name holds the text.</summary>
        Public Function GetDepartmentOutlets(ByVal text As String) As DataTable
            Return DataAccess.GetTable("SELECT ou_code, ouc_desc FROM outlet WHERE ouc_type = 'D' AND ouc_desc ILIKE @p0 ORDER BY ouc_desc", "%" & text & "%")
        End Function

        ''' <summary>The pharmacy's department returns, newest first: key, number, date, outlet, cancelled.</summary>
        Public Function GetDeptReturns(ByVal phCode As String) As DataTable
            Return DataAccess.GetTable("SELECT m.drc_slno, lpad(m.drc_no::text, 6, '0') AS drc_no, to_char(m.drd_date, 'DD/MM/YYYY') AS drd_date, " &
                "o.ouc_desc, m.drc_cancel FROM deptretmast m JOIN issuemast i ON i.imc_slno = m.imc_slno JOIN outlet o ON o.ou_code = i.imc_oucode " &
                "WHERE m.ou_code = @p0 ORDER BY m.drc_slno DESC", phCode)
        End Function

        Private Shared Function Text(ByVal value As String) As Object
            Return If(String.IsNullOrEmpty(value), CObj(DBNull.Value), value)
        End Function

        Private Shared Function Number(ByVal value As String) As Object
            If value Is Nothing OrElse value.Trim() = "" Then Return DBNull.Value
            Return Decimal.Parse(value.Trim(), NumberStyles.Float, CultureInfo.CurrentCulture)
        End Function

    End Class
End Namespace
