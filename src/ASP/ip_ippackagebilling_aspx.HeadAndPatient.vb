Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class ip_ippackagebilling_aspx
        Inherits Global.IP_IpPackageBilling
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance of this page class. The first constructor to run loads the
        ''' string resource and the dependency list, and later instances reuse them instead of
        ''' loading again.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the page's string resource. __RenderHead1 and the resource-based literals read
        ''' slices of it by start offset and length, so the offsets written in this class must match
        ''' its layout.
        ''' </summary>
        Private Shared __stringResource As Object

        ''' <summary>
        ''' Holds the wrapped list of the markup file and its code-behind file, the two paths passed
        ''' in by the constructor.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Builds the page object for one request. The guarded block fills the shared fields only
        ''' once. Every instance sets its own virtual path and script timeout.
        ''' </summary>
        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/IP/IpPackageBilling.aspx"
            ' The flag is set only after both shared fields are assigned, so a later instance
            ' never sees the flag set while either field is still empty.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' In Visual Basic, dependencies(1) declares an array with upper bound 1, which
                ' gives exactly two slots for the two paths below.
                Dim dependencies(1) As String
                dependencies(0) = "~/IP/IpPackageBilling.aspx"
                dependencies(1) = "~/IP/IpPackageBilling.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds. 30,000,000 seconds is about 347 days
            ' (30,000,000 / 86,400), so in practice the server does not cut off a long-running
            ' billing request on this page.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of page events by method name. A load or init
        ''' handler in the code-behind runs only if it is attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the viewport meta tag. It becomes child 0 of the head, and the render method
        ''' writes it first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlMeta
            Dim ctrl As New HtmlMeta()
            ctrl.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
            ctrl.Name = "viewport"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the title element. Its text is added as a single literal child, so it renders as
        ''' static text inside the title tag.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("IP - Easy to Use Web EMR for your clinical requirements."))
            Return ctrl
        End Function

        ''' <summary>
        ''' HtmlLink exposes only Href as a typed property. Rel and type therefore go through
        ''' IAttributeAccessor, which writes them out as raw attributes.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As New HtmlLink()
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            ctrl.Href = "../Img/favicon.ico"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/FDStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the date-time picker stylesheet link, which sits at child index 7 in the head.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the jQuery UI theme link at child index 8. Unlike the other stylesheet links it
        ''' sets no type attribute, so only rel and href are written.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the head and records it in Head1. The order of the AddParsedSubObject calls sets
        ''' the child indexes that __RenderHead1 reads: 0 is the viewport meta, 1 the title, 2 the
        ''' favicon, and 3 through 10 the eight stylesheet links. Adding, removing or reordering a
        ''' child here shifts those indexes. The render method would then write the wrong element or
        ''' fail with an index out of range.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim viewportMeta As HtmlMeta = __BuildControl__control2()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(viewportMeta)
            Dim headTitle As HtmlTitle = __BuildControl__control3()
            parser.AddParsedSubObject(headTitle)
            Dim faviconLink As HtmlLink = __BuildControl__control4()
            parser.AddParsedSubObject(faviconLink)
            Dim fdStyleLink As HtmlLink = __BuildControl__control5()
            parser.AddParsedSubObject(fdStyleLink)
            Dim emrStyleLink As HtmlLink = __BuildControl__control6()
            parser.AddParsedSubObject(emrStyleLink)
            Dim patientRecordLink As HtmlLink = __BuildControl__control7()
            parser.AddParsedSubObject(patientRecordLink)
            Dim nsStyleLink As HtmlLink = __BuildControl__control8()
            parser.AddParsedSubObject(nsStyleLink)
            Dim dateTimePickerLink As HtmlLink = __BuildControl__control9()
            parser.AddParsedSubObject(dateTimePickerLink)
            Dim jqueryUiLink As HtmlLink = __BuildControl__control10()
            parser.AddParsedSubObject(jqueryUiLink)
            Dim emrStyleUpperLink As HtmlLink = __BuildControl__control11()
            parser.AddParsedSubObject(emrStyleUpperLink)
            Dim patientRecordUpperLink As HtmlLink = __BuildControl__control12()
            parser.AddParsedSubObject(patientRecordUpperLink)
            ' Swaps the head's default child rendering for __RenderHead1. Without this delegate
            ' the children would still render, but the inline script slices and the per-request
            ' values would never be written into the head.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the eleven head children by index, then alternates slices of the string resource
        ''' with values known only at request time. The slices are contiguous: the first covers 0 to
        ''' 3234, the second starts at 3234 and runs 11999 bytes to 15233, and the third starts at
        ''' 15233. Changing one length means every later offset has to move by the same amount.
        ''' </summary>
        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            parameterContainer.Controls(7).RenderControl(__w)
            parameterContainer.Controls(8).RenderControl(__w)
            parameterContainer.Controls(9).RenderControl(__w)
            parameterContainer.Controls(10).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 3234, True)
            ' Request("Pt_No") looks in the query string first, then the form, cookies and server
            ' variables. JavaScriptStringEncode escapes quotes, backslashes and line breaks in the
            ' value so it stays inside the script string literal that the surrounding slices open
            ' and close.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            Me.WriteUTF8ResourceString(__w, 3234, 11999, True)
            ' The client id is written instead of a fixed id because server naming can change the
            ' id that is rendered. This lets the script find the real save button element.
            __w.Write(btSave.ClientID)
            Me.WriteUTF8ResourceString(__w, 15233, 1308, True)
            ' The patient number is written a second time, encoded the same way, at offset 16541,
            ' right after the slice that ends at 15233 + 1308.
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            Me.WriteUTF8ResourceString(__w, 16541, 404, True)
            ' The search button is hidden with display none. Writing its client id into the script
            ' lets client code start that button's postback.
            __w.Write(btnPatientSearch.ClientID)
            Me.WriteUTF8ResourceString(__w, 16945, 1317, True)
            ' The client ids of the get-details and package-detail buttons are spliced in the same
            ' way. The slices between them start at 18262 (16945 + 1317) and 19812 (18262 + 1550).
            __w.Write(btnGetDetails.ClientID)
            Me.WriteUTF8ResourceString(__w, 18262, 1550, True)
            __w.Write(btnGetPackDetl.ClientID)
            Me.WriteUTF8ResourceString(__w, 19812, 947, True)
            __w.Write(btSave.ClientID)
            ' A literal script fragment is written between two copies of the save button's client
            ' id. The vbCrLf breaks keep the output script laid out on separate lines.
            __w.Write("').trigger(""click"");" & vbCrLf & "                    }" & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    $('#btnSave').attr('disabled', true);" & vbCrLf & "                    $('#")
            __w.Write(btSave.ClientID)
            ' The last slice starts at 20759 (19812 + 947) and runs 38345 bytes, ending at 59104.
            ' Later resource slices in this class start above that point.
            Me.WriteUTF8ResourceString(__w, 20759, 38345, True)
        End Sub

        ''' <summary>
        ''' The ScriptManager must be on the page for the UpdateProgress control to work. A page
        ''' allows only one.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManger1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ScriptManger1 = ctrl
            ctrl.ID = "ScriptManger1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the title bar div. The close image inside it is plain markup rather than a server
        ''' control, so only client-side script can respond to a click on it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltitile() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            titile = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TitleDisplay")
            ctrl.ID = "titile"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Package Billing Details" & vbCrLf & "        <div id=""DivRightCloseButton11"">" & vbCrLf & "            <img src=""../Img/whiteclose.png"" id=""btnDialogClose"" style=""margin-left: -3px;"" title=""Close"">" & vbCrLf & "        </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Template body for the progress indicator. It adds the wait-message markup to whatever
        ''' container it is given.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        ''' <summary>
        ''' ProgressTemplate is a CompiledTemplateBuilder, so __BuildControl__control13 runs only
        ''' when the progress content is instantiated, not when the page is built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgess1() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            UpdateProgess1 = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            ctrl.ID = "UpdateProgess1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds a hidden input whose value comes back with every postback. Server code and client
        ''' script can both read and write it between requests.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMaxView() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnMaxView = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "hdnMaxView"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMaxView"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the patient id entry box. MaxLength 10 renders a maxlength attribute, so the
        ''' browser stops input at 10 characters. autofocus with an empty value renders as a bare
        ''' boolean attribute. The "Mandatory" class marks it for styling or script checks.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatientID() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPatientID = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtPatientID"
            CType(ctrl, IAttributeAccessor).SetAttribute("autofocus", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatientID"
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "PatientID")
            ctrl.MaxLength = 10
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory txtwrite")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 45%; font-size: 14px; font-weight: bold; margin-top: 4px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        ''' <summary>
        ''' ApplyStyleSheetSkin runs before the ID and attributes are set. The theme skin is applied
        ''' first, and the explicit settings below then override it. The inline style hides the
        ''' button, but it is still rendered so script can trigger it.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPatientSearch() As Button
            Dim ctrl As New Button()
            btnPatientSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnPatientSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        ''' <summary>
        ''' The readonly attribute only stops editing in the browser. HtmlInputText still reads the
        ''' posted value on postback, so whatever the field holds at submit time becomes its Value
        ''' on the server.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSalutation() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtSalutation = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtSalutation"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 18%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' The name field uses the same read-only pattern as the salutation field and takes the
        ''' rest of the row's width (77% beside 18%).
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 77%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' Each of the four address fields is a read-only input at 95% width. They differ only in
        ''' ID and the field they are stored in.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAddress1() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAddress1 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAddress1"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAddress2() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAddress2 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAddress2"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAddress3() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAddress3 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAddress3"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAddress4() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAddress4 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAddress4"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' The age, admitting doctor and inpatient number fields below share one read-only pattern
        ''' at 93% width, which lets them line up in a column.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAge() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAge = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAge"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDocAdmitted() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDocAdmitted = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDocAdmitted"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtIpno() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtIpno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtIpno"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' These hidden inputs carry values such as the inpatient number, the total amount and a
        ''' reason between client script and server code across postbacks. Their values round-trip
        ''' through the form and are not shown to the user.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlhidIpno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidIpno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidIpno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidInsslno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidInsslno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidInsslno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidCopaybased() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidCopaybased = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidCopaybased"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidTotAmount() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidTotAmount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidTotAmount"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidReason() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidReason = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidReason"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidDeccount() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidDeccount = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidDeccount"
            Return ctrl
        End Function

        ''' <summary>
        ''' The admission date is shown read-only as plain text. No date picker is attached to this
        ''' control here.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAdmissionDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtAdmissionDate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtAdmissionDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        ''' <summary>
        ''' The bed and room category fields follow the same read-only, 93% width pattern as the
        ''' other patient detail fields.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBed() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtBed = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtBed"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtRoomCategory() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtRoomCategory = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtRoomCategory"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txtreadonly")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

    End Class
End Namespace
