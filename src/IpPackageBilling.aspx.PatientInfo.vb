' Loads an inpatient's admission details into the package-billing page for the entered patient ID,
' then lists that admission's package lines. LoadPatientInfo resolves the IP number from the
' patient ID and stores it in hidIpno and txtIpno. BindPackage later reads hidIpno, so that value
' must be set before BindPackage runs. Each rejected case shows a warning through a client script,
' clears the form and returns focus to the patient ID box. Exceptions in both methods are logged
' and not rethrown.
Imports System.Data
Imports System.Web.Services
Imports System.Math
Imports System.Reflection
Imports Cylaza.Mediware.CAS.Domain

Partial Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

#Region "Main Grid Function"
    Public Sub LoadPatientInfo()
        Try
            Dim bllBilling As BillingBLL
            Dim _dtPatient As DataTable
            Dim _Adminstatus, _Msg As String
            Dim _bllIpDischargeBill As New IpDischargeBillBLL
            bllBilling = New Cylaza.Mediware.CAS.Domain.BillingBLL()
            Dim _pt = txtPatientID.Value
            ' A False result ends the load before any lookup, leaving the form's fields as they
            ' were.
            If Not CheckBlockPatient(_pt) Then
                Exit Sub
            End If

            _dtPatient = New DataTable
            _Adminstatus = bllBilling.CheckPatientAdmittedStatus(_pt)
            _Msg = ""

            ' The IP number found here is the key for the admission, insurance and package queries
            ' that follow.
            hidIpno.Value = _bllIpDischargeBill.GET_IPNO(_pt)
            txtIpno.Value = hidIpno.Value
            ' A missing HoCode session value makes ToString throw; the catch block logs it, and
            ' the form keeps whatever it held.
            _dtPatient = _bllIpDischargeBill.GET_IPADMISDATA(hidIpno.Value, Session("HoCode").ToString())
            If _dtPatient.Rows.Count > 0 Then
                ' Checks run in order: no admission row gives "Patient not discharged", a non-null
                ' DMC_SLNO gives "already billed", and Pkc_Status "N" gives "not marked for
                ' Package". Only a row that passes all three fills the form.
                If IsDBNull(_dtPatient.Rows(0).Item("DMC_SLNO")) Then
                    If _dtPatient.Rows(0).Item("Pkc_Status") = "N" Then
                        _genFun.RunScript(Me, "ShowError('Warning','Patient is not marked for Package');", False)
                        ClearData()
                        txtPatientID.Focus()
                        Exit Sub
                    End If

                    txtSalutation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Salutn").ToString), "", _dtPatient.Rows(0).Item("Salutn").ToString)
                    ' ProperCase capitalises each word, so "ABC DEF" becomes "Abc Def".
                    txtName.Value = StrConv(_dtPatient.Rows(0).Item("Ptc_Ptname").ToString, VbStrConv.ProperCase)

                    txtAddress1.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Ptc_Loadd1").ToString), "", _dtPatient.Rows(0).Item("Ptc_Loadd1").ToString)
                    txtAddress2.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Ptc_Loadd2").ToString), "", _dtPatient.Rows(0).Item("Ptc_Loadd2").ToString)
                    txtAddress3.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Ptc_Loadd3").ToString), "", _dtPatient.Rows(0).Item("Ptc_Loadd3").ToString)
                    txtAddress4.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Ptc_Loadd4").ToString), "", _dtPatient.Rows(0).Item("Ptc_Loadd4").ToString)
                    txtAge.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Age").ToString), "", _dtPatient.Rows(0).Item("Age").ToString)
                    txtBed.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Bedno").ToString), "", _dtPatient.Rows(0).Item("Bedno").ToString)
                    txtDocAdmitted.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Docname").ToString), "", _dtPatient.Rows(0).Item("Docname").ToString)
                    txtRoomCategory.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Rmcatg").ToString), "", _dtPatient.Rows(0).Item("Rmcatg").ToString)

                    ' A DBNull date turns into "" through ToString, so this check keeps CDate from
                    ' receiving it.
                    If _dtPatient.Rows(0).Item("Ipd_Date").ToString = "" Then
                        txtAdmissionDate.Value = ""
                    Else
                        ' Day and month are padded to two digits, so the fourth day of the ninth
                        ' month shows as 04/09 followed by the year.
                        txtAdmissionDate.Value = _genFun.GetDateString(CDate(_dtPatient.Rows(0).Item("Ipd_Date")), "dd/MM/yyyy")
                    End If
                    hidInsslno.Value = _dtPatient.Rows(0).Item("Ins_Slno").ToString
                    Dim _dtCopayBased As DataTable
                    _dtCopayBased = _bllIpDischargeBill.GetPatientInsurance(hidIpno.Value, Session("HoCode").ToString())
                    ' With no insurance row, hidCopaybased is cleared.
                    If _dtCopayBased.Rows.Count > 0 Then
                        ' A DBNull Ip_Coperbasedon is stored as an empty string rather than left
                        ' unset.
                        hidCopaybased.Value = IIf(IsDBNull(_dtCopayBased.Rows(0).Item("Ip_Coperbasedon")), "", _dtCopayBased.Rows(0).Item("Ip_Coperbasedon"))
                    Else
                        hidCopaybased.Value = ""
                    End If
                    ' Package lines are bound only after every check has passed and the patient
                    ' fields are filled.
                    BindPackage()
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','Patient already billed');", False)
                    ClearData()
                    txtPatientID.Focus()
                End If

            Else
                _genFun.RunScript(Me, "ShowError('Warning','Patient not discharged');", False)
                ClearData()
                txtPatientID.Focus()
            End If
        Catch ex As Exception
            ' Logs the method name, the exception message and the raw request URL. The exception
            ' is then swallowed, so fields set before the failure stay on the page.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    Public Sub BindPackage()
        Dim _dt As DataTable
        Dim _bllIpDischargeBill As IpDischargeBillBLL
        Try
            _dt = New DataTable
            _bllIpDischargeBill = New Cylaza.Mediware.CAS.Domain.IpDischargeBillBLL
            _dt.Clear()
            _dt = _bllIpDischargeBill.GetPatientPackageDetails(hidIpno.Value, "", "", "")
            ' An empty result clears the repeater's previous binding.
            If _dt.Rows.Count > 0 Then
                rptPackage.DataSource = _dt
                rptPackage.DataBind()
            Else
                rptPackage.DataSource = Nothing
                rptPackage.DataBind()
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region

End Class
