' Builds the controls for the head and patient area of the IP Bill Edit page: a head with a
' viewport meta tag, a title and five stylesheet links, a ScriptManager, hidden buttons, hidden
' value fields, and the patient detail text boxes. Each builder creates one control, stores it in
' the page's field of the same name, sets its ID and attributes, and returns it. The head's render
' delegate interleaves the head's child controls with slices of a shared UTF-8 string resource and
' with the hidden buttons' client IDs, so the emitted script names the ids those buttons actually
' render with. The string resource and the file dependency list are loaded once per application
' into shared fields.
Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class ip_ipbilledit_aspx
    Inherits Global.IP_IPBillEdit
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every instance of the page class, so the resource read and dependency setup in the
    ''' constructor run only for the first instance, not once per request.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the string resource that __RenderHead1 slices by offset and length. Every slice
    ''' assumes this exact resource content.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Lists the page markup file and its code file as dependencies. A change to either one
    ''' invalidates the compiled page.
    ''' </summary>
    Private Shared __fileDependencies As Object


    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set before the one-time block so that every instance reports its own virtual path.
        Me.AppRelativeVirtualPath = "~/IP/IPBillEdit.aspx"
        ' The shared fields are filled only once. Later instances reuse the resource and
        ' dependency list read by the first instance.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' New String(1) gives two slots, indexes 0 and 1, which exactly fit the markup file
            ' and its code file.
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/IP/IPBillEdit.aspx"
            dependencies(1) = "~/IP/IPBillEdit.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        ' This sits outside the one-time block, so the timeout is applied to the server object
        ' again on each new page instance.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False stops the page from wiring handlers such as Page_Load by their names.
    ''' Handlers must be attached explicitly, or they will not run.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlMeta
        Dim ctrl As HtmlMeta = New HtmlMeta()
        ' Fixes the page width to the device width and blocks pinch zoom, through
        ' maximum-scale=1.0 and user-scalable=0.
        ctrl.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
        ctrl.Name = "viewport"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        Dim ctrl As HtmlTitle = New HtmlTitle()
        ' The title text is added as a parsed literal child, not set through a property. It is
        ' rendered as the title element's content.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("IP Bill Edit"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/EMRStyle.css"
        ' rel and type are written as raw attributes. Only Href goes through the typed property,
        ' which resolves the relative path against the page.
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../CSS/jquery.datetimepicker.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.min.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim ctrl As HtmlLink = New HtmlLink()
        ctrl.Href = "../CSS/jquery-DT-pagination.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the head, assigns it to the page's Head1 field so page code can reach it, and adds
    ''' its seven children in a fixed order. __RenderHead1 addresses them by index.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim ctrl As HtmlHead = New HtmlHead("head")
        Head1 = ctrl
        ctrl.ID = "Head1"
        Dim meta As HtmlMeta = __BuildControl__control2()
        Dim title As HtmlTitle
        Dim link1, link2, link3, link4, link5 As HtmlLink
        ' The order of the AddParsedSubObject calls below sets the Controls indexes: meta 0, title
        ' 1, and the five links 2 to 6. Inserting or reordering a child shifts the indexes that
        ' __RenderHead1 reads.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(meta)
        title = __BuildControl__control3()
        parser.AddParsedSubObject(title)
        link1 = __BuildControl__control4()
        parser.AddParsedSubObject(link1)
        link2 = __BuildControl__control5()
        parser.AddParsedSubObject(link2)
        link3 = __BuildControl__control6()
        parser.AddParsedSubObject(link3)
        link4 = __BuildControl__control7()
        parser.AddParsedSubObject(link4)
        link5 = __BuildControl__control8()
        parser.AddParsedSubObject(link5)
        ' Replaces the default child rendering with __RenderHead1, so the head emits its children
        ' plus the resource text and client IDs in between.
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the head content in a fixed sequence: children 0 to 4, a resource slice, child 5, a
    ''' resource slice, child 6, and then alternating resource slices and button client IDs. The
    ''' slices are contiguous. For example, 0+447=447, 447+283=730, and 730+3047=3777, each offset
    ''' being the previous offset plus its length. The last slice starts at 22347 and runs for 9941
    ''' characters. A slice with a wrong offset or length would cut the script text at the wrong
    ''' place.
    ''' </summary>
    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' parameterContainer is the head itself. Its Controls list holds the children added in
        ' __BuildControlHead1 in that order.
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        parameterContainer.Controls(3).RenderControl(__w)
        parameterContainer.Controls(4).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 0, 447, True)
        parameterContainer.Controls(5).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 447, 283, True)
        parameterContainer.Controls(6).RenderControl(__w)
        ' After the last link comes the large resource slice at 730 for 3047 characters. The first
        ' button client ID is inserted straight after it.
        Me.WriteUTF8ResourceString(__w, 730, 3047, True)
        ' The client ID is written at render time, not stored in the resource. A change to the
        ' button's ID or its naming container therefore still reaches the script text.
        __w.Write(btnAdvance.ClientID)
        Me.WriteUTF8ResourceString(__w, 3777, 1366, True)
        __w.Write(btnAdvance.ClientID)
        ' Literal script text that ends with btnAdvance's client ID inside a jQuery selector and
        ' then triggers a click on that element. The rest of the fragment opens a keyup handler
        ' bound to an element with a fixed id.
        __w.Write("').trigger(""click"");" & vbCrLf & "                }" & vbCrLf & "            });" & vbCrLf & vbCrLf & "            $('body').on('keyup', '#rptLabBillBottom_txtFooterDis', '', function () {" & vbCrLf & "                // $('#")
        __w.Write(btLabBottomRate.ClientID)
        ' This slice starts at 5143, which is 3777+1366, the end of the slice written before
        ' btnAdvance's second client ID. The literal written on the line above is not counted in
        ' the offsets.
        Me.WriteUTF8ResourceString(__w, 5143, 6397, True)
        __w.Write(btRoomRent.ClientID)
        Me.WriteUTF8ResourceString(__w, 11540, 6566, True)
        __w.Write(btLabBill.ClientID)
        Me.WriteUTF8ResourceString(__w, 18106, 473, True)
        __w.Write(btPharmBill.ClientID)
        Me.WriteUTF8ResourceString(__w, 18579, 417, True)
        __w.Write(btLabBillDetl.ClientID)
        Me.WriteUTF8ResourceString(__w, 18996, 454, True)
        __w.Write(btRoomRentDetl.ClientID)
        ' The next-to-last slice runs from 19450 for 2897 characters, ending at 22347, where
        ' btnPatientSearch's client ID is inserted before the final slice.
        Me.WriteUTF8ResourceString(__w, 19450, 2897, True)
        __w.Write(btnPatientSearch.ClientID)
        Me.WriteUTF8ResourceString(__w, 22347, 9941, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        ' ASP.NET AJAX controls on the page depend on this ScriptManager, and a page can hold only
        ' one.
        Dim ctrl As ScriptManager = New ScriptManager()
        ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientID() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtPatientID = ctrl
        ctrl.TemplateControl = Me
        ctrl.Name = "txtPatientID"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPatientID"
        ' Renders a maxlength of 10, so the browser accepts at most ten characters. Server code
        ' still receives whatever is posted.
        ctrl.MaxLength = 10
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "PatientID")
        ' The Mandatory class is applied only to this field among those built here.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory txtwrite")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-size: 14px; margin-top: 4px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return ctrl
    End Function

    ''' <summary>
    ''' Each hidden button below follows the same pattern: it is assigned to its page field,
    ''' skinned, given an ID, and hidden with display: none. Apart from Button6, each button's
    ''' client ID is written into the head script by __RenderHead1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnPatientSearch() As Button
        Dim ctrl As Button = New Button()
        btnPatientSearch = ctrl
        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before the ID, Text and style are set, so these explicit
        ' values override anything the skin supplies.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPatientSearch"
        ctrl.Text = "Button"
        ' The button is hidden but still rendered, so script can find it by its client ID.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdvance() As Button
        Dim ctrl As Button = New Button()
        btnAdvance = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAdvance"
        ctrl.Text = "Button"
        ' btnAdvance's client ID is written twice into the head script. The second time, it is
        ' followed directly by a click trigger.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtLabBill() As Button
        Dim ctrl As Button = New Button()
        btLabBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btLabBill"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtLabBillDetl() As Button
        Dim ctrl As Button = New Button()
        btLabBillDetl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btLabBillDetl"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtRoomRent() As Button
        Dim ctrl As Button = New Button()
        btRoomRent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btRoomRent"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtRoomRentDetl() As Button
        Dim ctrl As Button = New Button()
        btRoomRentDetl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btRoomRentDetl"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtLabBottomRate() As Button
        Dim ctrl As Button = New Button()
        btLabBottomRate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btLabBottomRate"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtPharmBill() As Button
        Dim ctrl As Button = New Button()
        btPharmBill = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btPharmBill"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    ''' <summary>
    ''' Button6 is built like the other hidden buttons, but __RenderHead1 does not write its client
    ''' ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton6() As Button
        Dim ctrl As Button = New Button()
        Button6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button6"
        ctrl.Text = "Button"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none")
        Return ctrl
    End Function

    ''' <summary>
    ''' Each hidden field below is assigned to its page field and rendered as type hidden with no
    ''' initial value. The value is set by script or server code and travels with each postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdIpno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdIpno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdIpno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdPtno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdPtno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdPtno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdDoCode() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdDoCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdDoCode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdAdmDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdAdmDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdAdmDate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdUpToDate() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdUpToDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdUpToDate"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdBmcSlNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdBmcSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdBmcSlNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdRmcSlno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdRmcSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdRmcSlno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdOccupByRent() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdOccupByRent = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdOccupByRent"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdCoPayBasedOn() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdCoPayBasedOn = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdCoPayBasedOn"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdSelectdBmcSlno() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdSelectdBmcSlno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdSelectdBmcSlno"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdSelectedSlNo() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdSelectedSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdSelectedSlNo"
        Return ctrl
    End Function

    ''' <summary>
    ''' Like the other hidden fields, this one starts empty. Any value it carries comes from outside
    ''' this builder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdLabDetlEdited() As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdLabDetlEdited = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdLabDetlEdited"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtadmdate() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtadmdate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtadmdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Admitted Date")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly stops the user from typing here, but the browser still posts the value. The
        ' txtreadonly class marks these fields visually.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtdate() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtdate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Date")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtupto() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtupto = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtupto"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Up To Date")
        ' This date field is writable, unlike txtadmdate and txtdate, and uses the txtwrite class
        ' in place of txtreadonly.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtwrite")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-left: 1px solid #e1e1e1;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' The focus handler passes the literal id 'txtupto' to the script's NewCal function along
        ' with a ddmmyyyy format. If the control's ID or rendered id changes, this string must
        ' change with it.
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtupto','ddmmyyyy')")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtsaltn() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtsaltn = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtsaltn"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Salutionn")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        ' The salutation field and txtname share one row. Their widths of 20% and 67.5% are set
        ' inline so they fit together.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 20%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtname() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtname = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtname"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Name")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 67.5%")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPolicy() As HtmlGenericControl
        ' Renders a label element with no text set here. It stays empty unless other code fills
        ' it.
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblPolicy = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblPolicy"
        ' The look of the policy label comes only from this inline style string, not from a
        ' stylesheet class.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: cornflowerblue;padding: 3%;border-radius: 11%;font-weight: 600;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtcategory() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtcategory = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtcategory"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Category")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtdoctor() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtdoctor = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtdoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Doctor")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' The bed number, category, doctor and name fields are all read-only and share the txtreadonly
    ''' class. Their values are filled outside these builders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtbedno() As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtbedno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtbedno"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bed Number")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function
End Class
End Namespace
