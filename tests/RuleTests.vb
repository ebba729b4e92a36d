Imports System.Configuration
Imports System.IO
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports Npgsql
Imports Xunit

''' <summary>The rules the page's jobs rest on, in the business layer against the test database (tests/data.sql).</summary>
Public Class RuleTests
    ''' <summary>
    ''' xUnit makes a new instance per test, but all tests share the test database, which is why
    ''' parallel runs are off.
    ''' </summary>
    Private ReadOnly bills As New billEditBLL()
    Private ReadOnly rent As New ApproximateBLL()

    <Fact>
    Public Sub ChargesCarryTheirScheme_NonInsuredTotalIsTheNetOfSchemeN()
        Dim charges As New IpDischargeBillBLL()
        Dim lines As New List(Of Tuple(Of String, Decimal))
        ' A service net is qty × rate − discount − refunded net, with a null refund counting as 0;
        ' visits use rate − discount, and lab bills use their stored net.
        For Each r As DataRow In charges.GET_SERVICEDATA("IP1", "").Rows
            lines.Add(Tuple.Create(r("rpc_scheme").ToString(), CDec(r("svn_qty")) * CDec(r("svn_rate")) - CDec(r("svn_disamt")) - If(IsDBNull(r("svn_refnetamt")), 0D, CDec(r("svn_refnetamt")))))
        Next
        For Each r As DataRow In charges.GET_VISITDATA("IP1", "").Rows
            lines.Add(Tuple.Create(r("rpc_scheme").ToString(), CDec(r("vsn_rate")) - CDec(r("vsn_disamt"))))
        Next
        ' The up-to time is now, formatted with the invariant culture so that AM/PM is written in
        ' English.
        For Each r As DataRow In bills.GetLabData("IP1", Date.Now.ToString("dd/MM/yyyy h:mm:ss tt", Globalization.CultureInfo.InvariantCulture)).Rows
            lines.Add(Tuple.Create(r("rpc_scheme").ToString(), CDec(r("bmn_netamt"))))
        Next
        ' Scheme N gives the page's 530 non-insured and scheme Y gives 940. An empty serial
        ' argument returns every row.
        Assert.Equal(530D, lines.Where(Function(l) l.Item1 = "N").Sum(Function(l) l.Item2))
        Assert.Equal(940D, lines.Where(Function(l) l.Item1 = "Y").Sum(Function(l) l.Item2))
        ' A narrowing serial gives that one entry only.
        Assert.Equal(1, charges.GET_SERVICEDATA("IP1", "S2").Rows.Count)
    End Sub

    <Fact>
    Public Sub UpToTime_LeavesOutLaterBills()
        ' Only LB1 and one pharmacy bill are dated before the midnight that begins yesterday.
        Dim yesterdayMidnight As String = Date.Today.AddDays(-1).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & " 12:00:00 AM"
        Assert.Equal({"LB1"}, bills.GetBillEditLabData("IP1", yesterdayMidnight, "").Rows.Cast(Of DataRow)().Select(Function(r) r("bm_no").ToString()))
        Assert.Equal(1, bills.GetBillEditPharmacyData("IP1", yesterdayMidnight).Rows.Count)
    End Sub

    <Fact>
    Public Sub CoPaymentBasis_FollowsTheCurrentStaysPolicy()
        ' Patients 1 and 4 give N and G, and patient 2 gives empty text.
        Assert.Equal("N", bills.GetBillEditInsuraceCopay("0000000001"))
        Assert.Equal("G", bills.GetBillEditInsuraceCopay("0000000004"))
        Assert.Equal("", bills.GetBillEditInsuraceCopay("0000000002"))
    End Sub

    <Fact>
    Public Sub CurrentAdmission_NoneOnceDischarged()
        ' The open admission's number, or empty text for a discharged patient (3) or an unknown
        ' one (9).
        Assert.Equal("IP1", bills.findIpno("0000000001"))
        Assert.Equal("", bills.findIpno("0000000003"))
        Assert.Equal("", bills.findIpno("0000000009"))
    End Sub

    <Fact>
    Public Sub PatientNumber_UpperCasedAndDigitsPaddedToTen()
        Dim patients As New PatientBLL()
        ' Digit-only input is left-padded to ten, input with letters is only upper-cased, and ten
        ' digits come back as they are.
        Assert.Equal("0000000123", patients.PatientNumberConvert("123"))
        Assert.Equal("AB12", patients.PatientNumberConvert("ab12"))
        Assert.Equal("0000000001", patients.PatientNumberConvert("0000000001"))
    End Sub

    <Fact>
    Public Sub DaysCharged_FromOccupyingToReleaseOrToday_AtLeastOne()
        ' Days are counted per room, occupant code, stay and hospital. M1 asked for as bystander
        ' gives 0, and M3 in IP2 gives 1.
        Assert.Equal(3.0, rent.GetPatientRommRentDays("M1", "P", "IP1", "H01"))
        Assert.Equal(2.0, rent.GetPatientRommRentDays("M2", "B", "IP1", "H01"))
        Assert.Equal(1.0, rent.GetPatientRommRentDays("M3", "P", "IP2", "H01"))
        Assert.Equal(0.0, rent.GetPatientRommRentDays("M1", "B", "IP1", "H01"))
        ' The rent line's discount is over the days charged: 10 % of 3 x 1000.
        Assert.Equal(300D, CDec(rent.GetPatientRentDetail("M1", "IP1").Rows(0)("disamt")))
    End Sub

    <Fact>
    Public Sub RoomOccupants_ListIsBoundNotPastedIntoSql()
        ' The occupant list comes as quoted SQL-style text; a value that would widen the query if
        ' pasted into the SQL matches nothing.
        Dim rooms As DataTable = rent.GetCategoryForRoomRent("IP1", "H01", "'M1', 'M2'")
        Assert.Equal({"P", "B"}, rooms.Rows.Cast(Of DataRow)().Select(Function(r) r("rmc_occupby").ToString()))
        Assert.Equal(0, rent.GetCategoryForRoomRent("IP1", "H01", "'M1'' OR ''1''=''1'").Rows.Count)
    End Sub

    <Fact>
    Public Sub SaveLabBills_CommitsEachBillsOwnLinesAndLogsIt()
        ' The highest log serial before the save, or 0 on an empty table, so the later check reads
        ' only this save's rows.
        Dim lastLog As Object = AppLog("SELECT coalesce(max(apn_slno), 0) FROM applog")
        ' L5A is saved with no lines; L5B carries a line naming L5A (1) and its own (80). L5B's
        ' lines become just 80, L5A's stay 100, and each bill logs its new net.
        Dim saved As Boolean = bills.SaveBillEditLabBill(New ApplogDto(), {
            Bill("L5A", "200", {}),
            Bill("L5B", "80", {Line("L5A", "1"), Line("L5B", "80")})}.ToList())
        Assert.True(saved)
        Assert.Equal("80.00", bills.GetBillAmount("L5B"))
        Assert.Equal({"80.00"}, LineNets("L5B"))
        Assert.Equal({"100.00", "100.00"}, LineNets("L5A"))
        Assert.Equal("L5A:200,L5B:80", AppLog("SELECT string_agg(bmc_slno || ':' || apc_after, ',' ORDER BY bmc_slno) FROM applog WHERE apn_slno > " & lastLog.ToString()))
    End Sub

    <Fact>
    Public Sub SaveLabBills_RollsBackAllOnAFailure()
        Dim before As String = bills.GetBillAmount("L5A")
        Dim logFile As String = Path.GetFullPath("tests.log")
        ' The size of tests.log, taken from the current directory, before the save shows that the
        ' failure wrote to it.
        Dim logged As Long = If(File.Exists(logFile), New FileInfo(logFile).Length, 0)
        ' L5B's non-numeric amounts make the save fail, and L5A's amount must stay at its old
        ' value.
        Dim saved As Boolean = bills.SaveBillEditLabBill(New ApplogDto(), {Bill("L5A", "1", {}), Bill("L5B", "not a number", {})}.ToList())
        Assert.False(saved)
        Assert.Equal(before, bills.GetBillAmount("L5A"))
        Assert.True(New FileInfo(logFile).Length > logged)
    End Sub

    Private Shared Function AppLog(ByVal sql As String) As Object
        ' This uses its own connection from the CAS string; ExecuteScalar returns the first column
        ' of the first row.
        Using cn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString), cmd As New NpgsqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Function LineNets(ByVal bmcSlno As String) As String()
        Return bills.GetBillEditLabDetlData(bmcSlno).Rows.Cast(Of DataRow)().Select(Function(r) r("bmn_netamt").ToString()).ToArray()
    End Function

    Private Shared Function Bill(ByVal slno As String, ByVal net As String, ByVal lines As BillEditDto()) As BillEditDto
        ' A bill with no discount or co-pay: gross, net and credit all equal the given net.
        Return New BillEditDto With {.BMC_SLNO = slno, .BMN_GROAMT = net, .BMN_DISAMT = "0", .BMN_NETAMT = net, .RPN_TOTCOPAYMENT = "0", .RPN_PTPAYABLE = "0",
            .BMN_CREDIT = net, .BMN_COLLECTED = "0", .BMC_RECEDITED = "test", .MH_CODE = "H01", .UserCode = "T", .APC_BEFORE = "0", .billEditDtoList = lines.ToList()}
    End Function

    Private Shared Function Line(ByVal slno As String, ByVal net As String) As BillEditDto
        ' A line sets only its serial, discount, net and co-pay.
        Return New BillEditDto With {.BMC_SLNO = slno, .BMN_DISPER = "0", .BMN_DISAMT = "0", .BMN_NETAMT = net, .RPN_COPAYMENT = "0"}
    End Function
End Class
