Option Explicit On


Namespace ASP
Partial Public Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Builds the read-only room gross box and stores it in the page field txtRomGross, so page
    ''' code that reads the field works on this exact instance. Its server-side value starts at "0",
    ''' so the box shows zero until something writes a figure. The DebuggerNonUserCode attribute
    ''' makes the debugger step over this builder and the others like it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtRomGross() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtRomGross = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtRomGross"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        ' On a postback the posted value replaces this initial "0". A readonly input is still
        ' submitted with its form, unlike a disabled one, so a figure that client script writes
        ' into the box reaches the server.
        __ctrl.Value = "0"
        ' The gross, discount and net boxes use the same class and style strings, so their columns
        ' line up. Change all three together or the totals row will misalign.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        ' Returning false from onkeypress cancels each character key in the browser, on top of the
        ' readonly attribute. Script can still set the value.
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the room discount box. It has the same attributes and "0" start as the gross box and
    ''' is stored in txtRomDiscount. Its ID must differ from the other two boxes because all three
    ''' sit in one naming container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtRomDiscount() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtRomDiscount = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtRomDiscount"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the room net box, stored in txtRomNet. It has the same read-only setup and "0" start
    ''' as the gross and discount boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtRomNet() As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
        Me.txtRomNet = __ctrl
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtRomNet"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "")
        __ctrl.Value = "0"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "txtreadonly Dtxt deciml")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 90%; text-align: right; margin-right: 1%")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("readonly", "readonly")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return false;")
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the BillTotRom div (class totalPosition), which lays out the three room totals in
    ''' table cells. Children are appended in render order: a resource markup block, gross, a
    ''' literal, discount, the same literal, net, and a closing resource block. The literal closes
    ''' the current cell and opens a right-aligned cell 10% wide. Because the literals carry the td
    ''' tags, moving an input without its neighbouring literal breaks the table markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlBillTotRom() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BillTotRom = __ctrl
        __ctrl.ID = "BillTotRom"
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "totalPosition")
        ' These locals only hold each child while it is appended. The three box builders have
        ' already set the page fields.
        Dim __ctrl1, __ctrl2, __ctrl3 As Global.System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' CreateResourceBasedLiteralControl writes markup kept in the page's resource, addressed
        ' by offset and length. The two numbers belong to that resource and must not be edited
        ' apart from it.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(64995, 1307, True))
        __ctrl1 = Me.__BuildControltxtRomGross()
        __parser.AddParsedSubObject(__ctrl1)
        ' This literal ends the gross cell and opens the discount cell. The identical literal
        ' below does the same for the net cell.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                                "))
        __ctrl2 = Me.__BuildControltxtRomDiscount()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                            <td style=""width: 10%; text-align: right;"">" & vbCrLf & "                                                "))
        __ctrl3 = Me.__BuildControltxtRomNet()
        __parser.AddParsedSubObject(__ctrl3)
        ' The closing resource block comes after the net box, so it must stay the last child for
        ' the markup it completes to be well formed.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(66302, 317, True))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds BillMainRom, the outer div of the room section, and stores it in its page field. The
    ''' control returned by __BuildControlBillsDataRom goes in first and BillTotRom second, so the
    ''' totals render below that block. The whitespace literals only indent the output. After this
    ''' returns, BillMainRom, BillTotRom and the three total boxes are all reachable through their
    ''' page fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlBillMainRom() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BillMainRom = __ctrl
        __ctrl.ID = "BillMainRom"
        Dim __ctrl1, __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                "))
        ' Appending order decides render order, so swapping these two calls would put the totals
        ' above the rows.
        __ctrl1 = Me.__BuildControlBillsDataRom()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                "))
        __ctrl2 = Me.__BuildControlBillTotRom()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds a checkbox with ID chkSvcInclude. Unlike the total boxes, it is not kept in a page
    ''' field, and its TemplateControl is set to this page. A new instance is made on each call, so
    ''' page code has to find it with FindControl on the control it was added to.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control73() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox = New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkSvcInclude"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the companion checkbox chkNewSvcInclude in the same way. Its ID differs from
    ''' chkSvcInclude so both can sit in the one container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control74() As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox = New Global.System.Web.UI.HtmlControls.HtmlInputCheckBox()
        __ctrl.TemplateControl = Me
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkNewSvcInclude"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills a container passed in rather than creating one, so each call adds a fresh copy of this
    ''' header markup to that container. It writes a resource markup block, chkSvcInclude, a second
    ''' resource block, chkNewSvcInclude, and the closing tags. Each checkbox's place in the header
    ''' is fixed by this append order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control72(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim __ctrl1, __ctrl2 As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        ' The first resource block comes before chkSvcInclude, and the second sits between the two
        ' checkboxes. Both are addressed by offset and length into the page's resource.
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(66619, 2524, True))
        __ctrl1 = Me.__BuildControl__control73()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(69143, 295, True))
        __ctrl2 = Me.__BuildControl__control74()
        __parser.AddParsedSubObject(__ctrl2)
        ' This literal closes the header cell, row and thead that the resource blocks opened, so
        ' it must remain the last child.
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        </th>" & vbCrLf & "                                                    </tr>" & vbCrLf & "                                                </thead>" & vbCrLf & "                                        "))
    End Sub

    ''' <summary>
    ''' Builds the serial-number text for a row. DataBoundLiteralControl(2, 1) holds two static
    ''' strings and one bound slot and renders them as static 0, bound 0, static 1. The value
    ''' therefore sits between two indented line breaks.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control79() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        ' The bound slot is filled only when DataBind reaches this control and raises DataBinding,
        ' which calls the handler below.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control79
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads the Slno column of the current row. BindingContainer must be a RepeaterItem, so this
    ''' control works only inside a Repeater item. Anywhere else the CType fails with
    ''' InvalidCastException, or Container is Nothing and the DataItem read fails.
    ''' </summary>
    Public Sub __DataBind__control79(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is indexed late-bound by column name, so the bound row source must expose
        ' "Slno". Convert.ToString turns DBNull or Nothing into an empty string, so a null serial
        ' number shows as blank.
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Slno"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Wraps the serial-number literal in a td 5% wide. The cell has no ID or handler, and the
    ''' literal is its only child.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control78() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control79()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bill-date text with the same two-static, one-bound shape as the serial number,
    ''' filled by __DataBind__control81.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control81() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control81
        Return __ctrl
    End Function

    ''' <summary>
    ''' Formats Billdate with the server's CurrentCulture. A DateTime value shows month first under
    ''' en-US and day first under en-GB, so the displayed text follows the server's culture setting.
    ''' If the column already holds a string, it passes through unchanged.
    ''' </summary>
    Public Sub __DataBind__control81(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Billdate"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Wraps the bill-date literal in a td 10% wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control80() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 10%;")
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control81()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the item-name text. The static strings wrap the value in a span fixed at 200px with
    ''' nowrap, hidden overflow, inline-block and an ellipsis, so a long name stays on one line and
    ''' is cut with "…". The full name is kept in the cell's title by __DataBinding__control82.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control83() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                                          <span style=""width:200px!important; overflow: hidden;text-overflow: ellipsis; white-space: nowrap;display: inline-block; "">" & vbCrLf & "                                                                ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                          </span>" & vbCrLf & "                                                      " & vbCrLf & "                                                        ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control83
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes the Item column into the span; a DBNull item gives an empty span.
    ''' </summary>
    Public Sub __DataBind__control83(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Item"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds hidBillslno, a hidden input filled from Billslno for each row. Every Repeater row
    ''' gets its own copy with the same ID, which is allowed because each RepeaterItem is a naming
    ''' container. Page code reaches a row's copy with FindControl on that item.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control84() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidBillslno"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control84
        Return __ctrl
    End Function

    ''' <summary>
    ''' Sets Value, which renders as the input's value attribute and is posted back with the form,
    ''' so server code can tell which bill row each set of hidden values belongs to.
    ''' </summary>
    Public Sub __DataBinding__control84(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Billslno"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidItemcode, which carries the row's Itemcode column alongside hidBillslno.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control85() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidItemcode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control85
        Return __ctrl
    End Function

    Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Itemcode"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidSvcPkcode, filled from the Pk_Code column. The ID and the column name differ, so
    ''' search for both when tracing the value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control86() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidSvcPkcode"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control86
        Return __ctrl
    End Function

    Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Pk_Code"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidNet, which holds the row's Net amount for postback or client script.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control87() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidNet"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control87
        Return __ctrl
    End Function

    ''' <summary>
    ''' Net is formatted with CurrentCulture. The value 1234.5 renders as "1234.5" under en-US and
    ''' "1234,5" under de-DE, so any code that parses hidNet, hidGross or hidDiscount must use the
    ''' same culture.
    ''' </summary>
    Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Net"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidGross, which holds the row's Gross amount. It uses the same culture-dependent
    ''' formatting as hidNet.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control88() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidGross"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control88
        Return __ctrl
    End Function

    Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Gross"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidDiscount, which holds the row's Discount amount. It uses the same
    ''' culture-dependent formatting as hidNet.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control89() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidDiscount"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control89
        Return __ctrl
    End Function

    Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Discount"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidColor, filled from the Pkc_Color column. The ID and the column name differ.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control90() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidColor"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control90
        Return __ctrl
    End Function

    Public Sub __DataBinding__control90(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Pkc_Color"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds hidSvcPkcStatus, filled from the Pkc_Status column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control91() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidSvcPkcStatus"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control91
        Return __ctrl
    End Function

    Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, Global.System.Web.UI.HtmlControls.HtmlInputHidden)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.Value = Global.System.Convert.ToString(Container.DataItem("Pkc_Status"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the item cell, 18% wide. It holds the truncated item name followed by eight hidden
    ''' inputs carrying the row's keys, three amounts, color and status, with whitespace literals
    ''' between them. Because the inputs sit inside this per-row cell, each row posts its own set. A
    ''' new per-row field needs a builder, a binding handler and an append here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control82() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 18%;")
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control83()
        ' Eight locals, one per hidden input. Their order matches the append order below, which is
        ' also the render order.
        Dim __ctrl2, __ctrl3, __ctrl4, __ctrl5, __ctrl6, __ctrl7, __ctrl8, __ctrl9 As Global.System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControl__control84()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __ctrl3 = Me.__BuildControl__control85()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __ctrl4 = Me.__BuildControl__control86()
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __ctrl5 = Me.__BuildControl__control87()
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __ctrl6 = Me.__BuildControl__control88()
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __ctrl7 = Me.__BuildControl__control89()
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                        "))
        __ctrl8 = Me.__BuildControl__control90()
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                          "))
        __ctrl9 = Me.__BuildControl__control91()
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                   "))
        ' The cell has its own DataBinding handler as well. Control.DataBind raises a control's
        ' DataBinding before binding its children, so the title is set before the hidden inputs
        ' are filled, and neither depends on the other.
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control82
        Return __ctrl
    End Function

    ''' <summary>
    ''' Puts the full Item text in the cell's title attribute, so browsers show it as a tooltip.
    ''' This recovers whatever the 200px span cuts off. It reads the same column as
    ''' __DataBind__control83, so rename both together.
    ''' </summary>
    Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.HtmlControls.HtmlTableCell = CType(sender, Global.System.Web.UI.HtmlControls.HtmlTableCell)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        ' The title is set through IAttributeAccessor because HtmlTableCell has no Title property.
        ' A null item gives an empty title.
        CType(target, Global.System.Web.UI.IAttributeAccessor).SetAttribute("title", Global.System.Convert.ToString(Container.DataItem("Item"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the category text. The second static string ends with a closing label tag, so the
    ''' bound Category value renders just before &lt;/label&gt;.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control93() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                        </label>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control93
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads the Category column of the current Repeater row, with the same RepeaterItem
    ''' requirement and blank-on-null behaviour as the other row literals.
    ''' </summary>
    Public Sub __DataBind__control93(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Category"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Wraps the category literal in a left-aligned td 10% wide. Unlike the other cells, it sets
    ''' text-align explicitly.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control92() As Global.System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlTableCell = New Global.System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: left; width: 10%")
        Dim __ctrl1 As Global.System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control93()
        Dim __parser As Global.System.Web.UI.IParserAccessor = CType(__ctrl, Global.System.Web.UI.IParserAccessor)
        __parser.AddParsedSubObject(__ctrl1)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the product-group text with the same two-static, one-bound shape as the category
    ''' literal, also ending in &lt;/label&gt;.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control95() As Global.System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As Global.System.Web.UI.DataBoundLiteralControl = New Global.System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                                        ")
        __ctrl.SetStaticString(1, vbCrLf & "                                                        </label>" & vbCrLf & "                                                    ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control95
        Return __ctrl
    End Function

    ''' <summary>
    ''' Reads the Progroup column of the current Repeater row. A DBNull or Nothing value renders as
    ''' an empty label.
    ''' </summary>
    Public Sub __DataBind__control95(ByVal sender As Object, ByVal e As Global.System.EventArgs)
        Dim target As Global.System.Web.UI.DataBoundLiteralControl = CType(sender, Global.System.Web.UI.DataBoundLiteralControl)
        Dim Container As Global.System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, Global.System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Global.System.Convert.ToString(Container.DataItem("Progroup"), Global.System.Globalization.CultureInfo.CurrentCulture))
    End Sub

End Class
End Namespace
