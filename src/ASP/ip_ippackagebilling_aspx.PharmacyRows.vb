' Builds the table row for each Repeater item, showing an item line with its code, category,
' batch, quantities, amounts, an advice marker and two checkboxes, and binds each cell to a column
' of the row's data item. Control flows from __BuildControl__control184, which adds the row made
' by control185. control185 fills its cells through control186, which calls one cell builder per
' column in left-to-right order. Each cell builder calls a literal or checkbox builder that
' attaches a DataBinding handler. When the item is data-bound, each handler casts its
' BindingContainer to RepeaterItem and reads a named column from Container.DataItem. The gross,
' discount and net handlers share the page field hidDeccount to choose two or three decimals, and
' both checkboxes read the same Pkc_Status and Pkc_Enable columns.
Namespace ASP
Partial Class ip_ippackagebilling_aspx
    Inherits IP_IpPackageBilling

#Region "Item Code"

    ''' <summary>
    ''' Builds the 15%-wide item cell. A data-bound literal comes first, then eleven hidden inputs
    ''' from control195 through control205, each followed by a whitespace literal. The visible text
    ''' therefore renders before the hidden fields inside the td.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control193() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 15%;")

        ' The order of the Controls.Add calls is the order in which children render, so the
        ' literal must stay ahead of the hidden inputs to keep the text first in the cell.
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control194()
        __ctrl.Controls.Add(__ctrl2)

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control195()
        __ctrl.Controls.Add(__ctrl3)

        ' Whitespace-only literals separate the hidden inputs in the emitted HTML. Hidden inputs
        ' take no space, so these only shape the page source, not what is shown.
        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control196()
        __ctrl.Controls.Add(__ctrl4)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control197()
        __ctrl.Controls.Add(__ctrl5)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control198()
        __ctrl.Controls.Add(__ctrl6)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control199()
        __ctrl.Controls.Add(__ctrl7)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control200()
        __ctrl.Controls.Add(__ctrl8)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control201()
        __ctrl.Controls.Add(__ctrl9)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control202()
        __ctrl.Controls.Add(__ctrl10)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control203()
        __ctrl.Controls.Add(__ctrl11)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control204()
        __ctrl.Controls.Add(__ctrl12)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                           "))

        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control205()
        __ctrl.Controls.Add(__ctrl13)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                 " & vbCrLf & "                                                    "))

        ' The handler is attached rather than called here, so the title is set only when DataBind
        ' reaches this cell. At that point BindingContainer is the RepeaterItem. A control's own
        ' DataBinding event fires before its children are bound.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control193

        Return __ctrl

    End Function

    ''' <summary>
    ''' Sets the cell's title attribute, the browser tooltip, from the row's Item column.
    ''' Convert.ToString returns an empty string for DBNull or Nothing, so an item with no value
    ''' gets an empty title. The column lookup on DataItem is late-bound and depends on the data
    ''' item accepting a string column name.
    ''' </summary>
    Public Sub __DataBinding__control193(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        ' CType throws InvalidCastException if this cell's binding container is not a
        ' RepeaterItem, so these builders work only when instantiated inside a repeater item.
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("title", System.Convert.ToString(Container.DataItem("Item"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub


#End Region


    ''' <summary>
    ''' Builds the text for the category cell. A DataBoundLiteralControl with two static slots and
    ''' one bound slot renders static 0, bound 0, static 1 in that order, so the Category value sits
    ''' between the two whitespace runs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control207() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        ' The two extra leading spaces follow the category text and collapse into the surrounding
        ' whitespace when the browser renders the cell.
        __ctrl.SetStaticString(1, "  " & vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control207

        Return __ctrl

    End Function

    ''' <summary>
    ''' Fills the single bound slot from the Category column. Convert.ToString turns DBNull into
    ''' empty text, so a missing category leaves the cell blank.
    ''' </summary>
    Public Sub __DataBind__control207(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Category"), System.Globalization.CultureInfo.CurrentCulture))

    End Sub


#Region "Class Code...."


    ''' <summary>
    ''' Wraps the category literal in a 10%-wide td that has no handler of its own. Binding still
    ''' reaches the literal, because DataBind walks down through the cell's children.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control206() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 10%;")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control207()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function


#End Region

#Region "Batch No Column"

    ''' <summary>
    ''' Uses the same two-static, one-bound layout as the category literal, here holding the batch
    ''' number.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control209() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control209

        Return __ctrl
    End Function

    ''' <summary>
    ''' Shows Batchno as plain text, with no numeric formatting. Whatever type the column holds
    ''' prints as Convert.ToString gives it under the current culture.
    ''' </summary>
    Public Sub __DataBind__control209(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Batchno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the 8%-wide batch cell. Its only child is the batch literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control208() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 8%;")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control209()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function

#End Region

#Region "Qty. Billed Column"

    ''' <summary>
    ''' Literal for the billed quantity. Its static strings are whitespace around the single bound
    ''' slot.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control211() As System.Web.UI.DataBoundLiteralControl

        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control211

        Return __ctrl
    End Function

    ''' <summary>
    ''' Qty is converted with CurrentCulture, so a fractional quantity such as 2.5 prints with the
    ''' server culture's decimal separator. For example, it shows 2,5 under a culture that uses a
    ''' comma.
    ''' </summary>
    Public Sub __DataBind__control211(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Qty"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' The cell is right-aligned so quantity values line up on their last digit down the column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control210() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control211()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the loose-quantity literal. It sits in the billed-quantity region and mirrors that
    ''' literal, but it is bound to the Loose column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control213() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control213

        Return __ctrl
    End Function

    Public Sub __DataBind__control213(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The Loose column is shown unformatted, like Qty. DBNull gives an empty cell.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Loose"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the 5%-wide right-aligned cell for the loose quantity. control186 adds it directly
    ''' after the billed-quantity cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control212() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control213()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function
#End Region

#Region "gross amount"

    ''' <summary>
    ''' Literal for the gross amount. The amount's text is chosen in the handler below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control215() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control215

        Return __ctrl
    End Function

    ''' <summary>
    ''' Picks the decimal places from the page field hidDeccount. When its Value equals 3, Gross is
    ''' formatted with {0:f3}; any other value gives {0:f2}. For a Gross of 1234.5 that gives
    ''' 1234.500 or 1234.50.
    ''' </summary>
    Public Sub __DataBind__control215(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' IIf evaluates both String.Format calls before choosing, so both run on every row. The f
        ' format applies only when Gross comes back as a numeric type; a string value prints
        ' unchanged. String.Format uses the current culture, and Convert.ToString returns the
        ' chosen string as it is.
        __ctrl.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Gross")), String.Format("{0:f2}", Container.DataItem("Gross"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Right-aligned 5% cell holding the gross amount, so amounts line up on the decimal digits.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control214() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control215()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function

#End Region

#Region "Discount Column"

    ''' <summary>
    ''' Literal for the discount amount, laid out like the gross literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control217() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control217

        Return __ctrl
    End Function

    ''' <summary>
    ''' Applies the same decimal rule as the gross column, here to Discount. The gross, discount and
    ''' net handlers each repeat the rule, so a change to it must be made in all three.
    ''' </summary>
    Public Sub __DataBind__control217(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        __ctrl.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Discount")), String.Format("{0:f2}", Container.DataItem("Discount"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' The discount cell is 8% wide, wider than the other amount cells, and right-aligned like
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control216() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 8%")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control217()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function

#End Region

#Region "Net amt"
    ''' <summary>
    ''' Literal for the net amount, laid out like the gross and discount literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control219() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control219

        Return __ctrl
    End Function

    ''' <summary>
    ''' Net follows the same rule. For example, a Net of 99 shows 99.000 when hidDeccount is 3 and
    ''' 99.00 otherwise.
    ''' </summary>
    Public Sub __DataBind__control219(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.SetDataBoundString(0, System.Convert.ToString(IIf(hidDeccount.Value = 3, String.Format("{0:f3}", Container.DataItem("Net")), String.Format("{0:f2}", Container.DataItem("Net"))), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Right-aligned 5% cell for the net amount. It is added after discount in the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control218() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 5%")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control219()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function


#End Region

#Region "Advice column "

    ''' <summary>
    ''' Literal for the advice marker. Its whitespace runs differ in length from the other literals,
    ''' which changes only the page source.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control221() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, vbCrLf & "                                                  ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                     ")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control221

        Return __ctrl
    End Function

    ''' <summary>
    ''' Emits a red bar span when OnAdvice equals Y and an empty string otherwise.
    ''' DataBoundLiteralControl writes its text as it is, so the span goes out as markup and draws a
    ''' thin red mark at the left of the cell instead of showing tag text.
    ''' </summary>
    Public Sub __DataBind__control221(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

        __ctrl.SetDataBoundString(0, System.Convert.ToString(IIf(Container.DataItem("OnAdvice") = "Y", "<span style='border-left: thick solid red; float: left; margin-left: 5px; width: 0px; background-color: red; height: 12px !important;' ></span>", ""), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Right-aligned 5% cell holding the advice marker. With no advice it renders as an empty cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control220() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right;width: 5%;")

        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control221()
        __ctrl.Controls.Add(__ctrl2)

        Return __ctrl
    End Function

#End Region

#Region "PHB Column"

    ''' <summary>
    ''' Builds the checkbox with ID chkInclude. Each RepeaterItem is a naming container, so each row
    ''' gets a distinct client id, while server code can find the box in an item by chkInclude. The
    ''' chkPhb class, which the other checkbox lacks, gives CSS or script a selector for this
    ''' column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control223() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkInclude"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkPhb")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control223

        Return __ctrl

    End Function

    ''' <summary>
    ''' The box is checked when Pkc_Status is Y and disabled when Pkc_Enable is N. Other values
    ''' leave it unchecked and enabled, and a row with status Y and enable N shows ticked but
    ''' locked.
    ''' </summary>
    Public Sub __DataBinding__control223(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ctl As System.Web.UI.HtmlControls.HtmlInputCheckBox = CType(sender, System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(ctl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ctl.Checked = IIf(Container.DataItem("Pkc_Status") = "Y", True, False)
        ' Browsers do not submit disabled inputs, so a locked box sends no value back when the
        ' form is posted.
        ctl.Disabled = IIf(Container.DataItem("Pkc_Enable") = "N", True, False)
    End Sub

    ''' <summary>
    ''' Builds the 8%-wide centered cell, with the PHB checkbox between two whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control222() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 8%;text-align: center")

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputCheckBox = Me.__BuildControl__control223()
        __ctrl.Controls.Add(__ctrl2)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Return __ctrl
    End Function
#End Region

#Region "New column"

    ''' <summary>
    ''' chkNewInclude has no class attribute. It binds exactly like chkInclude, so both boxes in a
    ''' row start with the same checked and disabled state.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control225() As System.Web.UI.HtmlControls.HtmlInputCheckBox

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlInputCheckBox
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkNewInclude"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control225

        Return __ctrl

    End Function

    ''' <summary>
    ''' Repeats the chkInclude binding rule word for word. For the two columns to differ, this
    ''' handler is the one to change.
    ''' </summary>
    Public Sub __DataBinding__control225(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim ctl As System.Web.UI.HtmlControls.HtmlInputCheckBox = CType(sender, System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Dim Container As System.Web.UI.WebControls.RepeaterItem = CType(ctl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ctl.Checked = IIf(Container.DataItem("Pkc_Status") = "Y", True, False)
        ctl.Disabled = IIf(Container.DataItem("Pkc_Enable") = "N", True, False)
    End Sub

    ''' <summary>
    ''' Builds the 10%-wide centered cell for the second checkbox. It is the last cell in the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control224() As System.Web.UI.HtmlControls.HtmlTableCell

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 10%;text-align: center")

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                        "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputCheckBox = Me.__BuildControl__control225()
        __ctrl.Controls.Add(__ctrl2)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                                    "))

        Return __ctrl
    End Function
#End Region

#Region "Design..."

    ''' <summary>
    ''' Fills the row's cell collection in display order. First come three leading cells from
    ''' control187, control189 and control191. Then come item, category, batch, billed quantity,
    ''' loose quantity, gross, discount, net, advice and the two checkboxes. The order of the Add
    ''' calls is the column order, so moving a call moves its column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control186(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control187()
        __ctrl.Add(__ctrl2)

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control189()
        __ctrl.Add(__ctrl12)

        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control191()
        __ctrl.Add(__ctrl13)

        'item code
        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control193()
        __ctrl.Add(__ctrl17)

        'class col
        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control206()
        __ctrl.Add(__ctrl19)

        'batch no
        Dim __ctrl20 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control208()
        __ctrl.Add(__ctrl20)

        'billed qty
        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control210()
        __ctrl.Add(__ctrl21)

        'loose qty
        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control212()
        __ctrl.Add(__ctrl22)

        'gross amt
        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control214()
        __ctrl.Add(__ctrl23)

        'discount amt
        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control216()
        __ctrl.Add(__ctrl24)

        'net amt
        Dim __ctrl25 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control218()
        __ctrl.Add(__ctrl25)

        'on advice
        Dim __ctrl26 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control220()
        __ctrl.Add(__ctrl26)

        'PHB
        Dim __ctrl27 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control222()
        __ctrl.Add(__ctrl27)

        'NEW
        Dim __ctrl28 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control224()
        __ctrl.Add(__ctrl28)

    End Sub

    ''' <summary>
    ''' Creates the row with ID rwSelected and links it to this page as its containing template. The
    ''' same ID recurs in every item, and the RepeaterItem naming container keeps the rendered ids
    ''' distinct.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control185() As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __ctrl As New System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl.TemplateControl = CType(Me, System.Web.UI.TemplateControl)
        __ctrl.ID = "rwSelected"

        Me.__BuildControl__control186(__ctrl.Cells)

        Return __ctrl

    End Function

    ''' <summary>
    ''' Instantiates one item's content into the control passed in: literal text, then the row, then
    ''' more literal text. Calling it once per item gives each item its own row and its own set of
    ''' bound controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control184(ByVal __ctrl As System.Web.UI.Control)

        ' These literals are plain text and are written to the response exactly as given, around
        ' the row.
        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                            <body>" & vbCrLf & "                                                "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control185()
        __ctrl.Controls.Add(__ctrl2)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                            </body>" & vbCrLf & "                                        "))

    End Sub

    ''' <summary>
    ''' Adds only a literal closing table tag and whitespace to the control passed in. It creates no
    ''' server controls, so nothing in it takes part in data binding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control226(ByVal __ctrl As System.Web.UI.Control)

        __ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                            </table>" & vbCrLf & "                                        "))

    End Sub
#End Region

End Class
End Namespace
