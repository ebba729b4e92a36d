''' <summary>The stay's charges as the discharge bill reads them; slno, when given, narrows to that one entry.</summary>
Public Class IpDischargeBillBLL
    Public Function GET_IPPARAMDATA(ByVal hoCode As String) As DataTable
        ' Returns the hospital row's ipn_netdecround as a table; an unknown code gives an empty
        ' table.
        Return Table("SELECT ipn_netdecround FROM hospital WHERE mh_code = @p0", hoCode)
    End Function

    Public Function GET_SERVICEDATA(ByVal ipno As String, ByVal slno As String) As DataTable
        ' Passing slno as "" makes @p1 = '' true, so the whole stay's services come back in serial
        ' order; any other value returns just that entry. A null slno binds as DBNull, both tests
        ' become null, and no rows come back.
        Return Table("SELECT c.pcc_desc AS pccdesc, s.pc_code, s.pd_code, s.svn_qty, s.svn_rate, s.svn_disamt, s.svn_refnetamt, s.pdc_hour, s.ip_copayment, s.svn_disper, s.sv_slno, s.rpc_scheme " &
                     "FROM service s JOIN category c ON c.pc_code = s.pc_code WHERE s.ip_no = @p0 AND (@p1 = '' OR s.sv_slno = @p1) ORDER BY s.sv_slno", ipno, slno)
    End Function

    Public Function GET_VISITDATA(ByVal ipno As String, ByVal slno As String) As DataTable
        ' Uses the same slno rule as services, on vs_slno; visit rows are read without a category
        ' description.
        Return Table("SELECT vsn_rate, vsn_disamt, vsn_copayment, vsn_disper, vs_slno, rpc_scheme FROM visit WHERE ip_no = @p0 AND (@p1 = '' OR vs_slno = @p1) ORDER BY vs_slno", ipno, slno)
    End Function

    Public Function GET_surgeryotherDATA(ByVal ipno As String, ByVal slno As String) As DataTable
        ' Uses the same slno rule, on sr_slno; the inner join to category drops surgery rows whose
        ' pc_code has no category.
        Return Table("SELECT c.pcc_desc, s.pc_code, s.srn_qty, s.srn_rate, s.srn_discount, s.rpn_copayment, s.sr_slno, s.rpc_scheme " &
                     "FROM surgery s JOIN category c ON c.pc_code = s.pc_code WHERE s.ip_no = @p0 AND (@p1 = '' OR s.sr_slno = @p1) ORDER BY s.sr_slno", ipno, slno)
    End Function

    Public Function GET_PBILLDATA(ByVal ipno As String, ByVal slno As String) As DataTable
        ' Orders pharmacy bills by date, then serial. The left join keeps bills with no matching
        ' doctor, giving them a null doc_name.
        Return Table("SELECT b.bmc_slno, b.bm_no, b.bmd_date, b.pc_cntrcode, b.ou_code, d.doc_name, b.bmn_disper, b.bmn_disamt, b.bmn_netamt, b.rpn_ptpayable, b.bmn_credit, " &
                     "b.noninstax, b.noninscess, b.instax, b.inscess, b.noninstaxret, b.noninscessret, b.instaxret, b.inscessret " &
                     "FROM pharmbill b LEFT JOIN doctor d ON d.do_code = b.do_code WHERE b.ip_no = @p0 AND (@p1 = '' OR b.bmc_slno = @p1) ORDER BY b.bmd_date, b.bmc_slno", ipno, slno)
    End Function
End Class
