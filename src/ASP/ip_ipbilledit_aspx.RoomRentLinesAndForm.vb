' Builds the control tree for the room-rent section of the bill edit page and for the page's outer
' form. Each row of the rptRmRentDetl repeater becomes table cells holding inputs and two
' checkboxes, and DataBinding handlers copy each row's Days, Gross, RDN_DISCOUNTPER, disamt,
' netAmnt and RDN_COPER fields into those inputs. The repeater sits in UpdatePanel5's content
' template with rptRoomRent, Hidden1 and the Save button, and an async trigger on the repeater's
' ItemCommand refreshes that panel. FrameworkInitialize starts the chain, and the order of
' AddParsedSubObject calls is the render order, so the literal fragments and controls must stay
' interleaved as they are.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class ip_ipbilledit_aspx
    Inherits Global.IP_IPBillEdit

    ''' <summary>
    ''' Handles DataBinding for the hidden days field of one repeater row. The row is reached
    ''' through BindingContainer, and its DataItem is indexed by the column name "Days". Indexing an
    ''' Object by a string is late-bound, so the data item needs a default indexed property such as
    ''' a DataRowView's, and a missing column fails only when the row is bound.
    ''' </summary>
    Public Sub __DataBinding__control137(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        container = CType(hidden.BindingContainer, RepeaterItem)
        Dim target As HtmlInputHidden = hidden
        Dim dataItem As Object = container.DataItem
        ' Convert.ToString with CurrentCulture formats the value for the request's culture, so 3.5
        ' renders as "3,5" under a culture with comma decimals. A DBNull value becomes an empty
        ' string.
        target.Value = System.Convert.ToString(dataItem("Days"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control138() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Every row gets an input with this same ID. RepeaterItem is a naming container, so
        ' rendered client IDs differ per row, and server code must look the field up through
        ' FindControl on each item.
        input.ID = "txtGross"
        CType(input, IAttributeAccessor).SetAttribute("style", "border: none;background: none;text-align: right;")
        ' The value is filled only when the repeater runs DataBind. On a postback without
        ' rebinding, the field keeps the posted value instead.
        AddHandler input.DataBinding, AddressOf __DataBinding__control138
        Return input
    End Function

    Public Sub __DataBinding__control138(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(input.BindingContainer, RepeaterItem)
        Dim target As HtmlInputText = input
        Dim dataItem As Object = container.DataItem
        ' Reads the row's "Gross" column with the same culture-aware conversion as the days field.
        target.Value = System.Convert.ToString(dataItem("Gross"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control139() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtDisper"
        CType(input, IAttributeAccessor).SetAttribute("style", "width:80%;")
        AddHandler input.DataBinding, AddressOf __DataBinding__control139
        Return input
    End Function

    Public Sub __DataBinding__control139(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(input.BindingContainer, RepeaterItem)
        Dim target As HtmlInputText = input
        Dim dataItem As Object = container.DataItem
        ' Fills the discount percent from the row's RDN_DISCOUNTPER column.
        target.Value = System.Convert.ToString(dataItem("RDN_DISCOUNTPER"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control140() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtDisAmnt"
        CType(input, IAttributeAccessor).SetAttribute("style", "width:80%;")
        AddHandler input.DataBinding, AddressOf __DataBinding__control140
        Return input
    End Function

    Public Sub __DataBinding__control140(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(input.BindingContainer, RepeaterItem)
        Dim target As HtmlInputText = input
        Dim dataItem As Object = container.DataItem
        ' Fills the discount amount from the row's "disamt" column.
        target.Value = System.Convert.ToString(dataItem("disamt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        CType(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        input.ID = "txtNetAmnt"
        CType(input, IAttributeAccessor).SetAttribute("style", "border: none;background: none;text-align: right;")
        AddHandler input.DataBinding, AddressOf __DataBinding__control141
        Return input
    End Function

    Public Sub __DataBinding__control141(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(input.BindingContainer, RepeaterItem)
        Dim target As HtmlInputText = input
        Dim dataItem As Object = container.DataItem
        ' Fills the net amount from the row's "netAmnt" column.
        target.Value = System.Convert.ToString(dataItem("netAmnt"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control142() As HtmlInputText
        Dim input As HtmlInputText = New HtmlInputText()
        input.TemplateControl = Me
        CType(input, IAttributeAccessor).SetAttribute("type", "text")
        input.ID = "txtCopayPer"
        CType(input, IAttributeAccessor).SetAttribute("style", "width:80%;")
        AddHandler input.DataBinding, AddressOf __DataBinding__control142
        Return input
    End Function

    Public Sub __DataBinding__control142(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As RepeaterItem
        Dim input As HtmlInputText = CType(sender, HtmlInputText)
        container = CType(input.BindingContainer, RepeaterItem)
        Dim target As HtmlInputText = input
        Dim dataItem As Object = container.DataItem
        ' Fills the copay percent from the row's RDN_COPER column.
        target.Value = System.Convert.ToString(dataItem("RDN_COPER"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control143() As CheckBox
        Dim checkBox As CheckBox = New CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "cbRentInsur"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control144() As CheckBox
        Dim checkBox As CheckBox = New CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "cbRentPkg"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control133(ByVal __ctrl As Control)
        Dim firstLiteral As DataBoundLiteralControl = __BuildControl__control134()
        Dim cbRentInsur, cbRentPkg As CheckBox
        Dim firstInput As HtmlInputText
        Dim secondLiteral As DataBoundLiteralControl
        Dim daysHidden As HtmlInputHidden
        Dim txtGross, txtDisper, txtDisAmnt, txtNetAmnt, txtCopayPer As HtmlInputText
        ' The IParserAccessor cast gives AddParsedSubObject, which appends each object to the
        ' container's child controls in call order.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(firstLiteral)
        firstInput = __BuildControl__control135()
        parser.AddParsedSubObject(firstInput)
        secondLiteral = __BuildControl__control136()
        parser.AddParsedSubObject(secondLiteral)
        daysHidden = __BuildControl__control137()
        parser.AddParsedSubObject(daysHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td  style=""text-align: right;width:10%;"">" & vbCrLf & "                                     " & vbCrLf & "                                   "))
        txtGross = __BuildControl__control138()
        parser.AddParsedSubObject(txtGross)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td  style=""text-align: right; width:5%;"">" & vbCrLf & "                                         "))
        txtDisper = __BuildControl__control139()
        parser.AddParsedSubObject(txtDisper)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td  style=""text-align: right; width:10%;"">" & vbCrLf & "                                         "))
        txtDisAmnt = __BuildControl__control140()
        parser.AddParsedSubObject(txtDisAmnt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: right;width:10%;"">" & vbCrLf & "                                   "))
        txtNetAmnt = __BuildControl__control141()
        parser.AddParsedSubObject(txtNetAmnt)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:5%;"">" & vbCrLf & "                                         "))
        txtCopayPer = __BuildControl__control142()
        parser.AddParsedSubObject(txtCopayPer)
        ' This literal's text is read from the page's string resource at the given offset and
        ' length, through the pointer set in FrameworkInitialize. It sits between the copay cell
        ' and the insurance checkbox.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61458, 294, True))
        cbRentInsur = __BuildControl__control143()
        parser.AddParsedSubObject(cbRentInsur)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                     <td  style=""width:5%;"">" & vbCrLf & "                                       "))
        cbRentPkg = __BuildControl__control144()
        parser.AddParsedSubObject(cbRentPkg)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>                                   " & vbCrLf & "                                </tr>" & vbCrLf & "                            " & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control145(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl("                            " & vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptRmRentDetl() As Repeater
        Dim repeater As Repeater = New Repeater()
        Me.rptRmRentDetl = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control132)
        repeater.ItemTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control133)
        repeater.FooterTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control145)
        repeater.ID = "rptRmRentDetl"
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As Button
        Dim saveButton As Button = New Button()
        Me.Button1 = saveButton
        saveButton.TemplateControl = Me
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "Button1"
        CType(saveButton, IAttributeAccessor).SetAttribute("class", "NewButton")
        saveButton.Text = "Save"
        CType(saveButton, IAttributeAccessor).SetAttribute("Style", "width: 100px;")
        Return saveButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control127(ByVal __ctrl As Control)
        Dim roomRentRepeater As Repeater
        Dim hidden As HtmlInputHidden
        Dim rentDetailRepeater As Repeater
        Dim saveButton As Button
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""dvRmRent"" align=""center"" style=""width: 100%;"">" & vbCrLf & "                    "))
        roomRentRepeater = __BuildControlrptRoomRent()
        parser.AddParsedSubObject(roomRentRepeater)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61752, 284, True))
        hidden = __BuildControlHidden1()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        rentDetailRepeater = __BuildControlrptRmRentDetl()
        parser.AddParsedSubObject(rentDetailRepeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "                <div id=""Div6"" style=""text-align: right;"">" & vbCrLf & "                    "))
        saveButton = __BuildControlButton1()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div class=""Clear"">" & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control147() As AsyncPostBackTrigger
        Dim trigger As AsyncPostBackTrigger = New AsyncPostBackTrigger()
        trigger.ControlID = "rptRmRentDetl"
        trigger.EventName = "ItemCommand"
        Return trigger
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control146(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = __BuildControl__control147()
        __ctrl.Add(trigger)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel5() As UpdatePanel
        Dim panel As UpdatePanel = New UpdatePanel()
        Me.UpdatePanel5 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(AddressOf __BuildControl__control127)
        panel.ID = "UpdatePanel5"
        __BuildControl__control146(panel.Triggers)
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As HtmlForm = New HtmlForm()
        Me.form1 = form
        form.ID = "form1"
        Dim scriptManager As ScriptManager
        Dim panel1, panel2, panel4, panel3, panel5 As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        scriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    " & vbCrLf & "    <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    "))
        panel1 = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel1)
        ' Another literal read from the string resource. It holds the markup between the first and
        ' second update panels.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62036, 1211, True))
        panel2 = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(panel2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <div id=""PBdialog"" title=""Pharmacy Bill Details"" class=""DivDialouge"">" & vbCrLf & "    "))
        panel4 = __BuildControlUpdatePanel4()
        parser.AddParsedSubObject(panel4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf & "    <div id=""labdialog"" title=""Lab Bill Details"" class=""DivDialouge"">" & vbCrLf & "        "))
        panel3 = __BuildControlUpdatePanel3()
        parser.AddParsedSubObject(panel3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div id=""RmRentDialog"" title=""Room rent details"" class=""DivDialouge"">" & vbCrLf & "        "))
        panel5 = __BuildControlUpdatePanel5()
        parser.AddParsedSubObject(panel5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & vbCrLf & "    "))
        Return form
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As ip_ipbilledit_aspx)
        InitializeCulture()
        Dim head As HtmlHead
        Dim form As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        ' Emits the XHTML Transitional doctype and the opening html element before the head
        ' control is added.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        head = __BuildControlHead1()
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        form = __BuildControlform1()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Sets the string resource pointer before building the tree, because resource-based
        ' literals read from it as they are created. It then registers the file dependencies and
        ' turns on request validation for Form, QueryString and Cookies, which runs when those
        ' collections are read.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Dim hashCode As Integer = -129049946
        Return hashCode
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
