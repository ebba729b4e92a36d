Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class ip_ipbilledit_aspx
    Inherits Global.IP_IPBillEdit

    ''' <summary>
    ''' Builds the pharmacy section of the bill-edit page: an UpdatePanel that holds the Repeater
    ''' rptpharm, plus a row of footer total labels. The repeater's item template, assembled by
    ''' __BuildControl__control46, adds a chain of hidden inputs for each row and then one
    ''' DataBoundLiteralControl that writes the visible table cells. Each of these controls
    ''' registers a DataBinding handler, and that handler copies one column of the current
    ''' RepeaterItem.DataItem into its Value or into a literal slot. Nothing is filled until
    ''' DataBind reaches the repeater; then each row's handlers fire in the order the controls were
    ''' added. The handler declared here copies BMC_SLNO into the first hidden input of the row.
    ''' </summary>
    Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("BMC_SLNO"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden input that carries PC_CNTRCODE. The repeater calls
    ''' __BuildControl__control46 once per RepeaterItem, and that method calls this one, so every
    ''' row gets its own fresh instance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control49() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ' Setting TemplateControl ties the control to this page, even though it is created inside
        ' the repeater's template.
        ctlHidden.TemplateControl = Me
        ' The type attribute is written straight into the attribute collection through
        ' IAttributeAccessor, so the rendered tag carries type="hidden" as in the markup.
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Every row reuses the ID hidcncode. Each RepeaterItem is a naming container, so the
        ' rendered name and id get a per-row prefix, and code must call FindControl on the row's
        ' own item to reach its copy.
        ctlHidden.ID = "hidcncode"
        ' The handler runs only when DataBind reaches this control. Until then, and on postbacks
        ' that do not rebind, Value holds what the posted form or view state restored, not the
        ' database column.
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control49
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Copies PC_CNTRCODE of the current row into the hidden value. The cast of BindingContainer
    ''' requires this control to sit directly in a RepeaterItem template. DataItem("...") is
    ''' resolved by late binding at run time, so a misspelled column name fails only when a row is
    ''' bound. Convert.ToString turns a DBNull column into an empty string.
    ''' </summary>
    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("PC_CNTRCODE"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Creates the hidden input hidoucode. Its Value is filled from the row's OU_CODE by the
    ''' handler below, following the same per-row pattern as hidcncode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control50() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidoucode"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control50
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Copies OU_CODE of the current row. An empty result can mean either a DBNull column or an
    ''' empty string, because Convert.ToString maps both to "".
    ''' </summary>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("OU_CODE"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Starts the group of eight hidden inputs, hidnoninstax through hidinstaxrt, that carry the
    ''' row's tax and cess columns to the client and back in the posted form. Every one of them
    ''' repeats the build-then-bind steps of hidcncode.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control51() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidnoninstax"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control51
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidnoninstax from NONINSTAX.
    ''' </summary>
    Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ' CurrentCulture matters for numeric columns. A value of 12.5 is written "12.5" under
        ' en-US but "12,5" under de-DE, so any code that parses these hidden values back must use
        ' the same culture.
        ctlHidden.Value = Convert.ToString(container.DataItem("NONINSTAX"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input hidnoninscess, bound to NONINSCESS by the handler that follows.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control52() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidnoninscess"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control52
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidnoninscess from the row's NONINSCESS column.
    ''' </summary>
    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("NONINSCESS"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input hidnoninscessrt; it is paired with column NONINSCESSRET below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control53() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidnoninscessrt"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control53
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidnoninscessrt from NONINSCESSRET.
    ''' </summary>
    Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("NONINSCESSRET"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input hidnoninstaxrt, bound to NONINSTAXRET.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control54() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidnoninstaxrt"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control54
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidnoninstaxrt from NONINSTAXRET.
    ''' </summary>
    Public Sub __DataBinding__control54(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("NONINSTAXRET"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input hidinstax. It begins the second group of four, whose column names lack the
    ''' NONINS prefix.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidinstax"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control55
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidinstax from INSTAX.
    ''' </summary>
    Public Sub __DataBinding__control55(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("INSTAX"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input hidinscess, bound to INSCESS.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidinscess"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control56
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidinscess from INSCESS.
    ''' </summary>
    Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("INSCESS"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input hidinscessrt, bound to INSCESSRET.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control57() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidinscessrt"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control57
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidinscessrt from INSCESSRET.
    ''' </summary>
    Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("INSCESSRET"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden input hidinstaxrt, the last hidden field of the row. The row literal follows right
    ''' after it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control58() As HtmlInputHidden
        Dim ctlHidden As New HtmlInputHidden()
        ctlHidden.TemplateControl = Me
        CType(ctlHidden, IAttributeAccessor).SetAttribute("type", "hidden")
        ctlHidden.ID = "hidinstaxrt"
        AddHandler ctlHidden.DataBinding, AddressOf __DataBinding__control58
        Return ctlHidden
    End Function

    ''' <summary>
    ''' Fills hidinstaxrt from INSTAXRET.
    ''' </summary>
    Public Sub __DataBinding__control58(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlHidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(ctlHidden.BindingContainer, RepeaterItem)
        ctlHidden.Value = Convert.ToString(container.DataItem("INSTAXRET"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the literal that draws the visible cells of one row, around the six data-bound
    ''' values.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control59() As DataBoundLiteralControl
        ' DataBoundLiteralControl(7, 6) holds 7 static strings and 6 bound ones. It renders them
        ' alternately: static 0, bound 0, static 1, and so on up to bound 5 and then static 6. The
        ' counts must stay one apart, and every index used below must stay inside them.
        Dim ctlLiteral As New DataBoundLiteralControl(7, 6)
        ctlLiteral.TemplateControl = Me
        ' Static 0 closes the cell holding the hidden inputs and opens a cell that ends with "Dr.
        ' ". Bound string 0 lands right after it, so a DOC_NAME value X renders as "Dr. X".
        ctlLiteral.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                       Dr. ")
        ' Static strings 1 to 5 each close a cell and open a right-aligned one. This gives five
        ' right-aligned columns, one for each of bound strings 1 to 5.
        ctlLiteral.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
        ctlLiteral.SetStaticString(2, "                                    " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
        ctlLiteral.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
        ctlLiteral.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
        ctlLiteral.SetStaticString(5, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""right"">" & vbCrLf & "                                        ")
        ' Static 6 closes the last cell and the row, and ends the markup that each item
        ' contributes.
        ctlLiteral.SetStaticString(6, vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        ")
        AddHandler ctlLiteral.DataBinding, AddressOf __DataBind__control59
        Return ctlLiteral
    End Function

    ''' <summary>
    ''' Fills the six bound slots from the current row. The slot index decides which cell a value
    ''' appears in, so swapping indices moves values between columns. DBNull values render as empty
    ''' cells, and numbers follow the current culture's formatting.
    ''' </summary>
    Public Sub __DataBind__control59(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctlLiteral As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(ctlLiteral.BindingContainer, RepeaterItem)
        ctlLiteral.SetDataBoundString(0, Convert.ToString(container.DataItem("DOC_NAME"), CultureInfo.CurrentCulture))
        ctlLiteral.SetDataBoundString(1, Convert.ToString(container.DataItem("BMN_DISPER"), CultureInfo.CurrentCulture))
        ctlLiteral.SetDataBoundString(2, Convert.ToString(container.DataItem("BMN_DISAMT"), CultureInfo.CurrentCulture))
        ctlLiteral.SetDataBoundString(3, Convert.ToString(container.DataItem("BMN_NETAMT"), CultureInfo.CurrentCulture))
        ctlLiteral.SetDataBoundString(4, Convert.ToString(container.DataItem("RPN_PTPAYABLE"), CultureInfo.CurrentCulture))
        ctlLiteral.SetDataBoundString(5, Convert.ToString(container.DataItem("BMN_CREDIT"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Item template build method. The CompiledTemplateBuilder calls it once per data row with that
    ''' row's RepeaterItem as ctrl. The order of the AddParsedSubObject calls is the render order:
    ''' the head literal from __BuildControl__control47, then the hidden inputs separated by
    ''' whitespace literals, then the row literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control46(ByVal ctrl As Control)
        Dim headLiteral As DataBoundLiteralControl = __BuildControl__control47()
        ' AddParsedSubObject appends each child to ctrl's Controls collection as if it had been
        ' parsed from markup, so the controls' positions and DataBinding order follow these calls.
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(headLiteral)
        Dim hidSlno As HtmlInputHidden = __BuildControl__control48()
        parser.AddParsedSubObject(hidSlno)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidCncode As HtmlInputHidden = __BuildControl__control49()
        parser.AddParsedSubObject(hidCncode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidOucode As HtmlInputHidden = __BuildControl__control50()
        parser.AddParsedSubObject(hidOucode)
        ' This separator has two line breaks, which keeps a blank line between the first three
        ' hidden inputs and the tax group in the rendered source.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        "))
        Dim hidNonInsTax As HtmlInputHidden = __BuildControl__control51()
        parser.AddParsedSubObject(hidNonInsTax)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidNonInsCess As HtmlInputHidden = __BuildControl__control52()
        parser.AddParsedSubObject(hidNonInsCess)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidNonInsCessRt As HtmlInputHidden = __BuildControl__control53()
        parser.AddParsedSubObject(hidNonInsCessRt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidNonInsTaxRt As HtmlInputHidden = __BuildControl__control54()
        parser.AddParsedSubObject(hidNonInsTaxRt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidInsTax As HtmlInputHidden = __BuildControl__control55()
        parser.AddParsedSubObject(hidInsTax)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidInsCess As HtmlInputHidden = __BuildControl__control56()
        parser.AddParsedSubObject(hidInsCess)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidInsCessRt As HtmlInputHidden = __BuildControl__control57()
        parser.AddParsedSubObject(hidInsCessRt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Dim hidInsTaxRt As HtmlInputHidden = __BuildControl__control58()
        parser.AddParsedSubObject(hidInsTaxRt)
        ' No whitespace literal precedes the row literal, because its static string 0 already
        ' begins with a line break.
        Dim rowLiteral As DataBoundLiteralControl = __BuildControl__control59()
        parser.AddParsedSubObject(rowLiteral)
    End Sub

    ''' <summary>
    ''' Footer template: emits the closing table tag once, after all items have rendered.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control60(ByVal ctrl As Control)
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Builds the repeater and wires its three templates. They are stored as builders, not
    ''' controls, so when the repeater creates its children the header is instantiated once, the
    ''' item template once per data row, and the footer once.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlrptpharm() As Repeater
        Dim ctlRepeater As New Repeater()
        ' The field rptpharm is assigned before the templates are set, so page code that uses
        ' rptpharm reaches this exact instance.
        rptpharm = ctlRepeater
        ctlRepeater.TemplateControl = Me
        ctlRepeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control45))
        ctlRepeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control46))
        ctlRepeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control60))
        ctlRepeater.ID = "rptpharm"
        Return ctlRepeater
    End Function

    ''' <summary>
    ''' Content template of UpdatePanel4. It wraps the repeater in the full-width, centered div
    ''' divrptpharm, between two whitespace and markup literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control44(ByVal ctrl As Control)
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""divrptpharm"" align=""center"" style=""width: 100%;"">" & vbCrLf & "                    "))
        Dim ctlRepeater As Repeater = __BuildControlrptpharm()
        parser.AddParsedSubObject(ctlRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    ''' <summary>
    ''' Creates UpdatePanel4 and stores it in its field. Its content comes from
    ''' __BuildControl__control44 through ContentTemplate, so the pharmacy repeater region can be
    ''' refreshed by a partial postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel4() As UpdatePanel
        Dim ctlPanel As New UpdatePanel()
        UpdatePanel4 = ctlPanel
        ctlPanel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control44))
        ctlPanel.ID = "UpdatePanel4"
        Return ctlPanel
    End Function

    ''' <summary>
    ''' Footer total label FootGrAmt. ApplyStyleSheetSkin(Me) applies the page theme's stylesheet
    ''' skin for Label. No DataBinding handler is attached, so the label's text is empty unless code
    ''' assigns it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control63() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "FootGrAmt"
        Return ctlLabel
    End Function

    ''' <summary>
    ''' Label FootrDiscount, built the same way as FootGrAmt and also left without a binding
    ''' handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control64() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "FootrDiscount"
        Return ctlLabel
    End Function

    ''' <summary>
    ''' Label FootrRefund, with no binding handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control65() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "FootrRefund"
        Return ctlLabel
    End Function

    ''' <summary>
    ''' Label FootrNetAmnt, with no binding handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control66() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "FootrNetAmnt"
        Return ctlLabel
    End Function

    ''' <summary>
    ''' Label FootrCoPay, with no binding handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control67() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "FootrCoPay"
        Return ctlLabel
    End Function

    ''' <summary>
    ''' Label FootrPatientPay, with no binding handler.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control68() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "FootrPatientPay"
        Return ctlLabel
    End Function

    ''' <summary>
    ''' Label FootrCredit, the seventh and last totals label.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control69() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "FootrCredit"
        Return ctlLabel
    End Function

    ''' <summary>
    ''' Builds the totals row by interleaving the seven labels with cell markup. The first and last
    ''' markup pieces come from the page's string resource through
    ''' CreateResourceBasedLiteralControl, where the two numbers locate the piece inside that
    ''' resource. Those numbers must stay consistent with the resource whenever the surrounding
    ''' markup changes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control62(ByVal ctrl As Control)
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        ' The opening resource chunk holds all the markup before the first label, including the
        ' start of its cell.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51743, 2605, True))
        Dim lblGrAmt As Label = __BuildControl__control63()
        parser.AddParsedSubObject(lblGrAmt)
        ' Each label after the first sits in its own right-aligned cell of width 10%. This literal
        ' closes the previous cell and opens the next one.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                            "))
        Dim lblDiscount As Label = __BuildControl__control64()
        parser.AddParsedSubObject(lblDiscount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                            "))
        Dim lblRefund As Label = __BuildControl__control65()
        parser.AddParsedSubObject(lblRefund)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                            "))
        Dim lblNetAmnt As Label = __BuildControl__control66()
        parser.AddParsedSubObject(lblNetAmnt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                            "))
        Dim lblCoPay As Label = __BuildControl__control67()
        parser.AddParsedSubObject(lblCoPay)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                            "))
        Dim lblPatientPay As Label = __BuildControl__control68()
        parser.AddParsedSubObject(lblPatientPay)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                            "))
        Dim lblCredit As Label = __BuildControl__control69()
        parser.AddParsedSubObject(lblCredit)
        ' The closing resource chunk ends the cell of the credit label and the rest of the totals
        ' markup.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(54348, 382, True))
    End Sub

    ''' <summary>
    ''' Label lbBmNo. Unlike the totals labels, it gets a DataBinding handler,
    ''' __DataBinding__control71, so its text is set only when DataBind reaches it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control71() As Label
        Dim ctlLabel As New Label()
        ctlLabel.TemplateControl = Me
        ctlLabel.ApplyStyleSheetSkin(Me)
        ctlLabel.ID = "lbBmNo"
        AddHandler ctlLabel.DataBinding, AddressOf __DataBinding__control71
        Return ctlLabel
    End Function

End Class
End Namespace
