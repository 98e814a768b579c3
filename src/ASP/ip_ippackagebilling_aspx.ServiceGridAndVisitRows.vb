Option Explicit On


Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    '''<summary>
    '''__BuildControl__control94 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control94() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        ' The cell is created as a td element and cast to IParserAccessor, so children can be
        ' added the same way markup children are added when a page is parsed.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' This cell is left-aligned at 8% width. The numeric cells after it are right-aligned, so
        ' their digits line up on the last place.
        __ctrl.Attributes("style") = "text-align: left; width: 8%"
        Dim __ctrl1 As System.Web.UI.Control
        ' The cell's only child is whatever control95 builds. It is built again on every call, so
        ' each repeater row gets its own instance.
        __ctrl1 = Me.__BuildControl__control95
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control97 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control97() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The control has two static slots and one data-bound slot. ASP.NET renders them as static
        ' 0, bound 0, static 1, so the quantity appears between the two whitespace runs.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ' The bound slot stays empty until the repeater item is data-bound. At that point this
        ' handler fills it; building the control does not.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control97

        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        ")
        ' The second static run ends with a closing label tag, so the quantity text is the last
        ' content inside that label element.
        __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.Constants.vbCrLf & "                                                        </label>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    ")
        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control97 method.
    '''</summary>
    Public Sub __DataBind__control97(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The binding container is the RepeaterItem being bound, and its DataItem is the current
        ' row of the repeater's data source. This handler depends on running during that item's
        ' DataBind, because DataItem is only populated then.
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)


        ' The Qty value is fetched by a late-bound call on the item's default string indexer, so
        ' each source row must expose a Qty column. Convert.ToString turns a DBNull value into an
        ' empty string, which leaves the cell blank.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Qty"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control96 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control96() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The quantity from control97 sits in a right-aligned cell 8% wide.
        __ctrl.Attributes("style") = "text-align: right; width: 8%"
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control97
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control99 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control99() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ' This is the same one-slot pattern as the quantity control. Here the bound slot receives
        ' the formatted gross amount.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control99

        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        ")
        __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    ")
        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control99 method.
    '''</summary>
    Public Sub __DataBind__control99(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender,System.Web.UI.DataBoundLiteralControl)
        ' The handler reads the current row through the RepeaterItem, exactly as the quantity
        ' handler does.
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)


        ' The decimal places depend on the hidden field hidDeccount. Its text is converted to a
        ' number and compared with 3: a match formats with three decimals, any other number with
        ' two. A gross of 1234.5 becomes "1234.500" or "1234.50". IIf evaluates both String.Format
        ' calls before it picks one. The f format uses the current culture's decimal separator and
        ' adds no group separators.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Gross")), String.Format("{0:f2}", Container.DataItem("Gross"))), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control98 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control98() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' Gross goes in a right-aligned cell 10% wide. The totals block gives its own amount cells
        ' the same width.
        __ctrl.Attributes("style") = "text-align: right; width: 10%"
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control99
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control101 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control101() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ' The discount literal has the same shape as the gross literal; only the bound column
        ' differs.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control101

        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        ")
        __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    ")
        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control101 method.
    '''</summary>
    Public Sub __DataBind__control101(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)


        ' Discount uses the same precision rule as gross. A discount of 7 renders as "7.000" when
        ' hidDeccount is 3, and as "7.00" for any other number.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Discount")), String.Format("{0:f2}", Container.DataItem("Discount"))), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control100 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control100() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' Discount goes in a right-aligned cell 10% wide, matching gross and net.
        __ctrl.Attributes("style") = "text-align: right; width: 10%"
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control101
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control103 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control103() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ' The net amount is filled in by the handler below when the row binds.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control103

        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        ")
        __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    ")
        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control103 method.
    '''</summary>
    Public Sub __DataBind__control103(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender,System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)


        ' Net also reads hidDeccount, so gross, discount and net in a row take their precision
        ' from the same hidden field.
        target.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Net")), String.Format("{0:f2}", Container.DataItem("Net"))), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control102 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control102() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' Net goes in a right-aligned cell 10% wide, the last of the three amount columns.
        __ctrl.Attributes("style") = "text-align: right; width: 10%"
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control103
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control105 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control105() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' The box's checked and disabled state come only from the data item, set in the handler
        ' below. Until the row is bound, the box is unchecked and enabled.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control105
        __ctrl.Attributes("type") = "checkbox"
        ' Each RepeaterItem is a naming container, so chkInclude only has to be unique within its
        ' item. It can be located per row on the item, and the rendered client IDs differ from row
        ' to row.
        __ctrl.ID = "chkInclude"
        ' The chkSvc class marks this column's boxes; chkNewInclude does not get this class.
        __ctrl.Attributes("class") = "chkSvc"
        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control105 method.
    '''</summary>
    Public Sub __DataBinding__control105(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputCheckBox

        target = CType(sender,System.Web.UI.HtmlControls.HtmlInputCheckBox)
        ' The checkbox gets its row's data from its binding container, like the literal handlers
        ' do.
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)


        ' The box is checked only when the status is exactly "Y". Any other value, including
        ' lowercase "y", leaves it unchecked. The comparison is late-bound on the data item's
        ' value.
        target.Checked = IIf(Container.DataItem("Pkc_Status") = "Y",true,false)

        ' The box is disabled only when the enable flag is exactly "N". Browsers do not submit
        ' disabled inputs, so such a box sends nothing on postback.
        target.Disabled = IIf(Container.DataItem("Pkc_Enable") = "N",true,false)

    End Sub

    '''<summary>
    '''__BuildControl__control104 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control104() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' This cell is centered and 5% wide. The whitespace literals before and after the checkbox
        ' only keep the rendered markup indented.
        __ctrl.Attributes("style") = "width: 5%;text-align: center"
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        "))
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl1 = Me.__BuildControl__control105
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    "))
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control107 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control107() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' chkNewInclude gets its own binding handler, even though that handler applies the same
        ' rules as chkInclude's.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control107
        __ctrl.Attributes("type") = "checkbox"
        __ctrl.ID = "chkNewInclude"
        Return __ctrl

    End Function

    '''<summary>
    '''__DataBinding__control107 method.
    '''</summary>
    Public Sub __DataBinding__control107(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputCheckBox

        target = CType(sender,System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)


        ' In a freshly bound row, chkNewInclude starts in the same state as chkInclude, because
        ' both read Pkc_Status and Pkc_Enable.
        target.Checked = IIf(Container.DataItem("Pkc_Status") = "Y",true,false)
        target.Disabled = IIf(Container.DataItem("Pkc_Enable") = "N",true,false)

    End Sub

    '''<summary>
    '''__BuildControl__control106 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control106() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        __ctrl.Attributes("style") = "width: 5%;text-align: center"
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        "))
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl1 = Me.__BuildControl__control107
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    "))
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control77 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control77(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        ' The eleven cells are added to the row's Cells collection in call order, and that order
        ' is the column order of every rendered row. Reordering these calls moves columns.
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control78
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control80
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control82
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control92
        __ctrl.Add(__ctrl1)
        ' From control94 to control106 the cells are, in order: a left-aligned cell, quantity,
        ' gross, discount, net, and the two include checkboxes.
        __ctrl1 = Me.__BuildControl__control94
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control96
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control98
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control100
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control102
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control104
        __ctrl.Add(__ctrl1)
        __ctrl1 = Me.__BuildControl__control106
        __ctrl.Add(__ctrl1)

    End Sub

    '''<summary>
    '''__BuildControl__control76 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control76() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow

        ' Setting TemplateControl to the page ties the row to the page's template context. The ID
        ' rwSelected repeats in every item, and the enclosing RepeaterItem keeps those IDs apart.
        __ctrl.TemplateControl = Me
        __ctrl.ID = "rwSelected"
        ' The row is filled through its Cells collection rather than IParserAccessor, because an
        ' HtmlTableRow accepts only table cells as children.
        Me.__BuildControl__control77(__ctrl.Cells)

        Return __ctrl
    End Function

    '''<summary>
    '''__BuildControl__control75 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control75(ByVal __ctrl As System.Web.UI.Control)
        ' This is the item template. The repeater calls it once per data item and passes the new
        ' RepeaterItem as __ctrl, so everything added here belongs to that item and binds against
        ' its DataItem.
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The row is framed by literal body tags. They are written as plain text around every row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                            <body>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                "))
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control76
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                            </body>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                        "))

    End Sub

    '''<summary>
    '''__BuildControl__control108 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control108(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' This is the footer template, which runs once after all items. It only writes a closing
        ' table tag, which closes the table element that the preceding header and item markup sits
        ' in.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                            </table>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                        "))

    End Sub

    '''<summary>
    '''__BuildControlrptSvcDetl control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlrptSvcDetl() As System.Web.UI.WebControls.Repeater
        Dim __ctrl As System.Web.UI.WebControls.Repeater

        __ctrl = New System.Web.UI.WebControls.Repeater
        ' The repeater is stored in the rptSvcDetl field so page code can reach it and call
        ' DataBind. Binding creates one item per source row and fires the __DataBind and
        ' __DataBinding handlers above for each one.
        Me.rptSvcDetl = __ctrl
        ' CompiledTemplateBuilder wraps each build method as an ITemplate. control72 runs once
        ' before the items, control75 once per item, and control108 once after them. On postback
        ' the repeater can rebuild items from view state; DataItem is then empty and the binding
        ' handlers do not run.
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control72))
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control75))
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control108))
        __ctrl.ID = "rptSvcDetl"
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlBillsDataSvc control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlBillsDataSvc() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The div is stored in the BillsDataSvc field so page code can reach it by name.
        Me.BillsDataSvc = __ctrl
        __ctrl.ID = "BillsDataSvc"
        ' With overflow-y hidden, content taller than the div is clipped and no vertical scrollbar
        ' appears.
        __ctrl.Attributes("style") = "overflow-y: hidden;"
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                    "))
        Dim __ctrl1 As System.Web.UI.Control
        ' The repeater is the div's only server child. Whitespace literals around it just keep the
        ' markup indented.
        __ctrl1 = Me.__BuildControlrptSvcDetl
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                "))
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControltxtSvcGross control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtSvcGross() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        ' The field txtSvcGross lets server code read or set the gross total.
        Me.txtSvcGross = __ctrl
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSvcGross"
        __ctrl.Attributes("placeholder") = ""
        ' The box starts at "0" until script or server code writes a total into it.
        __ctrl.Value = "0"
        __ctrl.Attributes("class") = "txtreadonly Dtxt deciml"
        __ctrl.Attributes("style") = "width: 90%; text-align: right; margin-right: 1%"
        __ctrl.Attributes("autocomplete") = "off"
        ' The box is readonly, and the keypress handler that returns false blocks typed characters
        ' too, so users cannot type into it. Unlike disabled inputs, readonly inputs are still
        ' submitted, so the value travels back to the server on postback.
        __ctrl.Attributes("readonly") = "readonly"
        __ctrl.Attributes("onkeypress") = "return false;"
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControltxtSvcDiscount control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtSvcDiscount() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSvcDiscount = __ctrl
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSvcDiscount"
        __ctrl.Attributes("placeholder") = ""
        ' Discount starts at "0" with the same readonly and keypress blocking, so only code
        ' changes it.
        __ctrl.Value = "0"
        __ctrl.Attributes("class") = "txtreadonly Dtxt deciml"
        __ctrl.Attributes("style") = "width: 90%; text-align: right; margin-right: 1%"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("readonly") = "readonly"
        __ctrl.Attributes("onkeypress") = "return false;"
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControltxtSvcNet control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControltxtSvcNet() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSvcNet = __ctrl
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSvcNet"
        __ctrl.Attributes("placeholder") = ""
        ' Net starts at "0" and is protected from typing in the same way as gross and discount.
        __ctrl.Value = "0"
        __ctrl.Attributes("class") = "txtreadonly Dtxt deciml"
        __ctrl.Attributes("style") = "width: 90%; text-align: right; margin-right: 1%"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("readonly") = "readonly"
        __ctrl.Attributes("onkeypress") = "return false;"
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlBillTotSvc control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlBillTotSvc() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The totals div is stored in BillTotSvc. Its totalPosition class is the only styling set
        ' here.
        Me.BillTotSvc = __ctrl
        __ctrl.ID = "BillTotSvc"
        __ctrl.Attributes("class") = "totalPosition"
        ' The leading markup comes from the page's resource data, via the offset and length passed
        ' here, and is added as a literal.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(69438, 917, True))
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControltxtSvcGross
        __parser.AddParsedSubObject(__ctrl1)
        ' Between the gross and discount boxes this literal closes one td and opens a
        ' right-aligned 10% td. That matches the widths of the amount cells in the item rows.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                            </td>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                            <td style=""text-align: right; width: 10%"">" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                "))
        Dim __ctrl2 As System.Web.UI.Control
        __ctrl2 = Me.__BuildControltxtSvcDiscount
        __parser.AddParsedSubObject(__ctrl2)
        ' The same td markup comes between discount and net, so the three total boxes sit in
        ' adjacent cells in gross, discount, net order.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                            </td>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                            <td style=""text-align: right; width: 10%"">" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                "))
        Dim __ctrl3 As System.Web.UI.Control
        __ctrl3 = Me.__BuildControltxtSvcNet
        __parser.AddParsedSubObject(__ctrl3)
        ' The closing markup after the net box also comes from the page's resource data.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(70355, 318, True))
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControlBillMainSvc control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControlBillMainSvc() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' BillMainSvc holds the row list first and the totals second, so the totals render below
        ' the service rows.
        Me.BillMainSvc = __ctrl
        __ctrl.ID = "BillMainSvc"
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                "))
        Dim __ctrl1 As System.Web.UI.Control
        ' The data div, with the repeater inside it, is built and attached before the totals div.
        __ctrl1 = Me.__BuildControlBillsDataSvc
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                "))
        Dim __ctrl2 As System.Web.UI.Control
        ' The totals div is attached after the data div, which fixes the order described above.
        __ctrl2 = Me.__BuildControlBillTotSvc
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                            "))
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control110 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control110() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' chkVstInclude has no DataBinding handler, so no data item ever sets its state. It is
        ' built and added like static markup.
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "checkbox"
        ' Unlike the per-row boxes, this ID is not repeated by a repeater. Its uniqueness depends
        ' only on the container it is added to.
        __ctrl.ID = "chkVstInclude"
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control111 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control111() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "checkbox"
        ' chkNewVstInclude is likewise set only by its markup and by requests, never by data
        ' binding.
        __ctrl.ID = "chkNewVstInclude"
        Return __ctrl

    End Function

    '''<summary>
    '''__BuildControl__control109 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub __BuildControl__control109(ByVal __ctrl As System.Web.UI.Control)
        ' This method receives the container to fill, the same signature the item and footer
        ' templates use.
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The markup before the first checkbox comes from the page's resource data.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(70673, 2088, True))
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control110
        __parser.AddParsedSubObject(__ctrl1)
        ' More markup from the resource data separates the two checkboxes.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(72761, 295, True))
        Dim __ctrl2 As System.Web.UI.Control
        __ctrl2 = Me.__BuildControl__control111
        __parser.AddParsedSubObject(__ctrl2)
        ' The trailing literal closes a th, a tr and a thead. So chkNewVstInclude is the last
        ' content of the last heading cell in that header row.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        </th>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    </tr>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                </thead>" & Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                        "))

    End Sub

    '''<summary>
    '''__BuildControl__control116 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control116() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        ' The serial-number literal uses the same two-static, one-bound layout as the amount
        ' literals.
        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ' The serial number is written when the row binds, not when the control is built.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control116

        __ctrl.SetStaticString(0, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                        ")
        __ctrl.SetStaticString(1, Global.Microsoft.VisualBasic.Constants.vbCrLf & _
                "                                                    ")
        Return __ctrl

    End Function

    '''<summary>
    '''__DataBind__control116 method.
    '''</summary>
    Public Sub __DataBind__control116(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender,System.Web.UI.DataBoundLiteralControl)
        ' As in the other handlers, the row's values come from the RepeaterItem acting as binding
        ' container.
        Container = CType(target.BindingContainer,System.Web.UI.WebControls.RepeaterItem)


        ' Slno is converted with the current culture and no format string, so serials such as 1,
        ' 2, 3 render as plain digits. A DBNull serial renders as an empty string.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    '''__BuildControl__control115 control.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function __BuildControl__control115() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __parser = CType(__ctrl,System.Web.UI.IParserAccessor)

        ' The serial number from control116 is the only child of this cell, which is 5% wide.
        __ctrl.Attributes("style") = "width: 5%;"
        Dim __ctrl1 As System.Web.UI.Control
        __ctrl1 = Me.__BuildControl__control116
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl

    End Function

End Class
End Namespace
