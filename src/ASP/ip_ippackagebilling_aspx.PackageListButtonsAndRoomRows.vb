Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Builds the show-detail image button for each package row. OnClientClick returns false, which
    ''' cancels the browser's submit, so a click never posts back and only client handlers bound to
    ''' the btnShow class respond. The fixed ID "imgShow" repeats in every row. Each RepeaterItem is
    ''' a naming container, so the rendered ids stay distinct.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ImageButton
        Dim result As ImageButton
        Dim ctrl As New ImageButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ImageUrl = "../Img/26.png"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px; margin-top: 0px")
        ctrl.CssClass = "NewButton btnShow"
        ctrl.ID = "imgShow"
        ctrl.ToolTip = "ShowDetail"
        ctrl.OnClientClick = "return false;"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Item template for rptPackage. It runs once per data row, with that row's RepeaterItem as the
    ''' container. Children are added in markup order: data-bound literals interleaved with hidden
    ''' inputs, then a resource slice, the show button and the tags that close the cell and row. The
    ''' literals and hidden inputs get their values at DataBind time, so reordering these calls
    ''' changes the HTML each row emits.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal container As Control)
        Dim literal17 As DataBoundLiteralControl = Me.__BuildControl__control17()
        Dim hidden26 As HtmlInputHidden
        Dim literal27 As DataBoundLiteralControl
        Dim hidden28 As HtmlInputHidden
        Dim literal29 As DataBoundLiteralControl
        Dim hidden30 As HtmlInputHidden
        Dim imageButton31 As ImageButton
        Dim hidden18, hidden19, hidden20, hidden21, hidden22 As HtmlInputHidden
        Dim literal23 As DataBoundLiteralControl
        Dim hidden24 As HtmlInputHidden
        Dim literal25 As DataBoundLiteralControl
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(literal17)
        hidden18 = Me.__BuildControl__control18()
        parser.AddParsedSubObject(hidden18)
        ' Whitespace-only literals keep the markup's indentation in the output. They add no
        ' elements and affect nothing but whitespace between the hidden inputs.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hidden19 = Me.__BuildControl__control19()
        parser.AddParsedSubObject(hidden19)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hidden20 = Me.__BuildControl__control20()
        parser.AddParsedSubObject(hidden20)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                             "))
        hidden21 = Me.__BuildControl__control21()
        parser.AddParsedSubObject(hidden21)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                             "))
        hidden22 = Me.__BuildControl__control22()
        parser.AddParsedSubObject(hidden22)
        literal23 = Me.__BuildControl__control23()
        parser.AddParsedSubObject(literal23)
        hidden24 = Me.__BuildControl__control24()
        parser.AddParsedSubObject(hidden24)
        literal25 = Me.__BuildControl__control25()
        parser.AddParsedSubObject(literal25)
        hidden26 = Me.__BuildControl__control26()
        parser.AddParsedSubObject(hidden26)
        literal27 = Me.__BuildControl__control27()
        parser.AddParsedSubObject(literal27)
        hidden28 = Me.__BuildControl__control28()
        parser.AddParsedSubObject(hidden28)
        literal29 = Me.__BuildControl__control29()
        parser.AddParsedSubObject(literal29)
        hidden30 = Me.__BuildControl__control30()
        parser.AddParsedSubObject(hidden30)
        ' This slice starts at 61648 and is 340 bytes long, so it ends at 61988. That is exactly
        ' where the first slice in __BuildControl__control33 begins, because the slices follow
        ' markup order.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61648, 340, True))
        imageButton31 = Me.__BuildControl__control31()
        parser.AddParsedSubObject(imageButton31)
        ' Closes the table cell and row opened for this item. Every item must close its own row so
        ' the footer's closing tags stay balanced.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                    </tr>" & vbCrLf & "                                                                "))
    End Sub

    ''' <summary>
    ''' Footer template. It is written once after all items, even when the data source has zero
    ''' rows, and closes the tbody and table that the rows sit in.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    </tbody> </table>" & vbCrLf & "                                                                "))
    End Sub

    ''' <summary>
    ''' Builds the package list repeater. Its templates are delegates, and they run only when the
    ''' repeater is data-bound or rebuilt from view state. Rows therefore appear only after the
    ''' repeater is bound. With an empty source, only the header and footer are written.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrptPackage() As Repeater
        Dim result As Repeater
        Dim ctrl As New Repeater()
        rptPackage = ctrl
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control32))
        ctrl.ID = "rptPackage"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the div that hosts the repeater. The style value contains a line break, which
    ''' browsers treat as ordinary whitespace between declarations.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlDvDataTable() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        DvDataTable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DvDataTable"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: Black; width: 100%; margin-top: -6px;" & vbCrLf & "                                                            padding-top: 10px; float: left; height: 24%;")
        Dim repeater As Repeater
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
        repeater = Me.__BuildControlrptPackage()
        parser.AddParsedSubObject(repeater)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the room rent entry as a read-only text input styled as a button. Value is the
    ''' visible label, readonly stops the label from being edited, and the NewButton btnStyle class
    ''' gives it button styling. No server-side event is attached here, so a click does nothing on
    ''' the server.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnRoomRent() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        btnRoomRent = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnRoomRent"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Room Rent"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Room Rent")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' The service, visit, surgery, pharmacy and procedure entries below copy this pattern exactly.
    ''' They differ only in ID, label and title.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnService() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        btnService = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnService"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Service"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Service")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnVisit() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        btnVisit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnVisit"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Visit"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Visit")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSurgery() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        btnSurgery = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnSurgery"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Surgery"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Surgery")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPharm() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        btnPharm = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnPharm"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Pharmacy Bills"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Pharmacy Bills")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBill() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        btnBill = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "btnBill"
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Value = "Procedure Bills"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Procedure Bills")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnStyle")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the excluded-item checkbox. Its checked state is read from the posted form on
    ''' postback and is not bound to any data here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlchkExludedItem() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        chkExludedItem = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkExludedItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: middle;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the get-details button, hidden with display none. Its client id is written into the
    ''' head script so client code can start its postback. The skin is applied before the ID and
    ''' style so those explicit settings win.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnGetDetails() As Button
        Dim result As Button
        Dim ctrl As New Button()
        btnGetDetails = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnGetDetails"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds a second hidden server button on the same pattern: the skin goes first, then the ID,
    ''' then an inline style that hides it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExcludeItem() As Button
        Dim result As Button
        Dim ctrl As New Button()
        btnExcludeItem = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnExcludeItem"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds a hidden input that holds a code value across postbacks. Like the other hidden
    ''' inputs, it renders no visible element.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDetcode() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidDetcode = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDetcode"
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnGetPackDetl() As Button
        Dim result As Button
        Dim ctrl As New Button()
        btnGetPackDetl = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnGetPackDetl"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the maximize icon, floated right with a pointer cursor. An empty Alt renders alt="",
    ''' so screen readers skip the image and the title supplies the tooltip text.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlimgMaximize() As HtmlImage
        Dim result As HtmlImage
        Dim ctrl As New HtmlImage()
        imgMaximize = ctrl
        ctrl.Src = "../img/Maximize16.png"
        ctrl.Alt = ""
        ctrl.ID = "imgMaximize"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Maximize [Alt+X]")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: right; cursor: pointer;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the room-include checkbox. Unlike the hidden inputs below, it has no DataBinding
    ''' handler, so its checked state comes only from posted data and not from the row's values.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlInputCheckBox
        Dim result As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkRomInclude"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Template body that places the room-include checkbox between two resource slices. The first
    ''' runs from 61988 for 2729 bytes to 64717. The second starts at 64717 and runs 278 bytes to
    ''' 64995, so the two are contiguous.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal container As Control)
        Dim checkBox As HtmlInputCheckBox
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61988, 2729, True))
        checkBox = Me.__BuildControl__control34()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(64717, 278, True))
    End Sub

    ''' <summary>
    ''' DataBoundLiteralControl(2, 1) holds two static strings and one bound slot. It renders static
    ''' 0, then bound 0, then static 1, so the serial number appears between two whitespace runs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As DataBoundLiteralControl
        Dim result As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control39
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Runs during DataBind for each row. It casts BindingContainer to RepeaterItem, so using this
    ''' literal outside a repeater item throws InvalidCastException. DataItem("Slno") looks up the
    ''' column by name at run time, and a missing column fails at bind time. Convert.ToString with
    ''' the current culture turns DBNull into an empty string and formats numbers by the request
    ''' culture. For example, 1234.5 becomes "1234,5" under a culture that uses a comma as the
    ''' decimal separator.
    ''' </summary>
    Public Sub __DataBind__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        item = CType(target.BindingContainer, RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(item.DataItem("Slno"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds one of a set of hidden inputs with fixed ids, each filled from one column of the
    ''' current row at DataBind. Client script can then read a row's values without another request.
    ''' Because RepeaterItem is a naming container, the repeated ids render distinctly per row.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRomPkcode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control40
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's Pk_Code into the hidden input. A DBNull code becomes an empty value rather
    ''' than an error.
    ''' </summary>
    Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Pk_Code"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRmslno"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control41
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's Rm_Slno. The lookup, culture formatting and DBNull handling work the same
    ''' way as in the serial number binding.
    ''' </summary>
    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Rm_Slno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOccupy"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control42
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's Occupby column into hidOccupy. The control ID and column name differ, so a
    ''' search by either name alone finds only one side.
    ''' </summary>
    Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Occupby"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidNet"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control43
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies Totalnet into hidNet. A numeric value is formatted with the current culture, so the
    ''' decimal separator in the hidden value depends on the culture of the request.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Totalnet"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidGross"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control44
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' hidGross is filled from the Rent column, not a column named gross. The bound column has to
    ''' be changed here if the rent source moves.
    ''' </summary>
    Public Sub __DataBinding__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Rent"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidDiscount"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control45
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's Discount. Culture formatting applies, just as it does for the net amount.
    ''' </summary>
    Public Sub __DataBinding__control45(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Discount"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidColor"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control46
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies Pkc_Color into hidColor as plain text for client-side use.
    ''' </summary>
    Public Sub __DataBinding__control46(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Pkc_Color"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidAddrow"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control47
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies the row's Addrow value into hidAddrow.
    ''' </summary>
    Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Addrow"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidOccupdate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control48
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies Rmd_Occupdate. A date value is turned into text with the current culture's date
    ''' format, so the same date produces different strings under different request cultures.
    ''' </summary>
    Public Sub __DataBinding__control48(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Rmd_Occupdate"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidReleasedate"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control49
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Copies Rmd_Relesedate, using the column name exactly as spelled. Date formatting follows the
    ''' request culture, as with the occupied date.
    ''' </summary>
    Public Sub __DataBinding__control49(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim item As RepeaterItem
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        item = CType(target.BindingContainer, RepeaterItem)
        target.Value = System.Convert.ToString(item.DataItem("Rmd_Relesedate"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the release-type hidden input and attaches __DataBinding__control50, so its value is
    ''' set from the row during DataBind like the other hidden inputs.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidReleasetype"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control50
        result = ctrl
        Return result
    End Function
End Class
End Namespace
