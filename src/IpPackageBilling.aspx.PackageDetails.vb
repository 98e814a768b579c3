' Builds and filters the package detail views on this page. GetPackageDetails is a shared page
' method: it reads a package code from the posted dictionary and fetches the package rows through
' IpDischargeBillBLL. It returns those rows as HTML tables in a dictionary, with the markup under
' "Detail". btnExcludeItem_Click runs on postback instead, and hides or shows rows in six
' server-side repeaters according to chkExludedItem and each row's chkInclude box. The two paths
' share no state, because the shared method has no page instance and so cannot reach the
' repeaters.
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Text
Imports System.Reflection
Imports System.Web.Services
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Partial Class IP_IpPackageBilling
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' These are server controls used by btnExcludeItem_Click. The items of each repeater must
    ''' contain controls with the IDs chkInclude and rwSelected, because the handler looks both up
    ''' by those IDs.
    ''' </summary>
    Protected WithEvents txtPackname As HtmlInputText
    Protected WithEvents chkExludedItem As HtmlInputCheckBox
    Protected WithEvents rptRomDetl As Repeater
    Protected WithEvents rptSvcDetl As Repeater
    Protected WithEvents rptVstDetl As Repeater
    Protected WithEvents rptBillDetl As Repeater
    Protected WithEvents rptPhbDetl As Repeater
    Protected WithEvents rptSurDetl As Repeater
#Region "PackageBilling Start"

    ''' <summary>
    ''' As a shared page method, it builds its reply from the fetched rows alone. Rows are expected
    ''' to arrive grouped by Type. Each change of Type closes the open table and opens a new one
    ''' with its own header and a caption row showing the Type text, and numbering restarts at 1.
    ''' For example, Types Room, Room, Pharmacy give a four-column table with rows 1 and 2, then a
    ''' five-column table with row 1. A Type that reappears after another group opens a second table
    ''' of the same kind.
    ''' </summary>
    <WebMethod()> _
    Public Shared Function GetPackageDetails(ByVal paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim output As New Dictionary(Of String, String)
        Dim str As New StringBuilder
        Dim d As New DataTable
        Dim genfun As New GenFunction
        Dim sno As Int32 = 1
        ' oldType starts as Nothing, which VB string comparison treats as equal to an empty
        ' string. So the first row opens a group unless its Type is empty. tableLayout starts at
        ' 0.
        Dim oldType As String, NewType As String, tableLayout As Integer
        Dim ipDischarge As IpDischargeBillBLL
        Try
            ' This only covers a "pkCode" key whose value is Nothing. If the key is missing, Item
            ' throws, and the Catch returns its message.
            If IsNothing(paramData.Item("pkCode")) = False Then
                ipDischarge = New IpDischargeBillBLL
                ' Each returned row needs at least Type, Desc1 and Qty. Room rows also need Desc2,
                ' Billing and Pharmacy rows need Include, and Pharmacy rows need Loose. A missing
                ' column makes Item throw, and the Catch answers instead.
                d = ipDischarge.GetPackageDataDetails(paramData.Item("pkCode").ToString())
                If d.Rows.Count > 0 Then
                    For i = 0 To d.Rows.Count - 1
                        NewType = d.Rows(i).Item("Type").ToString()
                        If NewType <> oldType Then
                            ' This closes the previous group's table. It is skipped on the first
                            ' row because no table is open yet, and the last table is closed after
                            ' the loop.
                            If i > 0 Then str.AppendLine("</tbody></table>")
                            ' The serial number restarts per group, so each table counts from 1.
                            sno = 1
                            If NewType = "Room Details" Then
                                str.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                str.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Room Category</th><th class='TAL W2'>Room Type</th>")
                                str.AppendLine("<th class='TAL W2'>No of Days</th>")
                                str.AppendLine("</thead><tbody>")
                                ' Each caption's colspan matches its layout's column count: 4 for
                                ' room, 3 for visit, surgery and service, 4 for billing and 5 for
                                ' pharmacy. This makes the caption span the full table width.
                                str.AppendLine("<tr><td class='TAL W2' colspan='4'>" + NewType + "</td></tr>")
                                tableLayout = 1
                            End If
                            If NewType = "Visit Details" Then
                                str.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                str.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Visit Type</th>")
                                str.AppendLine("<th class='TAL W2'>No of Visit</th>")
                                str.AppendLine("</thead><tbody>")
                                str.AppendLine("<tr><td class='TAL W2' colspan='3'>" + NewType + "</td></tr>")
                                tableLayout = 2
                            End If
                            If NewType = "Surgery Details" Then
                                str.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                str.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Surgery Name</th>")
                                str.AppendLine("<th class='TAL W2'>Qty</th>")
                                str.AppendLine("</thead><tbody>")
                                str.AppendLine("<tr><td class='TAL W2' colspan='3'>" + NewType + "</td></tr>")
                                tableLayout = 3
                            End If
                            If NewType = "Service Details" Then
                                str.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                str.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Procedure Name</th>")
                                str.AppendLine("<th class='TAL W2'>Qty</th>")
                                str.AppendLine("</thead><tbody>")
                                str.AppendLine("<tr><td class='TAL W2' colspan='3'>" + NewType + "</td></tr>")
                                tableLayout = 4
                            End If
                            If NewType = "Billing Details" Then
                                str.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                str.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Procedure Name</th>")
                                str.AppendLine("<th class='TAL W2'>Qty</th>")
                                str.AppendLine("<th class='TAL W2'>Include</th>")
                                str.AppendLine("</thead><tbody>")
                                str.AppendLine("<tr><td class='TAL W2' colspan='4'>" + NewType + "</td></tr>")
                                tableLayout = 5
                            End If
                            If NewType = "Pharmacy Details" Then
                                str.AppendLine("<table id='tblPack' border='0' cellspacing='0' cellpadding='4' class='CommonTable dataTable' style = 'margin-left: 0px; width:100%;'><thead> ")
                                str.AppendLine("<tr role='row'> <th class='TAL W2'>Sl#</th><th class='TAL W2'>Item Name</th>")
                                str.AppendLine("<th class='TAL W2'>Qty</th><th class='TAL W2'>Loose</th>")
                                str.AppendLine("<th class='TAL W2'>Include</th>")
                                str.AppendLine("</thead><tbody>")
                                str.AppendLine("<tr><td class='TAL W2' colspan='5'>" + NewType + "</td></tr>")
                                tableLayout = 6
                            End If
                        End If
                        ' tableLayout keeps its value from earlier rows. A Type that matches none
                        ' of the six names is rendered in the previous group's layout. Rows that
                        ' come before any recognised Type are not written at all, because
                        ' tableLayout is still 0.
                        If tableLayout = 1 Then
                            str.AppendLine("<tr>")
                            str.AppendLine("<td class='TAL W2'>" + sno.ToString() + "</td>")
                            ' Row text is HTML-encoded because it is written into the page as
                            ' markup. The serial number and the Yes/No cells are produced by this
                            ' code and are not encoded.
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Desc1").ToString()) + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Desc2").ToString()) + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Qty").ToString()) + "</td>")
                            str.AppendLine("</tr>")
                        ElseIf tableLayout = 2 Or tableLayout = 3 Or tableLayout = 4 Then
                            str.AppendLine("<tr>")
                            str.AppendLine("<td class='TAL W2'>" + sno.ToString() + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Desc1").ToString()) + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Qty").ToString()) + "</td>")
                            str.AppendLine("</tr>")
                        ElseIf tableLayout = 5 Then
                            str.AppendLine("<tr>")
                            str.AppendLine("<td class='TAL W2'>" + sno.ToString() + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Desc1").ToString()) + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Qty").ToString()) + "</td>")
                            ' Any value other than exactly "N" shows Yes. So "n", an empty value
                            ' or a DBNull (whose ToString is empty) all display as included.
                            str.AppendLine("<td class='TAL W2'>" + If(d.Rows(i).Item("Include").ToString() <> "N", "Yes", "No") + "</td>")
                            str.AppendLine("</tr>")
                        ElseIf tableLayout = 6 Then
                            str.AppendLine("<tr>")
                            str.AppendLine("<td class='TAL W2'>" + sno.ToString() + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Desc1").ToString()) + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Qty").ToString()) + "</td>")
                            ' Loose is the one extra column for pharmacy. It sits between Qty and
                            ' Include, matching the header order.
                            str.AppendLine("<td class='TAL W2'>" + System.Web.HttpUtility.HtmlEncode(d.Rows(i).Item("Loose").ToString()) + "</td>")
                            str.AppendLine("<td class='TAL W2'>" + If(d.Rows(i).Item("Include").ToString() <> "N", "Yes", "No") + "</td>")
                            str.AppendLine("</tr>")
                        End If
                        ' Updating sno and oldType after every row lets the next row number itself
                        ' and detect a change of group.
                        sno = sno + 1
                        oldType = NewType
                    Next
                    ' This closes the last open group, so a package whose rows all share one Type
                    ' yields a single table.
                    str.AppendLine("</tbody></table>")
                    ' Every other outcome puts message text under the same "success" key, so
                    ' callers must compare against "True" and not just check that the key exists.
                    output.Add("success", "True")
                    ' Detail holds the whole concatenated markup of all groups, ready to be placed
                    ' into the page as one block.
                    output.Add("Detail", str.ToString())
                Else
                    ' An empty result set gets a message under "success" and no "Detail" entry.
                    output.Add("success", "No pending visit details found..")
                End If
            Else
                output.Add("success", "No pending visit details found..")
            End If
            Return output
        Catch ex As Exception
            ' Any exception lands here, including a missing pkCode key or a missing column. The
            ' reply then carries only this message and no "Detail" entry. The exception and the
            ' request URL are written to the log.
            output.Add("success", "No Doctor details found..")
            genfun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return output
        End Try
    End Function

    ''' <summary>
    ''' This postback handler filters the six repeaters on the server. With chkExludedItem ticked,
    ''' rows whose chkInclude is ticked get display:none, and other rows keep whatever style they
    ''' already had. With it cleared, every row's style is replaced so all rows show again. The
    ''' repeaters are walked in the same way, in the order billing, room, service, visit, pharmacy,
    ''' surgery. If FindControl returns Nothing, the cast yields Nothing and the property access
    ''' throws. The Catch logs that, and any repeaters not yet reached are left untouched.
    ''' </summary>
    Protected Sub btnExcludeItem_Click(sender As Object, e As System.EventArgs) Handles btnExcludeItem.Click
        Try

            ' Without a package name nothing is filtered. The message goes through setalert and
            ' the handler returns before any repeater is read.
            If txtPackname.Value = "" Then
                setalert("Select any package from applied package list")
                Exit Sub
            End If
            For packbill As Integer = 0 To rptBillDetl.Items.Count - 1
                ' The page-level checkbox is read once per item, but it cannot change during the
                ' request, so every row of every repeater takes the same branch.
                If chkExludedItem.Checked Then
                    ' Only rows marked as included are hidden. Rows with chkInclude cleared are
                    ' not reset here, so they keep a hidden style from an earlier request, if any.
                    If CType(rptBillDetl.Items(packbill).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                        Dim rowAction As HtmlTableRow = CType(rptBillDetl.Items(packbill).FindControl("rwSelected"), HtmlTableRow)
                        rowAction.Attributes.Add("style", "display:none")
                    End If
                Else
                    Dim rowAction As HtmlTableRow = CType(rptBillDetl.Items(packbill).FindControl("rwSelected"), HtmlTableRow)
                    ' Replacing the style with an empty value undoes a display:none set earlier,
                    ' so clearing chkExludedItem brings every billing row back.
                    rowAction.Attributes.Add("style", "")
                End If
            Next

            ' Room rows follow the same rule as billing rows: hide when both checkboxes are
            ' ticked, otherwise reset when chkExludedItem is cleared.
            For packrom As Integer = 0 To rptRomDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If CType(rptRomDetl.Items(packrom).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                        Dim rowAction As HtmlTableRow = CType(rptRomDetl.Items(packrom).FindControl("rwSelected"), HtmlTableRow)
                        rowAction.Attributes.Add("style", "display:none")
                    End If
                Else
                    Dim rowAction As HtmlTableRow = CType(rptRomDetl.Items(packrom).FindControl("rwSelected"), HtmlTableRow)
                    rowAction.Attributes.Add("style", "")
                End If
            Next

            ' Service rows are filtered the same way.
            For packSvc As Integer = 0 To rptSvcDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If CType(rptSvcDetl.Items(packSvc).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                        Dim rowAction As HtmlTableRow = CType(rptSvcDetl.Items(packSvc).FindControl("rwSelected"), HtmlTableRow)
                        rowAction.Attributes.Add("style", "display:none")
                    End If
                Else
                    Dim rowAction As HtmlTableRow = CType(rptSvcDetl.Items(packSvc).FindControl("rwSelected"), HtmlTableRow)
                    rowAction.Attributes.Add("style", "")
                End If
            Next

            ' Visit rows are filtered the same way.
            For packvst As Integer = 0 To rptVstDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If CType(rptVstDetl.Items(packvst).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                        Dim rowAction As HtmlTableRow = CType(rptVstDetl.Items(packvst).FindControl("rwSelected"), HtmlTableRow)
                        rowAction.Attributes.Add("style", "display:none")
                    End If
                Else
                    Dim rowAction As HtmlTableRow = CType(rptVstDetl.Items(packvst).FindControl("rwSelected"), HtmlTableRow)
                    rowAction.Attributes.Add("style", "")
                End If
            Next

            ' Pharmacy rows are filtered the same way.
            For packPhb As Integer = 0 To rptPhbDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If CType(rptPhbDetl.Items(packPhb).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                        Dim rowAction As HtmlTableRow = CType(rptPhbDetl.Items(packPhb).FindControl("rwSelected"), HtmlTableRow)
                        rowAction.Attributes.Add("style", "display:none")
                    End If
                Else
                    Dim rowAction As HtmlTableRow = CType(rptPhbDetl.Items(packPhb).FindControl("rwSelected"), HtmlTableRow)
                    rowAction.Attributes.Add("style", "")
                End If
            Next

            ' Surgery rows are filtered last, so an exception in any earlier loop leaves them
            ' unchanged.
            For packSur As Integer = 0 To rptSurDetl.Items.Count - 1
                If chkExludedItem.Checked Then
                    If CType(rptSurDetl.Items(packSur).FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                        Dim rowAction As HtmlTableRow = CType(rptSurDetl.Items(packSur).FindControl("rwSelected"), HtmlTableRow)
                        rowAction.Attributes.Add("style", "display:none")
                    End If
                Else
                    Dim rowAction As HtmlTableRow = CType(rptSurDetl.Items(packSur).FindControl("rwSelected"), HtmlTableRow)
                    rowAction.Attributes.Add("style", "")
                End If
            Next

        Catch ex As Exception
            ' The error is logged through _genFun with the request URL and then swallowed. The
            ' user sees no alert, and rows already processed keep their new styles.
            _genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region
End Class
