' Builds the server-side controls for a billing page's totals and summary area. That area holds
' read-only text boxes for the customer, the package amount and the money totals, a styled package
' label, a table footer of seven labels, and the cells of each repeater row. Every builder creates
' one control, points its TemplateControl at the page, sets its ID and raw HTML attributes, and
' returns it; the summary boxes are also stored in page fields so other page code can fill them.
' __BuildControl__control10 fills a container it is given, in a fixed order that is also the
' render order. The row builders attach DataBinding handlers that copy named columns of the
' current RepeaterItem's DataItem into text using the current culture.
Namespace ASP
Partial Public Class ip_ipbilledit_aspx
    Inherits Global.IP_IPBillEdit


    ''' <summary>
    ''' Creates the customer box and stores it in txtcustomer before setting its attributes, so the
    ''' page field and the rendered control are the same instance. The readonly attribute and the
    ''' txtreadonly class make it a display box whose value is set from server code, not typed by
    ''' the user.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtcustomer() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtcustomer = __ctrl

        __ctrl.TemplateControl = Me
        ' SetAttribute through IAttributeAccessor writes the attribute straight into the rendered
        ' tag, so the value must be valid HTML attribute text; nothing here validates it.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtcustomer"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Customer")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' Readonly stops typing in the browser, but the browser still posts the field's value with
        ' the form, and HtmlInputText reads it back on postback. A value changed on the client
        ' therefore reaches the server.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Renders a &lt;label&gt; element (HtmlGenericControl with tag name "label") held in lblPkg.
    ''' Only the inline style is set here, with no text, so it shows nothing until its InnerText or
    ''' InnerHtml is assigned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllblPkg() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("label")

        Me.lblPkg = __ctrl

        __ctrl.TemplateControl = Me
        __ctrl.ID = "lblPkg"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "color: cornflowerblue;padding: 3%;border-radius: 11%;font-weight: 600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Package-amount box stored in txtpkgamnt. It has the same read-only, no-autocomplete
    ''' attribute set as the customer box, with a different placeholder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtpkgamnt() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtpkgamnt = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtpkgamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Package Amount")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")

        Return __ctrl

    End Function

    ''' <summary>
    ''' First of the right-aligned, bold money boxes. The "0.00" placeholder is shown only while the
    ''' value is empty, so an empty box looks like zero but posts back an empty string, not "0.00".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtnetamnt() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ' Stored in txtnetamnt so page code can set Value; without this assignment the field would
        ' stay Nothing and any code using it would fail with a null reference.
        Me.txtnetamnt = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtnetamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Non-insured amount box stored in txtnoninsured. It uses the same read-only, right-aligned
    ''' money attributes as txtnetamnt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtnoninsured() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtnoninsured = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtnoninsured"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Co-payment box stored in txtcopayment, with the same money-box attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtcopayment() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtcopayment = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtcopayment"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Box stored in txtvatcess, with the same money-box attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtvatcess() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtvatcess = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtvatcess"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Gross-amount box stored in txtgrossamnt. A second, separately named gross box
    ''' (txtgrossamnt2) is built below with identical attributes, so changes to one style do not
    ''' carry over to the other.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtgrossamnt() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtgrossamnt = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtgrossamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Box stored in txtcreamnt. Its style is set before its placeholder, unlike its siblings, but
    ''' attribute order does not change how the browser treats them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtcreamnt() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtcreamnt = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtcreamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Second gross-amount box, stored in txtgrossamnt2. Its ID differs from txtgrossamnt, so the
    ''' two post back as separate values.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtgrossamnt2() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtgrossamnt2 = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtgrossamnt2"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Box stored in txtadvcol, with the same read-only money attributes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtadvcol() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtadvcol = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtadvcol"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Patient-pay box stored in txtpatpay, the last of the summary boxes built here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtpatpay() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtpatpay = __ctrl

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly")
        __ctrl.ID = "txtpatpay"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "0.00")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;font-weight:600;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' First of seven footer labels (control11 to control17). Unlike the summary boxes, none is
    ''' stored in a page field, so code that needs one must look it up by ID, e.g.
    ''' FindControl("MainFootGrAmt") on the container they are added to.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        ' Applies the page theme's default skin for Label before the ID is set, so any skin
        ' styling is in place before the control joins the tree.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainFootGrAmt"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Footer label for the discount column, ID MainFootDiscount, built the same way as
    ''' MainFootGrAmt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainFootDiscount"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Footer label for the return column, ID MainFootReturn.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainFootReturn"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Footer label for the net-amount column, ID MainFootNetAmnt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainFootNetAmnt"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Footer label for the patient-pay column, ID MainFootPatientPay.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainFootPatientPay"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Footer label for the credit column, ID MainFootCredit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control16() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainFootCredit"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Footer label for the package-amount column, ID MainFootPkgAmnt, the last cell of the footer
    ''' row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.Label

        Dim __ctrl As System.Web.UI.WebControls.Label
        __ctrl = New System.Web.UI.WebControls.Label

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainFootPkgAmnt"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the container passed in rather than creating one. AddParsedSubObject appends children
    ''' in call order, and children render in that order. Each label therefore lands between a
    ''' fragment that closes the previous &lt;td&gt; and one that opens the next, in the sequence
    ''' gross, discount, return, net, patient pay, credit, package. Reordering these calls moves
    ''' labels into the wrong columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' The opening markup comes from a block of the page's stored static text, read by offset
        ' and length, rather than from an inline string. Changing those two numbers selects
        ' different markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32288, 2569, True))
        Dim __ctrl1 As System.Web.UI.WebControls.Label = Me.__BuildControl__control11
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left;"">" & vbCrLf & "                                            "))
        Dim __ctrl2 As System.Web.UI.WebControls.Label = Me.__BuildControl__control12
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left;"">" & vbCrLf & "                                            "))
        Dim __ctrl3 As System.Web.UI.WebControls.Label = Me.__BuildControl__control13
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left;"">" & vbCrLf & "                                            "))
        Dim __ctrl4 As System.Web.UI.WebControls.Label = Me.__BuildControl__control14
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left;"">" & vbCrLf & "                                            "))
        Dim __ctrl5 As System.Web.UI.WebControls.Label = Me.__BuildControl__control15
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: left;"">" & vbCrLf & "                                            "))
        Dim __ctrl6 As System.Web.UI.WebControls.Label = Me.__BuildControl__control16
        __parser.AddParsedSubObject(__ctrl6)
        ' The cell opened before the package-amount label is a plain <td>, without the left-align
        ' style the other footer cells get.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            "))
        Dim __ctrl7 As System.Web.UI.WebControls.Label = Me.__BuildControl__control17
        __parser.AddParsedSubObject(__ctrl7)
        ' Closes the footer row and the <tfoot>. The markup before the first label must have
        ' opened both, or the rendered table is unbalanced.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                       " & vbCrLf & "                                    </tr>" & vbCrLf & "                                        </tfoot>                                       " & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' A literal with 4 static strings and 3 data-bound slots. It renders static 0, bound 0, static
    ''' 1, bound 1, static 2, bound 2, static 3. For Slno "1", Category "Lab" and CategoryCode "L01"
    ''' it produces &lt;tr&gt;&lt;td&gt;1&lt;/td&gt;&lt;td&gt;Lab&lt;input type="hidden"
    ''' id="rptMainDataCatCode" value='L01' /&gt;&lt;/td&gt;&lt;td&gt;. The last cell is left open
    ''' for the input controls added after it in the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control19() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(4, 3)

        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                        <tr>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                                ")
        ' The category code is placed between single quotes inside the value attribute. The quotes
        ' are part of the static strings, so the bound text sits directly between them.
        __ctrl.SetStaticString(2, vbCrLf & "                                                <input type=""hidden"" id=""rptMainDataCatCode"" value='")
        __ctrl.SetStaticString(3, "' />" & vbCrLf & "                                            </td>" & vbCrLf & "                                            <td>" & vbCrLf & "                                            ")
        ' The bound slots stay empty unless DataBind reaches this control and runs the handler
        ' below.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control19

        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the three slots from the row's Slno, Category and CategoryCode columns. DataItem is
    ''' indexed by column name through late binding, so the bound object must support a string
    ''' indexer, such as a DataRowView. Convert.ToString turns a null or DBNull value into an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' The repeater item in whose context the data-bound expressions are evaluated.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Evaluate the data-bound expressions and put the results in the Literal control.
        __ctrl.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
        ' Slot 1 renders inside the second cell, just before the hidden input.
        __ctrl.SetDataBoundString(1, Global.System.Convert.ToString(Container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture))
        ' Slot 2 is written into the hidden input's value attribute, so whatever reads the
        ' rendered row gets the category code from there.
        __ctrl.SetDataBoundString(2, Global.System.Convert.ToString(Container.DataItem("CategoryCode"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub


    ''' <summary>
    ''' First of the per-row read-only boxes (control20 to control26). Their fixed IDs, such as
    ''' tblGrossamnt, repeat in every row. RepeaterItem is a naming container, so each row's copy
    ''' gets a distinct client ID and FindControl on the item returns that row's copy.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control20() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblGrossamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:left;")
        ' The Value is left unset at build time and filled only when DataBind raises DataBinding
        ' on this control.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control20

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the row's Grossamnt column into Value using CurrentCulture. A decimal 1234.5 becomes
    ''' "1234.5" under a period-decimal culture but "1234,5" under a comma-decimal one, so any code
    ''' that parses these values back must use the same culture.
    ''' </summary>
    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The repeater item in whose context the data-bound expression is evaluated.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Evaluate the data-bound expression and put the result in the input control.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("Grossamnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Per-row discount box, ID tbldiscount, filled by the handler below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control21() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tbldiscount"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:left;")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control21

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the row's discount column into Value. A null or DBNull value gives an empty box.
    ''' </summary>
    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The repeater item in whose context the data-bound expression is evaluated.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Evaluate the data-bound expression and put the result in the input control.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("discount"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Per-row return-amount box, ID tblretamnt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control22() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblretamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:left;")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the row's retamnt column into Value, with the same culture-dependent formatting as
    ''' the gross cell.
    ''' </summary>
    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The repeater item in whose context the data-bound expression is evaluated.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Evaluate the data-bound expression and put the result in the input control.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("retamnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Per-row net-amount box, ID tblnetamnt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control23() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblnetamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:left;")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the row's netamnt column into Value. The cast of BindingContainer to RepeaterItem
    ''' throws if this box is bound outside a repeater item.
    ''' </summary>
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The repeater item in whose context the data-bound expression is evaluated.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Evaluate the data-bound expression and put the result in the input control.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("netamnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Per-row patient-pay box, ID tblptpay.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control24() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblptpay"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:left;")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the row's ptpay column into Value.
    ''' </summary>
    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The repeater item in whose context the data-bound expression is evaluated.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Evaluate the data-bound expression and put the result in the input control.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("ptpay"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Per-row credit-amount box, ID tblcreamnt.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control25() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblcreamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:left;")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control25

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the row's creamnt column into Value.
    ''' </summary>
    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        ' The repeater item in whose context the data-bound expression is evaluated.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Evaluate the data-bound expression and put the result in the input control.
        __ctrl.Value = Global.System.Convert.ToString(Container.DataItem("creamnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Last per-row box, ID tblpkgamnt, for the package amount. Like its siblings, nothing here
    ''' sets its value, so it renders empty unless its DataBinding handler runs during DataBind.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control26() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText
        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        __ctrl.ID = "tblpkgamnt"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "rptlabel")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align:left;")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control26

        Return __ctrl

    End Function

End Class
End Namespace
