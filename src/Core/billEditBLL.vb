Imports Cylaza.Sysatro.CAS.Domain
Imports Npgsql

Public Class billEditBLL
    ''' <summary>The patient's current admission (not discharged); "" when none.</summary>
    Public Function findIpno(ByVal ptno As String) As String
        ' Picks the newest admission by ipd_date among those with no discharge date; Text turns an
        ' empty result into "".
        Return Text("SELECT ip_no FROM admission WHERE pt_no = @p0 AND ipd_disc IS NULL ORDER BY ipd_date DESC LIMIT 1", ptno)
    End Function

    ''' <summary>Co-payment basis of the current stay's policy: N on net, G on gross; "" when uninsured.</summary>
    Public Function GetBillEditInsuraceCopay(ByVal ptno As String) As String
        ' Finds the same newest open admission as findIpno; the inner join to policy means an
        ' admission without a matching ins_slno yields "".
        Return Text("SELECT p.inc_copaybase FROM admission a JOIN policy p ON p.ins_slno = a.ins_slno WHERE a.pt_no = @p0 AND a.ipd_disc IS NULL ORDER BY a.ipd_date DESC LIMIT 1", ptno)
    End Function

    Public Function GetBillEditPatientData(ByVal ipno As String) As DataTable
        ' Patient, doctor, customer and rate category are inner joins, so a stay missing any of
        ' them returns no row. Package and policy are left joins, so their columns are null for
        ' stays without them.
        Return Table("SELECT pt.sac_alias, pt.ptc_ptname, d.doc_alias, to_char(a.ipd_date, 'DD/MM/YYYY HH12:MI AM') AS ipd_date, a.bdc_no, cu.cuc_name, rc.rcc_desc, " &
                     "pk.pkn_amount, a.pk_code, pk.pkc_desc, a.ins_slno, po.poc_name, po.ins_policyno, a.do_code " &
                     "FROM admission a JOIN patient pt ON pt.pt_no = a.pt_no JOIN doctor d ON d.do_code = a.do_code JOIN customer cu ON cu.cu_code = a.cu_code " &
                     "JOIN ratecat rc ON rc.rc_code = a.rc_code LEFT JOIN package pk ON pk.pk_code = a.pk_code LEFT JOIN policy po ON po.ins_slno = a.ins_slno WHERE a.ip_no = @p0", ipno)
    End Function

    Public Function GETpatsurgDATA(ByVal ipno As String, ByVal upto As String) As DataTable
        ' upto is text parsed by ParseUpTo as dd/MM/yyyy with an optional h:mm:ss tt. A date alone
        ' means midnight, so surgeries later that day are excluded, and unparseable text throws
        ' FormatException.
        Return Table("SELECT * FROM surgery WHERE ip_no = @p0 AND srd_date <= @p1 ORDER BY sr_slno", ipno, ParseUpTo(upto))
    End Function

    Public Function GetBillEditPharmacyData(ByVal ipno As String, ByVal upto As String) As DataTable
        ' net is an alias for bmn_netamt; the rows are bills up to the parsed upto time, in date
        ' order.
        Return Table("SELECT bmn_gramt, bmn_disamt, bmn_netamt AS net, rpn_totcopayment FROM pharmbill WHERE ip_no = @p0 AND bmd_date <= @p1 ORDER BY bmd_date, bmc_slno", ipno, ParseUpTo(upto))
    End Function

    ''' <summary>Lab bill lines up to that time; PDC_DESC is the description of the line's bill category.</summary>
    Public Function GetLabData(ByVal ipno As String, ByVal upto As String) As DataTable
        ' Lines are reached through their bill, so the date cut-off applies to the bill's date,
        ' not to the line.
        Return Table("SELECT c.pcc_desc AS pdc_desc, l.pc_code, l.pdn_qty, l.pdn_rate, l.bmn_disamt, l.bmn_netamt, l.rpn_copayment, l.rpc_scheme " &
                     "FROM labline l JOIN labbill b ON b.bmc_slno = l.bmc_slno JOIN category c ON c.pc_code = l.pc_code " &
                     "WHERE b.ip_no = @p0 AND b.bmd_date <= @p1 ORDER BY b.bmd_date, l.bmc_slno, l.bdn_slno", ipno, ParseUpTo(upto))
    End Function

    Public Function GetAdvanceData(ByVal ipno As String) As DataTable
        Return Table("SELECT arn_amount FROM advance WHERE ip_no = @p0", ipno)
    End Function

    Public Function GetBillEditAdvanceData(ByVal ipno As String) As DataTable
        Return Table("SELECT to_char(ard_date, 'DD/MM/YYYY') AS ard_date, ar_no, arc_type, arn_amount, arc_description FROM advance WHERE ip_no = @p0 ORDER BY advance.ard_date, ar_no", ipno)
    End Function

    ''' <summary>The stay's lab bills up to that time, with the draft discharge bill they point to; bmcSlno, when given, narrows to that bill.</summary>
    Public Function GetBillEditLabData(ByVal ipno As String, ByVal upto As String, ByVal bmcSlno As String) As DataTable
        ' Follows the same "" rule as the discharge bill queries: an empty bmcSlno keeps every
        ' bill up to upto.
        Return Table("SELECT bmc_slno, bm_no, dmc_slno FROM labbill WHERE ip_no = @p0 AND bmd_date <= @p1 AND (@p2 = '' OR bmc_slno = @p2) ORDER BY bmd_date, bmc_slno", ipno, ParseUpTo(upto), bmcSlno)
    End Function

    Public Function GetBillEditLabTopData(ByVal ipno As String, ByVal dmcSlno As String) As DataTable
        ' dmcSlno selects the bills tied to one draft discharge bill, the dmc_slno that
        ' GetBillEditLabData returns; the inner join drops bills whose outlet is missing.
        Return Table("SELECT b.bmc_slno, b.bm_no, to_char(b.bmd_date, 'DD/MM/YYYY') AS bmd_date, b.bmn_groamt, b.bmn_disamt, b.bmn_refund, b.bmn_netamt, b.rpn_totcopayment, b.rpn_ptpayable, b.bmn_credit, o.ouc_desc " &
                     "FROM labbill b JOIN outlet o ON o.ou_code = b.ou_code WHERE b.ip_no = @p0 AND b.dmc_slno = @p1 ORDER BY b.bmd_date, b.bmc_slno", ipno, dmcSlno)
    End Function

    Public Function GetBillEditLabDetlData(ByVal bmcSlno As String) As DataTable
        ' slno is a 1-based position in bdn_slno order, so lines with bdn_slno 4, 7 and 9 show as
        ' 1, 2 and 3; SaveBillEditLabBill addresses lines by this same position.
        Return Table("SELECT row_number() OVER (ORDER BY bdn_slno) AS slno, bmc_slno, pdc_desc, pdn_qty, pdn_rate, bmn_disper, bmn_disamt, bmn_netamt, rpn_copaymentper, rpn_copayment, rpc_scheme " &
                     "FROM labline WHERE bmc_slno = @p0 ORDER BY bdn_slno", bmcSlno)
    End Function

    Public Function GetBillAmount(ByVal bmcSlno As String) As String
        ' Returns the bill's net amount as text, or "" when the serial is unknown.
        Return Text("SELECT bmn_netamt FROM labbill WHERE bmc_slno = @p0", bmcSlno)
    End Function

    ''' <summary>
    ''' Writes each bill's amounts, its own lines in line order and one app-log row, in one transaction.
    ''' False, rolled back and logged, when anything fails.
    ''' </summary>
    Public Function SaveBillEditLabBill(ByVal applog As ApplogDto, ByVal bills As List(Of BillEditDto)) As Boolean
        ' One connection and one transaction cover every bill, so a single failed statement also
        ' undoes all earlier bills.
        Using cn As NpgsqlConnection = Connect(), tx As NpgsqlTransaction = cn.BeginTransaction()
            Try
                For Each bill As BillEditDto In bills
                    ' CDec throws on values it cannot convert, and Run throws when no labbill row
                    ' has this serial; either way control lands in the Catch.
                    Run(cn, tx, "UPDATE labbill SET bmn_groamt = @p0, bmn_disamt = @p1, bmn_netamt = @p2, rpn_totcopayment = @p3, rpn_ptpayable = @p4, bmn_credit = @p5, bmn_collected = @p6, bmc_recedited = @p7 WHERE bmc_slno = @p8",
                        CDec(bill.BMN_GROAMT), CDec(bill.BMN_DISAMT), CDec(bill.BMN_NETAMT), CDec(bill.RPN_TOTCOPAYMENT), CDec(bill.RPN_PTPAYABLE), CDec(bill.BMN_CREDIT), CDec(bill.BMN_COLLECTED), bill.BMC_RECEDITED, bill.BMC_SLNO)
                    Dim lineNo As Integer = 0
                    ' Writes only the nested lines whose BMC_SLNO matches this bill, in list
                    ' order; all other lines are skipped.
                    For Each line As BillEditDto In bill.billEditDtoList.Where(Function(l) l.BMC_SLNO = bill.BMC_SLNO)
                        ' Maps each line by position: the OFFSET subquery picks the lineNo-th
                        ' bdn_slno of the bill, so the first list line updates the lowest
                        ' bdn_slno. When the list has more lines than are stored, the subquery is
                        ' empty, nothing changes, and Run throws.
                        Run(cn, tx, "UPDATE labline SET bmn_disper = @p0, bmn_disamt = @p1, bmn_netamt = @p2, rpn_copayment = @p3 WHERE bmc_slno = @p4 " &
                            "AND bdn_slno = (SELECT bdn_slno FROM labline WHERE bmc_slno = @p4 ORDER BY bdn_slno OFFSET @p5 LIMIT 1)",
                            CDec(line.BMN_DISPER), CDec(line.BMN_DISAMT), CDec(line.BMN_NETAMT), CDec(line.RPN_COPAYMENT), bill.BMC_SLNO, lineNo)
                        lineNo += 1
                    Next
                    ' Writes a log row holding the bill's earlier value from APC_BEFORE and its
                    ' new net amount as the after value.
                    Run(cn, tx, "INSERT INTO applog (apc_user, mh_code, bmc_slno, apc_before, apc_after) VALUES (@p0, @p1, @p2, @p3, @p4)",
                        bill.UserCode, bill.MH_CODE, bill.BMC_SLNO, bill.APC_BEFORE, bill.BMN_NETAMT)
                Next
                tx.Commit()
                Return True
            Catch ex As Exception
                ' Every exception ends here, including Run's no-row check; the caller gets False,
                ' not the exception.
                tx.Rollback()
                Call New GenFunction().AddToLogFile("billEditBLL.SaveBillEditLabBill: lab bills not saved", "", "", ex)
                Return False
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Treats zero affected rows as a failure, so a statement aimed at a missing bill or line
    ''' aborts the whole save instead of passing silently.
    ''' </summary>
    Private Sub Run(ByVal cn As NpgsqlConnection, ByVal tx As NpgsqlTransaction, ByVal sql As String, ByVal ParamArray args() As Object)
        Using cmd As NpgsqlCommand = Command(cn, sql, args)
            cmd.Transaction = tx
            If cmd.ExecuteNonQuery() = 0 Then Throw New InvalidOperationException("No row changed: " & sql)
        End Using
    End Sub
End Class
