Namespace Cylaza.Mediware.CAS.Domain

    Public Class BillingBLL
        ''' <summary>Status of the patient's latest admission: A admitted, D discharged, "" none.</summary>
        Public Function CheckPatientAdmittedStatus(ByVal ptNo As String) As String
            Return Db.Scalar("SELECT status FROM admission WHERE ptno = @p0 ORDER BY ipd_date DESC LIMIT 1", ptNo)
        End Function
    End Class

    Public Class MRDPatientLinkingBLL
        ''' <summary>The patient's block message as DESCR; no row when the patient is not blocked.</summary>
        Public Function CheckPatientMessage(ByVal ptNo As String) As DataTable
            Return Db.Query("SELECT ptc_blockmsg AS descr FROM patient WHERE ptno = @p0 AND ptc_blockmsg <> ''", ptNo)
        End Function
    End Class
End Namespace
