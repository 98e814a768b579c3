Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.Services
Imports System.Data
Imports System.Web
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.IO
Imports System.Web.UI.HtmlControls
Imports System.Reflection

Partial Public Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Amounts are formatted to the hospital's decimal places; hidDeccount carries them to the
    ''' repeaters' bindings.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' decCount is read on every request, postbacks included, because btSave_Click rounds the
        ' saved total with it; a missing DecimalPlaces key converts to 0, while non-numeric text
        ' throws here, outside any Try.
        decCount = CInt(System.Configuration.ConfigurationManager.AppSettings("DecimalPlaces"))
        ' The hidden field is written only on the first GET; on postbacks it comes back with the
        ' posted form, so it keeps the value set here.
        If Not IsPostBack Then
            hidDeccount.Value = decCount
        End If
    End Sub

    ''' <summary>
    ''' The search button only hands off to LoadPatientInfo; the patient lookup and any block check
    ''' happen there.
    ''' </summary>
    Protected Sub btnPatientSearch_Click(sender As Object, e As EventArgs) Handles btnPatientSearch.Click
        LoadPatientInfo()
    End Sub

    ''' <summary>
    ''' Returns True when the patient may be worked on, meaning no message row or an empty DESCR on
    ''' the first row. Returns False when a block message exists or when the lookup throws, so a
    ''' failed lookup blocks the patient too.
    ''' </summary>
    Private Function CheckBlockPatient(ByVal PatientNo As String) As Boolean
        Dim clsBLL As MRDPatientLinkingBLL = New MRDPatientLinkingBLL()
        Dim BlockStatus As DataTable = New DataTable
        Dim Blockhelp As String = ""
        Dim _genFun As GenFunction = New GenFunction
        Try
            ' Only the first returned row's DESCR is read; any further rows are ignored.
            BlockStatus = clsBLL.CheckPatientMessage(PatientNo)
            If BlockStatus.Rows.Count > 0 Then
                Blockhelp = BlockStatus.Rows(0)("DESCR").ToString()
                If Blockhelp <> "" Then
                    ' The text is JavaScript-encoded because it comes from stored data and is
                    ' placed inside a single-quoted script argument, where a quote or line break
                    ' would end the string.
                    _genFun.RunScript(Me, "ShowError('Warning() ','" & HttpUtility.JavaScriptStringEncode(Blockhelp) & "');", False)
                    ' A blocked patient is not left on screen: the ID box is emptied and focused,
                    ' and ClearData wipes the patient and package fields and the package list.
                    Me.txtPatientID.Value = ""
                    Me.txtPatientID.Focus()
                    Call ClearData()
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            ' The exception is logged with the method name and request URL. The function then
            ' returns False, so the caller treats the patient as blocked rather than continuing.
            _genFun.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets the patient header, the package selection and its hidden keys, and empties
    ''' rptPackage. The six detail repeaters and the hidden totals are left as they are, which is
    ''' narrower than btClear_Click.
    ''' </summary>
    Public Sub ClearData()
        Try

            Me.txtPatientID.Value = ""
            Me.txtPackname.Value = ""
            Me.txtAddress1.Value = ""
            Me.txtAddress2.Value = ""
            Me.txtAddress3.Value = ""
            Me.txtAddress4.Value = ""
            Me.txtName.Value = ""
            Me.txtAdmissionDate.Value = ""
            Me.txtAge.Value = ""
            Me.txtBed.Value = ""
            Me.txtDocAdmitted.Value = ""
            Me.txtEndDate.Value = ""
            Me.txtIpno.Value = ""
            Me.txtDuration.Value = ""
            Me.txtRoomCategory.Value = ""
            Me.txtSalutation.Value = ""
            Me.hidIpno.Value = ""
            Me.hidPkcode.Value = ""
            Me.txtAppAmount.Value = ""
            ' Setting the source to Nothing and then binding renders the repeater with zero items.
            ' Without the DataBind call, the rows from view state would still show.
            Me.rptPackage.DataSource = Nothing
            Me.rptPackage.DataBind()


        Catch ex As Exception

            _genFun.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub

    ''' <summary>
    ''' Loads the detail transactions for the package chosen from the applied list. hidDetcode
    ''' carries that package's key to LoadTransactionData.
    ''' </summary>
    Protected Sub btnGetDetails_Click(sender As Object, e As EventArgs) Handles btnGetDetails.Click
        Try
            ' The package name box is the guard, so no load is attempted until a package has been
            ' picked.
            If txtPackname.Value = "" Then
                setalert("Select any package from applied package list")
                Exit Sub
            End If
            LoadTransactionData(hidDetcode.Value)


        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub

    ''' <summary>
    ''' Unlike btnGetDetails_Click, this passes an empty key and has no package-name check.
    ''' </summary>
    Protected Sub btnGetPackDetl_Click(sender As Object, e As EventArgs) Handles btnGetPackDetl.Click
        Try
            LoadTransactionData("")
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Shows a warning popup with the given text inside single quotes in the script. Callers in
    ''' this page pass fixed wording, and the result is always True.
    ''' </summary>
    Public Function setalert(ByVal msg As String) As Boolean
        _genFun.RunScript(Me, "ShowError('Warning','" & msg & "')", True)
        Return True
    End Function

    ''' <summary>
    ''' Gathers the rows from all six detail repeaters into one list of PatientPackageBillDto, each
    ''' tagged by Transtype. It saves the list in one call together with the reason, package code,
    ''' rounded total and IP number, then resets the package area on success.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Try
            ' Same package-selected guard as btnGetDetails_Click; without it the save would go
            ' ahead with an empty hidPkcode.
            If txtPackname.Value = "" Then
                setalert("Select any package from applied package list")
                Exit Sub
            End If
            Dim patientPackageList As List(Of PatientPackageBillDto)
            patientPackageList = New List(Of PatientPackageBillDto)
            Dim Ipno As String = hidIpno.Value
            Dim reason As String = hidReason.Value
            ' FormatNumber rounds to decCount places with digit grouping off, so the text converts
            ' cleanly to Double. For example, "1234.567" with decCount 2 gives "1234.57", then
            ' 1234.57. An empty hidden total throws here and falls to the catch, which reports
            ' "Failed to Save".
            Dim totalamt As Double = FormatNumber(hidTotAmount.Value, decCount, , , False)
            Dim pkgamount As Double
            Dim totamount As Double
            ' Room rows are all sent, with no chkInclude filter, unlike the five loops that
            ' follow. Each one carries occupancy and release dates, release type, Addrow and the
            ' session's HoCode.
            For i As Integer = 0 To rptRomDetl.Items.Count - 1
                Dim objLstPack As PatientPackageBillDto = New PatientPackageBillDto()
                Dim Addrow As String = CType(rptRomDetl.Items(i).FindControl("hidAddrow"), HtmlInputHidden).Value
                Dim BillSlNo As String = CType(rptRomDetl.Items(i).FindControl("hidRmslno"), HtmlInputHidden).Value
                Dim Occupby As String = CType(rptRomDetl.Items(i).FindControl("hidOccupy"), HtmlInputHidden).Value
                Dim Pkcode As String = CType(rptRomDetl.Items(i).FindControl("hidRomPkcode"), HtmlInputHidden).Value
                Dim Occupydate As String = CType(rptRomDetl.Items(i).FindControl("hidOccupdate"), HtmlInputHidden).Value
                Dim Occupdate As Date
                ' The hidden date text is handed to ConvertToDate with the dd/MM/yyyy hh:mm:ss tt
                ' pattern, the layout the row fields are read in; the parsed value lands in
                ' Occupdate.
                _genFun.ConvertToDate(Occupydate, Occupdate, "dd/MM/yyyy hh:mm:ss tt")
                Dim Releasedate As String = CType(rptRomDetl.Items(i).FindControl("hidReleasedate"), HtmlInputHidden).Value
                Dim Released As Date
                _genFun.ConvertToDate(Releasedate, Released, "dd/MM/yyyy hh:mm:ss tt")
                Dim Releasetype As String = CType(rptRomDetl.Items(i).FindControl("hidReleasetype"), HtmlInputHidden).Value
                objLstPack.Billslno = BillSlNo
                objLstPack.Occupby = Occupby
                objLstPack.Pkcode = Pkcode
                objLstPack.Ipno = Ipno
                objLstPack.OccupDate = Occupdate
                objLstPack.ReleaseDate = Released
                objLstPack.ReleaseType = Releasetype
                objLstPack.Transtype = "ROM"
                ' Only ROM entries get MultiHospitalCode, taken from the HoCode session value.
                objLstPack.MultiHospitalCode = Session("HoCode")
                objLstPack.Addrow = Addrow
                patientPackageList.Add(objLstPack)
            Next
            ' Service rows are sent only when their chkInclude box is ticked, with bill serial,
            ' item code and package code.
            For i As Integer = 0 To rptSvcDetl.Items.Count - 1
                Dim objPackBilldto As PatientPackageBillDto
                If CType(rptSvcDetl.Items(i).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then
                    objPackBilldto = New PatientPackageBillDto()
                    Dim BillSlno As String = CType(rptSvcDetl.Items(i).FindControl("hidBillslno"), HtmlInputHidden).Value
                    Dim Itemcode As String = CType(rptSvcDetl.Items(i).FindControl("hidItemcode"), HtmlInputHidden).Value
                    Dim Pkcode As String = CType(rptSvcDetl.Items(i).FindControl("hidSvcPkcode"), HtmlInputHidden).Value
                    ' Val reads the leading number of the hidden net amount, so an empty field
                    ' adds 0 to totamount.
                    pkgamount = Val(CType(rptSvcDetl.Items(i).FindControl("hidNet"), HtmlInputHidden).Value)
                    totamount += pkgamount
                    objPackBilldto.Billslno = BillSlno
                    objPackBilldto.Itemcode = Itemcode
                    objPackBilldto.Pkcode = Pkcode
                    objPackBilldto.Ipno = Ipno
                    objPackBilldto.Transtype = "SVC"
                    patientPackageList.Add(objPackBilldto)
                End If
            Next
            ' Visit rows follow the same ticked-only rule and carry no item code, only bill serial
            ' and package code.
            For i As Integer = 0 To rptVstDetl.Items.Count - 1
                Dim objPackBilldto As PatientPackageBillDto
                If CType(rptVstDetl.Items(i).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then
                    objPackBilldto = New PatientPackageBillDto()
                    Dim BillSlno As String = CType(rptVstDetl.Items(i).FindControl("hidBillslno"), HtmlInputHidden).Value
                    Dim Pkcode As String = CType(rptVstDetl.Items(i).FindControl("hidVstPkcode"), HtmlInputHidden).Value
                    pkgamount = Val(CType(rptVstDetl.Items(i).FindControl("hidNet"), HtmlInputHidden).Value)
                    totamount += pkgamount
                    objPackBilldto.Billslno = BillSlno
                    objPackBilldto.Pkcode = Pkcode
                    objPackBilldto.Ipno = Ipno
                    objPackBilldto.Transtype = "VST"
                    patientPackageList.Add(objPackBilldto)
                End If
            Next
            ' Bill rows add Billcnt to the ticked-only pattern, tagged BIL.
            For i As Integer = 0 To rptBillDetl.Items.Count - 1
                Dim objPackBilldto As PatientPackageBillDto
                If CType(rptBillDetl.Items(i).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then
                    objPackBilldto = New PatientPackageBillDto()
                    Dim BillSlno As String = CType(rptBillDetl.Items(i).FindControl("hidBillslno"), HtmlInputHidden).Value
                    Dim Itemcode As String = CType(rptBillDetl.Items(i).FindControl("hidItemcode"), HtmlInputHidden).Value
                    Dim Billcnt As String = CType(rptBillDetl.Items(i).FindControl("hidBillcnt"), HtmlInputHidden).Value
                    Dim Pkcode As String = CType(rptBillDetl.Items(i).FindControl("hidBillPkcode"), HtmlInputHidden).Value
                    pkgamount = Val(CType(rptBillDetl.Items(i).FindControl("hidNet"), HtmlInputHidden).Value)
                    totamount += pkgamount
                    objPackBilldto.Billslno = BillSlno
                    objPackBilldto.Pkcode = Pkcode
                    objPackBilldto.Itemcode = Itemcode
                    objPackBilldto.Billcnt = Billcnt
                    objPackBilldto.Ipno = Ipno
                    objPackBilldto.Transtype = "BIL"
                    patientPackageList.Add(objPackBilldto)
                End If
            Next
            ' Pharmacy rows are the richest entries: beyond item code they carry document type,
            ' ITC serial and ITC document number, tagged PHB.
            For i As Integer = 0 To rptPhbDetl.Items.Count - 1
                Dim objPackBilldto As PatientPackageBillDto
                If CType(rptPhbDetl.Items(i).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then

                    objPackBilldto = New PatientPackageBillDto()
                    Dim BillSlno As String = CType(rptPhbDetl.Items(i).FindControl("hidBillslno"), HtmlInputHidden).Value
                    Dim Doctype As String = CType(rptPhbDetl.Items(i).FindControl("hidDoctype"), HtmlInputHidden).Value
                    Dim ItcSlno As String = CType(rptPhbDetl.Items(i).FindControl("hidItcslno"), HtmlInputHidden).Value
                    Dim ItcDocno As String = CType(rptPhbDetl.Items(i).FindControl("hidItcdocno"), HtmlInputHidden).Value
                    Dim Itemcode As String = CType(rptPhbDetl.Items(i).FindControl("hidItemcode"), HtmlInputHidden).Value
                    Dim Pkcode As String = CType(rptPhbDetl.Items(i).FindControl("hidPhbPkcode"), HtmlInputHidden).Value
                    pkgamount = Val(CType(rptPhbDetl.Items(i).FindControl("hidNet"), HtmlInputHidden).Value)
                    totamount += pkgamount
                    objPackBilldto.Billslno = BillSlno
                    objPackBilldto.Pkcode = Pkcode
                    objPackBilldto.Itemcode = Itemcode
                    objPackBilldto.Doctype = Doctype
                    objPackBilldto.Itcslno = ItcSlno
                    objPackBilldto.Itcdocno = ItcDocno
                    objPackBilldto.Ipno = Ipno
                    objPackBilldto.Transtype = "PHB"
                    patientPackageList.Add(objPackBilldto)
                End If
            Next
            ' Surgery rows carry just bill serial and package code, tagged SUR, when ticked.
            For i As Integer = 0 To rptSurDetl.Items.Count - 1
                Dim objPackBilldto As PatientPackageBillDto
                If CType(rptSurDetl.Items(i).FindControl("chkInclude"), HtmlInputCheckBox).Checked = True Then
                    objPackBilldto = New PatientPackageBillDto()
                    Dim BillSlno As String = CType(rptSurDetl.Items(i).FindControl("hidBillslno"), HtmlInputHidden).Value
                    Dim Pkcode As String = CType(rptSurDetl.Items(i).FindControl("hidSurPkcode"), HtmlInputHidden).Value
                    pkgamount = Val(CType(rptSurDetl.Items(i).FindControl("hidNet"), HtmlInputHidden).Value)
                    totamount += pkgamount
                    objPackBilldto.Billslno = BillSlno
                    objPackBilldto.Pkcode = Pkcode
                    objPackBilldto.Ipno = Ipno

                    objPackBilldto.Transtype = "SUR"
                    patientPackageList.Add(objPackBilldto)
                End If
            Next

            Dim _ipDischargeBillBLL As IpDischargeBillBLL
            _ipDischargeBillBLL = New IpDischargeBillBLL()
            Dim result As String
            ' The whole list goes in one call. Success is signalled by the literal string "True";
            ' any other returned text counts as a failure.
            result = _ipDischargeBillBLL.SavePatientPackageBillDetails(patientPackageList, reason, hidPkcode.Value, totalamt, hidIpno.Value)
            ' After a successful save the patient stays loaded: only the package fields, hidden
            ' totals and six detail repeaters are cleared. BindPackage then refreshes the package
            ' list so another package can be picked.
            If result = "True" Then
                Dim strMsg As String = "Data saved successfully."
                _genFun.RunScript(Me, "ShowError('Info','" & strMsg & "');", True)
                txtPackname.Value = ""
                hidPkcode.Value = ""
                txtAmount.Value = ""
                txtStdate.Value = ""
                txtEndDate.Value = ""
                hidTotAmount.Value = ""
                hidTotAppamount.Value = ""
                txtDuration.Value = ""
                txtAppAmount.Value = ""
                rptSurDetl.DataSource = Nothing
                rptSurDetl.DataBind()
                rptPhbDetl.DataSource = Nothing
                rptPhbDetl.DataBind()
                rptBillDetl.DataSource = Nothing
                rptBillDetl.DataBind()
                rptVstDetl.DataSource = Nothing
                rptVstDetl.DataBind()
                rptSvcDetl.DataSource = Nothing
                rptSvcDetl.DataBind()
                rptRomDetl.DataSource = Nothing
                rptRomDetl.DataBind()
                ' The total rows are hidden because their repeaters are now empty; the BillMain
                ' sections are left as they are, unlike in btClear_Click.
                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")
                BindPackage()
            Else
                Dim msg As String = "Failed to Save"
                _genFun.RunScript(Me, "ShowError('Warning','" & msg & "');", True)
            End If
        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Warning','Failed to Save');", True)
            _genFun.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' The six ItemDataBound handlers apply the same two row rules to their own repeater. A row
    ''' whose hidColor is "Y" gets a pink, bold highlight. When chkExludedItem is ticked, rows whose
    ''' chkInclude is ticked are hidden, leaving only the excluded ones on view.
    ''' </summary>
    Protected Sub rptBillDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptBillDetl.ItemDataBound
        ' Only data rows have these controls; header, footer and separator items are skipped so
        ' FindControl does not return Nothing for them.
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            ' The include state tested here is the one the row was bound with, so the filter
            ' follows the data as loaded, not later clicks in the browser.
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pharmacy rows use the same highlight and include-filter rules as bill rows.
    ''' </summary>
    Protected Sub rptPhbDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptPhbDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Room rows also get the hide rule when chkExludedItem is ticked, even though btSave_Click
    ''' sends every room row whatever its box says.
    ''' </summary>
    Protected Sub rptRomDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptRomDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Surgery rows use the same highlight and include-filter rules.
    ''' </summary>
    Protected Sub rptSurDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptSurDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Service rows use the same highlight and include-filter rules.
    ''' </summary>
    Protected Sub rptSvcDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptSvcDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Visit rows use the same highlight and include-filter rules.
    ''' </summary>
    Protected Sub rptVstDetl_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptVstDetl.ItemDataBound
        If e.Item.ItemType = ListItemType.AlternatingItem Or e.Item.ItemType = ListItemType.Item Then
            If CType(e.Item.FindControl("hidColor"), HtmlInputHidden).Value = "Y" Then
                Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                row.Attributes.Add("style", "background-color:#FDD7E4;font-weight:bold;")
            End If
            If chkExludedItem.Checked Then
                If CType(e.Item.FindControl("chkInclude"), HtmlInputCheckBox).Checked Then
                    Dim row As HtmlTableRow = CType(e.Item.FindControl("rwSelected"), HtmlTableRow)
                    row.Attributes.Add("style", "display:none")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Full reset of the page: patient header, insurance hidden keys, package selection, totals,
    ''' all seven repeaters and both the main and total sections. It is wider than ClearData and
    ''' than the post-save reset, and puts the cursor back in the patient ID box.
    ''' </summary>
    Protected Sub btClear_Click(sender As Object, e As EventArgs) Handles btClear.Click
        Try
            txtSalutation.Value = ""
            txtName.Value = ""
            txtAddress1.Value = ""
            txtAddress2.Value = ""
            txtAddress3.Value = ""
            txtAddress4.Value = ""
            txtAge.Value = ""
            txtBed.Value = ""
            txtDocAdmitted.Value = ""
            txtRoomCategory.Value = ""
            txtAdmissionDate.Value = ""
            ' hidInsslno and hidCopaybased are cleared only here, not in ClearData or after a
            ' save.
            hidInsslno.Value = ""
            hidCopaybased.Value = ""
            hidIpno.Value = ""
            txtIpno.Value = ""
            txtPatientID.Value = ""
            txtPackname.Value = ""
            hidPkcode.Value = ""
            txtAmount.Value = ""
            txtStdate.Value = ""
            txtEndDate.Value = ""
            hidTotAmount.Value = ""
            hidTotAppamount.Value = ""
            rptSurDetl.DataSource = Nothing
            rptSurDetl.DataBind()
            rptPhbDetl.DataSource = Nothing
            rptPhbDetl.DataBind()
            rptBillDetl.DataSource = Nothing
            rptBillDetl.DataBind()
            rptVstDetl.DataSource = Nothing
            rptVstDetl.DataBind()
            rptSvcDetl.DataSource = Nothing
            rptSvcDetl.DataBind()
            rptRomDetl.DataSource = Nothing
            rptRomDetl.DataBind()
            rptPackage.DataSource = Nothing
            rptPackage.DataBind()
            ' Focus only asks for the box to be focused in the rendered page, so the resets after
            ' it still take effect.
            txtPatientID.Focus()
            txtAppAmount.Value = ""
            txtDuration.Value = ""
            BillMainRom.Style.Add("display", "none")
            BillMainSvc.Style.Add("display", "none")
            BillMainVst.Style.Add("display", "none")
            BillMainBill.Style.Add("display", "none")
            BillMainPhb.Style.Add("display", "none")
            BillMainSur.Style.Add("display", "none")
            BillTotRom.Style.Add("display", "none")
            BillTotSvc.Style.Add("display", "none")
            BillTotVst.Style.Add("display", "none")
            BillTotBill.Style.Add("display", "none")
            BillTotPhb.Style.Add("display", "none")
            BillTotSur.Style.Add("display", "none")
            ' hdnMaxView goes back to "N" along with the sections it governs, so the next patient
            ' starts from the default view.
            hdnMaxView.Value = "N"

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
