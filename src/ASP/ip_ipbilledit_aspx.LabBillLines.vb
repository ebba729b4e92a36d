' Builds the per-row controls of a Repeater item that lists bill lines: hidden inputs and labels
' for discount, net amount, co-payment and scheme values, two checkboxes, and edit and delete
' image buttons. Each __BuildControl__ function creates one control, gives it a fixed ID and,
' where the control shows data, hooks a DataBinding handler. __BuildControl__control84 calls these
' builders in a fixed order and appends the results, with literal table markup between them, into
' the item container. When the Repeater binds, each handler finds its RepeaterItem through
' BindingContainer, reads one named column from DataItem, and writes it into Value, Text, Checked
' or CommandArgument. Several columns are written twice, once to a hidden input and once to a
' visible label, so a renamed column must be changed in both handlers.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    Partial Public Class ip_ipbilledit_aspx
        Inherits Global.IP_IPBillEdit

        ''' <summary>
        ''' Fills hidDisAmnt with the row's bmn_disamt value; the same column also feeds the
        ''' lbBotDisAmnt label, so the hidden copy carries the discount amount back on postback.
        ''' </summary>
        Public Sub __DataBinding__control92(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            ' The cast holds only because the control sits directly in the item template, so its
            ' binding container is the RepeaterItem; nesting it in another templated control would
            ' make this CType throw.
            container = CType(target.BindingContainer, RepeaterItem)
            ' DataItem is an Object indexed by column name through late binding, so a missing
            ' column fails at run time, not at compile time. Convert.ToString uses the current
            ' culture, e.g. 1234.5 becomes "1234.5" under en-US and "1234,5" under de-DE, and
            ' DBNull becomes an empty string; code that parses the posted value must assume the
            ' same culture.
            target.Value = System.Convert.ToString(container.DataItem("bmn_disamt"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this builder, so breakpoints belong in
        ''' the binding handlers instead.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control93() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ' TemplateControl = Me makes the control resolve relative paths and resources against
            ' this page rather than against the Repeater.
            ctrl.TemplateControl = Me
            ' The type attribute goes into the Attributes collection and is rendered as written.
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ' The ID is what FindControl on a RepeaterItem looks up; because each item is a naming
            ' container, the rendered client id gets a per-row prefix, so the same ID repeats
            ' safely across rows.
            ctrl.ID = "hidNetAmnt"
            ' The handler runs for each item when the Repeater's DataBind reaches it; without this
            ' line the hidden input would render empty.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control93
            Return ctrl
        End Function

        Public Sub __DataBinding__control93(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Writes BMN_NETAMT, the same column shown by lbBotNetAmnt, so the net amount is
            ' available both visibly and as posted form data.
            target.Value = System.Convert.ToString(container.DataItem("BMN_NETAMT"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCoPaymentPer"
            ' Wires the handler that copies RPN_COPAYMENTPER into this hidden input during
            ' binding.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control94
            Return ctrl
        End Function

        Public Sub __DataBinding__control94(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            ' RPN_COPAYMENTPER is formatted with the current culture and no format string, so a
            ' decimal keeps its stored scale, e.g. 10.00 renders as "10.00".
            target.Value = System.Convert.ToString(container.DataItem("RPN_COPAYMENTPER"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control95() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCoPayment"
            ' Wires the co-payment amount binding; without it hidCoPayment would post back an
            ' empty value.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control95
            Return ctrl
        End Function

        Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Writes RPN_COPAYMENT, duplicated by the lbBotCoPay label further along the row.
            target.Value = System.Convert.ToString(container.DataItem("RPN_COPAYMENT"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidScheme"
            ' Binds rpc_scheme into a hidden input; the same column also drives the cbInsured
            ' checkbox.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control96
            Return ctrl
        End Function

        Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(target.BindingContainer, RepeaterItem)
            ' The raw scheme code is kept as text here, while cbInsured only keeps whether it
            ' equals "N"; the hidden input is the only place in the row that holds the full value.
            target.Value = System.Convert.ToString(container.DataItem("rpc_scheme"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ' Applying the theme skin before setting the other properties lets the assignments
            ' below override any skin values for ID, attributes and binding.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotDesc"
            ' The label shows nothing until binding runs this handler for its row.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control97
            Return ctrl
        End Function

        Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Shows the line description from pdc_desc; DBNull yields an empty label.
            target.Text = System.Convert.ToString(container.DataItem("pdc_desc"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotQty"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control98
            Return ctrl
        End Function

        Public Sub __DataBinding__control98(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Quantity is converted with the current culture, so a fractional quantity uses the
            ' culture's decimal separator.
            target.Text = System.Convert.ToString(container.DataItem("pdn_qty"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotRate"
            ' The class is set through IAttributeAccessor, so it renders from the Attributes
            ' collection and is not stored in CssClass.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootRate")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control99
            Return ctrl
        End Function

        Public Sub __DataBinding__control99(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Rate from pdn_rate, formatted the same way as the other numeric columns, with no
            ' rounding applied here.
            target.Text = System.Convert.ToString(container.DataItem("pdn_rate"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotDisPer"
            ' Sets the FootDisper class through the Attributes collection, the same way as the
            ' rate label.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootDisper")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control100
            Return ctrl
        End Function

        Public Sub __DataBinding__control100(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' BMN_DISPER is displayed as a plain number; no percent sign is appended here.
            target.Text = System.Convert.ToString(container.DataItem("BMN_DISPER"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotDisAmnt"
            ' Gives the discount amount label the FootDisAmnt class.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootDisAmnt")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control101
            Return ctrl
        End Function

        Public Sub __DataBinding__control101(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Reads bmn_disamt, the same column written to hidDisAmnt, so both show one value per
            ' row.
            target.Text = System.Convert.ToString(container.DataItem("bmn_disamt"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotNetAmnt"
            ' Gives the net amount label the FootNetAmnt class.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootNetAmnt")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control102
            Return ctrl
        End Function

        Public Sub __DataBinding__control102(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Same BMN_NETAMT column as hidNetAmnt.
            target.Text = System.Convert.ToString(container.DataItem("BMN_NETAMT"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control103() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotCoPayPer"
            ' Gives the co-payment percentage label the FootCoPayPer class.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootCoPayPer")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control103
            Return ctrl
        End Function

        Public Sub __DataBinding__control103(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Same RPN_COPAYMENTPER column as hidCoPaymentPer.
            target.Text = System.Convert.ToString(container.DataItem("RPN_COPAYMENTPER"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lbBotCoPay"
            ' Gives the co-payment amount label the FootCopay class.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "FootCopay")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control104
            Return ctrl
        End Function

        Public Sub __DataBinding__control104(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As Label = CType(sender, Label)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Same RPN_COPAYMENT column as hidCoPayment.
            target.Text = System.Convert.ToString(container.DataItem("RPN_COPAYMENT"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control105() As CheckBox
            Dim ctrl As New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cbInsured"
            ' The handler sets the initial checked state from rpc_scheme during binding.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control105
            Return ctrl
        End Function

        Public Sub __DataBinding__control105(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As CheckBox = CType(sender, CheckBox)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Compares rpc_scheme with "N" through late binding; IIf picks the string "false" or
            ' "true" and CBool turns it into a Boolean. For example, "N" gives False and leaves
            ' the box unchecked, while "Y" or any other code gives True.
            target.Checked = CBool(IIf(container.DataItem("rpc_scheme") = "N", "false", "true"))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control106() As CheckBox
            Dim ctrl As New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' cbPackage gets no DataBinding handler, so binding leaves it unchecked on a freshly
            ' created item; any later state comes from postback data.
            ctrl.ID = "cbPackage"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As ImageButton
            Dim ctrl As New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Edit.png"
            ' The style string contains a line break and indentation, which are rendered into the
            ' attribute unchanged; CSS ignores the extra whitespace.
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;" & vbCrLf & "                                            margin-top: 0px;")
            ' When clicked, the button bubbles a command to the Repeater's ItemCommand event with
            ' CommandName "EditItem" and the CommandArgument bound below.
            ctrl.CommandName = "EditItem"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgEdit"
            ctrl.ToolTip = "EditItem"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control107
            Return ctrl
        End Function

        Public Sub __DataBinding__control107(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Stores the row's Slno as the command argument, so the ItemCommand handler can tell
            ' which line was clicked from the bubbled command argument.
            target.CommandArgument = System.Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As ImageButton
            Dim ctrl As New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/cross_close.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;" & vbCrLf & "                                            margin-top: 0px;")
            ' DeleteItem bubbles to ItemCommand the same way EditItem does; the two buttons differ
            ' only in name, image and tooltip.
            ctrl.CommandName = "DeleteItem"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgDelete"
            ctrl.ToolTip = "Delete Item"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control108
            Return ctrl
        End Function

        Public Sub __DataBinding__control108(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            container = CType(target.BindingContainer, RepeaterItem)
            ' Uses the same Slno as imgEdit, so edit and delete on one row refer to the same line.
            target.CommandArgument = System.Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control84(ByVal container As Control)
            ' The item starts with a data-bound literal, followed by the row's hidden inputs in
            ' the first cell.
            Dim boundLiteral As DataBoundLiteralControl = __BuildControl__control85()
            Dim hidCoPaymentPer, hidCoPayment, hidScheme As HtmlInputHidden
            Dim lbBotDesc, lbBotQty, lbBotRate, lbBotDisPer, lbBotDisAmnt, lbBotNetAmnt, lbBotCoPayPer As Label
            Dim hidden86 As HtmlInputHidden
            Dim lbBotCoPay As Label
            Dim cbInsured, cbPackage As CheckBox
            Dim imgEdit, imgDelete As ImageButton
            Dim hidden87, hidden88, hidden89, hidden90, hidden91, hidDisAmnt, hidNetAmnt As HtmlInputHidden
            ' AddParsedSubObject is reached through IParserAccessor because Control implements
            ' that interface explicitly.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(boundLiteral)
            hidden86 = __BuildControl__control86()
            parser.AddParsedSubObject(hidden86)
            ' The whitespace literals only keep the rendered markup indented; removing them
            ' changes formatting, not behaviour.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden87 = __BuildControl__control87()
            parser.AddParsedSubObject(hidden87)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden88 = __BuildControl__control88()
            parser.AddParsedSubObject(hidden88)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden89 = __BuildControl__control89()
            parser.AddParsedSubObject(hidden89)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden90 = __BuildControl__control90()
            parser.AddParsedSubObject(hidden90)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidden91 = __BuildControl__control91()
            parser.AddParsedSubObject(hidden91)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            ' The local names match the IDs set in the builders; they are only used to append each
            ' control here.
            hidDisAmnt = __BuildControl__control92()
            parser.AddParsedSubObject(hidDisAmnt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidNetAmnt = __BuildControl__control93()
            parser.AddParsedSubObject(hidNetAmnt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidCoPaymentPer = __BuildControl__control94()
            parser.AddParsedSubObject(hidCoPaymentPer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidCoPayment = __BuildControl__control95()
            parser.AddParsedSubObject(hidCoPayment)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            hidScheme = __BuildControl__control96()
            parser.AddParsedSubObject(hidScheme)
            ' This literal closes the cell that holds all the hidden inputs and opens the
            ' description cell; the widths of the following cells add up to 79 percent.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""20%"">" & vbCrLf & "                                        "))
            lbBotDesc = __BuildControl__control97()
            parser.AddParsedSubObject(lbBotDesc)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""5%"">" & vbCrLf & "                                        "))
            lbBotQty = __BuildControl__control98()
            parser.AddParsedSubObject(lbBotQty)
            ' From the rate cell on, numeric cells are right-aligned through inline style.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""8%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            lbBotRate = __BuildControl__control99()
            parser.AddParsedSubObject(lbBotRate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""3%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            lbBotDisPer = __BuildControl__control100()
            parser.AddParsedSubObject(lbBotDisPer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""10%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            lbBotDisAmnt = __BuildControl__control101()
            parser.AddParsedSubObject(lbBotDisAmnt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""10%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            lbBotNetAmnt = __BuildControl__control102()
            parser.AddParsedSubObject(lbBotNetAmnt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""5%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            lbBotCoPayPer = __BuildControl__control103()
            parser.AddParsedSubObject(lbBotCoPayPer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""10%"" style=""text-align: right;"">" & vbCrLf & "                                        "))
            lbBotCoPay = __BuildControl__control104()
            parser.AddParsedSubObject(lbBotCoPay)
            ' The two checkboxes and two buttons each get a 2 percent cell.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            cbInsured = __BuildControl__control105()
            parser.AddParsedSubObject(cbInsured)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            cbPackage = __BuildControl__control106()
            parser.AddParsedSubObject(cbPackage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            imgEdit = __BuildControl__control107()
            parser.AddParsedSubObject(imgEdit)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td width=""2%"">" & vbCrLf & "                                        "))
            imgDelete = __BuildControl__control108()
            parser.AddParsedSubObject(imgDelete)
            ' The last literal closes the final cell and the row, ending the markup this item
            ' contributes.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </body>" & vbCrLf & "                        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As Label
            Dim ctrl As New Label()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "lblFooterDesc"
            ctrl.Text = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootSlNo"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootBmcSlno"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control113() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFooterQty"
            ' The disabled attribute is written straight into the rendered tag, so the browser
            ' greys out the box and does not submit its value with the form.
            CType(ctrl, IAttributeAccessor).SetAttribute("disabled", "true")
            Return ctrl
        End Function

    End Class

End Namespace
