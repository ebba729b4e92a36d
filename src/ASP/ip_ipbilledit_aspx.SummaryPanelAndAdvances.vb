Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ipbilledit_aspx
    Inherits Global.IP_IPBillEdit

    ''' <summary>
    ''' Fills one text box in each rptMainData row with that row's "pkgamnt" value when the row is
    ''' data-bound. It runs once per repeater item, because each item builds its own copy of the
    ''' input and raises its own DataBinding event.
    ''' </summary>
    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As RepeaterItem
        ' The sender is the input whose DataBinding event fired, so the same handler can serve
        ' every row's copy.
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        ' BindingContainer is the RepeaterItem that owns this input; the cast fails with
        ' InvalidCastException if the input is ever placed outside a repeater item template.
        item = CType(input.BindingContainer, RepeaterItem)
        ' DataItem is late-bound, so the "pkgamnt" lookup is resolved at run time against whatever
        ' row object the repeater was bound to, and a missing column fails only then.
        ' Convert.ToString turns a DBNull or Nothing value into an empty string, so a row without
        ' this value shows a blank box rather than throwing.
        input.Value = Convert.ToString(item.DataItem("pkgamnt"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Item template of rptMainData, run once per item to build the controls for one data row.
    ''' Children are appended to the container in call order and render in that order. The literal
    ''' strings between the seven inputs close one table cell and open the next, and the last
    ''' literal closes the final cell and the row. Inserting or removing an input means adjusting
    ''' the neighbouring markup strings to keep the cells balanced.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As Control)
        ' The data-bound literal is appended first, ahead of every input in the row.
        Dim literal As DataBoundLiteralControl = __BuildControl__control19()
        Dim input1, input2, input3, input4, input5, input6, input7 As HtmlInputText
        ' The container passed in is the RepeaterItem being instantiated; viewing it through
        ' IParserAccessor lets children be appended the same way the page parser adds them.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
        input1 = __BuildControl__control20()
        parser.AddParsedSubObject(input1)
        ' This text closes the cell holding input1 and opens the cell that input2 lands in.
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                              "))
        input2 = __BuildControl__control21()
        parser.AddParsedSubObject(input2)
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                            "))
        input3 = __BuildControl__control22()
        parser.AddParsedSubObject(input3)
        parser.AddParsedSubObject(New LiteralControl("                                                 " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                             "))
        input4 = __BuildControl__control23()
        parser.AddParsedSubObject(input4)
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                            "))
        input5 = __BuildControl__control24()
        parser.AddParsedSubObject(input5)
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                            "))
        input6 = __BuildControl__control25()
        parser.AddParsedSubObject(input6)
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                            "))
        input7 = __BuildControl__control26()
        parser.AddParsedSubObject(input7)
        ' Closing markup for the row; it has to follow input7 so the row ends after the seventh
        ' cell.
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            </td>                                        " & vbCrLf & "                                        </tr>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Footer template of rptMainData. It emits only the closing table tag, so the table it ends
    ''' has to be opened earlier and stay open across all item rows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control27(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </table>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Creates the rptMainData repeater and wires its three templates. Header and footer templates
    ''' are instantiated once each, and the item template once per row of the bound data source.
    ''' With an empty data source only the header and footer render.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlrptMainData() As Repeater
        Dim ctl As Repeater = New Repeater()
        ' The page field is assigned before the templates are set, so page code using rptMainData
        ' works on this exact instance.
        rptMainData = ctl
        ctl.TemplateControl = Me
        ctl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        ctl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18))
        ctl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control27))
        ctl.ID = "rptMainData"
        Return ctl
    End Function

    ''' <summary>
    ''' Content template of UpdatePanel1, holding the billing form. It builds the patient ID entry
    ''' and action buttons, a run of hidden fields, a table of text boxes for patient and amount
    ''' details, and finally rptMainData. Each control comes from its own builder and is appended
    ''' right after the markup that precedes it, so the call order here is the render order; moving
    ''' a call moves the control on the page.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim ctlTxtPatientID As HtmlInputText
        Dim ctlButton6 As Button
        Dim ctlHdIpno, ctlHdPtno, ctlHdDoCode, ctlHdAdmDate, ctlHdUpToDate, ctlHdBmcSlNo, ctlHdRmcSlno, ctlHdOccupByRent, ctlHdCoPayBasedOn As HtmlInputHidden
        Dim ctlBtnPatientSearch As Button
        Dim ctlHdSelectdBmcSlno, ctlHdSelectedSlNo, ctlHdLabDetlEdited As HtmlInputHidden
        Dim ctlTxtAdmDate, ctlTxtDate, ctlTxtUpto, ctlTxtSaltn, ctlTxtName As HtmlInputText
        Dim ctlLblPolicy As HtmlGenericControl
        Dim ctlTxtCategory As HtmlInputText
        Dim ctlBtnAdvance As Button
        Dim ctlTxtDoctor, ctlTxtBedNo, ctlTxtCustomer As HtmlInputText
        Dim ctlLblPkg As HtmlGenericControl
        Dim ctlTxtPkgAmnt, ctlTxtNetAmnt, ctlTxtNonInsured, ctlTxtCopayment, ctlTxtVatCess, ctlTxtGrossAmnt As HtmlInputText
        Dim ctlBtLabBill As Button
        Dim ctlTxtCreAmnt, ctlTxtGrossAmnt2, ctlTxtAdvCol, ctlTxtPatPay As HtmlInputText
        Dim ctlRptMainData As Repeater
        Dim ctlBtLabBillDetl, ctlBtRoomRent, ctlBtRoomRentDetl, ctlBtLabBottomRate, ctlBtPharmBill As Button
        ' The template container; everything below is appended to it in sequence.
        Dim parser As IParserAccessor = __ctrl
        ' CreateResourceBasedLiteralControl renders a block of static markup stored in the page's
        ' string resource instead of an inline string. Its first two arguments select which slice
        ' of that resource to emit, so they must stay paired with the resource content.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34857, 1390, True))
        ctlTxtPatientID = __BuildControltxtPatientID()
        parser.AddParsedSubObject(ctlTxtPatientID)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ' Button IDs built here must match the ControlID strings in the UpdatePanel1 triggers
        ' further down. Renaming a button without changing its trigger makes the panel fail at run
        ' time when it cannot find the control.
        ctlBtnPatientSearch = __BuildControlbtnPatientSearch()
        parser.AddParsedSubObject(ctlBtnPatientSearch)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlBtnAdvance = __BuildControlbtnAdvance()
        parser.AddParsedSubObject(ctlBtnAdvance)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlBtLabBill = __BuildControlbtLabBill()
        parser.AddParsedSubObject(ctlBtLabBill)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlBtLabBillDetl = __BuildControlbtLabBillDetl()
        parser.AddParsedSubObject(ctlBtLabBillDetl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlBtRoomRent = __BuildControlbtRoomRent()
        parser.AddParsedSubObject(ctlBtRoomRent)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlBtRoomRentDetl = __BuildControlbtRoomRentDetl()
        parser.AddParsedSubObject(ctlBtRoomRentDetl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlBtLabBottomRate = __BuildControlbtLabBottomRate()
        parser.AddParsedSubObject(ctlBtLabBottomRate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlBtPharmBill = __BuildControlbtPharmBill()
        parser.AddParsedSubObject(ctlBtPharmBill)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlButton6 = __BuildControlButton6()
        parser.AddParsedSubObject(ctlButton6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ' Hidden inputs post their values back with the form, so they carry values between
        ' requests without displaying them. Their order here affects only the rendered markup, not
        ' how they are read back.
        ctlHdIpno = __BuildControlhdIpno()
        parser.AddParsedSubObject(ctlHdIpno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdPtno = __BuildControlhdPtno()
        parser.AddParsedSubObject(ctlHdPtno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdDoCode = __BuildControlhdDoCode()
        parser.AddParsedSubObject(ctlHdDoCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdAdmDate = __BuildControlhdAdmDate()
        parser.AddParsedSubObject(ctlHdAdmDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdUpToDate = __BuildControlhdUpToDate()
        parser.AddParsedSubObject(ctlHdUpToDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdBmcSlNo = __BuildControlhdBmcSlNo()
        parser.AddParsedSubObject(ctlHdBmcSlNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdRmcSlno = __BuildControlhdRmcSlno()
        parser.AddParsedSubObject(ctlHdRmcSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdOccupByRent = __BuildControlhdOccupByRent()
        parser.AddParsedSubObject(ctlHdOccupByRent)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdCoPayBasedOn = __BuildControlhdCoPayBasedOn()
        parser.AddParsedSubObject(ctlHdCoPayBasedOn)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdSelectdBmcSlno = __BuildControlhdSelectdBmcSlno()
        parser.AddParsedSubObject(ctlHdSelectdBmcSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdSelectedSlNo = __BuildControlhdSelectedSlNo()
        parser.AddParsedSubObject(ctlHdSelectedSlNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlHdLabDetlEdited = __BuildControlhdLabDetlEdited()
        parser.AddParsedSubObject(ctlHdLabDetlEdited)
        ' From here on the appends alternate between resource-backed markup blocks and short
        ' inline strings, each sitting between two text boxes. The inline strings show where a
        ' table cell closes and a new one opens.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36247, 667, True))
        ctlTxtAdmDate = __BuildControltxtadmdate()
        parser.AddParsedSubObject(ctlTxtAdmDate)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36914, 425, True))
        ctlTxtDate = __BuildControltxtdate()
        parser.AddParsedSubObject(ctlTxtDate)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37339, 659, True))
        ctlTxtUpto = __BuildControltxtupto()
        parser.AddParsedSubObject(ctlTxtUpto)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37998, 437, True))
        ctlTxtSaltn = __BuildControltxtsaltn()
        parser.AddParsedSubObject(ctlTxtSaltn)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        ctlTxtName = __BuildControltxtname()
        parser.AddParsedSubObject(ctlTxtName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 24%;"" colspan=""2"">" & vbCrLf & "                                        "))
        ctlLblPolicy = __BuildControllblPolicy()
        parser.AddParsedSubObject(ctlLblPolicy)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38435, 362, True))
        ctlTxtCategory = __BuildControltxtcategory()
        parser.AddParsedSubObject(ctlTxtCategory)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38797, 439, True))
        ctlTxtDoctor = __BuildControltxtdoctor()
        parser.AddParsedSubObject(ctlTxtDoctor)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39236, 552, True))
        ctlTxtBedNo = __BuildControltxtbedno()
        parser.AddParsedSubObject(ctlTxtBedNo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39788, 441, True))
        ctlTxtCustomer = __BuildControltxtcustomer()
        parser.AddParsedSubObject(ctlTxtCustomer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 12%;"" colspan=""2"">" & vbCrLf & "                               "))
        ctlLblPkg = __BuildControllblPkg()
        parser.AddParsedSubObject(ctlLblPkg)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40229, 331, True))
        ctlTxtPkgAmnt = __BuildControltxtpkgamnt()
        parser.AddParsedSubObject(ctlTxtPkgAmnt)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40560, 1886, True))
        ctlTxtNetAmnt = __BuildControltxtnetamnt()
        parser.AddParsedSubObject(ctlTxtNetAmnt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        ctlTxtNonInsured = __BuildControltxtnoninsured()
        parser.AddParsedSubObject(ctlTxtNonInsured)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42446, 268, True))
        ctlTxtCopayment = __BuildControltxtcopayment()
        parser.AddParsedSubObject(ctlTxtCopayment)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42714, 268, True))
        ctlTxtVatCess = __BuildControltxtvatcess()
        parser.AddParsedSubObject(ctlTxtVatCess)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42982, 267, True))
        ctlTxtGrossAmnt = __BuildControltxtgrossamnt()
        parser.AddParsedSubObject(ctlTxtGrossAmnt)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43249, 1252, True))
        ctlTxtCreAmnt = __BuildControltxtcreamnt()
        parser.AddParsedSubObject(ctlTxtCreAmnt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        ctlTxtGrossAmnt2 = __BuildControltxtgrossamnt2()
        parser.AddParsedSubObject(ctlTxtGrossAmnt2)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44501, 268, True))
        ctlTxtAdvCol = __BuildControltxtadvcol()
        parser.AddParsedSubObject(ctlTxtAdvCol)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44769, 319, True))
        ctlTxtPatPay = __BuildControltxtpatpay()
        parser.AddParsedSubObject(ctlTxtPatPay)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45088, 867, True))
        ' rptMainData sits inside this panel's content, so its rows are re-rendered whenever
        ' UpdatePanel1 refreshes on an asynchronous postback.
        ctlRptMainData = __BuildControlrptMainData()
        parser.AddParsedSubObject(ctlRptMainData)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45955, 2963, True))
    End Sub

    ''' <summary>
    ''' Trigger that makes a Click of btnPatientSearch start an asynchronous postback, which
    ''' refreshes UpdatePanel1 instead of the whole page. The ControlID is matched by ID at run time
    ''' and is not checked when the page is built.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btnPatientSearch"
        trigger.EventName = "Click"
        Return trigger
    End Function

    ''' <summary>
    ''' Same pattern for btnAdvance. Each trigger builder returns a fresh instance and sets only the
    ''' control ID and the event name.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btnAdvance"
        trigger.EventName = "Click"
        Return trigger
    End Function

    ''' <summary>
    ''' Same pattern, one builder per button: btLabBill here, then btRoomRent, btRoomRentDetl,
    ''' btPharmBill and btLabBottomRate in the builders that follow.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btLabBill"
        trigger.EventName = "Click"
        Return trigger
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btRoomRent"
        trigger.EventName = "Click"
        Return trigger
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btRoomRentDetl"
        trigger.EventName = "Click"
        Return trigger
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btPharmBill"
        trigger.EventName = "Click"
        Return trigger
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "btLabBottomRate"
        trigger.EventName = "Click"
        Return trigger
    End Function

    ''' <summary>
    ''' Fills UpdatePanel1's trigger collection from the seven trigger builders above, in their
    ''' declared order. btLabBillDetl and Button6 are built in the same content template but have no
    ''' trigger entry here.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger1 As AsyncPostBackTrigger = __BuildControl__control29()
        __ctrl.Add(trigger1)
        Dim trigger2 As AsyncPostBackTrigger = __BuildControl__control30()
        __ctrl.Add(trigger2)
        Dim trigger3 As AsyncPostBackTrigger = __BuildControl__control31()
        __ctrl.Add(trigger3)
        Dim trigger4 As AsyncPostBackTrigger = __BuildControl__control32()
        __ctrl.Add(trigger4)
        Dim trigger5 As AsyncPostBackTrigger = __BuildControl__control33()
        __ctrl.Add(trigger5)
        Dim trigger6 As AsyncPostBackTrigger = __BuildControl__control34()
        __ctrl.Add(trigger6)
        Dim trigger7 As AsyncPostBackTrigger = __BuildControl__control35()
        __ctrl.Add(trigger7)
    End Sub

    ''' <summary>
    ''' Creates UpdatePanel1. UpdateMode is not set, so the panel keeps the UpdatePanel default of
    ''' Always and re-renders on every asynchronous postback of the page, not just on its own
    ''' triggers.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As UpdatePanel = New UpdatePanel()
        ' Stored in the page field first, so page code can call Update on the panel or read it.
        UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
        panel.ID = "UpdatePanel1"
        ' The panel's own Triggers collection is filled here, after the ID is set.
        __BuildControl__control28(panel.Triggers)
        Return panel
    End Function

    ''' <summary>
    ''' Header template of rptAdvance: a single resource-backed markup block with no data binding,
    ''' instantiated once before the advance rows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control37(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48918, 1186, True))
    End Sub

    ''' <summary>
    ''' Builds the data-bound literal that starts each rptAdvance row. A DataBoundLiteralControl
    ''' with 6 static and 5 bound slots renders them interleaved: static 0, bound 0, static 1, bound
    ''' 1, and so on up to bound 4, then static 5. So ARD_DATE lands in the first cell, ar_no in the
    ''' second, ARC_TYPE in the third and ARN_AMOUNT in the right-aligned fourth. ARC_DESCRIPTION
    ''' goes in the fifth, and static 5 opens a sixth cell that the select control fills.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(6, 5)
        literal.TemplateControl = Me
        ' Static strings are set once when the literal is built; only the bound slots change from
        ' row to row.
        literal.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
        literal.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        literal.SetStaticString(5, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        ' The handler runs when the owning RepeaterItem data-binds and fills the five bound slots
        ' from that row.
        AddHandler literal.DataBinding, AddressOf __DataBind__control39
        Return literal
    End Function

    ''' <summary>
    ''' Writes the five advance columns into the bound slots of this row's literal. Slot indexes
    ''' must stay in step with the static strings set in the builder: slot 3 holds the amount
    ''' because static 3 opens the right-aligned cell. Every value passes through Convert.ToString
    ''' with the current culture, so ARD_DATE and ARN_AMOUNT follow the request culture's date and
    ''' number format, unlike the fixed pattern used for BMD_DATE below. A DBNull value shows as an
    ''' empty cell.
    ''' </summary>
    Public Sub __DataBind__control39(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As RepeaterItem
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        item = CType(literal.BindingContainer, RepeaterItem)
        literal.SetDataBoundString(0, Convert.ToString(item.DataItem("ARD_DATE"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(item.DataItem("ar_no"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(2, Convert.ToString(item.DataItem("ARC_TYPE"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(3, Convert.ToString(item.DataItem("ARN_AMOUNT"), CultureInfo.CurrentCulture))
        literal.SetDataBoundString(4, Convert.ToString(item.DataItem("ARC_DESCRIPTION"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Option "Yes" with posted value "1"; the server reads the Value, not the Text.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control41() As ListItem
        Dim listItem As ListItem = New ListItem()
        listItem.Value = "1"
        listItem.Text = "Yes"
        Return listItem
    End Function

    ''' <summary>
    ''' Option "No" with posted value "2".
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As ListItem
        Dim listItem As ListItem = New ListItem()
        listItem.Value = "2"
        listItem.Text = "No"
        Return listItem
    End Function

    ''' <summary>
    ''' Builds the cmbInd drop-down placed in the sixth cell of each advance row. Each RepeaterItem
    ''' is its own naming container, so every row's copy gets a distinct client ID derived from
    ''' "cmbInd" and its item. Reading one row's choice therefore means finding the control within
    ''' that item.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As HtmlSelect
        Dim selectCtl As HtmlSelect = New HtmlSelect()
        selectCtl.TemplateControl = Me
        selectCtl.Name = "cmbInd"
        selectCtl.ID = "cmbInd"
        ' Set through IAttributeAccessor so the style string is written out as a plain HTML
        ' attribute.
        CType(selectCtl, IAttributeAccessor).SetAttribute("style", "width: 100%")
        Dim yesItem As ListItem = __BuildControl__control41()
        Dim noItem As ListItem
        Dim parser As IParserAccessor = selectCtl
        ' Options are added in order, so "Yes" comes first and is the one the browser shows as
        ' selected when no other selection is made.
        parser.AddParsedSubObject(yesItem)
        noItem = __BuildControl__control42()
        parser.AddParsedSubObject(noItem)
        Return selectCtl
    End Function

    ''' <summary>
    ''' Item template of rptAdvance: appends the row's data-bound literal, then the cmbInd select,
    ''' then markup that closes the sixth cell and the row. The literal must come first, because its
    ''' last static string opens the cell that the select sits in.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control38(ByVal __ctrl As Control)
        Dim literal As DataBoundLiteralControl = __BuildControl__control39()
        Dim selectCtl As HtmlSelect
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
        selectCtl = __BuildControl__control40()
        parser.AddParsedSubObject(selectCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Footer template of rptAdvance: emits the closing table tag for the table whose opening
    ''' markup comes before the rows.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control43(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Creates rptAdvance with header, item and footer templates. As with rptMainData, an empty
    ''' data source renders only the header and footer.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlrptAdvance() As Repeater
        Dim ctl As Repeater = New Repeater()
        ' The field is set first, so page code binds this exact instance.
        rptAdvance = ctl
        ctl.TemplateControl = Me
        ctl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control37))
        ctl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control38))
        ctl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control43))
        ctl.ID = "rptAdvance"
        Return ctl
    End Function

    ''' <summary>
    ''' Content template of UpdatePanel2: wraps rptAdvance in the centered AdvInner div, so the
    ''' advance list refreshes as part of this panel.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control36(ByVal __ctrl As Control)
        Dim ctlRptAdvance As Repeater
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""AdvInner"" align=""center"" style=""width: 100%;"">" & vbCrLf & "                    "))
        ctlRptAdvance = __BuildControlrptAdvance()
        parser.AddParsedSubObject(ctlRptAdvance)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    ''' <summary>
    ''' Creates UpdatePanel2 with no triggers and without setting UpdateMode. It keeps the default
    ''' of Always and is re-rendered on every asynchronous postback, including those raised by the
    ''' buttons listed as UpdatePanel1 triggers. Changing UpdateMode to Conditional would tie its
    ''' refresh to postbacks from inside it or to explicit Update calls.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim panel As UpdatePanel = New UpdatePanel()
        UpdatePanel2 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control36))
        panel.ID = "UpdatePanel2"
        Return panel
    End Function

    ''' <summary>
    ''' Adds one resource-backed block of static markup with nothing data-bound.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control45(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50104, 1639, True))
    End Sub

    ''' <summary>
    ''' Builds the leading literal for a row carrying a bill date and number. With 3 static and 2
    ''' bound slots it renders static 0, BMD_DATE, static 1, BM_NO, static 2. Static 2 is only
    ''' whitespace, so whatever the template appends next falls inside the same second cell as
    ''' BM_NO.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control47() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>" & vbCrLf & "                                       ")
        literal.SetStaticString(1, " " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
        literal.SetStaticString(2, vbCrLf & "                                        ")
        AddHandler literal.DataBinding, AddressOf __DataBind__control47
        Return literal
    End Function

    ''' <summary>
    ''' Fills the two bound slots; as in the other handlers, the BindingContainer must be a
    ''' RepeaterItem.
    ''' </summary>
    Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As RepeaterItem
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        item = CType(literal.BindingContainer, RepeaterItem)
        ' DataBinder.Eval reads BMD_DATE by name and formats it with "{0:dd/MM/yyyy}", and a
        ' DBNull or Nothing value yields an empty string. In a custom date format the "/" is
        ' replaced by the current culture's date separator. So day 5 of month 3 renders as 05/03
        ' plus the year under a culture that uses slashes, but as 05.03 plus the year under one
        ' that uses dots.
        literal.SetDataBoundString(0, Convert.ToString(DataBinder.Eval(item.DataItem, "BMD_DATE", "{0:dd/MM/yyyy}"), CultureInfo.CurrentCulture))
        ' BM_NO is read through the late-bound default indexer, with no formatting applied.
        literal.SetDataBoundString(1, Convert.ToString(item.DataItem("BM_NO"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the hidbmcslno hidden input. The DataBinding handler attached here runs when the
    ''' containing item binds, and because each row holds its own instance inside its naming
    ''' container, every row posts back its own hidden value.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control48() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        hidden.TemplateControl = Me
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidbmcslno"
        AddHandler hidden.DataBinding, AddressOf __DataBinding__control48
        Return hidden
    End Function

End Class
End Namespace
