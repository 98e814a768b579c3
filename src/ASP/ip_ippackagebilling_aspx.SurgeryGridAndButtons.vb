' Builds the surgery part of the package-billing page's bill panel and the action buttons after
' it. A repeater's item template renders one table row per data row, with Discount and Net shown
' to two or three decimals and two checkboxes set from the row's status and enable flags. The
' repeater sits in a div followed by a totals div holding three read-only inputs for gross,
' discount and net. BillDiv assembles a header strip of inputs and buttons and then six section
' divs, the surgery one last. The order of the AddParsedSubObject calls is the render order, and
' the binding handlers run only when the repeater is data-bound, reading hidDeccount for
' precision.
Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    '''<summary>
    ''' __DataBind__control249 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control249(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the RepeaterItem of the row being bound, so DataItem below reads
        ' that row's record. The cast fails if this literal is ever placed outside a repeater
        ' item.
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Precision comes from hidDeccount: a value equal to 3 gives three decimals and anything
        ' else gives two, so a Discount of 12.5 renders as 12.500 or 12.50. IIf evaluates both
        ' Format calls before choosing, so both must succeed for every row. The result fills bound
        ' slot 0 of the literal.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Discount")), String.Format("{0:f2}", Container.DataItem("Discount"))), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    ''' __BuildControl__control248 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control248() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Right-aligned cell at 10% width whose only child is the bound Discount literal. It
        ' becomes the fifth cell of each row in __BuildControl__control232.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes("style") = "text-align: right; width: 10%"

        ' The bound literal comes from __BuildControl__control249, and AddParsedSubObject makes it
        ' the cell's only child.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control249()
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControl__control251 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control251() As Global.System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl

        ' Two static strings and one bound slot render as static 0, then bound 0, then static 1,
        ' so the Net text sits between the two whitespace runs and SetDataBoundString must use
        ' index 0.
        __ctrl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "
                                                        ")
        __ctrl.SetStaticString(1, "
                                                    ")
        ' The handler is attached at build time but runs only when the enclosing repeater item is
        ' data-bound, so the text stays empty until DataBind is called.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control251

        Return __ctrl
    End Function

    '''<summary>
    ''' __DataBind__control251 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBind__control251(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Same precision rule as the Discount cell, applied to the row's Net column: a Net of 100
        ' shows as 100.000 when hidDeccount is 3, otherwise as 100.00.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Global.Microsoft.VisualBasic.IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Net")), String.Format("{0:f2}", Container.DataItem("Net"))), Global.System.Globalization.CultureInfo.CurrentCulture))

    End Sub

    '''<summary>
    ''' __BuildControl__control250 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control250() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        ' Sixth cell of the row, styled like the Discount cell so the two amount columns share
        ' width and alignment.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")


        __ctrl.Attributes("style") = "text-align: right; width: 10%"

        ' __BuildControl__control251 wires __DataBind__control251, so binding the row fills the
        ' Net text inside this cell.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = __BuildControl__control251()
        CType(__ctrl, System.Web.UI.IParserAccessor).AddParsedSubObject(__ctrl1)

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControl__control253 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control253() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl.Attributes("type") = "checkbox"
        ' This ID repeats in every row. RepeaterItem is a naming container, so the rendered client
        ' IDs still differ from row to row.
        __ctrl.ID = "chkInclude"
        ' The chkSur class is the only markup, besides the ID, that sets this checkbox apart from
        ' chkNewInclude.
        __ctrl.Attributes("class") = "chkSur"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control253

        Return __ctrl
    End Function

    '''<summary>
    ''' __DataBinding__control253 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control253(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The box is checked only when Pkc_Status equals "Y". Any other status leaves it clear.
        target.Checked = Global.Microsoft.VisualBasic.IIf(Container.DataItem("Pkc_Status") = "Y", True, False)
        ' The box is disabled only when Pkc_Enable equals "N", so a row can be both checked and
        ' locked. Browsers do not submit a disabled checkbox with the form.
        target.Disabled = Global.Microsoft.VisualBasic.IIf(Container.DataItem("Pkc_Enable") = "N", True, False)

    End Sub

    '''<summary>
    ''' __BuildControl__control252 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control252() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")


        ' Seventh cell of the row, centered at 10% width, holding chkInclude.
        __ctrl.Attributes("style") = "width: 10%; text-align: center"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                                        "))

        ' The checkbox goes between two whitespace literals, giving the cell three children in
        ' that order.
        __parser.AddParsedSubObject(__BuildControl__control253())

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                                    "))


        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControl__control255 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control255() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl.Attributes("type") = "checkbox"
        ' Unlike chkInclude, this box gets no class attribute.
        __ctrl.ID = "chkNewInclude"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control255

        Return __ctrl
    End Function

    '''<summary>
    ''' __DataBinding__control255 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Public Sub __DataBinding__control255(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)

        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Container = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' Bound with the same Pkc_Status and Pkc_Enable rules as chkInclude, so both boxes in a
        ' row start out in the same checked and disabled state.
        target.Checked = Global.Microsoft.VisualBasic.IIf(Container.DataItem("Pkc_Status") = "Y", True, False)
        target.Disabled = Global.Microsoft.VisualBasic.IIf(Container.DataItem("Pkc_Enable") = "N", True, False)

    End Sub

    '''<summary>
    ''' __BuildControl__control254 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control254() As Global.System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")


        ' Eighth and last cell of the row, holding chkNewInclude with the same layout as the
        ' chkInclude cell.
        __ctrl.Attributes("style") = "width: 10%; text-align: center"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                                        "))

        __parser.AddParsedSubObject(__BuildControl__control255())

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                                    "))


        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControl__control232 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Sub __BuildControl__control232(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        ' Cells are added in column order. The first four come from other builders, followed by
        ' Discount, Net, chkInclude and chkNewInclude. Changing the order of these calls changes
        ' the order of the rendered columns.
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control233()
        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control235()
        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control237()
        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control246()
        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control248()
        __ctrl.Add(__ctrl5)

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control250()
        __ctrl.Add(__ctrl6)

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control252()
        __ctrl.Add(__ctrl7)

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlTableCell = __BuildControl__control254()
        __ctrl.Add(__ctrl8)

    End Sub

    '''<summary>
    ''' __BuildControl__control231 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControl__control231() As Global.System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableRow

        ' A fresh rwSelected row is built each time the item template is instantiated, so every
        ' repeater item owns its own row and its own eight cells.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl.TemplateControl = Me
        __ctrl.ID = "rwSelected"

        ' The cells are added through the row's Cells collection rather than through
        ' AddParsedSubObject.
        __BuildControl__control232(__ctrl.Cells)

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControl__control230 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Sub __BuildControl__control230(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' Each item gets three children in order: the opening literal text, the rwSelected row,
        ' and the closing literal text.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                            <body>
                                                "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableRow = __BuildControl__control231()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                            </body>
                                        "))

    End Sub

    '''<summary>
    ''' __BuildControl__control256 method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Sub __BuildControl__control256(ByVal __ctrl As System.Web.UI.Control)

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The footer is instantiated once after all items and emits only a closing table tag.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                            </table>
                                        "))

    End Sub

    '''<summary>
    ''' __BuildControlrptSurDetl method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlrptSurDetl() As Global.System.Web.UI.WebControls.Repeater

        Dim __ctrl As Global.System.Web.UI.WebControls.Repeater

        __ctrl = New Global.System.Web.UI.WebControls.Repeater
        ' The page field is assigned before the templates are set, so code that refers to
        ' rptSurDetl reaches this instance.
        Me.rptSurDetl = __ctrl
        ' CompiledTemplateBuilder calls the given method each time the template is instantiated:
        ' the header and footer once per binding, and the item template once per data row.
        __ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControl__control227)
        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControl__control230)
        __ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf __BuildControl__control256)
        __ctrl.ID = "rptSurDetl"

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlBillsDataSur method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlBillsDataSur() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BillsDataSur = __ctrl
        __ctrl.ID = "BillsDataSur"
        ' overflow-y hidden clips any rows that exceed the div's height instead of adding a
        ' vertical scrollbar.
        __ctrl.Attributes("style") = "overflow-y: hidden;"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                    "))

        ' The repeater is built and attached here, so rptSurDetl exists as soon as BillsDataSur
        ' does.
        Dim __ctrl1 As System.Web.UI.WebControls.Repeater = __BuildControlrptSurDetl()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControltxtSurGross method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControltxtSurGross() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSurGross = __ctrl
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSurGross"
        __ctrl.Attributes("placeholder") = ""
        ' The input starts at 0. The readonly attribute and the onkeypress handler that returns
        ' false block typing, yet unlike a disabled input its value is still submitted with the
        ' form.
        __ctrl.Value = "0"
        __ctrl.Attributes("class") = "txtreadonly Dtxt deciml"
        __ctrl.Attributes("style") = "width: 90%; text-align: right; margin-right: 1%"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("readonly") = "readonly"
        __ctrl.Attributes("onkeypress") = "return false;"

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControltxtSurDiscount method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControltxtSurDiscount() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSurDiscount = __ctrl
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSurDiscount"
        __ctrl.Attributes("placeholder") = ""
        ' Same read-only setup as txtSurGross. The user cannot edit it, so its value changes only
        ' when server code or script writes to it.
        __ctrl.Value = "0"
        __ctrl.Attributes("class") = "txtreadonly Dtxt deciml"
        __ctrl.Attributes("style") = "width: 90%; text-align: right; margin-right: 1%"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("readonly") = "readonly"
        __ctrl.Attributes("onkeypress") = "return false;"

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControltxtSurNet method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControltxtSurNet() As Global.System.Web.UI.HtmlControls.HtmlInputText

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputText
        Me.txtSurNet = __ctrl
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txtSurNet"
        __ctrl.Attributes("placeholder") = ""
        ' Net total input, last of the three totals inputs, set up the same way as the gross and
        ' discount inputs.
        __ctrl.Value = "0"
        __ctrl.Attributes("class") = "txtreadonly Dtxt deciml"
        __ctrl.Attributes("style") = "width: 90%; text-align: right; margin-right: 1%"
        __ctrl.Attributes("autocomplete") = "off"
        __ctrl.Attributes("readonly") = "readonly"
        __ctrl.Attributes("onkeypress") = "return false;"

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlBillTotSur method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlBillTotSur() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BillTotSur = __ctrl
        __ctrl.ID = "BillTotSur"
        __ctrl.Attributes("class") = "totalPosition"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The markup before the gross input comes from the page's resource block rather than an
        ' inline string. The arguments select that stored text.
        __parser.AddParsedSubObject(CreateResourceBasedLiteralControl(86465, 778, True))

        Dim __ctrl7 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControltxtSurGross()
        __parser.AddParsedSubObject(__ctrl7)

        ' Closes the gross cell and opens a right-aligned cell at 10% width, the same style as the
        ' Discount and Net cells in the repeater rows.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                            </td>
                                            <td style=""text-align: right; width: 10%"">
                                                "))

        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControltxtSurDiscount()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                            </td>
                                            <td style=""text-align: right; width: 10%"">
                                                "))

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControltxtSurNet()
        __parser.AddParsedSubObject(__ctrl3)

        ' The markup after the net input also comes from the resource block and closes off the
        ' totals markup.
        __parser.AddParsedSubObject(CreateResourceBasedLiteralControl(87243, 318, True))

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlBillMainSur method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlBillMainSur() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        ' The surgery section holds the data div with the repeater first and then the totals div,
        ' so the totals render after the rows.
        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BillMainSur = __ctrl
        __ctrl.ID = "BillMainSur"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillsDataSur()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillTotSur()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            "))

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlBillDiv method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlBillDiv() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BillDiv = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "BillDiv"
        __ctrl.Attributes("class") = "LGBorder"
        ' Outer bill panel, 45% of its parent's height and full width, floated left.
        __ctrl.Attributes("style") = "height: 45%; width: 100%; margin-top: 3px;
                            box-sizing: border-box; float: left; padding: 0px;"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The header strip opens as an h1. Every control from btnRoomRent through imgMaximize is
        ' placed inside it before the h1 closes.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            <h1 class=""TDisplay"" style=""margin-top: 0px; height: 22px; line-height: 23px; font-size: 11px;
                                text-align: left; padding: 5px; padding-right: 2%"">
                                "))

        ' The six input buttons render in this order: btnRoomRent, btnService, btnVisit,
        ' btnSurgery, btnPharm, btnBill.
        Dim __ctrl23 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControlbtnRoomRent()
        __parser.AddParsedSubObject(__ctrl23)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl1 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControlbtnService()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControlbtnVisit()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControlbtnSurgery()
        __parser.AddParsedSubObject(__ctrl3)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl4 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControlbtnPharm()
        __parser.AddParsedSubObject(__ctrl4)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl5 As Global.System.Web.UI.HtmlControls.HtmlInputText = __BuildControlbtnBill()
        __parser.AddParsedSubObject(__ctrl5)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl21 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox = __BuildControlchkExludedItem()
        __parser.AddParsedSubObject(__ctrl21)

        ' The label's for attribute names chkExludedItem, so clicking the text toggles the box
        ' only while the box's rendered id stays exactly chkExludedItem.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                <label for=""chkExludedItem"" style=""cursor: pointer;"">
                                    Excluded Items Only</label>
                                "))

        Dim __ctrl20 As Global.System.Web.UI.WebControls.Button = __BuildControlbtnGetDetails()
        __parser.AddParsedSubObject(__ctrl20)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl19 As Global.System.Web.UI.WebControls.Button = __BuildControlbtnExcludeItem()
        __parser.AddParsedSubObject(__ctrl19)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        ' The hidden field sits among the header controls, so it renders inside the h1.
        Dim __ctrl18 As Global.System.Web.UI.HtmlControls.HtmlInputHidden = __BuildControlhidDetcode()
        __parser.AddParsedSubObject(__ctrl18)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                
                                "))

        Dim __ctrl17 As Global.System.Web.UI.WebControls.Button = __BuildControlbtnGetPackDetl()
        __parser.AddParsedSubObject(__ctrl17)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                                "))

        Dim __ctrl16 As Global.System.Web.UI.HtmlControls.HtmlImage = __BuildControlimgMaximize()
        __parser.AddParsedSubObject(__ctrl16)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            </h1>
                            "))

        ' Six section divs follow the header in this order, and the surgery one from
        ' __BuildControlBillMainSur is last.
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillMainRom()
        __parser.AddParsedSubObject(__ctrl6)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillMainSvc()
        __parser.AddParsedSubObject(__ctrl7)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillMainVst()
        __parser.AddParsedSubObject(__ctrl8)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillMainBill()
        __parser.AddParsedSubObject(__ctrl9)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillMainPhb()
        __parser.AddParsedSubObject(__ctrl10)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                            "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlBillMainSur()
        __parser.AddParsedSubObject(__ctrl11)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                        "))

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControllblCreditLimit method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControllblCreditLimit() As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("label")
        Me.lblCreditLimit = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "lblCreditLimit"
        ' The label starts with display none and holds only whitespace, so nothing shows until
        ' both its content and its display style are changed.
        __ctrl.Attributes("style") = "color: Red; position: absolute;
                        display: none; margin-top: 1%; margin-left: 1%; font-size: 15px; font-weight: bold;"

        Dim __parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("
                    "))

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlbtSave method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlbtSave() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btSave = __ctrl
        __ctrl.TemplateControl = Me
        ' The skin is applied before the explicit settings below, so those settings override any
        ' values from the stylesheet skin.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btSave"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("type") = "button"
        __ctrl.Text = "Save [Alt+S]"
        __ctrl.AccessKey = "s"
        __ctrl.ToolTip = "Save[Alt+S]"
        ' display none keeps this server button hidden, while btnSave is visible with the same
        ' caption and the same Alt+S key.
        __ctrl.Attributes("Style") = "text-align: center; margin-left: 1%;
                                    display: none; width: 100px; height: 30px;"
        ' With UseSubmitBehavior off, the button renders as a plain button and posts back through
        ' the page's postback script instead of a form submit.
        __ctrl.UseSubmitBehavior = False

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlbtnSave method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlbtnSave() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        ' A plain HTML input button. This builder wires no server event for it, so the click is
        ' handled only by whatever script is attached to btnSave.
        Me.btnSave = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "button"
        __ctrl.ID = "btnSave"
        __ctrl.Attributes("accesskey") = "S"
        __ctrl.Attributes("style") = "width: 100px;
                                    height: 30px; float: right;"
        __ctrl.Value = "Save [Alt+S]"
        __ctrl.Attributes("title") = "Click Here To Save Bill"
        __ctrl.Attributes("class") = "NewButton"

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlbtClear method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlbtClear() As Global.System.Web.UI.WebControls.Button

        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.btClear = __ctrl
        __ctrl.TemplateControl = Me
        ' Same order as btSave: the skin first, then the explicit properties, which override it.
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "btClear"
        __ctrl.Attributes("class") = "NewButton"
        __ctrl.Attributes("type") = "button"
        __ctrl.Text = "Clear [Alt+C]"
        __ctrl.AccessKey = "c"
        __ctrl.ToolTip = "clear"
        ' UseSubmitBehavior stays at its default here, unlike btSave, and no display none is set,
        ' so this button is visible.
        __ctrl.Attributes("Style") = "font-weight: bold; text-align: center; width: 100px;
                                    height: 30px;"

        Return __ctrl
    End Function

    '''<summary>
    ''' __BuildControlbtnClose method.
    '''</summary>
    '''<remarks>
    '''Auto-generated method.
    '''</remarks>
    Private Function __BuildControlbtnClose() As Global.System.Web.UI.HtmlControls.HtmlInputButton

        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btnClose = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "button"
        __ctrl.ID = "btnClose"
        ' Alt+O access key and float right. Like btnSave, it is an HTML input button with no
        ' server event wired in this builder.
        __ctrl.Attributes("accesskey") = "O"
        __ctrl.Attributes("style") = "width: 100px;
                                    height: 30px; float: right;"
        __ctrl.Value = "Close [Alt+O]"
        __ctrl.Attributes("title") = "Click Here To Close Window"
        __ctrl.Attributes("class") = "NewButton"

        Return __ctrl
    End Function

End Class
End Namespace
