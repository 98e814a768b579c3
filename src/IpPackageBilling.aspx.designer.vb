Imports Cylaza.Mediware.CAS.Domain

Partial Public Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each field name must match the ID of a runat="server" control in the markup, misspellings
    ''' included. The framework links the control to the field by ID, so renaming only one side
    ''' leaves the field Nothing. WithEvents lets the other partial part handle control events with
    ''' Handles clauses.
    ''' </summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    ''' <summary>
    ''' The UpdatePanel and UpdateProgress controls on this page need a ScriptManager on the same
    ''' page. Removing it makes the page fail at runtime.
    ''' </summary>
    Protected WithEvents ScriptManger1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents titile As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents UpdateProgess1 As Global.System.Web.UI.UpdateProgress
    Protected WithEvents hdnMaxView As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtPatientID As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnPatientSearch As Global.System.Web.UI.WebControls.Button
    Protected WithEvents txtSalutation As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtName As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress1 As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress2 As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress3 As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAddress4 As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAge As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtDocAdmitted As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtIpno As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidIpno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidInsslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidCopaybased As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTotAmount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidReason As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidDeccount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtAdmissionDate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtBed As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtRoomCategory As Global.System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' This hidden field is a WebControls.HiddenField, unlike the HtmlInputHidden fields around it.
    ''' Code that reads or writes it uses that control's members.
    ''' </summary>
    Protected WithEvents hidPkcode As Global.System.Web.UI.WebControls.HiddenField
    Protected WithEvents txtAmount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidTotAppamount As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidincludemedvalue As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidincludeprocvalue As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtStdate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtDuration As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtEndDate As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtAppAmount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents rptPackage As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents DvDataTable As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btnRoomRent As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnService As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnVisit As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnSurgery As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnPharm As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnBill As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnGetDetails As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnExcludeItem As Global.System.Web.UI.WebControls.Button
    Protected WithEvents hidDetcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnGetPackDetl As Global.System.Web.UI.WebControls.Button
    Protected WithEvents imgMaximize As Global.System.Web.UI.HtmlControls.HtmlImage
    Protected WithEvents BillsDataRom As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtRomGross As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtRomDiscount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtRomNet As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents BillTotRom As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillMainRom As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillsDataSvc As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtSvcGross As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSvcDiscount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSvcNet As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents BillTotSvc As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillMainSvc As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillsDataVst As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtVstGross As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtVstDiscount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtVstNet As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents BillTotVst As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillMainVst As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillsDataBill As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtBillGross As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtBillDiscount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtBillNet As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents BillTotBill As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillMainBill As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillsDataPhb As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtPhbGross As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtPhbDiscount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtPhbNet As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents BillTotPhb As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillMainPhb As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillsDataSur As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtSurGross As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSurDiscount As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSurNet As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents BillTotSur As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillMainSur As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents BillDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblCreditLimit As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnSave As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btClear As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnClose As Global.System.Web.UI.HtmlControls.HtmlInputButton
    ''' <summary>
    ''' Controls inside this panel are refreshed by partial postbacks. Controls outside it keep
    ''' whatever values the browser already shows until a full postback.
    ''' </summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents txtreason As Global.System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' A new page object is built for every request, so each request also gets its own instance of
    ''' this helper. Nothing stored in it lasts between postbacks.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' An instance field like this is reset to 0 on every request, because each request gets a new
    ''' page object. A count that must survive a postback has to be kept in a hidden field or view
    ''' state.
    ''' </summary>
    Public decCount As Integer

    ''' <summary>
    ''' The page framework creates the page through a parameterless constructor. Keep an accessible
    ''' one if other constructors are added.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
