Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class ip_ippackagebilling_aspx
        Inherits Global.IP_IpPackageBilling

        ''' <summary>
        ''' Builds the bill totals area and the per-row controls of a bills repeater for the package
        ''' billing page. Builder functions create each control, store some of them in page fields,
        ''' and add children to a parent through IParserAccessor.AddParsedSubObject in the order
        ''' they must render, with literal markup placed between them. BillMainBill puts the bills
        ''' data block above the BillTotBill totals row, whose gross, discount and net boxes start
        ''' at "0" and cannot be typed into. The header builder adds two include checkboxes. The
        ''' cell and hidden-input builders attach DataBinding handlers that each copy one column of
        ''' the current RepeaterItem's DataItem, so they get values only when DataBind runs on the
        ''' repeater.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBillDiscount() As HtmlInputText
            Dim textBox As New HtmlInputText()
            ' The page field is set before any attribute, so code on the page reads and writes
            ' this same instance through txtBillDiscount.
            txtBillDiscount = textBox
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtBillDiscount"
            CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "")
            ' Value is set to "0" so the totals row shows a number before any bill is totalled.
            textBox.Value = "0"
            ' The class list is kept whole as one attribute string; styling or script that selects
            ' on any of these classes relies on this exact text.
            CType(textBox, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' Readonly inputs are still submitted with the form, so the value set on the page
            ' reaches the server on postback.
            CType(textBox, IAttributeAccessor).SetAttribute("readonly", "readonly")
            ' Returning false from onkeypress cancels key presses in the browser as well, so only
            ' code can change the value.
            CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return textBox
        End Function

        ''' <summary>
        ''' Builds the net total box the same way as the discount box; only the ID and the page
        ''' field differ, so change both together if the totals layout changes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBillNet() As HtmlInputText
            Dim textBox As New HtmlInputText()
            ' Code on the page reaches this box only through this field, so it must point at the
            ' same instance that is added to the totals div.
            txtBillNet = textBox
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtBillNet"
            CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "")
            textBox.Value = "0"
            CType(textBox, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(textBox, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return textBox
        End Function

        ''' <summary>
        ''' Builds the totals div. It assigns the BillTotBill field, then adds the gross, discount
        ''' and net boxes in that order, with table markup around and between them.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlBillTotBill() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            BillTotBill = div
            div.ID = "BillTotBill"
            ' The class is set through IAttributeAccessor, so it renders exactly as given; layout
            ' rules that target totalPosition depend on it.
            CType(div, IAttributeAccessor).SetAttribute("class", "totalPosition")
            Dim gross, discount, net As HtmlInputText
            Dim parser As IParserAccessor = div
            ' This literal comes from the page's resource block and opens the markup that the
            ' gross box sits in; it must stay first so the table tags balance.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(77301, 1038, True))
            ' The gross box comes from its own builder, which also sets its page field, so all
            ' three totals boxes can be reached through fields.
            gross = __BuildControltxtBillGross()
            parser.AddParsedSubObject(gross)
            ' Closes the gross cell and opens a right-aligned cell 10% wide for the discount box.
            ' The div's markup balances only together with the resource literals at both ends, so
            ' reordering these calls breaks the table.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
            discount = __BuildControltxtBillDiscount()
            parser.AddParsedSubObject(discount)
            ' Same cell break as before the discount box, so gross, discount and net each get a
            ' cell of their own in one row.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
            net = __BuildControltxtBillNet()
            parser.AddParsedSubObject(net)
            ' This closing literal must come last to end the markup opened before the gross box.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(78339, 318, True))
            Return div
        End Function

        ''' <summary>
        ''' Builds the outer bill div: the bills data block first, then the totals row, so the
        ''' totals render below the bill rows.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlBillMainBill() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            ' The field is set before any child is added, so it refers to the finished container
            ' once the method returns.
            BillMainBill = div
            div.ID = "BillMainBill"
            Dim billsData, totBill As HtmlGenericControl
            Dim parser As IParserAccessor = div
            ' The whitespace literals only keep the rendered HTML indented; they carry no content.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            billsData = __BuildControlBillsDataBill()
            parser.AddParsedSubObject(billsData)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ' The totals row is built after the bills data block because the parser renders
            ' children in the order they are added.
            totBill = __BuildControlBillTotBill()
            parser.AddParsedSubObject(totBill)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return div
        End Function

        ''' <summary>
        ''' Builds the chkPhbInclude checkbox. No page field is set here, so other code reaches it
        ''' only through its ID within the container it is added to.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control182() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            ' TemplateControl is set to the page so the checkbox resolves paths and events against
            ' this page even though it sits inside a container.
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkPhbInclude"
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control183() As HtmlInputCheckBox
            ' Each call creates a fresh checkbox, so every container built by
            ' __BuildControl__control181 gets its own pair.
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            ' Same pattern as chkPhbInclude; the two checkboxes differ only in ID.
            checkBox.ID = "chkNewPhbInclude"
            Return checkBox
        End Function

        ''' <summary>
        ''' Fills the given container with header markup that holds the two include checkboxes, and
        ''' ends it with closing th, tr and thead tags. Each call adds new children to the container
        ''' passed in and returns nothing.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control181(ByVal container As Control)
            Dim includeCheck, newIncludeCheck As HtmlInputCheckBox
            Dim parser As IParserAccessor = container
            ' This resource literal opens the header markup; it comes before the first checkbox so
            ' that the checkbox lands inside its header cell.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(78657, 3246, True))
            includeCheck = __BuildControl__control182()
            parser.AddParsedSubObject(includeCheck)
            ' A second resource literal sits between the two checkboxes, which keeps them in
            ' separate places in the header.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(81903, 295, True))
            newIncludeCheck = __BuildControl__control183()
            parser.AddParsedSubObject(newIncludeCheck)
            ' Closes the header row and thead that the first literal opened; without it the row
            ' markup that follows would nest inside the header.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </th>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </thead>" & vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' Builds the serial number text for one row. A DataBoundLiteralControl(2, 1) renders
        ''' static string 0, then bound string 0, then static string 1; with Slno = 3 the output is
        ''' a newline and indent, then "3", then another newline and indent.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control188() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            ' The bound string stays empty until this handler runs, which happens only when
            ' DataBind reaches the row.
            AddHandler literal.DataBinding, AddressOf __DataBind__control188
            Return literal
        End Function

        ''' <summary>
        ''' Runs once per row during data binding and reads the Slno column of that row's data item.
        ''' </summary>
        Public Sub __DataBind__control188(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' CType throws InvalidCastException if the literal is placed anywhere but inside a
            ' RepeaterItem, so it must stay in a repeater item template.
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' DataItem is indexed late-bound by column name, so a missing Slno column fails only
            ' at bind time; a null or DBNull value renders as an empty string.
            target.SetDataBoundString(0, Convert.ToString(item.DataItem("Slno"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Wraps the serial number literal in a td 5% wide; the row's column widths come from these
        ''' inline styles.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control187() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control188()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the bill date text the same way as the serial number literal; only the bound
        ''' column differs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control190() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control190
            Return literal
        End Function

        Public Sub __DataBind__control190(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The date is turned into text with the current culture, so its format follows the
            ' culture of the request thread.
            target.SetDataBoundString(0, Convert.ToString(item.DataItem("Billdate"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Puts the bill date in a cell 7% wide, a little wider than the serial and bill number
        ''' cells.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control189() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 7%;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control190()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control192() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control192
            Return literal
        End Function

        ''' <summary>
        ''' Copies the Billno column of the current row into the literal's bound slot.
        ''' </summary>
        Public Sub __DataBind__control192(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(item.DataItem("Billno"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Puts the bill number in a cell 5% wide.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control191() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control192()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the item name text without a td of its own; the static strings wrap the bound
        ''' name in a span.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control194() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            ' The span is a fixed 200px inline block with nowrap, hidden overflow and an ellipsis,
            ' so a long item name shows on one line and is cut with "..." and does not widen the
            ' row.
            literal.SetStaticString(0, vbCrLf & "                                                          <span style=""width:200px!important; overflow: hidden;text-overflow: ellipsis; white-space: nowrap;display: inline-block; "">" & vbCrLf & "                                               ")
            literal.SetStaticString(1, vbCrLf & "                                                </span>  " & vbCrLf & "                                                      " & vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control194
            Return literal
        End Function

        Public Sub __DataBind__control194(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The Item value lands between the span's opening and closing tags held in static
            ' strings 0 and 1.
            target.SetDataBoundString(0, Convert.ToString(item.DataItem("Item"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds a hidden input that carries the row's Billslno value to the browser and back on
        ''' postback. Each row gets its own instance.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control195() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' This ID repeats in every row; RepeaterItem is a naming container, so each copy gets
            ' a different client name and the row values stay apart on postback.
            hidden.ID = "hidBillslno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control195
            Return hidden
        End Function

        Public Sub __DataBinding__control195(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The value is set only during data binding; after a postback without a new DataBind,
            ' the input keeps what was posted or restored.
            target.Value = Convert.ToString(item.DataItem("Billslno"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden inputs from here on follow the same pattern; each one copies a single DataItem
        ''' column into Value when the row binds.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control196() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItemcode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control196
            Return hidden
        End Function

        Public Sub __DataBinding__control196(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Carries Itemcode for the row, so code that handles the row can get the item's code
            ' without showing it.
            target.Value = Convert.ToString(item.DataItem("Itemcode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control197() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDoctype"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control197
            Return hidden
        End Function

        Public Sub __DataBinding__control197(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Doctype is kept as text; the current culture matters only if the column is not
            ' already a string.
            target.Value = Convert.ToString(item.DataItem("Doctype"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control198() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItcslno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control198
            Return hidden
        End Function

        Public Sub __DataBinding__control198(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' The column is named Itc_Slno while the input's ID is hidItcslno; renaming either
            ' side alone breaks the link between data and control.
            target.Value = Convert.ToString(item.DataItem("Itc_Slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control199() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidItcdocno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control199
            Return hidden
        End Function

        Public Sub __DataBinding__control199(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Copies Itc_Docno; as with the other hidden inputs, a DBNull value becomes an empty
            ' string.
            target.Value = Convert.ToString(item.DataItem("Itc_Docno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control200() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' The ID hidPhbPkcode does not match the bound column name Pk_Code, so search by both
            ' when tracing this value.
            hidden.ID = "hidPhbPkcode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control200
            Return hidden
        End Function

        Public Sub __DataBinding__control200(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Pk_Code"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' hidNet, hidGross and hidDiscount carry the row's amounts next to the read-only totals
        ''' boxes built above.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control201() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidNet"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control201
            Return hidden
        End Function

        Public Sub __DataBinding__control201(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Net is written with the current culture, so a decimal value uses that culture's
            ' decimal separator in the rendered text.
            target.Value = Convert.ToString(item.DataItem("Net"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control202() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidGross"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control202
            Return hidden
        End Function

        Public Sub __DataBinding__control202(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Gross uses the same culture-based conversion as Net, so code reading these values
            ' back must parse them with the same culture.
            target.Value = Convert.ToString(item.DataItem("Gross"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control203() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDiscount"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control203
            Return hidden
        End Function

        Public Sub __DataBinding__control203(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Discount is bound the same way as the other two amounts; the three stay consistent
            ' only if all of them come from the same data item.
            target.Value = Convert.ToString(item.DataItem("Discount"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidColor input that carries the row's Pkc_Color value.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control204() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidColor"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control204
            Return hidden
        End Function

        Public Sub __DataBinding__control204(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Pkc_Color"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the last hidden input of the row, holding Pkc_Status under the ID
        ''' hidPhbPkcStatus.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control205() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidPhbPkcStatus"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control205
            Return hidden
        End Function

        Public Sub __DataBinding__control205(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' Like every binding handler here, this runs only inside a RepeaterItem, and a missing
            ' Pkc_Status column throws when the row binds.
            target.Value = Convert.ToString(item.DataItem("Pkc_Status"), CultureInfo.CurrentCulture)
        End Sub

    End Class

End Namespace
