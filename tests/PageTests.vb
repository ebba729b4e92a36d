Imports Cylaza.Sysatro.CAS.Core
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>One test a job of the page, driven over HTTP as a browser posts it, on the tests' data (tests/data.sql).</summary>
Public Class PageTests
    <Fact>
    Public Sub OpenPage_ShowsTodayAndTheMarkup()
        ' A plain GET with no post-back: the date box holds today as dd/MM/yyyy, and the up-to box
        ' starts with it and has a time after it.
        Dim page As New PageSession()
        Dim today As String = Date.Today.ToString("dd/MM/yyyy")
        Assert.Equal(today, page.Value("txtdate"))
        Assert.StartsWith(today, page.Value("txtupto"))
        Assert.Contains("<input type=""button"" id=""btnShowLab""", page.Html)
        Assert.Contains("function setPageNation5()", page.Html)
    End Sub

    <Fact>
    Public Sub FindPatient_BuildsTheBillSummary()
        ' Find posts "1" as Enter would; the page widens it to the ten-digit "0000000001", the
        ' padding RuleTests checks on PatientNumberConvert.
        Dim page As PageSession = New PageSession().Find("1")
        Assert.Equal("0000000001", page.Value("txtPatientID"))
        Assert.Equal("PATIENT ONE", page.Value("txtname"))
        Assert.Equal("Test Package", page.Text("lblPkg"))
        Assert.Contains("Net Policy( No: NP-1 )", page.Text("lblPolicy"))
        ' One row a category: both surgery categories and the lab, each under its own code.
        Assert.Equal({"SVA", "SVB", "VIS", "SUR", "OTC", "PHA", "LAB", "RNT"}, page.Values("rptMainDataCatCode"))
        ' The row nets add up to the footer's net: 180 + 250 + 380 + 900 + 400 + 800 + 660 + 2700
        ' = 6270, and RNT's 2700 is the room-rent net traced in ViewRoomRentLines.
        Assert.Equal({"180", "250", "380", "900", "400", "800", "660", "2700"}, page.Values("tblnetamnt"))
        ' Gross and discount come with two decimals, the net as a plain sum. In the boxes checked
        ' next, credit 5740 = 6270 − 530 non-insured, and patient pay −970 = 530 − 1500 advances
        ' (1000 + 500).
        Assert.Equal({"6800.00", "480.00", "6270"}, {page.Text("MainFootGrAmt"), page.Text("MainFootDiscount"), page.Text("MainFootNetAmnt")})
        ' Non-insured (scheme N) against insured totals, advances and what the patient pays.
        Assert.Equal({"6270", "530", "530", "5740", "1500", "-970"},
                     {page.Value("txtnetamnt"), page.Value("txtnoninsured"), page.Value("txtgrossamnt"), page.Value("txtcreamnt"), page.Value("txtadvcol"), page.Value("txtpatpay")})
        ' An up-to time typed before the search holds: yesterday 7 AM leaves out yesterday's pharmacy and lab bills.
        Dim upto As String = Date.Today.AddDays(-1).ToString("dd/MM/yyyy") & " 7:00:00 AM"
        ' A fresh session, so the typed up-to time goes out with the search itself, and the page
        ' keeps it.
        page = New PageSession().Post("txtPatientID", "1", "txtupto", upto, "btnPatientSearch", "Button")
        Assert.Equal(upto, page.Value("txtupto"))
        ' Rows 5 and 6 are PHA and LAB in the order above; with the cut-off their nets drop from
        ' 800 and 660 to 500 and 300.
        Assert.Equal({"500", "300"}, page.Values("tblnetamnt").Skip(5).Take(2))
    End Sub

    <Fact>
    Public Sub FindPatient_UnknownNumber_WarnsAndClearsTheBox()
        ' XYZ9 has letters, so it is not padded; no patient matches, so the page emits the warning
        ' script and empties the box.
        Dim page As PageSession = New PageSession().Find("XYZ9")
        Assert.Contains("ShowError('Warning','Patient not found')", page.Html)
        Assert.Equal("", page.Value("txtPatientID"))
    End Sub

    <Fact>
    Public Sub ViewAdvances_ListsEachReceipt()
        Dim page As PageSession = New PageSession().Find("1").Post("btnAdvance", "Button")
        Assert.Contains("$('#Advdialog').dialog('open');", page.Html)
        ' Each receipt is a table row of number, mode and two-decimal amount; 1000 and 500 make
        ' the summary's 1500 advances.
        Assert.Matches("A1\s*</td>\s*<td>\s*CASH\s*</td>\s*<td align=""right"">\s*1000\.00\s*</td>\s*<td>\s*First", page.Html)
        Assert.Matches("A2\s*</td>\s*<td>\s*CARD\s*</td>\s*<td align=""right"">\s*500\.00", page.Html)
    End Sub

    <Fact>
    Public Sub StayWithoutBills_WarnsForAdvancesLabAndPharmacy()
        Dim page As PageSession = New PageSession().Find("2")
        ' Each post starts from the previous response, so all three buttons act on patient 2's
        ' search result and each answers with its own warning.
        Assert.Contains("ShowError('Warning','No advance entries found')", page.Post("btnAdvance", "Button").Html)
        Assert.Contains("ShowError('Warning', 'No laboratary bills')", page.Post("btLabBill", "Button").Html)
        Assert.Contains("ShowError('Warning', 'No pharmacy bills')", page.Post("btPharmBill", "Button").Html)
    End Sub

    <Fact>
    Public Sub ViewLabBills_ListsBillsTotalsAndTheLastBillsLines()
        Dim page As PageSession = New PageSession().Find("1").Post("btLabBill", "Button")
        ' LB1 and LB2 stand on serials L1 and L2, the values the detail and edit posts carry.
        Assert.Equal({"LB1", "LB2"}, page.Texts("lbBmNo"))
        ' Net 660 = 700 − 40, and patient pay 156 = bill one's 120 + bill two's co-pay 36. Credit
        ' 504 = 660 − 156, that is 180 + 324.
        Assert.Equal({"700.00", "40.00", "660.00", "56.00", "156.00", "504.00"},
                     {page.Text("FootGrAmt"), page.Text("FootrDiscount"), page.Text("FootrNetAmnt"), page.Text("FootrCoPay"), page.Text("FootrPatientPay"), page.Text("FootrCredit")})
        ' With no bill picked, the lines shown are the last bill's: LB2's single line.
        Assert.Equal({"Test C"}, page.Texts("lbBotDesc"))
    End Sub

    <Fact>
    Public Sub ViewLabBillLines_ShowsTheClickedBill()
        ' hdBmcSlNo is set as the page's script would set it before the hidden detail button; L1
        ' brings LB1's two lines.
        Dim page As PageSession = New PageSession().Find("1").Post("btLabBill", "Button").Post("hdBmcSlNo", "L1", "btLabBillDetl", "Button")
        Assert.Equal({"Test A", "Test B"}, page.Texts("lbBotDesc"))
    End Sub

    <Fact>
    Public Sub EditLabLine_FillsTheFooterEditor()
        Dim page As PageSession = EditFirstLine("1")
        Assert.Equal("Test C", page.Text("lblFooterDesc"))
        ' Test C works out as 2 × 200 = 400, less a 10 % discount of 40, giving 360, with a co-pay
        ' of 10 % of 360 = 36. The hidden field keeps L2, the edited line's bill.
        Assert.Equal({"2.00", "200.00", "10.00", "40.00", "360.00", "10.00", "36.00"},
                     {page.Value("txtFooterQty"), page.Value("txtFooterRate"), page.Value("txtFooterDis"), page.Value("txtFooterDisAmnt"), page.Value("txtFooterAmount"), page.Value("txtFooterCoPercent"), page.Value("txtFooterCoPaymnt")})
        Assert.Equal("L2", page.Value("hdSelectdBmcSlno"))
    End Sub

    <Fact>
    Public Sub ApplyEditedLine_ReplacesItAndRecomputesTheBill()
        ' Discount 20 % on 2 x 200, as the footer's script computes it: 80 off, net 320, co-pay 10 % of net.
        Dim page As PageSession = EditFirstLine("1")
        ' No script runs here, so the post carries what the footer script would compute for 20 %:
        ' 80 off 400, net 320, co-pay 32.
        page.Click(page.FormName("imgAdd", 0), page.FormName("txtFooterDis", 0), "20", page.FormName("txtFooterDisAmnt", 0), "80.00",
                   page.FormName("txtFooterAmount", 0), "320.00", page.FormName("txtFooterCoPaymnt", 0), "32.00")
        ' Bill two now nets 320 with credit 320 − 32 = 288; bill one stays at 300, 120 and 180.
        ' Recomputed values come back without decimals.
        Assert.Equal({"80"}, page.Texts("lbBotDisAmnt"))
        Assert.Equal({"0.00", "80"}, page.Texts("lbDisAmnt"))
        Assert.Equal({"300.00", "320"}, page.Texts("lbNetAmnt"))
        Assert.Equal({"120.00", "32"}, page.Texts("lbPtPayable"))
        Assert.Equal({"180.00", "288"}, page.Texts("lbCredit"))
        ' Net is 300 + 320 = 620 and co-pay is 20 + 32 = 52. Patient pay is 120 + 32 = 152 and
        ' credit is 180 + 288 = 468.
        Assert.Equal({"700", "80", "620", "52", "152", "468"},
                     {page.Text("FootGrAmt"), page.Text("FootrDiscount"), page.Text("FootrNetAmnt"), page.Text("FootrCoPay"), page.Text("FootrPatientPay"), page.Text("FootrCredit")})
        ' OK with no line edited first adds the footer's line.
        page = New PageSession().Find("1").Post("btLabBill", "Button")
        ' With no edit first, OK appends the footer as a new line, so LB2's one line becomes two.
        Assert.Equal(2, page.Click(page.FormName("imgAdd", 0)).Texts("lbBotDesc").Length)
    End Sub

    <Fact>
    Public Sub RecomputeFooterLine_FromQtyRateAndDiscount()
        Dim page As PageSession = EditFirstLine("1")
        ' The recompute button does the script's sum on the server: 20 % of 2 × 200 = 80, 320, and
        ' 10 % co-pay 32.
        page.Post(page.FormName("txtFooterDis", 0), "20", "btLabBottomRate", "Button")
        Assert.Equal({"80", "320", "32"}, {page.Value("txtFooterDisAmnt"), page.Value("txtFooterAmount"), page.Value("txtFooterCoPaymnt")})
    End Sub

    <Fact>
    Public Sub SaveLabBills_UpdatesOnlyTheEditedBillsLines()
        ' Patient 4's first shown line belongs to L4B, the last bill; a 10 % discount of 10 means
        ' a gross of 100, so the net becomes 90.
        Dim page As PageSession = EditFirstLine("4")
        page.Click(page.FormName("imgAdd", 0), page.FormName("txtFooterDis", 0), "10", page.FormName("txtFooterDisAmnt", 0), "10.00",
                   page.FormName("txtFooterAmount", 0), "90.00", page.FormName("txtFooterCoPaymnt", 0), "10.00")
        ' Save runs on the whole page state; afterwards L4B must read 90 while L4A's two lines of
        ' 100 stay as they were.
        page.Post("btnLabSave", "Save")
        Assert.Contains("ShowError('Info','Data updated successfully')", page.Html)
        Dim bills As New billEditBLL()
        Assert.Equal("90.00", bills.GetBillAmount("L4B"))
        Assert.Equal({"90.00"}, bills.GetBillEditLabDetlData("L4B").Rows.Cast(Of DataRow)().Select(Function(r) r("bmn_netamt").ToString()))
        Assert.Equal({"100.00", "100.00"}, bills.GetBillEditLabDetlData("L4A").Rows.Cast(Of DataRow)().Select(Function(r) r("bmn_netamt").ToString()))
    End Sub

    <Fact>
    Public Sub ViewPharmacyBills_ListsBillsAndVatCess()
        ' Cess nets 2.50 and tax nets 14, which together give 16.50.
        Dim page As PageSession = New PageSession().Find("1").Post("btPharmBill", "Button")
        Assert.Contains("$('#PBdialog').dialog('open');", page.Html)
        Assert.Equal({"PB1", "PB2"}, page.Values("hidbmcslno"))
        ' Net cess (2 + 1 - 0.50) plus net tax (10 + 5 - 1).
        Assert.Equal("16.50", page.Value("txtvatcess"))
    End Sub

    <Fact>
    Public Sub ViewRoomRent_ListsEachRoomOfTheStay()
        ' Rows B1 (1000.00 for 3 days) and B1A (200.00 for 2 days) match the days RuleTests gets
        ' for M1 as patient and M2 as bystander.
        Dim page As PageSession = New PageSession().Find("1").Post("btRoomRent", "Button")
        Assert.Equal({"M1", "M2"}, page.Values("hdRentRmslno"))
        Assert.Equal({"PATIENT", "BYSTANDER"}, page.Values("hdRentOccupBy"))
        Assert.Matches("B1\s*</td>\s*<td[^>]*>\s*Ward(\s*</td>\s*<td[^>]*>[^<]*){3}</td>\s*<td[^>]*>\s*1000\.00\s*</td>\s*<td[^>]*>\s*3\s*</td>", page.Html)
        Assert.Matches("B1A\s*</td>\s*<td[^>]*>\s*Ward(\s*</td>\s*<td[^>]*>[^<]*){3}</td>\s*<td[^>]*>\s*200\.00\s*</td>\s*<td[^>]*>\s*2\s*</td>", page.Html)
    End Sub

    <Fact>
    Public Sub ViewRoomRentLines_GrossIsRateTimesDays()
        ' The detail post needs both serial and occupant: gross 1000 × 3 = 3000, 10 % discount
        ' 300, net 2700.
        Dim page As PageSession = New PageSession().Find("1").Post("btRoomRent", "Button").Post("hdRmcSlno", "M1", "hdOccupByRent", "PATIENT", "btRoomRentDetl", "Button")
        Assert.Equal({"1000.00", "3", "3000", "300.00", "2700"},
                     {page.Value("txtRate"), page.Value("hdDaysHr"), page.Value("txtGross"), page.Value("txtDisAmnt"), page.Value("txtNetAmnt")})
    End Sub

    ''' <summary>Finds the patient, opens the lab bills and clicks the edit image of the first line shown.</summary>
    Private Shared Function EditFirstLine(ByVal patient As String) As PageSession
        ' The lines shown are the last bill's, so index 0 is its first line; Click sends the image
        ' name with .x and .y.
        Dim page As PageSession = New PageSession().Find(patient).Post("btLabBill", "Button")
        Return page.Click(page.FormName("imgEdit", 0))
    End Function
End Class
