' Builds the controls for one row of a Repeater item template that lists visits on the billing
' page: a bill date cell, a visit type cell, a doctor cell, three right-aligned amount cells and
' two checkbox cells. Each __BuildControl__ function creates a cell or its child and wires a
' DataBinding handler. When the Repeater binds a row, that handler casts the control's
' BindingContainer to the RepeaterItem and reads a named column from DataItem. The Visit type cell
' also carries seven hidden inputs that hold raw column values for the row. The amount cells read
' the page's hidDeccount to choose between two and three decimal places.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class ip_ippackagebilling_aspx
        Inherits Global.IP_IpPackageBilling

        ''' <summary>
        ''' Creates a literal with two static strings and one data-bound slot. It renders static
        ''' string 0, then the bound string, then static string 1, so the bill date appears between
        ''' the two runs of whitespace.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control118() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            ' If this handler were not attached, the bound slot would stay empty and the cell
            ' would render only whitespace.
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control118
            Return literal
        End Function

        ''' <summary>
        ''' Fills the literal's bound slot with the Billdate column of the row being bound.
        ''' </summary>
        Public Sub __DataBind__control118(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            ' The literal must sit inside a Repeater template so that its BindingContainer is a
            ' RepeaterItem; anywhere else this cast throws.
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' DataItem is read by late binding, so the row object must have a default indexer that
            ' takes a column name. Convert.ToString returns an empty string for Nothing or DBNull,
            ' so a missing date leaves the cell blank rather than failing.
            literal.SetDataBoundString(0, System.Convert.ToString(item.DataItem("Billdate"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Wraps the bill date literal in a td at 10% width.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control117() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control118()
            ' Adding through IParserAccessor makes the literal a child of the cell, so it renders
            ' inside the td and is data-bound along with it.
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the literal that shows the visit type; it follows the same two-static, one-bound
        ''' layout as the bill date literal.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control120() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control120
            Return literal
        End Function

        ''' <summary>
        ''' Writes the Visittype column into the literal for the current row, with blank output for
        ''' a null value.
        ''' </summary>
        Public Sub __DataBind__control120(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(item.DataItem("Visittype"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Builds a hidden input with the server ID hidBillslno. The RepeaterItem is the naming
        ''' container, so each row renders a distinct client ID while the server ID stays the same,
        ''' and code can reach it through FindControl on the item.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control121() As HtmlInputHidden
            Dim field As New HtmlInputHidden()
            CType(field, IAttributeAccessor).SetAttribute("type", "hidden")
            field.ID = "hidBillslno"
            AddHandler field.DataBinding, AddressOf Me.__DataBinding__control121
            Return field
        End Function

        ''' <summary>
        ''' Stores the row's Billslno as plain text in the hidden field. The value therefore travels
        ''' back with the form on postback, where it can be read per row.
        ''' </summary>
        Public Sub __DataBinding__control121(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim field As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(field.BindingContainer, RepeaterItem)
            field.Value = System.Convert.ToString(item.DataItem("Billslno"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidden field hidVstPkcode, which holds the row's Pk_Code.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control122() As HtmlInputHidden
            Dim field As New HtmlInputHidden()
            CType(field, IAttributeAccessor).SetAttribute("type", "hidden")
            field.ID = "hidVstPkcode"
            AddHandler field.DataBinding, AddressOf Me.__DataBinding__control122
            Return field
        End Function

        ''' <summary>
        ''' Copies Pk_Code into the hidden field as a current-culture string; a null value becomes
        ''' an empty string.
        ''' </summary>
        Public Sub __DataBinding__control122(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim field As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(field.BindingContainer, RepeaterItem)
            field.Value = System.Convert.ToString(item.DataItem("Pk_Code"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidden field hidNet, which holds the row's unformatted Net value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control123() As HtmlInputHidden
            Dim field As New HtmlInputHidden()
            CType(field, IAttributeAccessor).SetAttribute("type", "hidden")
            field.ID = "hidNet"
            AddHandler field.DataBinding, AddressOf Me.__DataBinding__control123
            Return field
        End Function

        ''' <summary>
        ''' Uses Convert.ToString, not a fixed decimal format, so the hidden Net keeps its full
        ''' precision while the visible Net cell is rounded for display.
        ''' </summary>
        Public Sub __DataBinding__control123(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim field As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(field.BindingContainer, RepeaterItem)
            field.Value = System.Convert.ToString(item.DataItem("Net"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidden field hidGross for the row's raw Gross value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control124() As HtmlInputHidden
            Dim field As New HtmlInputHidden()
            CType(field, IAttributeAccessor).SetAttribute("type", "hidden")
            field.ID = "hidGross"
            AddHandler field.DataBinding, AddressOf Me.__DataBinding__control124
            Return field
        End Function

        ''' <summary>
        ''' Stores Gross without rounding. For example, 7.1234 stays "7.1234" here, although the
        ''' Gross cell may show "7.12".
        ''' </summary>
        Public Sub __DataBinding__control124(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim field As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(field.BindingContainer, RepeaterItem)
            field.Value = System.Convert.ToString(item.DataItem("Gross"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidden field hidDiscount for the row's raw Discount value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control125() As HtmlInputHidden
            Dim field As New HtmlInputHidden()
            CType(field, IAttributeAccessor).SetAttribute("type", "hidden")
            field.ID = "hidDiscount"
            AddHandler field.DataBinding, AddressOf Me.__DataBinding__control125
            Return field
        End Function

        ''' <summary>
        ''' Copies Discount unformatted, matching how Net and Gross are kept in their hidden fields.
        ''' </summary>
        Public Sub __DataBinding__control125(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim field As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(field.BindingContainer, RepeaterItem)
            field.Value = System.Convert.ToString(item.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidden field hidColor for the row's Pkc_Color value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control126() As HtmlInputHidden
            Dim field As New HtmlInputHidden()
            CType(field, IAttributeAccessor).SetAttribute("type", "hidden")
            field.ID = "hidColor"
            AddHandler field.DataBinding, AddressOf Me.__DataBinding__control126
            Return field
        End Function

        ''' <summary>
        ''' Copies Pkc_Color as text; this code does not use the value anywhere else.
        ''' </summary>
        Public Sub __DataBinding__control126(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim field As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(field.BindingContainer, RepeaterItem)
            field.Value = System.Convert.ToString(item.DataItem("Pkc_Color"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidden field hidVstPkcStatus for the row's Pkc_Status value.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control127() As HtmlInputHidden
            Dim field As New HtmlInputHidden()
            CType(field, IAttributeAccessor).SetAttribute("type", "hidden")
            field.ID = "hidVstPkcStatus"
            AddHandler field.DataBinding, AddressOf Me.__DataBinding__control127
            Return field
        End Function

        ''' <summary>
        ''' Keeps the raw Pkc_Status next to the checkboxes, whose checked state is derived from the
        ''' same column.
        ''' </summary>
        Public Sub __DataBinding__control127(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim field As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(field.BindingContainer, RepeaterItem)
            field.Value = System.Convert.ToString(item.DataItem("Pkc_Status"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the visit type cell at 20% width. The cell holds the visible Visittype text
        ''' followed by the seven hidden inputs, so the row's raw values stay with the row.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control119() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 20%;")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control120()
            Dim billSlnoField, pkCodeField, netField, grossField, discountField, colorField, statusField As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            ' Children are added in rendering order: first the visit type literal, then each
            ' hidden field separated by whitespace literals. Changing the order here changes the
            ' HTML order only.
            parser.AddParsedSubObject(literal)
            billSlnoField = Me.__BuildControl__control121()
            parser.AddParsedSubObject(billSlnoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            pkCodeField = Me.__BuildControl__control122()
            parser.AddParsedSubObject(pkCodeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            netField = Me.__BuildControl__control123()
            parser.AddParsedSubObject(netField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            grossField = Me.__BuildControl__control124()
            parser.AddParsedSubObject(grossField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            discountField = Me.__BuildControl__control125()
            parser.AddParsedSubObject(discountField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            colorField = Me.__BuildControl__control126()
            parser.AddParsedSubObject(colorField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                           "))
            statusField = Me.__BuildControl__control127()
            parser.AddParsedSubObject(statusField)
            ' The closing whitespace literal sits after the last hidden field so the markup ends
            ' cleanly before the cell closes.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                  " & vbCrLf & "                                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the literal that shows the doctor for the row.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control129() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control129
            Return literal
        End Function

        ''' <summary>
        ''' Writes the Doctor column into the bound slot; a null value leaves the cell blank.
        ''' </summary>
        Public Sub __DataBind__control129(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, System.Convert.ToString(item.DataItem("Doctor"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Wraps the doctor literal in a td at 25% width.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control128() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "width: 25%;")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control129()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the literal that shows the formatted Gross amount.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control131() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control131
            Return literal
        End Function

        ''' <summary>
        ''' Formats Gross to a decimal precision chosen by the page-level hidDeccount. hidDeccount
        ''' is read again for every row, so it must hold its value before the Repeater's DataBind
        ''' runs.
        ''' </summary>
        Public Sub __DataBind__control131(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' When hidDeccount equals 3, the f3 format applies, otherwise f2. With Gross 7.1234
            ' this gives "7.123" or "7.12". String.Format uses the current culture, so the decimal
            ' separator follows it.
            literal.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", item.DataItem("Gross")), String.Format("{0:f2}", item.DataItem("Gross"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Wraps the Gross literal in a right-aligned td at 10% width, so the decimal places line
        ''' up down the column.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control130() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control131()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the literal that shows the formatted Discount amount.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control133() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control133
            Return literal
        End Function

        ''' <summary>
        ''' Writes Discount with the same hidDeccount rule as Gross: three places only when it
        ''' equals 3, two otherwise.
        ''' </summary>
        Public Sub __DataBind__control133(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' Both formatted strings are built before IIf picks one, so the precision choice
            ' changes only the text shown, not the value stored in hidDiscount.
            literal.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", item.DataItem("Discount")), String.Format("{0:f2}", item.DataItem("Discount"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Wraps the Discount literal in a right-aligned td at 10% width.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control132() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control133()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the literal that shows the formatted Net amount.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control135() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                                        ")
            literal.SetStaticString(1, vbCrLf & "                                                    ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control135
            Return literal
        End Function

        ''' <summary>
        ''' Writes Net using the same decimal rule as the other amount cells, so all three amount
        ''' columns show the same number of places.
        ''' </summary>
        Public Sub __DataBind__control135(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' For example, with hidDeccount at 2 and Net 15, f2 gives "15.00"; at 3 it gives
            ' "15.000".
            literal.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", item.DataItem("Net")), String.Format("{0:f2}", item.DataItem("Net"))), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        ''' <summary>
        ''' Wraps the Net literal in a right-aligned td at 10% width.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control134() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control135()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the chkInclude checkbox. The class attribute gives every row's box the shared
        ''' class chkVst, which chkNewInclude does not have.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control137() As HtmlInputCheckBox
            Dim box As New HtmlInputCheckBox()
            CType(box, IAttributeAccessor).SetAttribute("type", "checkbox")
            box.ID = "chkInclude"
            CType(box, IAttributeAccessor).SetAttribute("class", "chkVst")
            AddHandler box.DataBinding, AddressOf Me.__DataBinding__control137
            Return box
        End Function

        ''' <summary>
        ''' Derives the checkbox state from the row's Pkc_Status and Pkc_Enable columns.
        ''' </summary>
        Public Sub __DataBinding__control137(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim box As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim item As RepeaterItem = CType(box.BindingContainer, RepeaterItem)
            ' The box is checked only when Pkc_Status equals "Y"; any other value, such as "N" or
            ' an empty string, leaves it unchecked. The hidden hidVstPkcStatus field holds the
            ' same column.
            box.Checked = CBool(IIf(item.DataItem("Pkc_Status") = "Y", True, False))
            ' The box is disabled only when Pkc_Enable equals "N"; every other value leaves it
            ' enabled.
            box.Disabled = CBool(IIf(item.DataItem("Pkc_Enable") = "N", True, False))
        End Sub

        ''' <summary>
        ''' Centres the chkInclude box in its td, with whitespace literals on both sides.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control136() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center")
            Dim box As HtmlInputCheckBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            box = Me.__BuildControl__control137()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds the chkNewInclude checkbox. It has no class attribute, so selectors that use
        ''' chkVst do not match it.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control139() As HtmlInputCheckBox
            Dim box As New HtmlInputCheckBox()
            CType(box, IAttributeAccessor).SetAttribute("type", "checkbox")
            box.ID = "chkNewInclude"
            AddHandler box.DataBinding, AddressOf Me.__DataBinding__control139
            Return box
        End Function

        ''' <summary>
        ''' Uses the same rules as chkInclude: checked when Pkc_Status is "Y", disabled when
        ''' Pkc_Enable is "N". Both boxes therefore start in the same state for a row.
        ''' </summary>
        Public Sub __DataBinding__control139(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim box As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim item As RepeaterItem = CType(box.BindingContainer, RepeaterItem)
            box.Checked = CBool(IIf(item.DataItem("Pkc_Status") = "Y", True, False))
            box.Disabled = CBool(IIf(item.DataItem("Pkc_Enable") = "N", True, False))
        End Sub

        ''' <summary>
        ''' Centres the chkNewInclude box in its own td, built the same way as the chkInclude cell.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control138() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center")
            Dim box As HtmlInputCheckBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            box = Me.__BuildControl__control139()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return cell
        End Function

    End Class

End Namespace
