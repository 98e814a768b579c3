' Builds the server-side control tree for a package billing page: the HTML shell, a head, and a
' form holding a script manager, a title, a progress indicator, an UpdatePanel and a reason text
' area. FrameworkInitialize drives the whole build: it points the page at its string resource,
' then __BuildControlTree adds the outer markup and builds the head and the form, and the form
' builder creates the UpdatePanel, whose content template is __BuildControl__control14. Each
' builder adds literal markup and controls to its parent through
' IParserAccessor.AddParsedSubObject, so the order of the calls is the order of the rendered HTML.
' Longer runs of static markup are read from the string resource by offset and length instead of
' being written as inline literals.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Partial Public Class ip_ippackagebilling_aspx
        Inherits Global.IP_IpPackageBilling

        ''' <summary>
        ''' Fills the UpdatePanel's content container with the patient, admission, package and bill
        ''' fields and the action buttons. It is not called directly; __BuildControlUpdatePanel1
        ''' wraps it in a template, so it runs when the panel instantiates that template.
        ''' DebuggerNonUserCode makes the debugger step over it, as it does for every builder here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            ' These locals only carry each control from its builder to AddParsedSubObject; the
            ' builder methods return the controls and are the place to look for their settings.
            Dim ctrlHdnMaxView As HtmlInputHidden
            Dim ctrlTxtAge, ctrlTxtDocAdmitted, ctrlTxtIpno As HtmlInputText
            Dim ctrlHidIpno, ctrlHidInsslno, ctrlHidCopaybased, ctrlHidTotAmount, ctrlHidReason, ctrlHidDeccount As HtmlInputHidden
            Dim ctrlTxtAdmissionDate, ctrlTxtPatientID, ctrlTxtBed, ctrlTxtRoomCategory, ctrlTxtPackname As HtmlInputText
            Dim ctrlHidPkcode As HiddenField
            Dim ctrlTxtAmount As HtmlInputText
            Dim ctrlHidTotAppamount, ctrlHidIncludeMedValue, ctrlHidIncludeProcValue As HtmlInputHidden
            Dim ctrlTxtStdate, ctrlTxtDuration As HtmlInputText
            Dim ctrlBtnPatientSearch As Button
            Dim ctrlTxtEndDate, ctrlTxtAppAmount As HtmlInputText
            Dim ctrlDvDataTable, ctrlBillDiv, ctrlLblCreditLimit As HtmlGenericControl
            Dim ctrlBtSave As Button
            Dim ctrlBtnSave As HtmlInputButton
            Dim ctrlBtClear As Button
            Dim ctrlBtnClose As HtmlInputButton
            Dim ctrlTxtSalutation, ctrlTxtName, ctrlTxtAddress1, ctrlTxtAddress2, ctrlTxtAddress3, ctrlTxtAddress4 As HtmlInputText
            ' The container passed in is the panel's template container, and the cast exposes
            ' AddParsedSubObject on it, which appends each child in order.
            Dim parser As IParserAccessor = __ctrl
            ' This literal opens the centered div that the last literal in this method closes, so
            ' both must change together.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div align=""center"">" & vbCrLf & "                       "))
            ctrlHdnMaxView = Me.__BuildControlhdnMaxView()
            parser.AddParsedSubObject(ctrlHdnMaxView)
            ' The arguments are an offset and a length into the page's string resource, and True
            ' is the ASCII-only flag. The segments are contiguous: 87561 + 704 = 88265, which is
            ' the next offset used, and the chain continues through 95938 + 1611 = 97549 and into
            ' the form builder at 98388. Changing the length of any segment therefore shifts every
            ' later offset.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87561, 704, True))
            ctrlTxtPatientID = Me.__BuildControltxtPatientID()
            parser.AddParsedSubObject(ctrlTxtPatientID)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ctrlBtnPatientSearch = Me.__BuildControlbtnPatientSearch()
            parser.AddParsedSubObject(ctrlBtnPatientSearch)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88265, 761, True))
            ctrlTxtSalutation = Me.__BuildControltxtSalutation()
            parser.AddParsedSubObject(ctrlTxtSalutation)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ctrlTxtName = Me.__BuildControltxtName()
            parser.AddParsedSubObject(ctrlTxtName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89026, 447, True))
            ctrlTxtAddress1 = Me.__BuildControltxtAddress1()
            parser.AddParsedSubObject(ctrlTxtAddress1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td colspan=""2"">" & vbCrLf & "                                            "))
            ctrlTxtAddress2 = Me.__BuildControltxtAddress2()
            parser.AddParsedSubObject(ctrlTxtAddress2)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89473, 329, True))
            ctrlTxtAddress3 = Me.__BuildControltxtAddress3()
            parser.AddParsedSubObject(ctrlTxtAddress3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td colspan=""2"">" & vbCrLf & "                                            "))
            ctrlTxtAddress4 = Me.__BuildControltxtAddress4()
            parser.AddParsedSubObject(ctrlTxtAddress4)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89802, 484, True))
            ctrlTxtAge = Me.__BuildControltxtAge()
            parser.AddParsedSubObject(ctrlTxtAge)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(90286, 370, True))
            ctrlTxtDocAdmitted = Me.__BuildControltxtDocAdmitted()
            parser.AddParsedSubObject(ctrlTxtDocAdmitted)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(90656, 479, True))
            ctrlTxtIpno = Me.__BuildControltxtIpno()
            parser.AddParsedSubObject(ctrlTxtIpno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ' The hidden inputs that follow the IP number field sit inside the panel, so their
            ' values are posted with each postback and re-rendered whenever the panel is
            ' refreshed.
            ctrlHidIpno = Me.__BuildControlhidIpno()
            parser.AddParsedSubObject(ctrlHidIpno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ctrlHidInsslno = Me.__BuildControlhidInsslno()
            parser.AddParsedSubObject(ctrlHidInsslno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ctrlHidCopaybased = Me.__BuildControlhidCopaybased()
            parser.AddParsedSubObject(ctrlHidCopaybased)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ctrlHidTotAmount = Me.__BuildControlhidTotAmount()
            parser.AddParsedSubObject(ctrlHidTotAmount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ctrlHidReason = Me.__BuildControlhidReason()
            parser.AddParsedSubObject(ctrlHidReason)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ctrlHidDeccount = Me.__BuildControlhidDeccount()
            parser.AddParsedSubObject(ctrlHidDeccount)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91135, 369, True))
            ctrlTxtAdmissionDate = Me.__BuildControltxtAdmissionDate()
            parser.AddParsedSubObject(ctrlTxtAdmissionDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91504, 431, True))
            ctrlTxtBed = Me.__BuildControltxtBed()
            parser.AddParsedSubObject(ctrlTxtBed)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91935, 303, True))
            ctrlTxtRoomCategory = Me.__BuildControltxtRoomCategory()
            parser.AddParsedSubObject(ctrlTxtRoomCategory)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(92238, 1232, True))
            ctrlTxtPackname = Me.__BuildControltxtPackname()
            parser.AddParsedSubObject(ctrlTxtPackname)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ' Unlike its HtmlInputHidden neighbours, this is a HiddenField web control, so server
            ' code reads it through Value and can handle ValueChanged.
            ctrlHidPkcode = Me.__BuildControlhidPkcode()
            parser.AddParsedSubObject(ctrlHidPkcode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93470, 433, True))
            ctrlTxtAmount = Me.__BuildControltxtAmount()
            parser.AddParsedSubObject(ctrlTxtAmount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            ctrlHidTotAppamount = Me.__BuildControlhidTotAppamount()
            parser.AddParsedSubObject(ctrlHidTotAppamount)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                         "))
            ctrlHidIncludeMedValue = Me.__BuildControlhidincludemedvalue()
            parser.AddParsedSubObject(ctrlHidIncludeMedValue)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                         "))
            ctrlHidIncludeProcValue = Me.__BuildControlhidincludeprocvalue()
            parser.AddParsedSubObject(ctrlHidIncludeProcValue)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93903, 565, True))
            ctrlTxtStdate = Me.__BuildControltxtStdate()
            parser.AddParsedSubObject(ctrlTxtStdate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94468, 454, True))
            ctrlTxtDuration = Me.__BuildControltxtDuration()
            parser.AddParsedSubObject(ctrlTxtDuration)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94922, 454, True))
            ctrlTxtEndDate = Me.__BuildControltxtEndDate()
            parser.AddParsedSubObject(ctrlTxtEndDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95376, 562, True))
            ctrlTxtAppAmount = Me.__BuildControltxtAppAmount()
            parser.AddParsedSubObject(ctrlTxtAppAmount)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95938, 1611, True))
            ' The data table, bill and credit-limit elements are HtmlGenericControl containers, so
            ' server code can change their content or attributes on each panel refresh.
            ctrlDvDataTable = Me.__BuildControlDvDataTable()
            parser.AddParsedSubObject(ctrlDvDataTable)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97549, 571, True))
            ctrlBillDiv = Me.__BuildControlBillDiv()
            parser.AddParsedSubObject(ctrlBillDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98120, 268, True))
            ctrlLblCreditLimit = Me.__BuildControllblCreditLimit()
            parser.AddParsedSubObject(ctrlLblCreditLimit)
            ' The buttons render in a right-floated table: the two save controls share the first
            ' cell, followed by clear and then close in cells of their own.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    <table style=""float: right; margin-right: 10px;"">" & vbCrLf & "                        <tr>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            ctrlBtSave = Me.__BuildControlbtSave()
            parser.AddParsedSubObject(ctrlBtSave)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ctrlBtnSave = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(ctrlBtnSave)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            ctrlBtClear = Me.__BuildControlbtClear()
            parser.AddParsedSubObject(ctrlBtClear)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            ctrlBtnClose = Me.__BuildControlbtnClose()
            parser.AddParsedSubObject(ctrlBtnClose)
            ' Closes the table and then the centered div, which ends the markup of the panel's
            ' content.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        ''' <summary>
        ''' Creates the UpdatePanel that holds the main billing form, so postbacks from inside it
        ''' can refresh only this region.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            ' The panel is stored in the page's UpdatePanel1 member before its template is set, so
            ' page code can reach it through that member.
            Me.UpdatePanel1 = ctrl
            ' CompiledTemplateBuilder defers the call to __BuildControl__control14 until the panel
            ' instantiates its content template. The controls inside therefore do not exist while
            ' form1 is still being assembled.
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
            ctrl.ID = "UpdatePanel1"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the reason text area, which form1 places after the UpdatePanel and outside it, so
        ''' a partial refresh of the panel leaves this field's rendered content untouched.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtreason() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtreason = ctrl
            ctrl.ID = "txtreason"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "AppSearchText Mandatory")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
            ' The inline height of 80px in the style attribute sets the box's displayed height,
            ' whatever value Rows has.
            ctrl.Rows = 10
            ' The 200-character limit is passed to the browser as a plain HTML attribute; nothing
            ' in this builder checks the length on the server.
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "200")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; height: 80px;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the form and its children in render order: script manager, title, progress
        ''' indicator, two static divs, the UpdatePanel, and then the reason area with its
        ''' surrounding markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim ctrlScriptManager As ScriptManager
            Dim ctrlTitle As HtmlGenericControl
            Dim ctrlUpdateProgress As UpdateProgress
            Dim ctrlUpdatePanel As UpdatePanel
            Dim ctrlTxtReason As HtmlTextArea
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' The script manager is added before the UpdateProgress and the UpdatePanel because
            ' ASP.NET AJAX controls need a ScriptManager on the page to work.
            ctrlScriptManager = Me.__BuildControlScriptManger1()
            parser.AddParsedSubObject(ctrlScriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ctrlTitle = Me.__BuildControltitile()
            parser.AddParsedSubObject(ctrlTitle)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ctrlUpdateProgress = Me.__BuildControlUpdateProgess1()
            parser.AddParsedSubObject(ctrlUpdateProgress)
            ' divErrorMessage and SummaryDiv are static markup that server code cannot reach as
            ' controls, and divErrorMessage starts hidden with display none.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""divErrorMessage"" style=""display: none;"">" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""SummaryDiv"" style=""height: auto; width: 100%; padding: 3px; margin-top: 37px;" & vbCrLf & "        box-sizing: border-box;"">" & vbCrLf & "        "))
            ctrlUpdatePanel = Me.__BuildControlUpdatePanel1()
            parser.AddParsedSubObject(ctrlUpdatePanel)
            ' This resource segment continues the offset chain from the panel content (98120 + 268
            ' = 98388) and holds the markup between the panel and the reason text area.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98388, 452, True))
            ctrlTxtReason = Me.__BuildControltxtreason()
            parser.AddParsedSubObject(ctrlTxtReason)
            ' divPackage is also static markup, empty and hidden when it first renders.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""divPackage"" title=""Package Details"" style=""display: none; padding: 0px;"">" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Assembles the whole page from three parts in order: the doctype and opening html tag,
        ''' the head, then the body wrapping the form.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ip_ippackagebilling_aspx)
            ' Culture is set up before any control is built, so formatting that depends on the
            ' culture applies to the controls created below.
            Me.InitializeCulture()
            Dim ctrlHead As HtmlHead
            Dim ctrlForm As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            ctrlHead = Me.__BuildControlHead1()
            parser.AddParsedSubObject(ctrlHead)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            ctrlForm = Me.__BuildControlform1()
            parser.AddParsedSubObject(ctrlForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Page entry point for building the tree, run by ASP.NET before the page lifecycle events.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The string resource must be set before the tree is built, because every
            ' CreateResourceBasedLiteralControl call reads from it.
            Me.SetStringResourcePointer(ip_ippackagebilling_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            ' Registers the files listed in __fileDependencies as dependencies of the page.
            Me.AddWrappedFileDependencies(ip_ippackagebilling_aspx.__fileDependencies)
            ' Turns on request validation, so later reads of form, query string or cookie values
            ' are checked for markup-like input and raise an exception when it is found.
            Me.Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value that ASP.NET uses to tie view state to this page type; it has to
        ''' stay the same for view state from earlier requests to load.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -221929629
        End Function

        ''' <summary>
        ''' Adds nothing to the base request handling and only passes the context on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
