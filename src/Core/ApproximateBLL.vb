''' <summary>Room rent of a stay.</summary>
Public Class ApproximateBLL
    ''' <summary>Days charged for a room: calendar days from occupying to release (or today while occupied), at least one.</summary>
    Const DaysSql As String = "greatest(1, coalesce(s.rmd_relesedate, now())::date - s.rmd_occupdate::date)"

    ''' <summary>The rooms of the stay occupied by asOf (now when unset), oldest first, narrowed by rmSlno and occBy when given.</summary>
    Public Function GetPatientRommRentDetailBilEdit(ByVal rmSlno As String, ByVal occBy As String, ByVal ipno As String, ByVal hoCode As String, ByVal asOf As Date) As DataTable
        If asOf = Nothing Then asOf = Date.Now
        Return Table("SELECT s.rm_slno, s.bdc_no, t.rtc_desc, to_char(s.rmd_occupdate, 'YYYY-MM-DD HH24:MI') AS rmd_occupdate, to_char(s.rmd_relesedate, 'YYYY-MM-DD HH24:MI') AS rmd_relesedate, " &
                     "CASE s.rmc_occupby WHEN 'P' THEN 'PATIENT' ELSE 'BYSTANDER' END AS patienttype FROM roomstay s JOIN roomtype t ON t.rt_code = s.rt_code " &
                     "WHERE s.ip_no = @p0 AND s.rmd_occupdate <= @p1 AND (@p2 = '' OR s.rm_slno = @p2) AND (@p3 = '' OR s.rmc_occupby = @p3) ORDER BY s.rmd_occupdate, s.rm_slno",
                     ipno, asOf, rmSlno, occBy)
    End Function

    ''' <summary>Who occupies each listed room (P or B); the list is quoted serials, "'1', '2'", bound as values.</summary>
    Public Function GetCategoryForRoomRent(ByVal ipno As String, ByVal hoCode As String, ByVal rmSlnos As String) As DataTable
        Dim slnos As String() = rmSlnos.Split(","c).Select(Function(s) s.Trim().Trim("'"c)).ToArray()
        Return Table("SELECT rm_slno, rmc_occupby FROM roomstay WHERE ip_no = @p0 AND rm_slno = ANY(@p1) ORDER BY rm_slno", ipno, slnos)
    End Function

    ''' <summary>The day rent of that room for that occupant.</summary>
    Public Function GetPatientRommRentAmount(ByVal rmSlno As String, ByVal occBy As String, ByVal ipno As String, ByVal hoCode As String) As Decimal
        Dim amount As String = Text("SELECT sum(r.rdn_amount) FROM roomrent r JOIN roomstay s ON s.rm_slno = r.rm_slno WHERE s.rm_slno = @p0 AND s.rmc_occupby = @p1 AND s.ip_no = @p2", rmSlno, occBy, ipno)
        Return If(amount = "", 0D, CDec(amount))
    End Function

    Public Function GetPatientRommRentDays(ByVal rmSlno As String, ByVal occBy As String, ByVal ipno As String, ByVal hoCode As String) As Double
        Dim days As String = Text("SELECT " & DaysSql & " FROM roomstay s WHERE s.rm_slno = @p0 AND s.rmc_occupby = @p1 AND s.ip_no = @p2", rmSlno, occBy, ipno)
        Return If(days = "", 0, CDbl(days))
    End Function

    ''' <summary>The room's rent lines; disamt is the discount over the days charged.</summary>
    Public Function GetPatientRentDetail(ByVal rmSlno As String, ByVal ipno As String) As DataTable
        Return Table("SELECT c.pcc_desc, r.pc_code, r.rdn_amount, r.rm_slno, s.rmc_occupby, round(r.rdn_amount * " & DaysSql & " * r.rdn_discountper / 100, 2) AS disamt, " &
                     "r.rdn_discountper, r.rdn_coper, r.rpc_scheme FROM roomrent r JOIN roomstay s ON s.rm_slno = r.rm_slno JOIN category c ON c.pc_code = r.pc_code " &
                     "WHERE r.rm_slno = @p0 AND s.ip_no = @p1 ORDER BY r.pc_code", rmSlno, ipno)
    End Function

    Public Function GetRMDiscount(ByVal rmSlno As String, ByVal ipno As String) As DataTable
        Return Table("SELECT r.rdn_discountper FROM roomrent r JOIN roomstay s ON s.rm_slno = r.rm_slno WHERE r.rm_slno = @p0 AND s.ip_no = @p1", rmSlno, ipno)
    End Function
End Class
