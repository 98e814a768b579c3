' Builds the server-side control tree for one part of the page: a div holding a repeater of table
' rows, followed by a totals div with three read-only amount boxes. Each builder creates one
' control, sets its ID and attributes, stores it in a page field where page code needs it, and
' passes it to its parent through IParserAccessor.AddParsedSubObject. Children are added in the
' order they render, so moving a call moves its HTML. Repeater templates are wrapped in
' CompiledTemplateBuilder delegates, so template builders run once per instantiated item rather
' than once per page. Per-row cells and hidden inputs fill themselves in DataBinding handlers that
' read named columns from Container.DataItem.
Imports System.Globalization
Imports CylazaFx40.Mediware.CAS.Core
Imports CylazaFx40.Mediware.CAS.Domain
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Services
Imports System.Web.Script.Services
Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

#Region "Control Tree"

    ''' <summary>
    ''' Fills the cell collection of the selected row with nine cells, each made by its own builder.
    ''' Cells render left to right in the order they are added, so the header's columns must follow
    ''' the same order.
    ''' </summary>
    Private Sub __BuildControl__control114(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl1 = Me.__BuildControl__control115

        ' Adding to the Cells collection parents the cell to the row; a cell built but never added
        ' would not render.
        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl2 = Me.__BuildControl__control117

        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl3 = Me.__BuildControl__control119

        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl4 = Me.__BuildControl__control128

        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl5 = Me.__BuildControl__control130

        __ctrl.Add(__ctrl5)

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl6 = Me.__BuildControl__control132

        __ctrl.Add(__ctrl6)

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl7 = Me.__BuildControl__control134

        __ctrl.Add(__ctrl7)

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl8 = Me.__BuildControl__control136

        __ctrl.Add(__ctrl8)

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl9 = Me.__BuildControl__control138

        __ctrl.Add(__ctrl9)

    End Sub

    ''' <summary>
    ''' Makes the table row used as the repeater's item content.
    ''' </summary>
    Private Function __BuildControl__control113() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow

        ' Points the row at this page as its template control, so relative paths and handlers
        ' bound inside the row resolve against the page and not against the repeater item.
        __ctrl.TemplateControl = Me

        ' Every data item gets a row with this same ID. Each RepeaterItem is a naming container,
        ' so the rendered client IDs still differ per row, for example one prefix per item index.
        __ctrl.ID = "rwSelected"

        ' The cells are built only after the row exists, because they go straight into the row's
        ' Cells collection.
        Me.__BuildControl__control114(__ctrl.Cells)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Item template body: the repeater calls this once for every data item, passing the new
    ''' RepeaterItem as the container. Whatever is added here becomes that item's children, in this
    ''' order.
    ''' </summary>
    Private Sub __BuildControl__control112(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' Static text is added as a LiteralControl ahead of the row, so it renders before the row
        ' markup for every item.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl1 = Me.__BuildControl__control113

        ' The row is added between the two literals, which fixes its place in the item's output.
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </body>" & vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Footer template: adds one literal that closes the table, so the header must have opened it.
    ''' It runs once per data binding, after all items.
    ''' </summary>
    Private Sub __BuildControl__control140(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Creates the repeater and sets up its three templates. It renders nothing until it is
    ''' data-bound.
    ''' </summary>
    Private Function __BuildControlrptVstDetl() As System.Web.UI.WebControls.Repeater

        Dim __ctrl As New System.Web.UI.WebControls.Repeater

        ' Stored in the page field before the templates are set, so page code can set DataSource
        ' and call DataBind on this same instance.
        Me.rptVstDetl = __ctrl

        ' CompiledTemplateBuilder wraps a build method as an ITemplate. The repeater calls
        ' InstantiateIn with a fresh item, which passes that item to the method as its container.
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control109)

        ' Item template; it runs per data row and builds a new row from scratch each time.
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control112)

        ' Footer template; it closes the markup the header opens.
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control140)

        __ctrl.ID = "rptVstDetl"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Wraps the repeater in a div that page code can reach through the BillsDataVst field.
    ''' </summary>
    Private Function __BuildControlBillsDataVst() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.BillsDataVst = __ctrl

        __ctrl.ID = "BillsDataVst"

        ' With vertical overflow hidden, rows taller than any height the div is given are clipped
        ' and not scrolled.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' These whitespace literals only keep the HTML indentation. They carry no data but still
        ' count as child controls.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

        Dim __ctrl1 As System.Web.UI.WebControls.Repeater

        __ctrl1 = Me.__BuildControlrptVstDetl

        ' The repeater's output goes inside this div between the two whitespace literals.
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Read-only box that starts at "0" and is stored in the txtVstGross field.
    ''' </summary>
    Private Function __BuildControltxtVstGross() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtVstGross = __ctrl

        ' Attributes set through IAttributeAccessor are written into the tag as given, so the type
        ' and the class list reach the browser unchanged.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        __ctrl.ID = "txtVstGross"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")

        ' Starts at the string "0", so the box shows a number even before any total is written
        ' into it.
        __ctrl.Value = "0"

        ' The class list is the only hook that client script or styles can use to find these
        ' inputs by role.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")

        ' A readonly field, unlike a disabled one, is still sent back on form submit, so the
        ' server can read its value on postback.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")

        ' Returning false from keypress also blocks typed input. The value can only change through
        ' script or server code.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Built the same way as the gross box (readonly, keypress blocked, starts at "0"), but stored
    ''' in the txtVstDiscount field.
    ''' </summary>
    Private Function __BuildControltxtVstDiscount() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtVstDiscount = __ctrl

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        __ctrl.ID = "txtVstDiscount"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")

        __ctrl.Value = "0"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Built the same way as the gross box, but stored in the txtVstNet field. All three boxes
    ''' share one class list, so script that targets that class hits all three.
    ''' </summary>
    Private Function __BuildControltxtVstNet() As System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        Me.txtVstNet = __ctrl

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")

        __ctrl.ID = "txtVstNet"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")

        __ctrl.Value = "0"

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")

        Return __ctrl

    End Function

    ''' <summary>
    ''' Builds the totals div: static markup from resources, then the gross, discount and net boxes,
    ''' each in its own cell, then closing markup from resources.
    ''' </summary>
    Private Function __BuildControlBillTotVst() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.BillTotVst = __ctrl

        __ctrl.ID = "BillTotVst"

        ' The totalPosition class is the only styling set on the div in code; any positioning
        ' comes from the stylesheet.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "totalPosition")

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' CreateResourceBasedLiteralControl inserts a block of static markup stored in the page's
        ' resources; the two numbers pick that block and are not values to edit.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(73056, 899, True))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl1 = Me.__BuildControltxtVstGross

        __parser.AddParsedSubObject(__ctrl1)

        ' This literal closes the gross box's cell and opens a right-aligned cell 10% wide for the
        ' discount box.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl2 = Me.__BuildControltxtVstDiscount

        __parser.AddParsedSubObject(__ctrl2)

        ' The same cell break before the net box, so the three boxes end up in three adjacent
        ' cells.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl3 = Me.__BuildControltxtVstNet

        __parser.AddParsedSubObject(__ctrl3)

        ' Closing markup after the net box also comes from resources; the table the cells belong
        ' to is opened and closed in that resource markup.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(73955, 318, True))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Outer container: the data div comes first and the totals div second, so the totals render
    ''' below the rows.
    ''' </summary>
    Private Function __BuildControlBillMainVst() As System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")

        Me.BillMainVst = __ctrl

        __ctrl.ID = "BillMainVst"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlGenericControl

        ' Building the data div also builds the repeater and its template builders, but no rows
        ' exist until DataBind runs.
        __ctrl1 = Me.__BuildControlBillsDataVst

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlGenericControl

        ' The totals div is a sibling of the data div, not inside it, so overflow settings on the
        ' data div do not clip the totals.
        __ctrl2 = Me.__BuildControlBillTotVst

        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))

        Return __ctrl

    End Function

    ''' <summary>
    ''' Checkbox with ID chkBillInclude, placed in the header template below.
    ''' </summary>
    Private Function __BuildControl__control142() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox

        ' Setting the template control to the page lets the checkbox resolve against the page, as
        ' is done for the row.
        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")

        ' Because the checkbox sits inside a header item, its client ID carries that item's
        ' prefix, so script has to find it through the rendered ID and not through this bare ID.
        __ctrl.ID = "chkBillInclude"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Second header checkbox, chknewBillInclude, built the same way.
    ''' </summary>
    Private Function __BuildControl__control143() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl.TemplateControl = Me

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")

        __ctrl.ID = "chknewBillInclude"

        Return __ctrl

    End Function

    ''' <summary>
    ''' Header template: resource markup, the first checkbox, more resource markup, the second
    ''' checkbox, then literals that close the header cell, row and thead. It is instantiated once
    ''' per data binding.
    ''' </summary>
    Private Sub __BuildControl__control141(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' This resource block opens the header markup that comes before the first checkbox; it is
        ' a large block, so column headings live there and not in code.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(74273, 2732, True))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl1 = Me.__BuildControl__control142

        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(77005, 296, True))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl2 = Me.__BuildControl__control143

        __parser.AddParsedSubObject(__ctrl2)

        ' The closing tags here must match what the resource block before the checkboxes opened;
        ' changing one without the other breaks the table structure.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                        </th>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </thead>" & vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Literal with two static parts and one bound part: it renders static 0, then the bound text,
    ''' then static 1.
    ''' </summary>
    Private Function __BuildControl__control148() As System.Web.UI.DataBoundLiteralControl

        ' The constructor arguments are the number of static strings and the number of bound
        ' strings. They must agree with the indexes used by SetStaticString and
        ' SetDataBoundString.
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")

        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        ' The bound text is filled only when this handler runs during DataBind; before that the
        ' slot is empty.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control148

        Return __ctrl

    End Function

    ''' <summary>
    ''' Runs as the repeater binds each item. It reads the Slno column of that item's data and puts
    ''' it in the literal's one bound slot.
    ''' </summary>
    Public Sub __DataBind__control148(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        ' BindingContainer is the RepeaterItem that holds the literal; the cast fails if the
        ' literal is ever placed outside a repeater item.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' DataItem("Slno") is resolved by late binding on the row object. Convert.ToString gives
        ' an empty string for Nothing or DBNull, so a missing value renders as a blank cell and
        ' not as an error.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Cell 5% wide holding the bound serial-number literal.
    ''' </summary>
    Private Function __BuildControl__control147() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl

        __ctrl1 = Me.__BuildControl__control148

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Same three-part literal, bound to the Billdate column.
    ''' </summary>
    Private Function __BuildControl__control150() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")

        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control150

        Return __ctrl

    End Function

    Public Sub __DataBind__control150(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Billdate is formatted with the current culture, so a date in a culture that lists day
        ' before month shows as day/month, and script that parses this text must expect that
        ' format.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Billdate"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Cell 7% wide for the date literal.
    ''' </summary>
    Private Function __BuildControl__control149() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 7%;")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl

        __ctrl1 = Me.__BuildControl__control150

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Same three-part literal, bound to the Billno column.
    ''' </summary>
    Private Function __BuildControl__control152() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")

        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control152

        Return __ctrl

    End Function

    ''' <summary>
    ''' Copies the Billno column of the current item into the literal's bound slot.
    ''' </summary>
    Public Sub __DataBind__control152(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Billno"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    Private Function __BuildControl__control151() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl

        __ctrl1 = Me.__BuildControl__control152

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        __parser.AddParsedSubObject(__ctrl1)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Static text wraps the bound value in a 200px span with hidden overflow, no wrapping and an
    ''' ellipsis, so a long Item value is cut to one line ending in "...".
    ''' </summary>
    Private Function __BuildControl__control154() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                     <span style=""width:200px!important; overflow: hidden;text-overflow: ellipsis; white-space: nowrap;display: inline-block; "">" & vbCrLf & "                                               ")

        __ctrl.SetStaticString(1, vbCrLf & "                                                </span>  " & vbCrLf & "                                                       " & vbCrLf & "                                                        ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control154

        Return __ctrl

    End Function

    ''' <summary>
    ''' Puts the Item column text between the opening and closing span tags.
    ''' </summary>
    Public Sub __DataBind__control154(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' The value is inserted as given with no HTML encoding, so any markup inside Item becomes
        ' part of the page output.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Item"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    ''' <summary>
    ''' Hidden input hidBillslno, set from the Billslno column during binding.
    ''' </summary>
    Private Function __BuildControl__control155() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidBillslno"

        ' The value is assigned only in the DataBinding handler; until DataBind runs, the input
        ' has no data value.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control155

        Return __ctrl

    End Function

    ''' <summary>
    ''' Reads Billslno from the current repeater item and stores it as the hidden input's value.
    ''' </summary>
    Public Sub __DataBinding__control155(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' A null or DBNull column gives an empty string, so client code must handle "" as well as
        ' a real number.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Billslno"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Hidden input hidBillcnt, filled from the Billcnt column during binding.
    ''' </summary>
    Private Function __BuildControl__control156() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidBillcnt"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control156

        Return __ctrl

    End Function

    Public Sub __DataBinding__control156(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = System.Convert.ToString(Container.DataItem("Billcnt"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Hidden input hidItemcode, filled from the Itemcode column during binding.
    ''' </summary>
    Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidItemcode"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control157

        Return __ctrl

    End Function

    Public Sub __DataBinding__control157(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = System.Convert.ToString(Container.DataItem("Itemcode"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Hidden input hidBillPkcode; note that it reads the Pk_Code column, not a column named after
    ''' the ID.
    ''' </summary>
    Private Function __BuildControl__control158() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidBillPkcode"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control158

        Return __ctrl

    End Function

    Public Sub __DataBinding__control158(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' The column name here (Pk_Code) differs from the control ID, so renaming either one needs
        ' care.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Pk_Code"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Hidden input hidNet, filled from the Net column during binding.
    ''' </summary>
    Private Function __BuildControl__control159() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidNet"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control159

        Return __ctrl

    End Function

    Public Sub __DataBinding__control159(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' Amounts go through the current culture, so 12.5 is written as "12,5" under a culture
        ' that uses a decimal comma; client-side totals that parse these values must use the same
        ' separator.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Net"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Hidden input hidGross, filled from the Gross column during binding, with the same culture
    ''' formatting as hidNet.
    ''' </summary>
    Private Function __BuildControl__control160() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidGross"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control160

        Return __ctrl

    End Function

    Public Sub __DataBinding__control160(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = System.Convert.ToString(Container.DataItem("Gross"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Hidden input hidDiscount, filled from the Discount column during binding, with the same
    ''' culture formatting as hidNet.
    ''' </summary>
    Private Function __BuildControl__control161() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidDiscount"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control161

        Return __ctrl

    End Function

    Public Sub __DataBinding__control161(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.Value = System.Convert.ToString(Container.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub

    ''' <summary>
    ''' Hidden input hidColor; note that it reads the Pkc_Color column.
    ''' </summary>
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlInputHidden

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")

        __ctrl.ID = "hidColor"

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control162

        Return __ctrl

    End Function

    Public Sub __DataBinding__control162(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        ' The value is stored as text exactly as the column gives it, and any use of it is left to
        ' client code.
        __ctrl.Value = System.Convert.ToString(Container.DataItem("Pkc_Color"), System.Globalization.CultureInfo.CurrentCulture)

    End Sub


#End Region

End Class
End Namespace
