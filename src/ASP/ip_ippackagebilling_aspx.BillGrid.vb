Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Builds one data row of the bill-detail repeater, the div that holds that repeater, and a
    ''' read-only gross-total input. Each builder creates a control, adds its children through
    ''' IParserAccessor in render order, and attaches a DataBinding handler. When the repeater
    ''' binds, each handler reads one column from its RepeaterItem's DataItem and fills in a cell's
    ''' text, a title, a hidden value or checkbox states. The repeater's item template enters at
    ''' __BuildControl__control144, which builds the row through __BuildControl__control145 and
    ''' __BuildControl__control146 into twelve cells. Amount cells read the page-level hidDeccount
    ''' field on every row to pick three or two decimal places.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As HtmlInputHidden
        Dim hidden As HtmlInputHidden = New HtmlInputHidden()
        ' The type attribute is written explicitly so the markup carries type="hidden". Every
        ' repeater row reuses the ID hidBillPkcStatus, and the RepeaterItem naming container
        ' prefixes it so that each row's client ID stays distinct.
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidBillPkcStatus"
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control163
        Return hidden
    End Function

    ''' <summary>
    ''' Runs once per row during data binding. BindingContainer is the RepeaterItem that owns this
    ''' control, so DataItem is that row's record. A null Pkc_Status converts to an empty string,
    ''' which leaves the hidden value blank.
    ''' </summary>
    Public Sub __DataBinding__control163(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
        hidden.Value = System.Convert.ToString(container.DataItem("Pkc_Status"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control153() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        ' The 20% width, added to the widths set on the other cell builders in this class, fixes
        ' how much of the row this cell takes.
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 20% ")
        ' The literal from __BuildControl__control154 is added first, and
        ' __BuildControl__control155 through __BuildControl__control162 follow in order. The order
        ' of the AddParsedSubObject calls is the order in which the children render, so reordering
        ' these calls changes the cell's visible layout.
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control154()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        parser.AddParsedSubObject(Me.__BuildControl__control155())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control156())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control157())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control158())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control159())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control160())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control161())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control162())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                          "))
        ' The status hidden input is added last in the cell. It carries the same Pkc_Status value
        ' that drives the two include checkboxes, so client code can read the row's bound status
        ' apart from what the user has since ticked.
        Dim statusHidden As HtmlInputHidden = Me.__BuildControl__control163()
        parser.AddParsedSubObject(statusHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        ' The cell's own DataBinding handler runs when the row binds and adds a title attribute,
        ' so the value shows as a tooltip over the whole cell.
        AddHandler cell.DataBinding, AddressOf Me.__DataBinding__control153
        Return cell
    End Function

    Public Sub __DataBinding__control153(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cell As HtmlTableCell = CType(sender, HtmlTableCell)
        Dim container As RepeaterItem = CType(cell.BindingContainer, RepeaterItem)
        ' The title comes from the Item column. A null value gives an empty title rather than an
        ' exception.
        CType(cell, IAttributeAccessor).SetAttribute("title", System.Convert.ToString(container.DataItem("Item"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control165() As DataBoundLiteralControl
        ' The constructor takes two static strings and one bound slot. On render they interleave
        ' as static 0, bound 0, static 1, so the bound value sits between the two whitespace runs
        ' set below.
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control165
        Return literal
    End Function

    Public Sub __DataBind__control165(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' Fills the single bound slot with Category. Every text cell in this class follows the
        ' same pattern: its builder creates the cell and its literal, and its handler writes one
        ' column into the literal.
        literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Category"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control164() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 10%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control165()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control167() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control167
        Return literal
    End Function

    Public Sub __DataBind__control167(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' Writes the Progroup column into the left-aligned 8% cell.
        literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Progroup"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control166() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; width: 8%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control167()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control169() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control169
        Return literal
    End Function

    Public Sub __DataBind__control169(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' Writes Qty as plain text in the current culture, with no fixed decimals, unlike the
        ' amount cells that follow. The cell is right-aligned so numbers line up.
        literal.SetDataBoundString(0, System.Convert.ToString(container.DataItem("Qty"), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control168() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control169()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control171() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control171
        Return literal
    End Function

    Public Sub __DataBind__control171(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' CDbl(hidDeccount.Value) is evaluated for every row, so hidDeccount must already hold a
        ' number when the repeater binds; CDbl on a non-numeric string throws. A value of exactly
        ' 3 selects "f3" and any other value selects "f2". For example, Gross 1234.5 renders as
        ' "1234.500" when hidDeccount is 3 and "1234.50" otherwise. String.Format is called
        ' without a provider, so the current culture sets the decimal separator. IIf evaluates
        ' both format calls before choosing one.
        literal.SetDataBoundString(0, System.Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Gross")), String.Format("{0:f2}", container.DataItem("Gross"))), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control170() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control171()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control173() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control173
        Return literal
    End Function

    Public Sub __DataBind__control173(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' Discount uses the same precision rule as Gross, so both columns switch together with
        ' hidDeccount. For example, 12 becomes "12.000" when hidDeccount is 3 and "12.00"
        ' otherwise.
        literal.SetDataBoundString(0, System.Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Discount")), String.Format("{0:f2}", container.DataItem("Discount"))), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control172() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control173()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control175() As DataBoundLiteralControl
        Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                                                        ")
        literal.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control175
        Return literal
    End Function

    Public Sub __DataBind__control175(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
        ' Net follows the same precision rule. Changing how decimals are chosen means editing all
        ' three amount handlers to keep the columns consistent.
        literal.SetDataBoundString(0, System.Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Net")), String.Format("{0:f2}", container.DataItem("Net"))), CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control174() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        Dim literal As DataBoundLiteralControl = Me.__BuildControl__control175()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(literal)
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control177() As HtmlInputCheckBox
        Dim checkBox As HtmlInputCheckBox = New HtmlInputCheckBox()
        CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' The ID chkInclude repeats in every row, and the naming container makes each rendered ID
        ' unique. The class chkBill goes only on this checkbox and not on the chknewInclude
        ' checkbox.
        checkBox.ID = "chkInclude"
        CType(checkBox, IAttributeAccessor).SetAttribute("class", "chkBill")
        AddHandler checkBox.DataBinding, AddressOf Me.__DataBinding__control177
        Return checkBox
    End Function

    Public Sub __DataBinding__control177(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim checkBox As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Dim container As RepeaterItem = CType(checkBox.BindingContainer, RepeaterItem)
        ' The checkbox is checked only when Pkc_Status equals "Y" and disabled only when
        ' Pkc_Enable equals "N". For example, a row with status "Y" and enable "N" renders ticked
        ' but locked. Browsers do not post disabled inputs back, so a locked box contributes no
        ' submitted value. The comparisons are late-bound against the DataItem's object value.
        checkBox.Checked = CBool(IIf(container.DataItem("Pkc_Status") = "Y", True, False))
        checkBox.Disabled = CBool(IIf(container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control176() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        ' The layout matches __BuildControl__control178: a 5% centred cell that holds one checkbox
        ' between whitespace literals.
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;text-align: center;")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = Me.__BuildControl__control177()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control179() As HtmlInputCheckBox
        Dim checkBox As HtmlInputCheckBox = New HtmlInputCheckBox()
        CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
        ' This checkbox has its own ID, chknewInclude, but no class attribute. Apart from that it
        ' is set up the same way as chkInclude.
        checkBox.ID = "chknewInclude"
        AddHandler checkBox.DataBinding, AddressOf Me.__DataBinding__control179
        Return checkBox
    End Function

    Public Sub __DataBinding__control179(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim checkBox As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        Dim container As RepeaterItem = CType(checkBox.BindingContainer, RepeaterItem)
        ' Binds with the same rules as __DataBinding__control177, so both checkboxes in a row
        ' start in the same checked and disabled state for the same record.
        checkBox.Checked = CBool(IIf(container.DataItem("Pkc_Status") = "Y", True, False))
        checkBox.Disabled = CBool(IIf(container.DataItem("Pkc_Enable") = "N", True, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control178() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;text-align: center;")
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        checkBox = Me.__BuildControl__control179()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control146(ByVal __ctrl As HtmlTableCellCollection)
        ' Cells are added in the order they render, left to right: cells from
        ' __BuildControl__control147, 149 and 151, then the title cell, Category, Progroup, Qty,
        ' Gross, Discount, Net, and the two checkbox cells. Inserting or moving a cell here shifts
        ' every later column.
        __ctrl.Add(Me.__BuildControl__control147())
        __ctrl.Add(Me.__BuildControl__control149())
        __ctrl.Add(Me.__BuildControl__control151())
        __ctrl.Add(Me.__BuildControl__control153())
        __ctrl.Add(Me.__BuildControl__control164())
        __ctrl.Add(Me.__BuildControl__control166())
        __ctrl.Add(Me.__BuildControl__control168())
        __ctrl.Add(Me.__BuildControl__control170())
        __ctrl.Add(Me.__BuildControl__control172())
        __ctrl.Add(Me.__BuildControl__control174())
        __ctrl.Add(Me.__BuildControl__control176())
        __ctrl.Add(Me.__BuildControl__control178())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control145() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        ' TemplateControl is set to this page so the row and its children resolve against the page
        ' rather than against the repeater item.
        row.TemplateControl = Me
        ' Each RepeaterItem gets its own rwSelected row, and the item's naming container keeps the
        ' client IDs apart.
        row.ID = "rwSelected"
        ' The cells are filled through the row's Cells collection rather than through
        ' IParserAccessor, because HtmlTableRow accepts only table cells as children.
        Me.__BuildControl__control146(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control144(ByVal __ctrl As Control)
        Dim row As HtmlTableRow
        Dim parser As IParserAccessor = __ctrl
        ' The item template's build method runs once per data item. It wraps the single row in
        ' literal text, and that text, including the markup in the first literal, is written out
        ' unchanged for every item.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))
        row = Me.__BuildControl__control145()
        parser.AddParsedSubObject(row)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control180(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The footer writes only literal closing markup and has no bound controls, so it renders
        ' the same whatever the data.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </body> </table>" & vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrptBillDetl() As Repeater
        Dim repeater As Repeater = New Repeater()
        ' The rptBillDetl field is assigned before the templates and ID are set, so the page's
        ' code-behind reaches this same instance.
        rptBillDetl = repeater
        ' The header, item and footer templates each wrap a build method. The Repeater calls the
        ' item builder once per record when it binds and the header and footer builders once each.
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control141))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control144))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control180))
        repeater.ID = "rptBillDetl"
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBillsDataBill() As HtmlGenericControl
        Dim div As HtmlGenericControl = New HtmlGenericControl("div")
        ' The BillsDataBill field is assigned as soon as the div is created, so page code holds
        ' the same instance that is placed in the control tree.
        BillsDataBill = div
        div.ID = "BillsDataBill"
        ' Vertical overflow is hidden, so rows beyond the div's height are clipped rather than
        ' scrolled within this div.
        CType(div, IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
        Dim repeater As Repeater
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        repeater = Me.__BuildControlrptBillDetl()
        ' The repeater is the div's only non-literal child, so everything bound in the rows
        ' renders inside this div.
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Return div
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtBillGross() As HtmlInputText
        Dim textBox As HtmlInputText = New HtmlInputText()
        ' The txtBillGross field refers to this input from the moment it is created.
        txtBillGross = textBox
        CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
        textBox.ID = "txtBillGross"
        CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "")
        ' The input starts at "0" until server or client code sets a total.
        textBox.Value = "0"
        CType(textBox, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly together with an onkeypress handler that returns false stops the user typing
        ' into the box, so its value changes only through code. A readonly input is still posted
        ' back, unlike a disabled one.
        CType(textBox, IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return textBox
    End Function
End Class
End Namespace
