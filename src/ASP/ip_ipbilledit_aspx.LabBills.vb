' Builds the lab-bills table of the bill edit page from Repeater templates and fills each row from
' the bound data. __BuildControlrptLabBills creates the repeater and gives it three template
' builders. For each data row, the repeater calls the item builder __BuildControl__control70,
' which lays out ten table cells by appending literal markup and controls in order. Each control's
' builder wires a DataBinding handler; when DataBind runs, the handler casts the control's binding
' container to the RepeaterItem, reads one named column from its DataItem and writes that value as
' culture-formatted text. The builders from __BuildControl__control85 onward follow the same
' pattern for a row that keeps serial numbers, quantities, rates and discount values in hidden
' inputs, so those values return with the form on postback.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_ipbilledit_aspx
        Inherits Global.IP_IPBillEdit

        ''' <summary>
        ''' Fills the bill-number label of one row. It runs only while the repeater is data-binding,
        ''' which is the only time RepeaterItem.DataItem holds the row. On a later postback without
        ''' DataBind, the label keeps its text from view state instead.
        ''' </summary>
        Public Sub __DataBinding__control71(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            ' BindingContainer is the RepeaterItem that owns this label, so the cast holds only
            ' while the label sits inside a repeater template. Anywhere else the cast throws, or
            ' Container ends up as Nothing and the next line fails.
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' DataItem is typed Object, so the column lookup is late-bound and goes through
                ' the row object's default indexer, which is a DataRowView when the source is a
                ' DataTable or DataView. A misspelt column therefore fails at bind time, not at
                ' compile time. Convert.ToString turns Nothing and DBNull into an empty string, so
                ' a null bill number shows as a blank cell.
                .Text = Convert.ToString(Container.DataItem("BM_NO"), CultureInfo.CurrentCulture)
            End With
        End Sub

        ''' <summary>
        ''' Builds the hidden input that carries the row's BMC_SLNO in the same cell as the bill
        ''' number. HtmlInputHidden reads its posted value back on postback, so each row's serial
        ''' can be found again with FindControl("hdLabBmcSlno") on that row's RepeaterItem.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ' Setting TemplateControl ties the control to this page, so URL and resource
            ' resolution go through the page and not through the template.
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Every row reuses this ID. Each RepeaterItem is its own naming container, so client
            ' IDs stay unique, and lookups must go through the item rather than the page.
            ctrl.ID = "hdLabBmcSlno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control72
            Return ctrl
        End Function

        Public Sub __DataBinding__control72(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' The serial goes into Value, so it renders as the input's value attribute and is
                ' never visible content.
                .Value = Convert.ToString(Container.DataItem("BMC_SLNO"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ' The skin from the page's stylesheet theme is applied before the ID and the other
            ' properties are set, so anything this builder sets afterwards overrides the skin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBmdDate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control73
            Return ctrl
        End Function

        Public Sub __DataBinding__control73(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' A DateTime value is formatted with the current culture's default date-and-time
                ' pattern, so the cell also shows the time part and its layout follows the culture
                ' of the request.
                .Text = Convert.ToString(Container.DataItem("BMD_DATE"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbGroAmnt"
            ' The Amnt class is set through IAttributeAccessor, so it reaches the rendered class
            ' attribute exactly as written; any CSS or script that selects amount labels by class
            ' depends on this name.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Amnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control74
            Return ctrl
        End Function

        Public Sub __DataBinding__control74(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Numbers are written with no format string, so a decimal keeps its stored scale
                ' and uses the culture's decimal separator. For example, 1250.50 renders as
                ' 1250.50 under en-US and as 1250,50 under de-DE, with no thousands grouping in
                ' either case.
                .Text = Convert.ToString(Container.DataItem("BMN_GROAMT"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbDisAmnt"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Amnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control75
            Return ctrl
        End Function

        Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' The discount amount follows the same culture rules as the gross amount; the
                ' label is blank when the column is DBNull.
                .Text = Convert.ToString(Container.DataItem("BMN_DISAMT"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbRefund"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Amnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control76
            Return ctrl
        End Function

        Public Sub __DataBinding__control76(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Refund amount of the row, formatted with the current culture like the other
                ' amounts.
                .Text = Convert.ToString(Container.DataItem("BMN_REFUND"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbNetAmnt"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Amnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control77
            Return ctrl
        End Function

        Public Sub __DataBinding__control77(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Net amount of the row; the page shows this value and does not recompute it from
                ' gross, discount or refund.
                .Text = Convert.ToString(Container.DataItem("BMN_NETAMT"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbTotCopayment"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Amnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control78
            Return ctrl
        End Function

        Public Sub __DataBinding__control78(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' The RPN_ columns must be present in the same row object as the BMN_ columns; if
                ' the source feeding the repeater lacks either set, this lookup fails during
                ' DataBind.
                .Text = Convert.ToString(Container.DataItem("RPN_TOTCOPAYMENT"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control79() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbPtPayable"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Amnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control79
            Return ctrl
        End Function

        Public Sub __DataBinding__control79(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Patient-payable amount, read as a separate column rather than derived from the
                ' copayment shown beside it.
                .Text = Convert.ToString(Container.DataItem("RPN_PTPAYABLE"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbCredit"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Amnt")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control80
            Return ctrl
        End Function

        Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Credit amount of the row, written with the current culture.
                .Text = Convert.ToString(Container.DataItem("BMN_CREDIT"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As Label
            Dim ctrl As Label = New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' The outlet label has no Amnt class because it holds text, not an amount.
            ctrl.ID = "lbOutlet"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control81
            Return ctrl
        End Function

        Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Outlet description text; DBNull gives an empty cell.
                .Text = Convert.ToString(Container.DataItem("OUC_DESC"), CultureInfo.CurrentCulture)
            End With
        End Sub

        ''' <summary>
        ''' Item template: it runs once per repeater row and appends literal HTML and controls to
        ''' that row's container. Render order equals append order, so moving a block moves its
        ''' column. The row has ten cells at 10% each, which adds up to 100%: bill number with its
        ''' hidden serial, date, gross, discount, refund, net, copayment, patient payable, credit
        ''' and outlet.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control70(ByVal container As Control)
            Dim lbBillNo, lbCredit, lbOutlet As Label
            Dim hdLabBmcSlno As HtmlInputHidden
            Dim lbBmdDate, lbGroAmnt, lbDisAmnt, lbRefund, lbNetAmnt, lbTotCopayment, lbPtPayable As Label
            ' AddParsedSubObject adds each object as a child of the item, in the same way that
            ' markup parsed from a template would be added.
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            ' The literals carry the fixed <tr> and <td> markup. A tag opened in one literal is
            ' closed in the literal that follows the next control, so the pieces must stay
            ' balanced when a column is added or removed.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <tr style=""width: 100%"">" & vbCrLf & "                                <td style=""width: 10%"">" & vbCrLf & "                                    "))
            lbBillNo = __BuildControl__control71()
            parser.AddParsedSubObject(lbBillNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            hdLabBmcSlno = __BuildControl__control72()
            parser.AddParsedSubObject(hdLabBmcSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%"">" & vbCrLf & "                                    "))
            lbBmdDate = __BuildControl__control73()
            parser.AddParsedSubObject(lbBmdDate)
            ' From this cell on, the amount columns are right-aligned by inline style. The outlet
            ' column at the end is centered instead.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    "))
            lbGroAmnt = __BuildControl__control74()
            parser.AddParsedSubObject(lbGroAmnt)
            ' The align attribute on this cell only repeats the inline text-align that the
            ' neighbouring cells already use.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td align=""right"" style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    "))
            lbDisAmnt = __BuildControl__control75()
            parser.AddParsedSubObject(lbDisAmnt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    "))
            lbRefund = __BuildControl__control76()
            parser.AddParsedSubObject(lbRefund)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    "))
            lbNetAmnt = __BuildControl__control77()
            parser.AddParsedSubObject(lbNetAmnt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    "))
            lbTotCopayment = __BuildControl__control78()
            parser.AddParsedSubObject(lbTotCopayment)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    "))
            lbPtPayable = __BuildControl__control79()
            parser.AddParsedSubObject(lbPtPayable)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    "))
            lbCredit = __BuildControl__control80()
            parser.AddParsedSubObject(lbCredit)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: center;"">" & vbCrLf & "                                    "))
            lbOutlet = __BuildControl__control81()
            parser.AddParsedSubObject(lbOutlet)
            ' Closes the outlet cell and the row, leaving the table open for the next item or for
            ' the footer.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Footer template: it writes only the closing &lt;/table&gt; tag after the last row, so
        ''' the table stays open across every item row until this point.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control82(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Creates the lab-bills repeater and stores it in the page field rptLabBills first, so
        ''' code-behind works with this exact instance. Each template is wrapped in a
        ''' CompiledTemplateBuilder, and the repeater calls the wrapped method every time it
        ''' instantiates that template: once for the header, once per data item and once for the
        ''' footer. With an empty data source, the header and footer still render.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptLabBills() As Repeater
            Dim ctrl As Repeater = New Repeater()
            rptLabBills = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control62))
            ' The item template builder is called per row with that row's RepeaterItem as the
            ' container, so its controls are created fresh for every row.
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control70))
            ' Without this footer, the table written around the rows would never be closed in the
            ' output.
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control82))
            ctrl.ID = "rptLabBills"
            Return ctrl
        End Function

        ''' <summary>
        ''' Page-level hidden input with no data binding. Its value comes only from code-behind or
        ''' from the posted form, which HtmlInputHidden loads back on postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHidRptLabBottomEdit() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ' Assigned to the page field before the ID is set, so the field and the control tree
            ' share one instance.
            HidRptLabBottomEdit = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidRptLabBottomEdit"
            Return ctrl
        End Function

        ''' <summary>
        ''' Template builder that adds a single static markup block loaded from the page's embedded
        ''' resource rather than from an inline string. It has no controls or bindings, so it
        ''' renders identically each time it is instantiated.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control83(ByVal container As Control)
            Dim parser As IParserAccessor = CType(container, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(54730, 2258, True))
        End Sub

        ''' <summary>
        ''' Literal that mixes fixed markup with one data-bound string. The constructor reserves two
        ''' static slots and one bound slot, and rendering alternates them as static 0, bound 0,
        ''' static 1. Here that produces the opening &lt;body&gt;&lt;tr&gt;&lt;td width="2%"&gt;
        ''' markup, then the row's Slno, then whitespace.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control85() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ' Static slot 0 holds the markup written before the serial; the <td> it opens is
            ' closed elsewhere in the row's markup.
            ctrl.SetStaticString(0, vbCrLf & "                            <body>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control85
            Return ctrl
        End Function

        Public Sub __DataBind__control85(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Only bound slot 0 exists, and it receives Slno as visible text. The same Slno is
                ' also stored in HidSlNo so that it comes back on postback.
                .SetDataBoundString(0, Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture))
            End With
        End Sub

        ''' <summary>
        ''' Hidden input that mirrors the visible serial number for reading on postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidSlNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control86
            Return ctrl
        End Function

        Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' This binds the same Slno column as the literal above, so the shown number and
                ' the posted number always come from one row.
                .Value = Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBmcSlNo"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control87
            Return ctrl
        End Function

        ''' <summary>
        ''' Posts the row's bill-component serial back with the form.
        ''' </summary>
        Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' The column names in this template are lower case (bmc_slno, pdc_desc, pdn_qty,
                ' pdn_rate), while BMN_DISPER is upper case. Any renaming here must keep matching
                ' the column names in the data source.
                .Value = Convert.ToString(Container.DataItem("bmc_slno"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control88() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPdcDesc"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control88
            Return ctrl
        End Function

        Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' The description is stored in a value attribute, so it is carried with the row
                ' without being displayed.
                .Value = Convert.ToString(Container.DataItem("pdc_desc"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPdnQty"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control89
            Return ctrl
        End Function

        Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' Quantity and rate are kept as strings formatted with the current culture, so
                ' code that reads them back must parse with the same culture. For example, 2,5
                ' written under de-DE does not parse as 2.5 under en-US.
                .Value = Convert.ToString(Container.DataItem("pdn_qty"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidPdnRate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control90
            Return ctrl
        End Function

        Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' The rate is written with the same culture rules as the quantity, so both parse
                ' back consistently.
                .Value = Convert.ToString(Container.DataItem("pdn_rate"), CultureInfo.CurrentCulture)
            End With
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBmnDisper"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control91
            Return ctrl
        End Function

        Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            With target
                ' The discount percentage travels with the row, so it can be read back together
                ' with the discount amount on postback.
                .Value = Convert.ToString(Container.DataItem("BMN_DISPER"), CultureInfo.CurrentCulture)
            End With
        End Sub

        ''' <summary>
        ''' Hidden input for the row's discount amount, stored next to the percentage in
        ''' hidBmnDisper; its value is filled during data binding like the fields above.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDisAmnt"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control92
            Return ctrl
        End Function

    End Class
End Namespace
