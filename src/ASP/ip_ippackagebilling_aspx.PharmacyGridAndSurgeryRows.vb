Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ip_ippackagebilling_aspx
        Inherits Global.IP_IpPackageBilling

        ''' <summary>
        ''' Builds the pharmacy bill panel and parts of a second row grid as server control trees.
        ''' Each builder creates a control, stores it in a page field where one exists, and appends
        ''' children through IParserAccessor.AddParsedSubObject; the order of those calls is the
        ''' render order. BillMainPhb holds BillsDataPhb, which wraps the rptPhbDetl repeater, and
        ''' BillTotPhb, which holds three read-only totals boxes. The repeater's templates are
        ''' wrapped in CompiledTemplateBuilder, so their builders run again for each item the
        ''' repeater creates. Item cells and hidden fields get text only when DataBind reaches their
        ''' RepeaterItem, and they read that item's DataItem by column name.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControlrptPhbDetl() As Repeater
            Dim ctrl As New Repeater()
            Me.rptPhbDetl = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control181))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control184))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control226))
            ctrl.ID = "rptPhbDetl"
            Return ctrl
        End Function

        ''' <summary>
        ''' Wraps the detail repeater in a div between two whitespace-only literals. Calling this
        ''' also builds rptPhbDetl and assigns that field, so the div and the repeater always come
        ''' into being together.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControlBillsDataPhb() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.BillsDataPhb = ctrl
            ctrl.ID = "BillsDataPhb"
            ' Setting overflow-y to hidden clips any vertical overflow of the repeater rows
            ' instead of adding a scrollbar to this div.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
            Dim detailRepeater As Repeater
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            detailRepeater = Me.__BuildControlrptPhbDetl()
            parser.AddParsedSubObject(detailRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Gross total box. It starts at "0", is readonly, and its onkeypress returns false, so the
        ''' user cannot type into it. Its value changes only when script sets it or when the server
        ''' assigns Value before render.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControltxtPhbGross() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtPhbGross = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPhbGross"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Discount total box, set up exactly like the gross box. The three totals boxes share the
        ''' same classes and style, so only their IDs tell them apart.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControltxtPhbDiscount() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtPhbDiscount = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPhbDiscount"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Net total box, the third of the read-only totals, with the same starting "0" and the
        ''' same blocked typing as the gross and discount boxes.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControltxtPhbNet() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtPhbNet = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPhbNet"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ctrl.Value = "0"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return false;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Lays out the totals row. A resource literal comes before the gross box. The two inline
        ''' literals close one cell and open the next right-aligned 10% cell, and a second resource
        ''' literal closes the markup after the net box. Moving an AddParsedSubObject call moves
        ''' that box into another cell.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControlBillTotPhb() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.BillTotPhb = ctrl
            ctrl.ID = "BillTotPhb"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "totalPosition")
            Dim gross, discount, net As HtmlInputText
            Dim parser As IParserAccessor = ctrl
            ' The opening markup comes from a page resource and not from an inline string, so it
            ' cannot be changed here.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(82198, 1558, True))
            gross = Me.__BuildControltxtPhbGross()
            parser.AddParsedSubObject(gross)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
            discount = Me.__BuildControltxtPhbDiscount()
            parser.AddParsedSubObject(discount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""text-align: right; width: 10%"">" & vbCrLf & "                                                "))
            net = Me.__BuildControltxtPhbNet()
            parser.AddParsedSubObject(net)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83756, 542, True))
            Return ctrl
        End Function

        ''' <summary>
        ''' Top-level pharmacy bill container. One call builds the whole subtree and sets
        ''' BillMainPhb, BillsDataPhb, rptPhbDetl, BillTotPhb, txtPhbGross, txtPhbDiscount and
        ''' txtPhbNet.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControlBillMainPhb() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.BillMainPhb = ctrl
            ctrl.ID = "BillMainPhb"
            Dim billsData, billTotal As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ' The detail rows are added before the totals block, so the totals markup always
            ' renders after the repeater's output.
            billsData = Me.__BuildControlBillsDataPhb()
            parser.AddParsedSubObject(billsData)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            billTotal = Me.__BuildControlBillTotPhb()
            parser.AddParsedSubObject(billTotal)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Header checkbox with the ID chkSurInclude. No page field refers to it, so server code
        ''' must find it by ID within its container. TemplateControl is set to the page because the
        ''' checkbox is created inside a template.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control228() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkSurInclude"
            Return ctrl
        End Function

        ''' <summary>
        ''' Second header checkbox, chkNewSurInclude, set up the same way as chkSurInclude. It
        ''' renders after it, with a resource literal between the two.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control229() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            ctrl.ID = "chkNewSurInclude"
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body. It receives the container to fill, as the BuildTemplateMethod signature
        ''' requires, and returns nothing. Its last literal closes the header cell, the row and the
        ''' thead, so content added after this template renders below the table head.
        ''' </summary>
        <DebuggerNonUserCode()> Private Sub __BuildControl__control227(ByVal __ctrl As Control)
            Dim surInclude, newSurInclude As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            ' The opening header markup is a resource literal, and the checkboxes are placed
            ' inside it. Their position depends on where this literal ends.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(84298, 1872, True))
            surInclude = Me.__BuildControl__control228()
            parser.AddParsedSubObject(surInclude)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(86170, 295, True))
            newSurInclude = Me.__BuildControl__control229()
            parser.AddParsedSubObject(newSurInclude)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        </th>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </thead>" & vbCrLf & "                                        "))
        End Sub

        ''' <summary>
        ''' Literal with two static strings and one bound slot. It renders static 0, then the bound
        ''' text, then static 1, so the serial number appears on its own indented line inside its
        ''' cell.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control234() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control234
            Return ctrl
        End Function

        ''' <summary>
        ''' Runs when the enclosing RepeaterItem data-binds. The CType to RepeaterItem throws if
        ''' this literal is ever placed outside a repeater item template.
        ''' </summary>
        Public Sub __DataBind__control234(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' DataItem is indexed late-bound by the column name Slno. Convert.ToString turns a
            ' DBNull value into an empty string, so a row with no Slno renders an empty cell
            ' rather than failing.
            target.SetDataBoundString(0, Convert.ToString(item.DataItem("Slno"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Narrow 5% cell for the serial number. Its only child is the bound literal.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control233() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%;")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control234()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Bill date literal, with the same static-bound-static shape as the serial number literal.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control236() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control236
            Return ctrl
        End Function

        ''' <summary>
        ''' The Billdate value is converted with the current culture. A date value therefore shows
        ''' in the request thread's culture format rather than in a fixed pattern.
        ''' </summary>
        Public Sub __DataBind__control236(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(item.DataItem("Billdate"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' 10% cell for the bill date.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control235() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control236()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Surgery text literal. Its static strings open and close a span with class PkcDesc, so
        ''' the bound text always sits inside that span.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control238() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                        <span class=""PkcDesc"">" & vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        </span>" & vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control238
            Return ctrl
        End Function

        ''' <summary>
        ''' Fills the span with the row's Surgery column, converted with the current culture. DBNull
        ''' gives an empty span.
        ''' </summary>
        Public Sub __DataBind__control238(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(item.DataItem("Surgery"), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Hidden field hidBillslno. Every repeater item gets its own copy. RepeaterItem is a
        ''' naming container, so each rendered id differs per row, while server code finds each copy
        ''' by the shared ID.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control239() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBillslno"
            ' The value is assigned only in the DataBinding handler, so the field stays empty
            ' until DataBind runs on its item.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control239
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies the row's Billslno into the hidden field, giving each rendered row its own value
        ''' to carry.
        ''' </summary>
        Public Sub __DataBinding__control239(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Billslno"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field hidSurPkcode, bound the same way as hidBillslno.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control240() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSurPkcode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control240
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the row's Pk_Code column as text. DBNull becomes an empty string.
        ''' </summary>
        Public Sub __DataBinding__control240(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Pk_Code"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field hidNet, which carries the row's Net amount alongside the visible cells.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control241() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidNet"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control241
            Return ctrl
        End Function

        ''' <summary>
        ''' Net is stored without any decimal formatting. The text is whatever Convert.ToString
        ''' gives for the value under the current culture.
        ''' </summary>
        Public Sub __DataBinding__control241(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Net"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field hidGross, which holds the row's unrounded Gross value.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control242() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidGross"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control242
            Return ctrl
        End Function

        ''' <summary>
        ''' The Gross value here is not rounded, unlike the visible Gross cell. For example, a Gross
        ''' of 12.3456 gives "12.3456" here but "12.35" or "12.346" in the cell, with the decimal
        ''' separator following the current culture.
        ''' </summary>
        Public Sub __DataBinding__control242(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Gross"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field hidDiscount, bound like the other per-row hidden fields.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control243() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDiscount"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control243
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the row's Discount column unformatted.
        ''' </summary>
        Public Sub __DataBinding__control243(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Discount"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field hidColor, which carries the row's Pkc_Color value.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control244() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidColor"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control244
            Return ctrl
        End Function

        ''' <summary>
        ''' Copies Pkc_Color as plain text. This field does not apply the value to any style.
        ''' </summary>
        Public Sub __DataBinding__control244(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Pkc_Color"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden field hidSurPkcStatus, the last of the seven hidden fields in the cell.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control245() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSurPkcStatus"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control245
            Return ctrl
        End Function

        ''' <summary>
        ''' Stores the row's Pkc_Status column as text. DBNull becomes an empty string.
        ''' </summary>
        Public Sub __DataBinding__control245(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(item.DataItem("Pkc_Status"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' 25% cell that shows the Surgery span followed by seven per-row hidden fields, in this
        ''' fixed order, separated by whitespace literals. If one is removed, a FindControl by its
        ''' ID on the item returns Nothing.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control237() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 25%;")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control238()
            Dim billSlno, surPkcode, hidNetCtrl, hidGrossCtrl, hidDiscountCtrl, hidColorCtrl, surPkcStatus As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            billSlno = Me.__BuildControl__control239()
            parser.AddParsedSubObject(billSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            surPkcode = Me.__BuildControl__control240()
            parser.AddParsedSubObject(surPkcode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidNetCtrl = Me.__BuildControl__control241()
            parser.AddParsedSubObject(hidNetCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidGrossCtrl = Me.__BuildControl__control242()
            parser.AddParsedSubObject(hidGrossCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidDiscountCtrl = Me.__BuildControl__control243()
            parser.AddParsedSubObject(hidDiscountCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            hidColorCtrl = Me.__BuildControl__control244()
            parser.AddParsedSubObject(hidColorCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                             "))
            surPkcStatus = Me.__BuildControl__control245()
            parser.AddParsedSubObject(surPkcStatus)
            ' The closing literal holds only line breaks and spaces before the cell ends.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                 " & vbCrLf & "                                                    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Gross amount literal, with the same static-bound-static shape as the other cell
        ''' literals.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control247() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control247
            Return ctrl
        End Function

        ''' <summary>
        ''' Formats Gross using the page-level hidDeccount field. A numeric value of exactly 3
        ''' selects three decimals, and any other number selects two.
        ''' </summary>
        Public Sub __DataBind__control247(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            ' IIf evaluates both String.Format calls before it chooses one, and CDbl throws if
            ' hidDeccount holds non-numeric text. For example, a Gross of 1234.5 gives "1234.500"
            ' when hidDeccount is "3" and "1234.50" when it is "2". The format uses the current
            ' culture's decimal separator, and the outer Convert.ToString returns the chosen
            ' string unchanged.
            target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", item.DataItem("Gross")), String.Format("{0:f2}", item.DataItem("Gross"))), CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Right-aligned 10% cell. Its style matches the totals cells in BillTotPhb, so its width
        ''' and alignment agree with the gross, discount and net boxes.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control246() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control247()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        ''' <summary>
        ''' Another literal with two static strings and one bound slot. Its bound text is set by
        ''' __DataBind__control249 when the item binds.
        ''' </summary>
        <DebuggerNonUserCode()> Private Function __BuildControl__control249() As DataBoundLiteralControl
            Dim ctrl As New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                                    ")
            ' The handler is attached to the literal's own DataBinding event, so the text is
            ' filled only during the item's DataBind and stays blank otherwise.
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control249
            Return ctrl
        End Function
    End Class
End Namespace
