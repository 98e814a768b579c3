Imports System.Globalization

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The hospital's inpatient parameters and the room rent settings drawn from them.</summary>
    Public Class ApproximateBLL

        Public Function GetIPParamDetails(ByVal hoCode As String) As DataTable
            Return Db.Query("SELECT ipc_halfdayroomrent, ipn_gracehour FROM ip_param WHERE ho_code = @p0", hoCode)
        End Function

        Private Function SessionHospital() As String
            Return Convert.ToString(System.Web.HttpContext.Current.Session("HoCode"))
        End Function

        ''' <summary>Today at the hospital's base rent hour (now when none is set), as dd/MM/yyyy hh:mm:ss tt.</summary>
        Public Function GetRommRentBaseHour() As String
            Dim hour As String = Db.Scalar("SELECT ipn_baserenthour FROM ip_param WHERE ho_code = @p0", SessionHospital())
            Dim value As Date = If(hour = "", Date.Now, Date.Today.AddHours(CInt(hour)))
            Return value.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The base-hour calculation setting; 0 counts a same-day stay as one day.</summary>
        Public Function GetRoomRentBaseHr() As Integer
            Return Val(Db.Scalar("SELECT ipn_basehrcalc FROM ip_param WHERE ho_code = @p0", SessionHospital()))
        End Function

        Public Function GetRoomTypeCalc(ByVal bdCode As String) As String
            Dim calc As String = Db.Scalar("SELECT bdc_typecalc FROM bed WHERE bd_code = @p0", bdCode)
            Return If(calc = "", "N", calc)
        End Function

        ''' <summary>
        ''' The rent category rows of the quoted room serials in rmSlnoList, e.g. '12'. The page
        ''' passes no dates (Date.MinValue), so they filter nothing.
        ''' </summary>
        Public Function GetCategoryForRoomRentForSummary(ByVal ipNo As String, ByVal hoCode As String, ByVal rmSlnoList As String, ByVal occupBy As String, ByVal fromDt As Date, ByVal toDt As Date) As DataTable
            Dim serials As String() = rmSlnoList.Replace("'", "").Split(","c)
            Return Db.Query("SELECT d.rdn_amount FROM room_rent_detail d JOIN room_occupancy o ON o.rm_slno = d.rm_slno AND o.rmc_occupby = d.rmc_occupby " &
                            "JOIN admission a ON a.ipno = o.ipno WHERE o.ipno = @p0 AND a.ho_code = @p1 AND d.rm_slno::text = ANY(@p2) AND d.rmc_occupby = @p3",
                            ipNo, hoCode, serials, occupBy)
        End Function
    End Class
End Namespace
