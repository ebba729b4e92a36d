Imports System.Data
Imports Cylaza.Sysatro.CAS.Core

Imports System.Linq
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Class IP_IPBillEdit
    Inherits System.Web.UI.Page
    Dim ptno As String = ""
    Dim ipno As String = ""
    Dim DmcSlNo As String = ""
    Dim _genFunc As New GenFunction
    Dim _BillBLL As New BillingBLL
    Dim _ipAdmissionBLL As New IPAdmissionBLL
    Dim _billEditBll As New billEditBLL
    Dim objdisbil As New IpDischargeBillBLL
    Dim crobj As New IPcreditnoteBLL
    Dim _dt As New DataTable
    Dim dt As New DataTable
    Dim LabDt As New DataTable
    Dim ipparamDT As New DataTable
    Public decimalcount As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' These client scripts are registered on every request, first load and postback alike, so
        ' the pager and date picker are set up again after each round trip.
        _genFunc.RunScript(Me, "setPageNation();", True)
        _genFunc.RunScript(Me, "DrawPicker();", True)
        ' On postbacks the posted upto value is kept; it is only filled from the IP parameter date
        ' plus the current time of day when the field comes back empty.
        If txtupto.Value = "" Then txtupto.Value = (New IPAdmissionBLL).GetIpParamDate(Session("HoCode")) & " " & TimeOfDay.ToString("h:mm:ss tt")
        txtdate.Value = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        ' The IP parameter row for the hospital code in session drives the rounding used for every
        ' footer total on the page, so Session("HoCode") must be set before this page loads.
        ipparamDT = objdisbil.GET_IPPARAMDATA(Session("HoCode").ToString())
        ' Rounding digits come from IPN_NETDECROUND in the first parameter row and fall back to 2
        ' when no row exists; the text is converted to Integer on assignment, so a non-numeric
        ' value there would throw.
        decimalcount = IIf(ipparamDT.Rows.Count > 0, ipparamDT.Rows(0)("IPN_NETDECROUND").ToString(), 2)

        If Not IsPostBack Then

            ' Only on the first request does the bill-up-to field get the current date and time,
            ' formatted invariantly as day/month/year with a 12-hour clock.
            txtupto.Value = DateTime.Now.ToString("dd/MM/yyyy hh:mm:ss tt", System.Globalization.CultureInfo.InvariantCulture)
            txtdate.Value = Date.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            ' The outlet code is looked up once per session-establishing first load and kept in
            ' session for later pages and postbacks.
            Session("OutletCode") = _ipAdmissionBLL.GetOuCode(Session("HoCode"))

        End If
    End Sub

    Protected Sub btnPatientSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPatientSearch.Click
        ' This local table hides the page-level dt field for the whole search, so the flat list of
        ' bill lines built here never leaks into the lab-bill handlers that use the field.
        Dim dt As New DataTable
        ' Running total of every line whose scheme flag is not "N", shown as the credit amount at
        ' the end.
        Dim TotCrAmnt As Double = 0
        Try
            ptno = txtPatientID.Value
            ' The typed patient number is normalised first and written back to the box and to
            ' hdPtno, so every later handler works with the converted form.
            ptno = (New PatientBLL).PatientNumberConvert(ptno.Trim)
            txtPatientID.Value = ptno
            hdPtno.Value = ptno
            ' An empty admission number is treated as "patient not found": the box is cleared and
            ' the search stops before any table is touched.
            ipno = _billEditBll.findIpno(ptno)

            If ipno = "" Then
                _genFunc.RunScript(Me, "ShowError('Warning','Patient not found')", False)
                txtPatientID.Value = ""
                txtPatientID.Focus()
                Exit Sub
            Else
                hdIpno.Value = ipno
                ' The upto date and co-pay basis are stored in hidden fields because the lab,
                ' pharmacy and rate handlers run on later postbacks and read them from there.
                hdUpToDate.Value = txtupto.Value
                hdCoPayBasedOn.Value = _billEditBll.GetBillEditInsuraceCopay(hdPtno.Value)
            End If

            ' Patient header details come from the first row only; if no row comes back none of
            ' the grid or summary is rebuilt and only the layout scripts run.
            _dt = _billEditBll.GetBillEditPatientData(ipno)
            If _dt.Rows.Count > 0 Then
                txtsaltn.Value = _dt.Rows(0)("SAC_ALIAS").ToString()
                txtname.Value = _dt.Rows(0)("ptc_ptname").ToString()
                txtdoctor.Value = _dt.Rows(0)("DOC_ALIAS").ToString()
                txtadmdate.Value = _dt.Rows(0)("ipd_date").ToString()
                txtbedno.Value = _dt.Rows(0)("BDC_NO").ToString()
                txtcustomer.Value = _dt.Rows(0)("CUC_NAME").ToString()
                txtcategory.Value = _dt.Rows(0)("RCC_DESC").ToString()
                txtpkgamnt.Value = _dt.Rows(0)("PKN_AMOUNT").ToString()
                ' Package and policy labels are only set when their codes are non-empty, so a
                ' patient without a package or insurance keeps whatever the labels held before.
                If _dt.Rows(0)("pk_code").ToString() <> "" Then
                    lblPkg.InnerHtml = _dt.Rows(0)("PKC_DESC").ToString()
                End If
                If _dt.Rows(0)("ins_slno").ToString() <> "" Then
                    lblPolicy.InnerHtml = "POLICY NAME :  " & _dt.Rows(0)("POC_NAME").ToString() & "( No: " & _dt.Rows(0)("INS_POLICYNO").ToString() & " )"
                End If
                hdAdmDate.Value = _dt.Rows(0)("ipd_date").ToString()
                hdDoCode.Value = _dt.Rows(0)("do_code").ToString()

                ' Slno numbers every line across all sources in the order they are appended:
                ' services, visits, surgery and other charges, pharmacy, lab, then room rent.
                Dim Slno As Int32 = 1
                ' The table is cleared and its columns declared as untyped text; amounts are
                ' stored as strings and converted back to Decimal when grouped below.
                dt.Columns.Clear()
                dt.Rows.Clear()
                dt.Columns.Add("Slno")
                dt.Columns.Add("Category")
                dt.Columns.Add("CategoryCode")
                dt.Columns.Add("Grossamnt")
                dt.Columns.Add("discount")
                dt.Columns.Add("netamnt")
                dt.Columns.Add("PD_CODE")
                dt.Columns.Add("RIC_HOUR")
                dt.Columns.Add("RMC_OCCUPBY")
                dt.Columns.Add("RT_CODE")
                dt.Columns.Add("RIN_COPAYMENT")
                dt.Columns.Add("RIN_COPAYMENTPER")
                dt.Columns.Add("RIN_DISPER")
                dt.Columns.Add("RIN_MODULESLNO")
                dt.Columns.Add("RIN_QTY")
                dt.Columns.Add("RIN_UNIT")
                dt.Columns.Add("RIN_RATE")
                dt.Columns.Add("RIN_SL")
                dt.Columns.Add("rictype")
                dt.Columns.Add("rpcscheme")
                dt.Columns.Add("retamnt")


                Dim dss As DataTable = objdisbil.GET_SERVICEDATA(hdIpno.Value, "")
                ' Service lines: gross is quantity times rate, and net also subtracts the discount
                ' and any refunded net amount, with a blank refund read as zero. For qty 2, rate
                ' 150, discount 30 and no refund, gross is 300 and net 270.
                For S As Integer = 0 To dss.Rows.Count - 1
                    Dim newRow As DataRow = dt.NewRow()
                    newRow("Slno") = Slno
                    newRow("Category") = dss.Rows(S)("PCCDESC").ToString()
                    newRow("CategoryCode") = dss.Rows(S)("PC_CODE").ToString()
                    newRow("PD_CODE") = dss.Rows(S)("PD_CODE").ToString()
                    newRow("Grossamnt") = (Convert.ToDouble(dss.Rows(S)("SVN_QTY").ToString()) * Convert.ToDouble(dss.Rows(S)("SVN_RATE")))
                    newRow("discount") = dss.Rows(S)("SVN_DISAMT").ToString()
                    newRow("netamnt") = (Convert.ToDouble(dss.Rows(S)("SVN_QTY").ToString()) * Convert.ToDouble(dss.Rows(S)("SVN_RATE")) - Convert.ToDouble(dss.Rows(S)("SVN_DISAMT").ToString()) - Convert.ToDouble(IIf(dss.Rows(S)("SVN_REFNETAMT").ToString() = "", "0", dss.Rows(S)("SVN_REFNETAMT").ToString())))
                    newRow("RIC_HOUR") = dss.Rows(S)("PDC_HOUR").ToString()
                    newRow("RIN_COPAYMENT") = dss.Rows(S)("IP_COPAYMENT").ToString()
                    newRow("RIN_DISPER") = dss.Rows(S)("SVN_DISPER").ToString()
                    newRow("RIN_MODULESLNO") = dss.Rows(S)("SV_SLNO").ToString()
                    newRow("RIN_QTY") = dss.Rows(S)("SVN_QTY").ToString()
                    newRow("RIN_UNIT") = dss.Rows(S)("SVN_QTY").ToString()
                    newRow("RIN_RATE") = dss.Rows(S)("SVN_RATE").ToString()
                    newRow("rpcscheme") = dss.Rows(S)("RPC_SCHEME").ToString()
                    newRow("retamnt") = "0.00"
                    newRow("RMC_OCCUPBY") = "P"
                    newRow("rictype") = "SVR"
                    dt.Rows.Add(newRow)
                    Slno = Slno + 1
                Next
                ' Visit lines all take the single visit category description and code from the
                ' first row of the visit-code lookup, so every visit groups into one category
                ' below.
                Dim dsVisit As DataTable = objdisbil.GET_VISITDATA(hdIpno.Value, "")
                Dim dtvisitcode As DataTable = crobj.FetchVisitcode(Session("HoCode").ToString())
                ' The visit-code table is indexed at row 0 inside the loop, so at least one row
                ' must exist whenever the admission has visits. Net is rate less discount, e.g.
                ' 500 - 50 = 450.
                For v As Integer = 0 To dsVisit.Rows.Count - 1

                    Dim newRow As DataRow = dt.NewRow()
                    newRow("Slno") = Slno
                    newRow("Category") = dtvisitcode.Rows(0)("VSDESC").ToString()

                    newRow("CategoryCode") = dtvisitcode.Rows(0)("IPC_VSCODE").ToString()
                    newRow("Grossamnt") = dsVisit.Rows(v)("VSN_RATE").ToString()
                    newRow("discount") = dsVisit.Rows(v)("VSN_DISAMT").ToString()
                    newRow("retamnt") = "0.00"
                    newRow("netamnt") = (Convert.ToDouble(dsVisit.Rows(v)("VSN_RATE").ToString()) - Convert.ToDouble(dsVisit.Rows(v)("VSN_DISAMT")))
                    newRow("RIN_COPAYMENT") = dsVisit.Rows(v)("VSN_COPAYMENT").ToString()
                    newRow("RIN_DISPER") = dsVisit.Rows(v)("VSN_DISPER").ToString()
                    newRow("RIN_MODULESLNO") = dsVisit.Rows(v)("VS_SLNO").ToString()
                    newRow("RIN_RATE") = dsVisit.Rows(v)("VSN_RATE").ToString()
                    newRow("rpcscheme") = dsVisit.Rows(v)("RPC_SCHEME").ToString()
                    newRow("RMC_OCCUPBY") = "P"
                    newRow("rictype") = "IPV"
                    dt.Rows.Add(newRow)
                    Slno = Slno + 1
                Next
                Dim surgotherdt As DataTable = objdisbil.GET_surgeryotherDATA(hdIpno.Value, "")
                ' Surgery and other lines use quantity times rate for gross and subtract
                ' SRN_DISCOUNT for net; their discount percentage is fixed at zero.
                For sg As Integer = 0 To surgotherdt.Rows.Count - 1
                    Dim newRow As DataRow = dt.NewRow()
                    newRow("Slno") = Slno
                    newRow("Category") = surgotherdt.Rows(sg)("PCC_DESC").ToString()
                    newRow("CategoryCode") = surgotherdt.Rows(sg)("PC_CODE").ToString()
                    newRow("Grossamnt") = Convert.ToDouble(surgotherdt.Rows(sg)("SRN_QTY").ToString()) * Convert.ToDouble(surgotherdt.Rows(sg)("SRN_RATE").ToString())
                    newRow("discount") = surgotherdt.Rows(sg)("SRN_DISCOUNT").ToString()
                    newRow("retamnt") = "0.00"
                    newRow("netamnt") = (Convert.ToDouble(surgotherdt.Rows(sg)("SRN_QTY").ToString()) * Convert.ToDouble(surgotherdt.Rows(sg)("SRN_RATE").ToString())) - Convert.ToDouble(surgotherdt.Rows(sg)("SRN_DISCOUNT"))
                    newRow("RIN_COPAYMENT") = surgotherdt.Rows(sg)("RPN_COPAYMENT").ToString()
                    newRow("RIN_DISPER") = "0.00"
                    newRow("RIN_MODULESLNO") = surgotherdt.Rows(sg)("SR_SLNO").ToString()
                    newRow("RIN_RATE") = surgotherdt.Rows(sg)("SRN_RATE").ToString()
                    newRow("rpcscheme") = surgotherdt.Rows(sg)("RPC_SCHEME").ToString()
                    newRow("RMC_OCCUPBY") = "P"
                    newRow("rictype") = "SUG"
                    dt.Rows.Add(newRow)
                    Slno = Slno + 1
                Next
                Dim ptsurgdt As DataTable = _billEditBll.GETpatsurgDATA(hdIpno.Value, hdUpToDate.Value)
                Dim phardt As DataTable = _billEditBll.GetBillEditPharmacyData(hdIpno.Value, hdUpToDate.Value)

                ' As with visits, all pharmacy lines share one category taken from the first row
                ' of the pharmacy-code lookup, which must exist when there are pharmacy rows.
                Dim dtPhymcode As DataTable = crobj.FetchPharmcode(Session("HoCode").ToString())

                ' Pharmacy gross and net are taken as already computed (BMN_GRAMT and NET) rather
                ' than recalculated, and the scheme flag is left empty, which sends their net into
                ' the credit total during grouping.
                For V1 As Integer = 0 To phardt.Rows.Count - 1
                    Dim newRow As DataRow = dt.NewRow()
                    newRow("Slno") = Slno
                    newRow("Category") = dtPhymcode.Rows(0)("PHDESC").ToString()
                    newRow("CategoryCode") = dtPhymcode.Rows(0)("ipc_phcode").ToString()
                    newRow("Grossamnt") = Convert.ToDouble(phardt.Rows(V1)("BMN_GRAMT").ToString())
                    newRow("discount") = phardt.Rows(V1)("BMN_DISAMT").ToString()
                    newRow("retamnt") = "0.00"
                    newRow("netamnt") = Convert.ToDouble(phardt.Rows(V1)("NET").ToString())
                    newRow("RIN_COPAYMENT") = phardt.Rows(V1)("RPN_TOTCOPAYMENT").ToString()
                    newRow("RIN_DISPER") = "0.00"
                    newRow("RIN_MODULESLNO") = ""
                    newRow("RIN_RATE") = ""
                    newRow("rpcscheme") = ""
                    newRow("RMC_OCCUPBY") = "P"
                    newRow("rictype") = "PHAR "
                    dt.Rows.Add(newRow)
                    Slno = Slno + 1
                Next
                Dim labdtls As DataTable = _billEditBll.GetLabData(hdIpno.Value, hdUpToDate.Value)

                ' Lab lines compute gross from quantity and rate but take the net directly from
                ' BMN_NETAMT, so gross minus discount need not equal net here.
                For lab As Integer = 0 To labdtls.Rows.Count - 1
                    Dim newRow As DataRow = dt.NewRow()
                    newRow("Slno") = Slno
                    newRow("Category") = labdtls.Rows(lab)("PDC_DESC").ToString()
                    newRow("CategoryCode") = labdtls.Rows(lab)("PC_CODE").ToString()
                    newRow("Grossamnt") = Convert.ToDouble(labdtls.Rows(lab)("PDN_QTY").ToString()) * Convert.ToDouble(labdtls.Rows(lab)("PDN_RATE").ToString())
                    newRow("discount") = labdtls.Rows(lab)("BMN_DISAMT").ToString()
                    newRow("retamnt") = "0.00"
                    newRow("netamnt") = Convert.ToDouble(labdtls.Rows(lab)("BMN_NETAMT").ToString())
                    newRow("RIN_COPAYMENT") = labdtls.Rows(lab)("RPN_COPAYMENT").ToString()
                    newRow("RIN_DISPER") = "0.00"
                    newRow("RIN_MODULESLNO") = ""
                    newRow("RIN_RATE") = ""
                    newRow("rpcscheme") = labdtls.Rows(lab)("RPC_SCHEME").ToString()
                    newRow("RMC_OCCUPBY") = "P"
                    newRow("rictype") = "LAB"
                    dt.Rows.Add(newRow)
                    Slno = Slno + 1
                Next
                Dim RmRentObj As New ApproximateBLL
                ' Room rent is only added when the admission has at least one room allocation; the
                ' detail rows are then read for the RM_SLNO of the first allocation row only.
                Dim dtRmRentDays As DataTable = RmRentObj.GetPatientRommRentDetailBilEdit("", "", hdIpno.Value, Session("HoCode").ToString, Date.Now)
                If dtRmRentDays.Rows.Count > 0 Then
                    Dim dtRmRentDetl As DataTable = RmRentObj.GetPatientRentDetail(dtRmRentDays.Rows(0)("RM_SLNO").ToString, hdIpno.Value)
                    For RmRentDetl As Integer = 0 To dtRmRentDetl.Rows.Count - 1
                        Dim newRow As DataRow = dt.NewRow()
                        newRow("Slno") = Slno
                        newRow("Category") = dtRmRentDetl.Rows(RmRentDetl)("PCC_DESC").ToString()
                        newRow("CategoryCode") = dtRmRentDetl.Rows(RmRentDetl)("PC_CODE").ToString()
                        ' Each rent line is the daily amount times the day count for that room and
                        ' occupant. For 1000 a day over 3 days, gross is 3000, and with a discount
                        ' of 300 the net is 2700.
                        Dim dblRentAmt As Double = Convert.ToDouble(dtRmRentDetl.Rows(RmRentDetl)("RDN_AMOUNT"))
                        Dim dblRentDays As Double = RmRentObj.GetPatientRommRentDays(dtRmRentDetl.Rows(RmRentDetl)("RM_SLNO").ToString, dtRmRentDetl.Rows(RmRentDetl)("RMC_OCCUPBY").ToString, hdIpno.Value, Session("HoCode").ToString)
                        Dim dblRentGrss As Double = dblRentAmt * dblRentDays
                        newRow("Grossamnt") = dblRentGrss
                        newRow("discount") = dtRmRentDetl.Rows(RmRentDetl)("disamt").ToString()
                        newRow("retamnt") = "0.00"
                        newRow("netamnt") = dblRentGrss - Convert.ToDouble(dtRmRentDetl.Rows(RmRentDetl)("disamt").ToString())
                        newRow("RIN_COPAYMENT") = ""
                        newRow("RIN_DISPER") = dtRmRentDetl.Rows(RmRentDetl)("RDN_DISCOUNTPER").ToString()
                        newRow("RIN_MODULESLNO") = ""
                        newRow("RIN_RATE") = ""
                        newRow("rpcscheme") = dtRmRentDetl.Rows(RmRentDetl)("RPC_SCHEME").ToString()
                        newRow("RMC_OCCUPBY") = dtRmRentDetl.Rows(RmRentDetl)("RMC_OCCUPBY").ToString()
                        newRow("rictype") = "RENT"
                        dt.Rows.Add(newRow)
                        Slno = Slno + 1
                    Next
                End If
                ' Advance receipts are summed into advamnt, which is later subtracted from the
                ' non-insured total to give what the patient still has to pay.
                Dim advancedt As DataTable = _billEditBll.GetAdvanceData(hdIpno.Value)
                Dim advamnt As Double = 0
                For V1 As Integer = 0 To advancedt.Rows.Count - 1
                    advamnt = advamnt + Convert.ToDecimal(advancedt.Rows(V1)("ARN_AMOUNT").ToString())
                Next
                ' NewMainDt holds one summary row per category code; credit and package columns
                ' start at zero and patient pay starts equal to the category net.
                Dim NewMainDt As New DataTable
                NewMainDt.Columns.Add("Slno")
                NewMainDt.Columns.Add("Category")
                NewMainDt.Columns.Add("CategoryCode")
                NewMainDt.Columns.Add("Grossamnt")
                NewMainDt.Columns.Add("discount")
                NewMainDt.Columns.Add("retamnt")
                NewMainDt.Columns.Add("netamnt")
                NewMainDt.Columns.Add("creamnt")
                NewMainDt.Columns.Add("ptpay")
                NewMainDt.Columns.Add("pkgamnt")

                Dim Slno1 As Integer = 1

                ' The distinct view yields each CategoryCode once, in first-seen order, and each
                ' becomes one summary row.
                Dim distinctDataTableView As DataView = dt.DefaultView

                'The first bool type parameter is for distinct values. Set it to true. And the string[] is the columnslist.
                Dim distinctDataTable As DataTable = distinctDataTableView.ToTable(True, New String() {"CategoryCode"})
                Dim TotNonInsAmnt As Decimal = Nothing
                ' For each distinct code, every flat line with that code is scanned again, so the
                ' work grows with categories times lines. The category name is whatever the last
                ' matching line carried.
                For i As Integer = 0 To distinctDataTable.Rows.Count - 1

                    Dim GrsAmnt As Decimal = Nothing
                    Dim DisAmnt As Decimal = Nothing
                    Dim NetAmnt As Decimal = Nothing
                    Dim Retamnt As Decimal = Nothing
                    Dim Grname As String = ""
                    Dim Grcode As String = ""
                    For j As Integer = 0 To dt.Rows.Count - 1
                        If dt.Rows(j)("CategoryCode").ToString() = distinctDataTable.Rows(i)("CategoryCode").ToString() Then


                            GrsAmnt = GrsAmnt + Convert.ToDecimal(dt.Rows(j)("Grossamnt").ToString())
                            DisAmnt = DisAmnt + Convert.ToDecimal(dt.Rows(j)("discount").ToString())
                            NetAmnt = NetAmnt + Convert.ToDecimal(dt.Rows(j)("netamnt").ToString())
                            Retamnt = Retamnt + Convert.ToDecimal(dt.Rows(j)("retamnt").ToString())
                            Grname = dt.Rows(j)("Category").ToString()

                            ' Lines flagged "N" add their net to the non-insured total; every
                            ' other flag, including the empty flag on pharmacy and some rent
                            ' lines, adds to the credit total.
                            If dt.Rows(j)("rpcscheme").ToString() = "N" Then
                                TotNonInsAmnt = TotNonInsAmnt + Convert.ToDecimal(dt.Rows(j)("netamnt").ToString())
                            Else
                                TotCrAmnt += Convert.ToDecimal(dt.Rows(j)("netamnt").ToString())
                            End If
                            Grcode = dt.Rows(j)("CategoryCode").ToString()
                        End If
                    Next
                    ' Example: two lines under one code with nets 270 and 450 become a single row
                    ' with net 720 and patient pay 720.
                    Dim newRows As DataRow = NewMainDt.NewRow()
                    newRows("Slno") = Slno1
                    newRows("Category") = Grname
                    newRows("CategoryCode") = Grcode
                    newRows("Grossamnt") = GrsAmnt
                    newRows("discount") = DisAmnt
                    newRows("netamnt") = NetAmnt
                    newRows("retamnt") = Retamnt
                    newRows("ptpay") = NetAmnt
                    newRows("creamnt") = "0.00"
                    newRows("pkgamnt") = "0.00"
                    NewMainDt.Rows.Add(newRows)
                    Slno1 = Slno1 + 1
                Next
                ' Binding must happen before the footer totals because they are read back from the
                ' rendered input controls, not from NewMainDt.
                rptMainData.DataSource = NewMainDt
                rptMainData.DataBind()
                Dim FootGrAmt As Decimal = Nothing
                Dim FootNetAmnt As Decimal = Nothing
                Dim FootDisAmnt As Decimal = Nothing

                Dim FootRetAmnt As Decimal = Nothing
                Dim FootPtPay As Decimal = Nothing
                Dim FootcrAmnt As Decimal = Nothing
                Dim FootPkgAmnt As Decimal = Nothing
                With rptMainData
                    ' Each running total is rounded to decimalcount after every addition, so the
                    ' footer reflects the rounded amounts as displayed, not an unrounded sum.
                    For r As Integer = 0 To rptMainData.Items.Count - 1
                        FootGrAmt = Math.Round(FootGrAmt + Convert.ToDecimal(DirectCast(rptMainData.Items(r).FindControl("tblGrossamnt"), HtmlInputText).Value), decimalcount)
                        FootNetAmnt = Math.Round(FootNetAmnt + Convert.ToDecimal(DirectCast(rptMainData.Items(r).FindControl("tblnetamnt"), HtmlInputText).Value), decimalcount)
                        FootDisAmnt = Math.Round(FootDisAmnt + Convert.ToDecimal(DirectCast(rptMainData.Items(r).FindControl("tbldiscount"), HtmlInputText).Value), decimalcount)
                        FootPtPay = Math.Round(FootPtPay + Convert.ToDecimal(DirectCast(rptMainData.Items(r).FindControl("tblptpay"), HtmlInputText).Value), decimalcount)
                        FootcrAmnt = Math.Round(FootcrAmnt + Convert.ToDecimal(DirectCast(rptMainData.Items(r).FindControl("tblcreamnt"), HtmlInputText).Value), decimalcount)
                        FootPkgAmnt = Math.Round(FootPkgAmnt + Convert.ToDecimal(DirectCast(rptMainData.Items(r).FindControl("tblpkgamnt"), HtmlInputText).Value), decimalcount)
                        FootRetAmnt = Math.Round(FootRetAmnt + Convert.ToDecimal(DirectCast(rptMainData.Items(r).FindControl("tblretamnt"), HtmlInputText).Value), decimalcount)
                    Next
                End With

                ' The total labels are located with FindControl under the first child of the
                ' repeater's first item, which is where the template places the MainFoot labels.
                With rptMainData.Controls(0).Controls(0)
                    DirectCast(.FindControl("MainFootGrAmt"), Label).Text = FootGrAmt
                    DirectCast(.FindControl("MainFootCredit"), Label).Text = FootcrAmnt
                    DirectCast(.FindControl("MainFootDiscount"), Label).Text = FootDisAmnt
                    DirectCast(.FindControl("MainFootNetAmnt"), Label).Text = FootNetAmnt
                    DirectCast(.FindControl("MainFootPkgAmnt"), Label).Text = FootPkgAmnt
                    DirectCast(.FindControl("MainFootPatientPay"), Label).Text = FootPtPay
                    DirectCast(.FindControl("MainFootReturn"), Label).Text = FootRetAmnt
                End With

                txtnetamnt.Value = FootNetAmnt
                txtnoninsured.Value = TotNonInsAmnt
                txtadvcol.Value = advamnt

                ' The summary boxes treat the non-insured total as the bill gross; patient payable
                ' is that total less the advance collected, e.g. 5000 - 2000 = 3000, rounded to
                ' decimalcount.
                Dim tot As Double = 0
                tot = TotNonInsAmnt
                txtgrossamnt.Value = tot
                txtgrossamnt2.Value = tot
                txtpatpay.Value = Math.Round(tot - Convert.ToDecimal(IIf(txtadvcol.Value = "", "0", txtadvcol.Value)), decimalcount)
                txtcreamnt.Value = TotCrAmnt
            End If
            _genFunc.RunScript(Me, "$('#SummaryDiv').height($(window).height() - 80);", False)
            _genFunc.RunScript(Me, "setPageNation();", False)
        Catch ex As Exception
            ' Any failure in the load shows a generic warning and logs the method name, message
            ' and source; what was bound before the failure stays on screen.
            _genFunc.RunScript(Me, "ShowError('Warning','Cannot load the bill');", False)
            _genFunc.AddToLogFile("IPBillEdit.aspx.vb; Method Name : " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception Name: " & ex.Message & " Exception Source : " & ex.Source, "", "", Nothing)
        End Try
    End Sub
    Protected Sub btnAdvance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdvance.Click
        ' Advance entries are read using the admission number kept in hdIpno, so the patient
        ' search must have run first in this session of the page.
        Dim advanceDt As DataTable = _billEditBll.GetBillEditAdvanceData(hdIpno.Value)
        If advanceDt.Rows.Count > 0 Then
            rptAdvance.DataSource = advanceDt
            rptAdvance.DataBind()
            _genFunc.RunScript(Me, "$('#Advdialog').dialog('open');", False)
        Else
            _genFunc.RunScript(Me, "ShowError('Warning','No advance entries found');", False)
        End If

        _genFunc.RunScript(Me, "$('#SummaryDiv').height($(window).height() - 50);", True)
        _genFunc.RunScript(Me, "setPageNation3();", False)
    End Sub
    Protected Sub btLabBill_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btLabBill.Click
        Dim BmcSlno As String = ""

        ' The lab-bill list for the admission and upto date goes into the field dt; its first row
        ' supplies DmcSlNo, which stays empty when there are no rows.
        dt = _billEditBll.GetBillEditLabData(hdIpno.Value, hdUpToDate.Value, "")
        If dt.Rows.Count > 0 Then
            DmcSlNo = dt.Rows(0)("dmc_slno").ToString()
        End If
        ' LabDt holds the bill-level rows shown in the upper lab grid, and its column sums fill
        ' the footer labels straight from the data table.
        LabDt = _billEditBll.GetBillEditLabTopData(hdIpno.Value, DmcSlNo)

        If LabDt.Rows.Count > 0 Then

            rptLabBills.DataSource = LabDt
            rptLabBills.DataBind()

            With rptLabBills.Controls(0).Controls(0)
                DirectCast(.FindControl("FootGrAmt"), Label).Text = LabDt.Compute("sum(BMN_GROAMT)", "")
                DirectCast(.FindControl("FootrDiscount"), Label).Text = LabDt.Compute("sum(BMN_DISAMT)", "")
                DirectCast(.FindControl("FootrRefund"), Label).Text = LabDt.Compute("sum(BMN_REFUND)", "")
                DirectCast(.FindControl("FootrNetAmnt"), Label).Text = LabDt.Compute("sum(BMN_NETAMT)", "")
                DirectCast(.FindControl("FootrCoPay"), Label).Text = LabDt.Compute("sum(RPN_TOTCOPAYMENT)", "")
                DirectCast(.FindControl("FootrPatientPay"), Label).Text = LabDt.Compute("sum(RPN_PTPAYABLE)", "")
                DirectCast(.FindControl("FootrCredit"), Label).Text = LabDt.Compute("sum(BMN_CREDIT)", "")
            End With
            ' The lower grid starts on the line items of the last bill in LabDt; picking another
            ' bill later goes through btLabBillDetl_Click.
            BmcSlno = LabDt.Rows(LabDt.Rows.Count - 1)("BMC_SLNO").ToString()
            dt = _billEditBll.GetBillEditLabDetlData(BmcSlno)
            rptLabBillBottom.DataSource = dt
            rptLabBillBottom.DataBind()

            _genFunc.RunScript(Me, "$('#labdialog').dialog('open');", False)
            _genFunc.RunScript(Me, "setPageNation1();", False)

            _genFunc.RunScript(Me, "$('#SummaryDiv').height($(window).height() - 50);", True)
            _genFunc.RunScript(Me, "setPageNation();", False)
        Else
            _genFunc.RunScript(Me, "ShowError('Warning', 'No laboratary bills');", False)
        End If

    End Sub
    Protected Sub btLabBillDetl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btLabBillDetl.Click
        ' Reloads the lower lab grid for the bill number the client stored in hdBmcSlNo, replacing
        ' any unsaved edits shown there.
        Dim detlDt As DataTable = _billEditBll.GetBillEditLabDetlData(hdBmcSlNo.Value)
        rptLabBillBottom.DataSource = detlDt
        rptLabBillBottom.DataBind()
        _genFunc.RunScript(Me, "setPageNation1();", False)
    End Sub
    ''' <summary>
    ''' Handles the two commands of the lab detail grid: EditItem copies a line into the footer
    ''' editors, and AddRow writes the footer back as a new or replaced line and recomputes that
    ''' bill's totals and the grand totals.
    ''' </summary>
    Protected Sub rptLabBillBottom_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptLabBillBottom.ItemCommand
        Dim bottomDt As New DataTable
        Dim lineSlno As Integer = 0
        Dim Editcnt As Integer = 0
        Dim copamnt As Double = Nothing
        Dim gamt As Double = Nothing
        Dim disamt As Double = Nothing
        Dim Refund As Double = Nothing
        Dim netamnt As Double = Nothing
        Dim cop As Double = Nothing
        Dim PatPayAmnt As Double = Nothing
        Dim credit As Double = Nothing
        Dim r As DataRow
        ' bottomDt is rebuilt from what the grid currently shows, since nothing from the previous
        ' request is kept server-side; the three amount columns are typed Double so that Compute
        ' can sum them.
        bottomDt.Columns.Add("Slno")
        bottomDt.Columns.Add("bmc_slno")
        bottomDt.Columns.Add("pdc_desc")
        bottomDt.Columns.Add("pdn_qty")
        bottomDt.Columns.Add("pdn_rate")
        bottomDt.Columns.Add("BMN_DISPER")
        bottomDt.Columns.Add("bmn_disamt")
        bottomDt.Columns.Add("BMN_NETAMT")
        bottomDt.Columns.Add("RPN_COPAYMENTPER")
        bottomDt.Columns.Add("RPN_COPAYMENT")
        bottomDt.Columns.Add("rpc_scheme")
        bottomDt.Columns("bmn_disamt").DataType = GetType(Double)
        bottomDt.Columns("BMN_NETAMT").DataType = GetType(Double)
        bottomDt.Columns("RPN_COPAYMENT").DataType = GetType(Double)
        If e.CommandName = "AddRow" Then
            With rptLabBillBottom
                ' Each existing line is copied from its hidden inputs and renumbered from 1, so
                ' Slno always matches grid position after a rebuild.
                For i As Integer = 0 To rptLabBillBottom.Items.Count - 1
                    r = bottomDt.NewRow
                    lineSlno = lineSlno + 1
                    r("Slno") = lineSlno
                    r("bmc_slno") = DirectCast(.Items(i).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                    r("pdc_desc") = DirectCast(.Items(i).FindControl("hidPdcDesc"), HtmlInputHidden).Value
                    r("pdn_qty") = DirectCast(.Items(i).FindControl("hidPdnQty"), HtmlInputHidden).Value
                    r("pdn_rate") = DirectCast(.Items(i).FindControl("hidPdnRate"), HtmlInputHidden).Value
                    r("BMN_DISPER") = DirectCast(.Items(i).FindControl("hidBmnDisper"), HtmlInputHidden).Value
                    r("bmn_disamt") = Val(DirectCast(.Items(i).FindControl("hidDisAmnt"), HtmlInputHidden).Value.Trim())
                    r("BMN_NETAMT") = DirectCast(.Items(i).FindControl("hidNetAmnt"), HtmlInputHidden).Value
                    r("RPN_COPAYMENTPER") = DirectCast(.Items(i).FindControl("hidCoPaymentPer"), HtmlInputHidden).Value
                    r("RPN_COPAYMENT") = DirectCast(.Items(i).FindControl("hidCoPayment"), HtmlInputHidden).Value
                    r("rpc_scheme") = DirectCast(.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value

                    ' copamnt collects the patient-payable share: scheme "Y" lines add their
                    ' co-payment and "N" lines add their whole net, while other flags add nothing.
                    ' The line being edited is skipped here because the footer's values replace it
                    ' below.
                    If lineSlno <> Val(hdSelectedSlNo.Value) Then
                        If DirectCast(.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value = "Y" Then
                            copamnt = copamnt + Convert.ToDouble(DirectCast(.Items(i).FindControl("hidCoPayment"), HtmlInputHidden).Value)
                        ElseIf DirectCast(.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value = "N" Then
                            copamnt = copamnt + Convert.ToDouble(DirectCast(.Items(i).FindControl("hidNetAmnt"), HtmlInputHidden).Value)
                        End If
                    End If

                    bottomDt.Rows.Add(r)
                Next
            End With
            ' The footer is the repeater's last child item; its editors hold the line being added
            ' or the line chosen through EditItem.
            With rptLabBillBottom.Controls(rptLabBillBottom.Controls.Count - 1).Controls(0)
                r = bottomDt.NewRow
                lineSlno = lineSlno + 1

                ' When the edit flag is "E" and a line with the footer's Slno exists, r points at
                ' that existing row and is overwritten in place (Editcnt = 1); otherwise a fresh
                ' row is numbered after the last line and appended.
                If Not bottomDt.Select("Slno='" & DirectCast(.FindControl("hidFootSlNo"), HtmlInputHidden).Value & "'").Count = 0 And HidRptLabBottomEdit.Value = "E" Then
                    r = bottomDt.Select("Slno='" & DirectCast(.FindControl("hidFootSlNo"), HtmlInputHidden).Value & "'").FirstOrDefault
                    Editcnt = 1
                Else
                    r("Slno") = lineSlno
                End If
                r("bmc_slno") = DirectCast(.FindControl("hidFootBmcSlno"), HtmlInputHidden).Value
                r("pdc_desc") = DirectCast(.FindControl("lblFooterDesc"), Label).Text
                r("pdn_qty") = DirectCast(.FindControl("txtFooterQty"), TextBox).Text
                r("pdn_rate") = DirectCast(.FindControl("txtFooterRate"), TextBox).Text
                r("BMN_DISPER") = DirectCast(.FindControl("txtFooterDis"), TextBox).Text
                r("bmn_disamt") = Val(DirectCast(.FindControl("txtFooterDisAmnt"), TextBox).Text.Trim)
                r("BMN_NETAMT") = Val(DirectCast(.FindControl("txtFooterAmount"), TextBox).Text.Trim)
                r("RPN_COPAYMENTPER") = DirectCast(.FindControl("txtFooterCoPercent"), TextBox).Text
                r("RPN_COPAYMENT") = Val(DirectCast(.FindControl("txtFooterCoPaymnt"), TextBox).Text.Trim)
                r("rpc_scheme") = DirectCast(.FindControl("HidFooterScheme"), HtmlInputHidden).Value
                If Not Editcnt = 1 Then
                    bottomDt.Rows.Add(r)
                End If
                bottomDt.AcceptChanges()

                If DirectCast(.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "Y" Then
                    copamnt = copamnt + Convert.ToDouble(DirectCast(.FindControl("txtFooterCoPaymnt"), TextBox).Text)
                ElseIf DirectCast(.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "N" Then
                    copamnt = copamnt + Convert.ToDouble(DirectCast(.FindControl("txtFooterAmount"), TextBox).Text)
                End If

            End With
            Dim sumDis As Double = 0
            Dim sumAmnt As Double = 0
            Dim sumcoPaymnt As Double = 0
            ' Compute over the typed columns gives the bill's new discount, net and co-payment;
            ' with nets 400, 100 and 200 the net is 700.
            sumDis = bottomDt.Compute("sum(bmn_disamt)", "")
            sumAmnt = bottomDt.Compute("sum(BMN_NETAMT)", "")
            sumcoPaymnt = bottomDt.Compute("sum(RPN_COPAYMENT)", "")
            With rptLabBills
                For i As Integer = 0 To rptLabBills.Items.Count - 1
                    ' Only the upper-grid row whose bill number matches hdSelectdBmcSlno is
                    ' updated: patient payable becomes copamnt and credit is net minus it, 700 -
                    ' 160 = 540 in the example.
                    If DirectCast(.Items(i).FindControl("hdLabBmcSlno"), HtmlInputHidden).Value = hdSelectdBmcSlno.Value Then
                        DirectCast(.Items(i).FindControl("lbDisAmnt"), Label).Text = sumDis
                        DirectCast(.Items(i).FindControl("lbNetAmnt"), Label).Text = sumAmnt
                        DirectCast(.Items(i).FindControl("lbTotCopayment"), Label).Text = sumcoPaymnt
                        DirectCast(.Items(i).FindControl("lbPtPayable"), Label).Text = copamnt
                        DirectCast(.Items(i).FindControl("lbCredit"), Label).Text = sumAmnt - copamnt
                    End If
                    ' All upper rows, changed or not, are summed afresh from their labels, so the
                    ' grand totals always agree with the per-bill figures on screen.
                    gamt = gamt + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbGroAmnt"), Label).Text)
                    disamt = disamt + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbDisAmnt"), Label).Text)
                    Refund = Refund + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbRefund"), Label).Text)
                    netamnt = netamnt + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbNetAmnt"), Label).Text)
                    cop = cop + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbTotCopayment"), Label).Text)
                    PatPayAmnt = PatPayAmnt + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbPtPayable"), Label).Text)
                    credit = credit + Convert.ToDouble(DirectCast(.Items(i).FindControl("lbCredit"), Label).Text)
                Next
            End With
            With rptLabBills.Controls(0).Controls(0)
                DirectCast(.FindControl("FootGrAmt"), Label).Text = gamt
                DirectCast(.FindControl("FootrDiscount"), Label).Text = disamt
                DirectCast(.FindControl("FootrRefund"), Label).Text = Refund
                DirectCast(.FindControl("FootrNetAmnt"), Label).Text = netamnt
                DirectCast(.FindControl("FootrCoPay"), Label).Text = cop
                DirectCast(.FindControl("FootrPatientPay"), Label).Text = PatPayAmnt
                DirectCast(.FindControl("FootrCredit"), Label).Text = credit
            End With


            rptLabBillBottom.DataSource = bottomDt
            rptLabBillBottom.DataBind()
            ' The edit flag is cleared after every AddRow, so the next AddRow appends unless
            ' EditItem is used again first.
            HidRptLabBottomEdit.Value = " "
        End If
        If e.CommandName = "EditItem" Then HidRptLabBottomEdit.Value = "E"
        If e.CommandName = "EditItem" Then
            With rptLabBillBottom
                For i As Integer = 0 To rptLabBillBottom.Items.Count - 1
                    ' The clicked line is found by comparing the command argument with each item's
                    ' HidSlNo, then its values are copied into the footer controls.
                    If e.CommandArgument = DirectCast(.Items(i).FindControl("HidSlNo"), HtmlInputHidden).Value Then
                        With rptLabBillBottom.Controls(rptLabBillBottom.Controls.Count - 1).Controls(0)
                            DirectCast(.FindControl("hidFootSlNo"), HtmlInputHidden).Value = DirectCast(rptLabBillBottom.Items(i).FindControl("HidSlNo"), HtmlInputHidden).Value
                            DirectCast(.FindControl("hidFootBmcSlno"), HtmlInputHidden).Value = DirectCast(rptLabBillBottom.Items(i).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                            DirectCast(.FindControl("lblFooterDesc"), Label).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidPdcDesc"), HtmlInputHidden).Value
                            DirectCast(.FindControl("txtFooterQty"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidPdnQty"), HtmlInputHidden).Value
                            DirectCast(.FindControl("txtFooterRate"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidPdnRate"), HtmlInputHidden).Value
                            DirectCast(.FindControl("txtFooterDis"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidBmnDisper"), HtmlInputHidden).Value
                            DirectCast(.FindControl("txtFooterDisAmnt"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidDisAmnt"), HtmlInputHidden).Value
                            DirectCast(.FindControl("txtFooterAmount"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidNetAmnt"), HtmlInputHidden).Value

                            ' The co-pay percentage box is only editable for lines that already
                            ' have a co-pay percentage above zero; the line's value must be
                            ' numeric or the conversion throws.
                            If Convert.ToDouble(DirectCast(rptLabBillBottom.Items(i).FindControl("hidCoPaymentPer"), HtmlInputHidden).Value) > 0 Then
                                DirectCast(.FindControl("txtFooterCoPercent"), TextBox).Enabled = True
                            Else
                                DirectCast(.FindControl("txtFooterCoPercent"), TextBox).Enabled = False
                            End If

                            DirectCast(.FindControl("txtFooterCoPercent"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidCoPaymentPer"), HtmlInputHidden).Value
                            DirectCast(.FindControl("txtFooterCoPaymnt"), TextBox).Text = DirectCast(rptLabBillBottom.Items(i).FindControl("hidCoPayment"), HtmlInputHidden).Value
                            If DirectCast(rptLabBillBottom.Items(i).FindControl("hidScheme"), HtmlInputHidden).Value = "N" Then
                                DirectCast(.FindControl("cbFooterScheme"), CheckBox).Checked = False
                                DirectCast(.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "N"
                            Else
                                DirectCast(.FindControl("cbFooterScheme"), CheckBox).Checked = True
                                DirectCast(.FindControl("HidFooterScheme"), HtmlInputHidden).Value = "Y"
                            End If
                            ' Remembering the bill and line numbers lets the next AddRow update
                            ' the right upper-grid row and leave the edited line out of the share
                            ' total.
                            hdSelectdBmcSlno.Value = DirectCast(rptLabBillBottom.Items(i).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                            hdSelectedSlNo.Value = DirectCast(rptLabBillBottom.Items(i).FindControl("HidSlNo"), HtmlInputHidden).Value
                        End With
                    End If
                Next
            End With
        End If

        _genFunc.RunScript(Me, "setPageNation1();", False)
    End Sub
    ''' <summary>
    ''' Recalculates the footer line from quantity, rate, discount percent and co-pay percent; the
    ''' text boxes are converted to Double on assignment, so each must hold a number.
    ''' </summary>
    Protected Sub btLabBottomRate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btLabBottomRate.Click
        Dim disPer As Double = 0
        Dim disAmnt As Double = 0
        Dim rate As Double = 0
        Dim qty As Double = 0
        Dim GrossAmnt As Double = 0
        Dim NetAmnt As Double = 0
        Dim CoP As Double = 0
        Dim CoPAmt As Double = 0
        Dim IPLCO_TYPE As String = ""
        With rptLabBillBottom.Controls(rptLabBillBottom.Controls.Count - 1).Controls(0)
            qty = DirectCast(.FindControl("txtFooterQty"), TextBox).Text
            rate = DirectCast(.FindControl("txtFooterRate"), TextBox).Text
            disPer = DirectCast(.FindControl("txtFooterDis"), TextBox).Text
            disAmnt = DirectCast(.FindControl("txtFooterDisAmnt"), TextBox).Text
            CoP = DirectCast(.FindControl("txtFooterCoPercent"), TextBox).Text

            ' Example: qty 2, rate 250 and 10% discount give gross 500, discount 50 and net 450.
            disAmnt = rate * qty * disPer / 100
            NetAmnt = (rate * qty) - disAmnt
            GrossAmnt = rate * qty

            ' Co-payment is only computed for a positive percentage. The patient's co-pay basis
            ' picks the base: "N" uses net and "G" uses gross, so 20% gives 90 or 100 in the
            ' example; any other basis leaves it at zero.
            If CoP > 0 Then
                IPLCO_TYPE = _billEditBll.GetBillEditInsuraceCopay(hdPtno.Value)
                If IPLCO_TYPE = "N" Then
                    CoPAmt = NetAmnt * CoP / 100
                ElseIf IPLCO_TYPE = "G" Then
                    CoPAmt = GrossAmnt * CoP / 100
                End If
            End If

            DirectCast(.FindControl("txtFooterDisAmnt"), TextBox).Text = disAmnt
            DirectCast(.FindControl("txtFooterAmount"), TextBox).Text = NetAmnt
            DirectCast(.FindControl("txtFooterCoPaymnt"), TextBox).Text = CoPAmt
        End With

    End Sub
    ''' <summary>
    ''' Saving builds one record per upper-grid lab bill, taking its amounts from the labels, so the
    ''' figures saved are the ones recomputed on screen by the AddRow command.
    ''' </summary>
    Protected Sub btnLabSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLabSave.Click

        Dim applog As New ApplogDto
        Dim billedits As New List(Of BillEditDto)
        Dim billeditdetails As List(Of BillEditDto)
        For itms As Integer = 0 To rptLabBills.Items.Count - 1
            Dim billedit As New BillEditDto
            billeditdetails = New List(Of BillEditDto)
            billedit.BMN_GROAMT = DirectCast(rptLabBills.Items(itms).FindControl("lbGroAmnt"), Label).Text
            billedit.BMN_NETAMT = DirectCast(rptLabBills.Items(itms).FindControl("lbNetAmnt"), Label).Text
            billedit.BMN_DISAMT = DirectCast(rptLabBills.Items(itms).FindControl("lbDisAmnt"), Label).Text
            billedit.RPN_PTPAYABLE = DirectCast(rptLabBills.Items(itms).FindControl("lbPtPayable"), Label).Text
            billedit.RPN_TOTCOPAYMENT = DirectCast(rptLabBills.Items(itms).FindControl("lbTotCopayment"), Label).Text
            billedit.BMN_CREDIT = DirectCast(rptLabBills.Items(itms).FindControl("lbCredit"), Label).Text
            ' The collected amount is set to the patient payable figure shown for the bill.
            billedit.BMN_COLLECTED = DirectCast(rptLabBills.Items(itms).FindControl("lbPtPayable"), Label).Text
            billedit.BMC_RECEDITED = "From Dischage Bill Edit"
            billedit.BMC_SLNO = DirectCast(rptLabBills.Items(itms).FindControl("hdLabBmcSlno"), HtmlInputHidden).Value
            billedit.Pt_no = hdPtno.Value
            billedit.MH_CODE = Session("HoCode").ToString
            billedit.UserCode = Session("UserCode").ToString
            ' The bill amount stored before the change is read from the business layer for each
            ' bill before anything is saved.
            billedit.APC_BEFORE = _billEditBll.GetBillAmount(DirectCast(rptLabBills.Items(itms).FindControl("hdLabBmcSlno"), HtmlInputHidden).Value)
            ' Detail records are only taken from lines in the lower grid whose bill number
            ' matches, so bills whose lines are not currently shown are sent with an empty detail
            ' list.
            For itms1 As Integer = 0 To rptLabBillBottom.Items.Count - 1
                If DirectCast(rptLabBillBottom.Items(itms1).FindControl("hidBmcSlNo"), HtmlInputHidden).Value <> billedit.BMC_SLNO Then Continue For
                Dim billeditdetail As New BillEditDto
                billeditdetail.MH_CODE = Session("HoCode")
                billeditdetail.BMC_SLNO = DirectCast(rptLabBillBottom.Items(itms1).FindControl("hidBmcSlNo"), HtmlInputHidden).Value
                billeditdetail.BMN_NETAMT = DirectCast(rptLabBillBottom.Items(itms1).FindControl("hidNetAmnt"), HtmlInputHidden).Value
                billeditdetail.BMN_DISPER = DirectCast(rptLabBillBottom.Items(itms1).FindControl("hidBmnDisper"), HtmlInputHidden).Value
                billeditdetail.BMN_DISAMT = DirectCast(rptLabBillBottom.Items(itms1).FindControl("hidDisAmnt"), HtmlInputHidden).Value
                billeditdetail.RPN_COPAYMENT = DirectCast(rptLabBillBottom.Items(itms1).FindControl("hidCoPayment"), HtmlInputHidden).Value
                billeditdetails.Add(billeditdetail)
            Next
            billedit.billEditDtoList = billeditdetails
            billedits.Add(billedit)
        Next
        ' All bills go to the business layer in one call with a new, empty application-log object;
        ' the result only chooses which message the user sees.
        If _billEditBll.SaveBillEditLabBill(applog, billedits) Then
            _genFunc.RunScript(Me, "ShowError('Info','Data updated successfully');", False)
            _genFunc.RunScript(Me, "setPageNation();", True)
        Else
            _genFunc.RunScript(Me, "ShowError('Warning','Cannot be save');", False)
            _genFunc.RunScript(Me, "setPageNation();", True)
        End If

    End Sub
    Protected Sub btPharmBill_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPharmBill.Click
        Dim pharmDt As DataTable
        Dim NonIns_CESS As Decimal = Nothing
        Dim NonIns_Tax As Decimal = Nothing
        Dim Ins_Tax As Decimal = Nothing
        Dim NonIns_NetCess As Decimal = Nothing
        Dim Ins_NetTax As Decimal = Nothing
        Dim TAX_RET As Decimal = Nothing
        Dim CESS_RET As Decimal = Nothing
        Dim Ins_NetCess As Decimal = Nothing
        Dim NonIns_NetTax As Decimal = Nothing
        Dim In_TAX_RET As Decimal = Nothing
        Dim IN_CESS_RET As Decimal = Nothing
        Dim IN_CESS As Decimal = Nothing
        ' Pharmacy bills for the admission are read once; tax and cess are summed separately for
        ' non-insured and insured parts along with their returns.
        pharmDt = objdisbil.GET_PBILLDATA(hdIpno.Value, "")
        If pharmDt.Rows.Count > 0 Then
            For G As Integer = 0 To pharmDt.Rows.Count - 1
                NonIns_CESS = NonIns_CESS + Convert.ToDecimal(pharmDt.Rows(G)("NONINSCESS").ToString())
                NonIns_Tax = NonIns_Tax + Convert.ToDecimal(pharmDt.Rows(G)("NONINSTAX").ToString())
                Ins_Tax = Ins_Tax + Convert.ToDecimal(pharmDt.Rows(G)("INSTAX").ToString())
                IN_CESS = IN_CESS + Convert.ToDecimal(pharmDt.Rows(G)("INSCESS").ToString())
                ' Blank return amounts are read as zero before conversion, so bills without
                ' returns do not stop the total.
                TAX_RET = TAX_RET + Convert.ToDecimal(IIf(IsDBNull(pharmDt.Rows(G)("NONINSTAXRET").ToString()), "0", IIf(pharmDt.Rows(G)("NONINSTAXRET").ToString() = "", "0", pharmDt.Rows(G)("NONINSTAXRET").ToString())))
                CESS_RET = CESS_RET + Convert.ToDecimal(IIf(IsDBNull(pharmDt.Rows(G)("NONINSCESSRET").ToString()), "0", IIf(pharmDt.Rows(G)("NONINSCESSRET").ToString() = "", "0", pharmDt.Rows(G)("NONINSCESSRET").ToString())))
                In_TAX_RET = In_TAX_RET + Convert.ToDecimal(IIf(IsDBNull(pharmDt.Rows(G)("INSTAXRET").ToString()), "0", IIf(pharmDt.Rows(G)("INSTAXRET").ToString() = "", "0", pharmDt.Rows(G)("INSTAXRET").ToString())))
                IN_CESS_RET = IN_CESS_RET + Convert.ToDecimal(IIf(IsDBNull(pharmDt.Rows(G)("INSCESSRET").ToString()), "0", IIf(pharmDt.Rows(G)("INSCESSRET").ToString() = "", "0", pharmDt.Rows(G)("INSCESSRET").ToString())))
            Next
            ' Each net figure is the sum less its returns. Example: non-insured tax 120 with 20
            ' returned and cess 12 with 2 returned give 100 and 10.
            NonIns_NetCess = NonIns_CESS - CESS_RET
            Ins_NetTax = Ins_Tax - In_TAX_RET
            NonIns_NetTax = NonIns_Tax - TAX_RET
            Ins_NetCess = IN_CESS - IN_CESS_RET
            ' Only the non-insured net cess and tax reach the screen, 110 in the example above.
            txtvatcess.Value = NonIns_NetCess + NonIns_NetTax
            rptpharm.DataSource = pharmDt
            rptpharm.DataBind()
            _genFunc.RunScript(Me, "$('#PBdialog').dialog('open');", False)
            _genFunc.RunScript(Me, "$('#SummaryDiv').height($(window).height() - 50);", True)
            _genFunc.RunScript(Me, "setPageNation2();", False)
        Else
            _genFunc.RunScript(Me, "ShowError('Warning', 'No pharmacy bills');", False)
        End If
    End Sub

    Protected Sub btRoomRent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btRoomRent.Click

        _genFunc.RunScript(Me, "$('#RmRentDialog').dialog('open');", False)
        _genFunc.RunScript(Me, "setPageNation1();", False)
        _genFunc.RunScript(Me, "$('#SummaryDiv').height($(window).height() - 50);", True)
        ' The admission number is looked up again from the patient number in hdPtno because the
        ' page field does not survive between requests.
        ipno = _billEditBll.findIpno(hdPtno.Value)

        GetRoomRentDetails(ipno)
        _genFunc.RunScript(Me, "setPageNation4();", False)
    End Sub
    ''' <summary>
    ''' Builds the room-stay grid for an admission: one row per allocation with bed, room type,
    ''' dates, patient type, rent and days, then sorts by occupation date and binds it.
    ''' </summary>
    Private Sub GetRoomRentDetails(ByVal ipno As String)
        Try
            Dim dtdata As New DataTable
            Dim dr As DataRow
            Dim l_objRent As New ApproximateBLL

            Dim RM_SLNO As String = ""
            Dim OCC_BY As String = ""
            Dim dtDet As Date
            Dim RmRent, dec_days As Decimal
            Dim dtrentdetl As DataTable

            Dim DisAmnt As Decimal
            ' The room number and occupant are passed unset and the date is left at its default
            ' value, so the call is keyed by the admission number and hospital code.
            Dim dtRmRentDays As DataTable = l_objRent.GetPatientRommRentDetailBilEdit(RM_SLNO, OCC_BY, ipno, Session("HoCode").ToString, dtDet)
            If dtRmRentDays.Rows.Count > 0 Then
                Dim Out_Tgross, Out_Tdisamt As Decimal
                dtdata.Columns.Add("Slno")
                dtdata.Columns.Add("rm_slno")
                dtdata.Columns.Add("BDC_NO")
                dtdata.Columns.Add("rtc_desc")
                dtdata.Columns.Add("RMD_OCCUPDATE")
                dtdata.Columns.Add("RMD_RELESEDATE")
                dtdata.Columns.Add("PATIENTTYPE")
                dtdata.Columns.Add("Rent")
                dtdata.Columns.Add("Days")
                Dim dv As DataView

                For l As Integer = 0 To dtRmRentDays.Rows.Count - 1
                    DisAmnt = 0.0
                    ' The allocation's room number is passed wrapped in single quotes. Rent and
                    ' days come from the first returned category row; with no row both are zero.
                    Dim dtOccupby As DataTable = l_objRent.GetCategoryForRoomRent(ipno, Session("HoCode").ToString, "'" & dtRmRentDays.Rows(l)("RM_SLNO").ToString & "'")
                    If dtOccupby.Rows.Count > 0 Then
                        RmRent = l_objRent.GetPatientRommRentAmount(dtOccupby.Rows(0)("RM_SLNO").ToString, dtOccupby.Rows(0)("RMC_OCCUPBY").ToString, ipno, Session("HoCode").ToString)
                        dec_days = l_objRent.GetPatientRommRentDays(dtOccupby.Rows(0)("RM_SLNO").ToString, dtOccupby.Rows(0)("RMC_OCCUPBY").ToString, ipno, Session("HoCode").ToString)
                    Else
                        RmRent = 0.0
                        dec_days = 0.0
                    End If

                    dr = dtdata.NewRow()
                    dr("Slno") = l + 1
                    dr("rm_slno") = dtRmRentDays.Rows(l)("rm_slno").ToString()
                    dr("BDC_NO") = dtRmRentDays.Rows(l)("BDC_NO").ToString()
                    dr("rtc_desc") = dtRmRentDays.Rows(l)("rtc_desc").ToString()
                    dr("RMD_OCCUPDATE") = dtRmRentDays.Rows(l)("RMD_OCCUPDATE").ToString()
                    dr("RMD_RELESEDATE") = dtRmRentDays.Rows(l)("RMD_RELESEDATE").ToString()
                    dr("PATIENTTYPE") = dtRmRentDays.Rows(l)("PATIENTTYPE").ToString()
                    ' Discount accumulates rent times each discount percentage over 100; rent 1000
                    ' with discounts of 10% and 5% gives 100 + 50 = 150.
                    dtrentdetl = l_objRent.GetRMDiscount(dtRmRentDays.Rows(l)("RM_SLNO").ToString, ipno)
                    If dtrentdetl.Rows.Count > 0 Then
                        For g As Integer = 0 To dtrentdetl.Rows.Count - 1
                            DisAmnt = DisAmnt + (RmRent * Convert.ToDecimal(dtrentdetl.Rows(g)("rdn_discountper").ToString())) / 100

                        Next
                    End If

                    dr("Rent") = RmRent.ToString()
                    dr("Days") = dec_days.ToString()
                    Out_Tgross = Out_Tgross + RmRent
                    Out_Tdisamt = Out_Tdisamt + (DisAmnt)

                    dtdata.Rows.Add(dr)
                Next
                Dim DtrentDetl1 As New DataTable
                ' The table's columns are untyped text, so sorting on RMD_OCCUPDATE orders the
                ' rows by string comparison of the date text.
                dv = New DataView(dtdata)
                dv.Sort = "RMD_OCCUPDATE"
                DtrentDetl1 = dv.ToTable()
                rptRoomRent.DataSource = DtrentDetl1
                rptRoomRent.DataBind()

            End If
        Catch ex As Exception
            ' On failure the patient bill search panel is hidden, a warning is shown and the
            ' exception is logged.
            _genFunc.RunScript(Me, "$('#divPatientBillSerach').css('display', 'none');", True)
            _genFunc.RunScript(Me, "ShowError('Warning','Cannot load the room rent');", False)
            _genFunc.AddToLogFile("IPBillEdit.aspx.vb; Method Name : " & System.Reflection.MethodBase.GetCurrentMethod().Name & ", Exception Name: " & ex.Message & " Exception Source : " & ex.Source, "", "", Nothing)
        End Try
    End Sub
    Protected Sub btRoomRentDetl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btRoomRentDetl.Click
        Dim dtrentdetl As DataTable
        Dim l_objRent As New ApproximateBLL
        ' The chosen room allocation and occupant type come from hidden fields set on the client
        ' when a row of the stay grid is picked.
        Dim rmSlno As String = hdRmcSlno.Value
        Dim ipno1 As String = _billEditBll.findIpno(hdPtno.Value)

        Dim OCCUP_BY As String = hdOccupByRent.Value
        Dim days As Double
        dtrentdetl = l_objRent.GetPatientRentDetail(rmSlno, ipno1)
        ' Display names PATIENT and BYSTANDER are mapped to the codes P and B; any other value is
        ' passed through unchanged.
        If OCCUP_BY = "PATIENT" Then
            OCCUP_BY = "P"
        ElseIf OCCUP_BY = "BYSTANDER" Then
            OCCUP_BY = "B"
        End If
        days = l_objRent.GetPatientRommRentDays(rmSlno, OCCUP_BY, ipno1, Session("HoCode").ToString)
        ' Adding a column with a default value to a table that already has rows fills that value
        ' into every existing row, so every detail line carries the same day count.
        Dim col As New DataColumn("Days", GetType(String))
        col.DefaultValue = days.ToString
        dtrentdetl.Columns.Add(col)

        ' Gross and net columns start empty; their values are computed per item while binding.
        dtrentdetl.Columns.Add("Gross")
        dtrentdetl.Columns.Add("netAmnt")
        rptRmRentDetl.DataSource = dtrentdetl
        rptRmRentDetl.DataBind()
        _genFunc.RunScript(Me, "setPageNation5();", False)
        _genFunc.RunScript(Me, "setPageNation4();", False)
    End Sub
    ''' <summary>
    ''' For data items only, header and footer are skipped, gross is rate times days and net
    ''' subtracts the discount, e.g. 1200 × 2 = 2400 less 200 gives 2200; all three inputs must hold
    ''' numbers.
    ''' </summary>
    Protected Sub rptRmRentDetl_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptRmRentDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            Dim rate As Double = DirectCast(e.Item.FindControl("txtRate"), HtmlInputText).Value
            Dim days As Double = DirectCast(e.Item.FindControl("hdDaysHr"), HtmlInputHidden).Value
            Dim dis As Double = Convert.ToDouble(DirectCast(e.Item.FindControl("txtDisAmnt"), HtmlInputText).Value)

            Dim gross As Double = rate * days
            Dim NetAmnt As Double = gross - dis

            DirectCast(e.Item.FindControl("txtGross"), HtmlInputText).Value = gross
            DirectCast(e.Item.FindControl("txtNetAmnt"), HtmlInputText).Value = NetAmnt

        End If
    End Sub
End Class
