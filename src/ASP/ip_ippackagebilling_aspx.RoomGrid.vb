' Builds the scrolling room-charge table inside the BillsDataRom div: a repeater whose item
' template creates one table row per bound record and fills its cells from that record.
' __BuildControlBillsDataRom creates the div and the rptRomDetl repeater. The item template
' (control35) builds the row rwSelected (control36), and control37 adds its eleven cells in a
' fixed column order. Each cell holds a DataBoundLiteralControl or input controls whose
' DataBinding handlers read RepeaterItem.DataItem, so cell values appear only when the repeater is
' data-bound. The three money columns read hidDeccount at that moment, so it must already hold its
' final value when DataBind runs.
Imports System.Globalization

Namespace ASP
Partial Class ip_ippackagebilling_aspx
    Inherits Global.IP_IpPackageBilling

    ''' <summary>
    ''' Copies the record's Releasetype into the last hidden input of the first cell, so the row
    ''' carries that value in the rendered form without showing it. The sender is cast to
    ''' HtmlInputHidden and its BindingContainer to RepeaterItem, so the handler works only on a
    ''' control placed directly in a repeater item. Convert.ToString turns a DBNull field into an
    ''' empty string rather than failing.
    ''' </summary>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem holds the record only while the item is being data-bound; on a postback without
        ' a fresh DataBind this handler does not run, and the value comes back from the posted
        ' form.
        target.Value = Convert.ToString(container.DataItem("Releasetype"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' First column, 2% wide. It holds a data-bound literal (control39) followed by eleven hidden
    ''' inputs (control40 through control50), so each row can carry per-record values with no
    ''' visible text. The hidden inputs keep the order in which they are added here, which is also
    ''' their order in the rendered markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control38() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 2%;")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control39()
        __parser.AddParsedSubObject(__ctrl2)
        Dim __ctrl37 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control40()
        __parser.AddParsedSubObject(__ctrl37)
        ' A CRLF plus indentation between inputs only reproduces the page's markup layout;
        ' removing it changes whitespace in the output, not behaviour.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl38 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control41()
        __parser.AddParsedSubObject(__ctrl38)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl39 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control42()
        __parser.AddParsedSubObject(__ctrl39)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl40 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control43()
        __parser.AddParsedSubObject(__ctrl40)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl41 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control44()
        __parser.AddParsedSubObject(__ctrl41)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl42 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control45()
        __parser.AddParsedSubObject(__ctrl42)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl43 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control46()
        __parser.AddParsedSubObject(__ctrl43)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl44 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control47()
        __parser.AddParsedSubObject(__ctrl44)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl45 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control48()
        __parser.AddParsedSubObject(__ctrl45)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl46 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control49()
        __parser.AddParsedSubObject(__ctrl46)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl47 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control50()
        __parser.AddParsedSubObject(__ctrl47)
        ' The last whitespace literal is indented less because it comes just before the cell's
        ' closing tag.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Bdc_No column. DataBoundLiteralControl(2, 1) holds two static
    ''' strings and one bound slot and renders them as static 0, bound 0, static 1. The record value
    ''' is therefore written between a leading newline with indent and a trailing newline with a
    ''' shorter indent.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control52() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        ' Without this handler the literal would render only its two whitespace strings, because
        ' the bound slot is filled only when DataBinding fires for the item.
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control52)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fills the bound slot with the record's Bdc_No, converted with the current culture. A DBNull
    ''' field gives an empty cell.
    ''' </summary>
    Public Sub __DataBind__control52(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Bdc_No"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Bdc_No column, 10% wide, containing only the literal from control52.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 10%;")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control52()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the Rtc_Desc literal with the same two-static, one-bound layout as the other text
    ''' columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control54() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control54)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes Rtc_Desc into slot 0; the value is rendered as text between the static whitespace
    ''' strings.
    ''' </summary>
    Public Sub __DataBind__control54(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Rtc_Desc"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Rtc_Desc column, 20% wide, the widest column in the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 20%;")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control54()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Rmd_Occupdate column, bound the same way as the other text
    ''' columns.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control56)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Converts Rmd_Occupdate with the current culture. If the field is a DateTime, the displayed
    ''' date and time format follows the server thread's culture, so the same value can look
    ''' different under different cultures.
    ''' </summary>
    Public Sub __DataBind__control56(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Rmd_Occupdate"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Rmd_Occupdate column, 10% wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control55() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 10%;")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control56()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Rmd_Relesedate column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control58)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Same culture-dependent conversion as the Rmd_Occupdate column, applied to Rmd_Relesedate.
    ''' </summary>
    Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Rmd_Relesedate"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Rmd_Relesedate column, 10% wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control57() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 10%;")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control58()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Patienttype column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control60)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Writes Patienttype as plain text; an empty or DBNull field leaves the cell blank.
    ''' </summary>
    Public Sub __DataBind__control60(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Patienttype"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Patienttype column, 8% wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 8%;")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control60()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Days column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control62)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Days is shown exactly as Convert.ToString renders it, with no fixed number of decimals,
    ''' unlike the money columns.
    ''' </summary>
    Public Sub __DataBind__control62(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(container.DataItem("Days"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Days column, 5% wide, the narrowest data column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 5%;")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control62()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Rent column, whose handler applies the decimal-count rule.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control64() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control64)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Formats Rent with three decimals when hidDeccount holds 3, otherwise with two. For example,
    ''' a Rent of 1234.5 shows as "1234.500" when hidDeccount is "3" and as "1234.50" for any other
    ''' numeric value. String.Format uses the current culture, so the decimal separator follows it.
    ''' </summary>
    Public Sub __DataBind__control64(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' hidDeccount.Value is a string compared with the number 3, so Visual Basic converts it to
        ' a number first; it must hold numeric text when binding runs. IIf evaluates both
        ' String.Format calls every time and only then picks one result.
        target.SetDataBoundString(0, Convert.ToString(IIf((hidDeccount.Value = 3), String.Format("{0:f3}", container.DataItem("Rent")), String.Format("{0:f2}", container.DataItem("Rent"))), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Rent column, right-aligned so that amounts with the same decimal count line up, 10% wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control63() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control64()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Discount column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control66() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control66)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Uses the same rule as Rent: three decimals when hidDeccount is 3, two otherwise. All three
    ''' money columns read the same hidden field, so they always switch precision together.
    ''' </summary>
    Public Sub __DataBind__control66(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(IIf((hidDeccount.Value = 3), String.Format("{0:f3}", container.DataItem("Discount")), String.Format("{0:f2}", container.DataItem("Discount"))), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Discount column, right-aligned, 10% wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control65() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control66()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Creates the literal for the Totalnet column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control68() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As New System.Web.UI.DataBoundLiteralControl(2, 1)

        __ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    ")
        __ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                ")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control68)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Totalnet is formatted with the same precision rule as Rent and Discount. For example, 980
    ''' shows as "980.000" or "980.00", with the separator taken from the current culture.
    ''' </summary>
    Public Sub __DataBind__control68(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl
        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, Convert.ToString(IIf((hidDeccount.Value = 3), String.Format("{0:f3}", container.DataItem("Totalnet")), String.Format("{0:f2}", container.DataItem("Totalnet"))), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Totalnet column, right-aligned, 10% wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control67() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 10%")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        Dim __ctrl2 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control68()
        __parser.AddParsedSubObject(__ctrl2)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the per-row checkbox. Every item uses the ID chkInclude, and the repeater item acts
    ''' as a naming container, so each row's checkbox still gets its own client ID. The class chkRom
    ''' is the same on every row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkInclude"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "chkRom")
        AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control70)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Sets the checkbox's checked and disabled state from the record while the item is bound.
    ''' </summary>
    Public Sub __DataBinding__control70(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputCheckBox
        target = CType(sender, System.Web.UI.HtmlControls.HtmlInputCheckBox)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Checked only when Pkc_Status equals "Y"; any other value, including empty, leaves it
        ' unchecked.
        target.Checked = IIf(container.DataItem("Pkc_Status") = "Y", True, False)
        ' Disabled only when Pkc_Enable equals "N". Browsers do not post disabled inputs, so a
        ' disabled box's state is not submitted with the form.
        target.Disabled = IIf(container.DataItem("Pkc_Enable") = "N", True, False)
    End Sub

    ''' <summary>
    ''' Last column, centred, holding the checkbox between whitespace literals. It has no width, so
    ''' it takes the space the other columns leave.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: center")
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                    "))
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputCheckBox = Me.__BuildControl__control70()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                "))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Adds the row's cells to the collection in display order; moving a line here reorders the
    ''' columns. The ten data columns take 2+10+20+10+10+8+5+10+10+10 = 95 percent, and the checkbox
    ''' cell gets the rest.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control37(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl2 = Me.__BuildControl__control38
        __ctrl.Add(__ctrl2)
        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl3 = Me.__BuildControl__control51
        __ctrl.Add(__ctrl3)
        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl4 = Me.__BuildControl__control53
        __ctrl.Add(__ctrl4)
        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl5 = Me.__BuildControl__control55
        __ctrl.Add(__ctrl5)
        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl6 = Me.__BuildControl__control57
        __ctrl.Add(__ctrl6)
        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl7 = Me.__BuildControl__control59
        __ctrl.Add(__ctrl7)
        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl8 = Me.__BuildControl__control61
        __ctrl.Add(__ctrl8)
        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl9 = Me.__BuildControl__control63
        __ctrl.Add(__ctrl9)
        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl10 = Me.__BuildControl__control65
        __ctrl.Add(__ctrl10)
        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl11 = Me.__BuildControl__control67
        __ctrl.Add(__ctrl11)
        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlTableCell
        __ctrl12 = Me.__BuildControl__control69
        __ctrl.Add(__ctrl12)
    End Sub

    ''' <summary>
    ''' Builds the table row for one repeater item, with ID rwSelected, and fills its cells through
    ''' control37. The page is assigned as the row's TemplateControl before the cells are added.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control36() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl.TemplateControl = Me
        __ctrl.ID = "rwSelected"
        Me.__BuildControl__control37(__ctrl.Cells)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Item template. CompiledTemplateBuilder calls it once for each repeater item, and each call
    ''' creates a new row with its own cells and DataBinding handlers, so rows never share controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control35(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableRow = Me.__BuildControl__control36
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))
    End Sub

    ''' <summary>
    ''' Footer template. It adds only literal markup that closes the table opened in the header
    ''' template, so the header and footer must stay paired.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control71(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor

        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            </body> </table>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         " & _
                                "                               "))
    End Sub

    ''' <summary>
    ''' Creates the repeater and stores it in rptRomDetl before its templates are set, so page code
    ''' can bind it. The header, item and footer templates are only delegates here; they run when
    ''' the repeater builds its items.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrptRomDetl() As System.Web.UI.WebControls.Repeater
        Dim __ctrl As System.Web.UI.WebControls.Repeater

        __ctrl = New System.Web.UI.WebControls.Repeater
        Me.rptRomDetl = __ctrl
        __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control33)
        __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control35)
        __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control71)
        __ctrl.ID = "rptRomDetl"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Wraps the repeater in a div whose overflow-y is hidden, so content taller than the div is
    ''' clipped rather than scrolled. The div is stored in BillsDataRom, so page code can reach it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlBillsDataRom() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim __parser As System.Web.UI.IParserAccessor

        __ctrl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
        Me.BillsDataRom = __ctrl
        __parser = (CType((__ctrl), System.Web.UI.IParserAccessor))
        __ctrl.ID = "BillsDataRom"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "overflow-y: hidden;")
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    "))
        Dim __ctrl2 As System.Web.UI.WebControls.Repeater = Me.__BuildControlrptRomDetl()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
        Return __ctrl
    End Function

End Class
End Namespace
