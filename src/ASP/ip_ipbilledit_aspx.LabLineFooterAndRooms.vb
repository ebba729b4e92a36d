Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_ipbilledit_aspx
        Inherits Global.IP_IPBillEdit

        ''' <summary>
        ''' Builds the footer's rate box, which is right-aligned and disabled; it is the first of
        ''' several footer boxes that are built the same way. The skin is applied before the ID and
        ''' attributes are set, so values set here override whatever the page's stylesheet theme
        ''' supplies.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFooterRate"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            ' The disabled flag is written as a raw HTML attribute rather than through Enabled.
            ' Browsers leave disabled fields out of the form post, so whatever this box shows on
            ' the client is never posted back into its Text.
            CType(ctrl, IAttributeAccessor).SetAttribute("disabled", "true")
            Return ctrl
        End Function

        ''' <summary>
        ''' The discount box gets the same right alignment but no disabled attribute. Unlike the
        ''' rate box beside it, this one stays editable and is posted back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control115() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFooterDis"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the discount-amount box as right-aligned and disabled, so its value is shown but
        ''' not submitted with the form, the same as the rate box.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFooterDisAmnt"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            CType(ctrl, IAttributeAccessor).SetAttribute("disabled", "true")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the amount box, which is disabled and right-aligned. The two attributes are set
        ''' in the opposite order to the rate box, but the rendered result is the same.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control117() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFooterAmount"
            CType(ctrl, IAttributeAccessor).SetAttribute("disabled", "true")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the co-percentage box, which is right-aligned and left enabled, so the user can
        ''' type into it and its value is posted back.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control118() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFooterCoPercent"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the co-payment box, which is disabled and right-aligned like the other boxes that
        ''' only display values.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control119() As TextBox
            Dim ctrl As New TextBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtFooterCoPaymnt"
            CType(ctrl, IAttributeAccessor).SetAttribute("disabled", "true")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds a plain checkbox with no handler and no AutoPostBack, so its checked state
        ''' reaches the server only with whatever postback happens next.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control120() As CheckBox
            Dim ctrl As New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cbFooterScheme"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds a hidden input that sits next to the scheme checkbox in the same table cell. It
        ''' renders with the ID given here, prefixed by the repeater footer's naming container.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control121() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidFooterScheme"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the package checkbox, which is set up the same way as the scheme checkbox, with
        ''' no handler of its own.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control122() As CheckBox
            Dim ctrl As New CheckBox()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cbFooterPackage"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the add button. Because it sits inside a Repeater template, a click bubbles up as
        ''' the repeater's ItemCommand with the command name AddRow instead of raising its own event
        ''' on the page.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control123() As ImageButton
            Dim ctrl As New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/OK.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            ctrl.CommandName = "AddRow"
            ' This is the only control in the footer given an explicit tab index, so it takes its
            ' place in keyboard order apart from the surrounding boxes.
            ctrl.TabIndex = CShort(8)
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgAdd"
            ctrl.ToolTip = "Add Item"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the clear button. It bubbles up through the repeater's ItemCommand in the same
        ''' way as the add button, but carries the command name ClearItem, so the handler can tell
        ''' the two apart by name.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control124() As ImageButton
            Dim ctrl As New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/cross_close.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; cursor: pointer;")
            ctrl.CommandName = "ClearItem"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgclear"
            ctrl.ToolTip = "Clear Item"
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the footer template of the bottom lab repeater with a single table row. Literal
        ''' markup and controls are added in alternation, and the order of the AddParsedSubObject
        ''' calls is the order in which the cells render, so moving a call moves its control into
        ''' another column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control109(ByVal __ctrl As Control)
            Dim footerLabel As Label
            Dim coPaymntBox As TextBox
            Dim schemeCheck As CheckBox
            Dim schemeHidden As HtmlInputHidden
            Dim packageCheck As CheckBox
            Dim addButton, clearButton As ImageButton
            Dim footerHidden1, footerHidden2 As HtmlInputHidden
            Dim footerText, rateBox, disBox, disAmntBox, amountBox, coPercentBox As TextBox
            ' Templates receive the container as a plain Control; parsed children are appended
            ' through IParserAccessor, the same way page markup is added.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <tr id=""footer"">" & vbCrLf & "                                <td>" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            ' The label and the two hidden inputs come from builder methods that follow the same
            ' pattern as the footer controls below them. All three go into the second cell of the
            ' row.
            footerLabel = __BuildControl__control110()
            parser.AddParsedSubObject(footerLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            footerHidden1 = __BuildControl__control111()
            parser.AddParsedSubObject(footerHidden1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            footerHidden2 = __BuildControl__control112()
            parser.AddParsedSubObject(footerHidden2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            footerText = __BuildControl__control113()
            parser.AddParsedSubObject(footerText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            ' The rate, discount, discount-amount, amount, co-percentage and co-payment boxes each
            ' get their own right-aligned cell. These controls are local to the template, so code
            ' reaches them through FindControl on the footer item, not through page fields.
            rateBox = __BuildControl__control114()
            parser.AddParsedSubObject(rateBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    "))
            disBox = __BuildControl__control115()
            parser.AddParsedSubObject(disBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            disAmntBox = __BuildControl__control116()
            parser.AddParsedSubObject(disAmntBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            amountBox = __BuildControl__control117()
            parser.AddParsedSubObject(amountBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            coPercentBox = __BuildControl__control118()
            parser.AddParsedSubObject(coPercentBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""text-align: right;"">" & vbCrLf & "                                    " & vbCrLf & "                                    "))
            coPaymntBox = __BuildControl__control119()
            parser.AddParsedSubObject(coPaymntBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            schemeCheck = __BuildControl__control120()
            parser.AddParsedSubObject(schemeCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            schemeHidden = __BuildControl__control121()
            parser.AddParsedSubObject(schemeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            packageCheck = __BuildControl__control122()
            parser.AddParsedSubObject(packageCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            addButton = __BuildControl__control123()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            clearButton = __BuildControl__control124()
            parser.AddParsedSubObject(clearButton)
            ' The closing literal ends the footer row and then the table element. The table
            ' therefore has to be opened before the items, because the footer only closes it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Creates the bottom lab repeater with header, item and footer templates. Each template is
        ''' stored as a builder delegate and runs once per instantiated header, item or footer, so
        ''' every row gets fresh controls.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptLabBillBottom() As Repeater
            Dim ctrl As New Repeater()
            ' The page field is assigned before the templates are set, which gives code-behind a
            ' reference to this repeater for binding and ItemCommand handling.
            rptLabBillBottom = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control83))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control84))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control109))
            ctrl.ID = "rptLabBillBottom"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates the Save button and stores it in its page field. The class and width are written
        ''' as raw attributes, after the skin, so they render exactly as given here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnLabSave() As Button
            Dim ctrl As New Button()
            btnLabSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnLabSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Text = "Save"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the content of the lab update panel. It places the lab-bills repeater, a block of
        ''' stored static markup, a hidden edit-state field and the bottom lab repeater inside a
        ''' centred div, followed by a right-aligned div that holds the Save button.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control61(ByVal __ctrl As Control)
            Dim labBills As Repeater
            Dim bottomEditHidden As HtmlInputHidden
            Dim labBillBottom As Repeater
            Dim saveButton As Button
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""Div1"" align=""center"" style=""width: 100%;"">" & vbCrLf & "                    "))
            labBills = __BuildControlrptLabBills()
            parser.AddParsedSubObject(labBills)
            ' This static markup is read from the page's resource block by offset and length
            ' instead of from an inline string. It sits between the two repeaters and the hidden
            ' field.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56988, 291, True))
            bottomEditHidden = __BuildControlHidRptLabBottomEdit()
            parser.AddParsedSubObject(bottomEditHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            ' The bottom repeater is added after the hidden field, so both end up inside the same
            ' centred div and are posted back with the panel's content.
            labBillBottom = __BuildControlrptLabBillBottom()
            parser.AddParsedSubObject(labBillBottom)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivLabOpt"" style=""text-align: right;"">" & vbCrLf & "                    "))
            saveButton = __BuildControlbtnLabSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Creates a trigger that ties the bottom repeater's ItemCommand to an asynchronous
        ''' postback. Add and clear clicks in its footer bubble up as that event, so they refresh
        ''' the panel without a full page load.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control126() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            ' The control ID is resolved by name relative to the update panel, so renaming the
            ' repeater's ID without updating this string breaks the trigger when the page loads.
            trigger.ControlID = "rptLabBillBottom"
            trigger.EventName = "ItemCommand"
            Return trigger
        End Function

        ''' <summary>
        ''' Adds the single ItemCommand trigger to the collection of the panel that is passed in.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control125(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = __BuildControl__control126()
            __ctrl.Add(trigger)
        End Sub

        ''' <summary>
        ''' Creates the lab update panel and assigns its page field. The content template is
        ''' deferred to a builder delegate, and the trigger is registered when the panel is built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel3() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            UpdatePanel3 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control61))
            ctrl.ID = "UpdatePanel3"
            ' The panel's own Triggers collection is filled here, so this panel refreshes on the
            ' ItemCommand trigger and no other is declared for it.
            __BuildControl__control125(ctrl.Triggers)
            Return ctrl
        End Function

        ''' <summary>
        ''' The room-rent header template holds only one stored literal taken from the resource
        ''' block, with no server controls, so nothing in it can be reached through FindControl.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control128(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(57279, 1782, True))
        End Sub

        ''' <summary>
        ''' Builds one room-rent row as a single data-bound literal. The 11 static strings and 10
        ''' bound strings render interleaved as static 0, bound 0, static 1, and so on up to static
        ''' 10, so each bound value lands between the two static strings around it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control130() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(11, 10)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, "                   " & vbCrLf & "                            <tr style=""width: 100%;"">" & vbCrLf & "                                <td style=""width: 10%"">" & vbCrLf & "                                   ")
            ' Static strings 1 and 2 wrap bound value 1, so rm_slno becomes the value attribute of
            ' hdRentRmslno. Static strings 2 and 3 wrap bound value 2, so PATIENTTYPE becomes the
            ' value of hdRentOccupBy.
            ctrl.SetStaticString(1, vbCrLf & "                                   <input type=""hidden"" id=""hdRentRmslno""  value='")
            ctrl.SetStaticString(2, "' />" & vbCrLf & "                                   <input type=""hidden"" id=""hdRentOccupBy""  value='")
            ctrl.SetStaticString(3, "' />" & vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 5%"">" & vbCrLf & "                                   ")
            ctrl.SetStaticString(4, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%"">" & vbCrLf & "                                   ")
            ctrl.SetStaticString(5, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%"">" & vbCrLf & "                                   ")
            ctrl.SetStaticString(6, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    ")
            ctrl.SetStaticString(7, vbCrLf & "                                </td>" & vbCrLf & "                                <td align=""right"" style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    ")
            ctrl.SetStaticString(8, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    ")
            ctrl.SetStaticString(9, vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                    ")
            ctrl.SetStaticString(10, vbCrLf & "                                </td>" & vbCrLf & "                                  " & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        ")
            ' The bound strings stay empty until DataBind raises this event for the row's
            ' RepeaterItem.
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control130
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the ten bound slots of a room-rent row from the current data item. The column
        ''' names are looked up late-bound on DataItem, so the bound object must support a
        ''' string-keyed default member, as a DataRowView does. A column name the source lacks fails
        ''' here during DataBind.
        ''' </summary>
        Public Sub __DataBind__control130(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' The cast requires this literal to live directly in a RepeaterItem; placed anywhere
            ' else, it throws InvalidCastException.
            container = CType(literal.BindingContainer, RepeaterItem)
            ' Convert.ToString turns a DBNull value into an empty string, so a null column renders
            ' as an empty cell or an empty attribute value.
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, System.Convert.ToString(container.DataItem("rm_slno"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, System.Convert.ToString(container.DataItem("PATIENTTYPE"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(3, System.Convert.ToString(container.DataItem("BDC_NO"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(4, System.Convert.ToString(container.DataItem("rtc_desc"), CultureInfo.CurrentCulture))
            ' The occupation and release dates are formatted with the current culture, so the same
            ' row renders different date text under different request cultures.
            literal.SetDataBoundString(5, System.Convert.ToString(container.DataItem("RMD_OCCUPDATE"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(6, System.Convert.ToString(container.DataItem("RMD_RELESEDATE"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(7, System.Convert.ToString(container.DataItem("PATIENTTYPE"), CultureInfo.CurrentCulture))
            ' Rent and Days go in slots 8 and 9. They render between static strings 8, 9 and 10,
            ' which puts them in the last two right-aligned cells.
            literal.SetDataBoundString(8, System.Convert.ToString(container.DataItem("Rent"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(9, System.Convert.ToString(container.DataItem("Days"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' The room-rent item template holds just the data-bound literal, so the whole row is
        ''' rebuilt and re-bound for each data item.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control129(ByVal __ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control130()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        ''' <summary>
        ''' The room-rent footer emits only the closing table tag, so the table it closes must
        ''' already have been opened.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control131(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
        End Sub

        ''' <summary>
        ''' Creates the room-rent repeater with header, item and footer builders and stores it in
        ''' its page field for binding from code-behind.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlrptRoomRent() As Repeater
            Dim ctrl As New Repeater()
            rptRoomRent = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control128))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control129))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control131))
            ctrl.ID = "rptRoomRent"
            Return ctrl
        End Function

        ''' <summary>
        ''' Creates a hidden input that is assigned to a page field, so unlike the hidden inputs
        ''' inside templates it can be read directly after a postback.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHidden1() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Hidden1 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            Return ctrl
        End Function

        ''' <summary>
        ''' This header template is likewise made up of a single literal from the resource block.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control132(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59061, 2397, True))
        End Sub

        ''' <summary>
        ''' Builds the start of a row for another item template. The literal has two static strings
        ''' around one bound value: it opens the row, writes PCC_DESC into the second cell and ends
        ''' by opening a right-aligned cell that it leaves unclosed.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control134() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                            " & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width:5%;"">" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:20%;"">" & vbCrLf & "                                       ")
            ' The right-aligned cell opened here is filled by the rate input that follows and is
            ' closed by the next literal's first static string.
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td  style=""text-align: right;width:10%;"">" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control134
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the item's PCC_DESC, formatted with the current culture, into the literal's only
        ''' bound slot; a null value comes out as an empty string.
        ''' </summary>
        Public Sub __DataBind__control134(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("PCC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the rate input as a plain HTML text input, not a WebControl, so no skin is
        ''' applied. Its width is given only as a style attribute, at 80 percent of the cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control135() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:80%;")
            ' The input's value is set while data binding, not at construction, so it holds
            ' nothing until the repeater item is bound.
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control135
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies RDN_AMOUNT into the input's Value through the current culture. The decimal
        ''' separator therefore follows the request culture, and any code that parses the posted
        ''' value has to read it with the same culture.
        ''' </summary>
        Public Sub __DataBinding__control135(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim input As HtmlInputText = CType(sender, HtmlInputText)
            container = CType(input.BindingContainer, RepeaterItem)
            input.Value = System.Convert.ToString(container.DataItem("RDN_AMOUNT"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Closes the rate cell and opens a right-aligned cell for Days. The literal ends with
        ''' whitespace only, leaving that cell open for the hidden input built next.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control136() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;width:5%;"">" & vbCrLf & "                                     ")
            ctrl.SetStaticString(1, vbCrLf & "                                     ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control136
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the item's Days value into the literal's single bound slot, between the
        ''' cell-opening static string and the trailing whitespace.
        ''' </summary>
        Public Sub __DataBind__control136(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Days"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds the hdDaysHr hidden input that follows the Days text in the same cell. Its value
        ''' is filled by a data-binding handler attached here, in the same way as the rate input.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control137() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdDaysHr"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control137
            Return ctrl
        End Function
    End Class
End Namespace
