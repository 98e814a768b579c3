Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Builds the controls of a package billing page: read-only text inputs and hidden fields for
    ''' the page-level selection, plus the pieces of one table row per package charge. Each
    ''' page-level builder creates a control, stores it in the matching page field so code-behind
    ''' can reach it, makes this page its template control, then sets its ID and HTML attributes.
    ''' The row builders keep no page field. Their DataBinding handlers each copy one or two columns
    ''' from the current RepeaterItem's data item, so they only work inside a Repeater template once
    ''' that repeater is data-bound. Literal row fragments interleave fixed table markup with bound
    ''' text. The amount cell is rounded to two or three decimals depending on hidDeccount, which
    ''' must already hold a number when binding runs.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtPackname() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' The page field is set before any attribute, so code-behind refers to this exact
        ' instance. Running the builder again would point the field at a fresh control.
        txtPackname = ctrl
        ctrl.TemplateControl = Me
        ' Attributes set through IAttributeAccessor are kept as raw HTML attributes and rendered
        ' as written. This includes class and style strings that have no typed property on the
        ' control.
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPackname"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' readonly only stops typing in the browser. The field is still posted back, and it shows
        ' whatever value code assigns to it.
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' A HiddenField always renders as a hidden input, so unlike the HtmlInputHidden builders it
    ''' sets no type attribute. It shares the ID hidPkcode with the per-row hidden input further
    ''' down. The two do not clash because each RepeaterItem is its own naming container.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidPkcode() As HiddenField
        Dim ctrl As New HiddenField()
        hidPkcode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidPkcode"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same read-only pattern as the package name, but right-aligned so amounts line up by their
    ''' last digit.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtAmount() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtAmount = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAmount"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' No DataBinding handler is attached, so the value comes only from assignment or postback.
    ''' Setting type to hidden repeats what HtmlInputHidden renders anyway.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidTotAppamount() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidTotAppamount = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTotAppamount"
        Return ctrl
    End Function

    ''' <summary>
    ''' Bare hidden input like hidTotAppamount. Nothing in this class links it to the per-row
    ''' hidIncludeMedicine values.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidincludemedvalue() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidincludemedvalue = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidincludemedvalue"
        Return ctrl
    End Function

    ''' <summary>
    ''' Bare hidden input. Nothing in this class links it to the per-row hidIncludeProcedure values.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidincludeprocvalue() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidincludeprocvalue = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidincludeprocvalue"
        Return ctrl
    End Function

    ''' <summary>
    ''' The start date, duration and end date fields share one shape: read-only text at 84% width
    ''' with autocomplete off.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtStdate() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtStdate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtStdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtDuration() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtDuration = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDuration"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtEndDate() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtEndDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtEndDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' Same read-only amount pattern, but narrower at 29% and right-aligned.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControltxtAppAmount() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtAppAmount = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAppAmount"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 29%; text-align: right")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    ''' <summary>
    ''' Adds one literal child whose text is read from the page's resources rather than held as a
    ''' string in code. The three arguments go to CreateResourceBasedLiteralControl unchanged.
    ''' AddParsedSubObject appends that literal to the passed control.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control15(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59104, 2544, True))
    End Sub

    ''' <summary>
    ''' Three static strings and two bound slots render alternately: static 0, bound 0, static 1,
    ''' bound 1, static 2. With Slno 4 and Pkc_Desc "X", the output opens the row and first cell
    ''' with label text 4, then opens the description cell with span text X. The second cell is left
    ''' open and is closed by the leading &lt;/td&gt; of the start-date fragment.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                                    <tr>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label id=""lblSlNo"" style=""width: 75%;"">" & vbCrLf & "                                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td style=""text_align: left"">" & vbCrLf & "                                                                            <span class=""PkcDesc"">" & vbCrLf & "                                                                                ")
        ctrl.SetStaticString(2, vbCrLf & "                                                                            </span>" & vbCrLf & "                                                                            ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control17
        Return ctrl
    End Function

    ''' <summary>
    ''' BindingContainer must be a RepeaterItem, otherwise the CType throws, so this control only
    ''' binds inside a Repeater template. With Option Strict off, DataItem("Slno") is a late-bound
    ''' indexer call, so a missing column fails only at bind time. Convert.ToString turns Nothing or
    ''' DBNull into an empty string, leaving the label blank.
    ''' </summary>
    Public Sub __DataBind__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Slno"), CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, Convert.ToString(container.DataItem("Pkc_Desc"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Hidden per-row copies are not stored in page fields. Server code can find them per item with
    ''' FindControl and these IDs.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPkcode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control18
        Return ctrl
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' The key is stored as posted text. An integer key converts to plain digits with no group
        ' separators.
        target.Value = Convert.ToString(container.DataItem("Pk_Code"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidPkcdesc"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
        Return ctrl
    End Function

    ''' <summary>
    ''' The same description shown in the row's span, kept in a hidden input so it travels with the
    ''' form on postback.
    ''' </summary>
    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Pkc_Desc"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAppAmount"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control20
        Return ctrl
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Appamount is stored exactly as converted, without the fixed-decimal rounding used for
        ' the visible amount cell.
        target.Value = Convert.ToString(container.DataItem("Appamount"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control21() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidIncludeMedicine"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
        Return ctrl
    End Function

    ''' <summary>
    ''' A Boolean column becomes "True" or "False", and a null becomes an empty string.
    ''' </summary>
    Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("PKC_INCLUDEMEDICINE"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidIncludeProcedure"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
        Return ctrl
    End Function

    ''' <summary>
    ''' Converted the same way as the medicine flag: "True", "False", or empty for null.
    ''' </summary>
    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("PKC_INCLUDEPROCEDURE"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Two static strings and one bound slot render in this order: close the previous cell, open
    ''' the start-date cell and label, insert the bound value, then add trailing whitespace. The
    ''' label stays open and is closed by the next fragment's leading &lt;/label&gt;.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control23
        Return ctrl
    End Function

    Public Sub __DataBind__control23(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' If StDate is a DateTime, the current culture's general date and time pattern is used, so
        ' the time part appears as well.
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("StDate"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidStdate"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
        Return ctrl
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' The hidden copy uses the same current-culture conversion. Whatever reads it back must
        ' parse it with that same culture, or the day and month order may differ.
        target.Value = Convert.ToString(container.DataItem("StDate"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Duration cell: closes the start-date label and cell, then opens its own label, left open for
    ''' the following fragment.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control25
        Return ctrl
    End Function

    Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Duration is shown as converted under the current culture, with no unit added.
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Duration"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDuration"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
        Return ctrl
    End Function

    ''' <summary>
    ''' Raw Duration text for postback, matching the visible label exactly.
    ''' </summary>
    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Duration"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' End-date cell, built the same way. Its extra whitespace line only changes the rendered
    ''' source, not the layout.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                           " & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control27
        Return ctrl
    End Function

    Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' Same conversion as StDate, so the end date carries the same culture-dependent format.
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("EndDate"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidEndDate"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control28
        Return ctrl
    End Function

    ''' <summary>
    ''' Posted end date in current-culture form, like hidStdate.
    ''' </summary>
    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("EndDate"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Amount cell: closes the end-date label and cell, then opens the amount label.
    ''' </summary>
    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                                                            </label>" & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            <label style=""width: 85%;"">" & vbCrLf & "                                                                                ")
        ctrl.SetStaticString(1, vbCrLf & "                                                                                ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control29
        Return ctrl
    End Function

    ''' <summary>
    ''' CDbl parses hidDeccount.Value with the current culture and throws InvalidCastException on
    ''' empty or non-numeric text. A value equal to 3 selects "{0:f3}"; any other number selects
    ''' "{0:f2}". For example, Amount 12.5 gives "12.500" or "12.50", and 7.126 under f2 gives
    ''' "7.13". IIf evaluates both String.Format calls before choosing one. String.Format uses the
    ''' current culture's decimal separator.
    ''' </summary>
    Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(IIf(CDbl(hidDeccount.Value) = 3, String.Format("{0:f3}", container.DataItem("Amount")), String.Format("{0:f2}", container.DataItem("Amount"))), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAmount"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control30
        Return ctrl
    End Function

    ''' <summary>
    ''' Raw Amount with full precision, so the posted value is not affected by the rounding applied
    ''' to the visible label.
    ''' </summary>
    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("Amount"), CultureInfo.CurrentCulture)
    End Sub

End Class
End Namespace
