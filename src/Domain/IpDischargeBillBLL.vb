Imports Cylaza.Mediware.CAS.Core
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Reads an admission's patient, packages, room stays and bill lines for package billing, and
    ''' saves which of them a package covers. Dates that the page parses again come back as text.
    ''' </summary>
    Public Class IpDischargeBillBLL

        ''' <summary>
        ''' A PostgreSQL to_char pattern, quotes included, that is pasted into the SQL text rather
        ''' than passed as a parameter. It renders day/month/year with a 12-hour clock and AM/PM
        ''' marker, the same shape as the "dd/MM/yyyy hh:mm:ss tt" text that ApproximateBLL
        ''' produces, so the page can parse both the same way.
        ''' </summary>
        Private Const DateTimeText As String = "'DD/MM/YYYY HH12:MI:SS AM'"

        ''' <summary>The patient's latest admission number, or "".</summary>
        Public Function GET_IPNO(ByVal ptNo As String) As String
            ' When admissions share the same ipd_date, which one wins is left to the database;
            ' with no admission, Scalar gives "".
            Return Db.Scalar("SELECT ipno FROM admission WHERE ptno = @p0 ORDER BY ipd_date DESC LIMIT 1", ptNo)
        End Function

        ''' <summary>The admission with its patient, bed and room, once it is discharged.</summary>
        Public Function GET_IPADMISDATA(ByVal ipNo As String, ByVal hoCode As String) As DataTable
            ' A not-yet-discharged admission yields an empty table. The LEFT JOINs keep the row
            ' when the bed or room type is missing. Age is whole years as text, e.g. "42 Y"; a
            ' null birth date makes the whole age value null.
            Return Db.Query("SELECT a.dmc_slno, a.pkc_status, p.salutn, p.ptc_ptname, p.ptc_loadd1, p.ptc_loadd2, p.ptc_loadd3, p.ptc_loadd4, " &
                            "date_part('year', age(p.ptd_dob))::int || ' Y' AS age, b.bdc_no AS bedno, a.docname, rt.rtc_catg AS rmcatg, a.ipd_date, a.ins_slno " &
                            "FROM admission a JOIN patient p ON p.ptno = a.ptno LEFT JOIN bed b ON b.bd_code = a.bd_code LEFT JOIN room_type rt ON rt.rt_code = b.rt_code " &
                            "WHERE a.ipno = @p0 AND a.ho_code = @p1 AND a.status = 'D'", ipNo, hoCode)
        End Function

        Public Function GetPatientInsurance(ByVal ipNo As String, ByVal hoCode As String) As DataTable
            ' Yields a row only when the admission carries an insurance serial, so an empty table
            ' means no insurance.
            Return Db.Query("SELECT ip_coperbasedon FROM admission WHERE ipno = @p0 AND ho_code = @p1 AND ins_slno IS NOT NULL", ipNo, hoCode)
        End Function

        ''' <summary>The packages applied to the admission; Appamount is "0" until a save.</summary>
        Public Function GetPatientPackageDetails(ByVal ipNo As String, ByVal filter1 As String, ByVal filter2 As String, ByVal filter3 As String) As DataTable
            ' Only ipNo filters; filter1 to filter3 are not used. slno numbers the packages by
            ' start date, then by code. trim_scale drops trailing zeros, so a stored 1500.00 comes
            ' back as "1500". Dates are returned as DD/MM/YYYY text.
            Return Db.Query("SELECT row_number() OVER (ORDER BY pp.st_date, pp.pk_code) AS slno, pk.pkc_desc, pp.pk_code, trim_scale(pp.appamount)::text AS appamount, " &
                            "pk.pkc_includemedicine, pk.pkc_includeprocedure, to_char(pp.st_date, 'DD/MM/YYYY') AS stdate, pk.pkn_duration AS duration, " &
                            "to_char(pp.end_date, 'DD/MM/YYYY') AS enddate, pk.pkn_amount AS amount " &
                            "FROM patient_package pp JOIN package pk ON pk.pk_code = pp.pk_code WHERE pp.ipno = @p0 ORDER BY slno", ipNo)
        End Function

        ''' <summary>A package's lines, labelled and grouped by type.</summary>
        Public Function GetPackageDataDetails(ByVal pkCode As String) As DataTable
            ' Each category's position in 'ROMVSTSURSVRBILPHB' sets the group order: ROM 1, VST 4,
            ' SUR 7, SVR 10, BIL 13, PHB 16. An unlisted category gets 0, so it sorts first and
            ' its type is null. Services are stored as SVR here, and the save maps SVC to that.
            Return Db.Query("SELECT CASE pl.category WHEN 'ROM' THEN 'Room Details' WHEN 'VST' THEN 'Visit Details' WHEN 'SUR' THEN 'Surgery Details' " &
                            "WHEN 'SVR' THEN 'Service Details' WHEN 'BIL' THEN 'Billing Details' WHEN 'PHB' THEN 'Pharmacy Details' END AS type, " &
                            "COALESCE(rt.rtc_catg, pl.desc1) AS desc1, rt.rtc_desc AS desc2, pl.qty, pl.loose, pl.include " &
                            "FROM package_line pl LEFT JOIN room_type rt ON pl.category = 'ROM' AND rt.rt_code = pl.code " &
                            "WHERE pl.pk_code = @p0 ORDER BY position(pl.category IN 'ROMVSTSURSVRBILPHB'), pl.line_no", pkCode)
        End Function

        ''' <summary>The admission's room stays, in order of occupancy.</summary>
        Public Function GetPatientRommRentDetails(ByVal filter1 As String, ByVal filter2 As String, ByVal ipNo As String, ByVal hoCode As String, ByVal asOf As Date, ByVal filter3 As String) As DataTable
            ' Only ipNo, hoCode and asOf filter; the filter arguments are unused. A stay counts
            ' when it began on or before asOf's date. The serial breaks ties between stays that
            ' started at the same time.
            Return Db.Query("SELECT o.rm_slno, o.rmc_occupby, b.bdc_no, rt.rtc_desc, to_char(o.rmd_occupdate, " & DateTimeText & ") AS rmd_occupdate, " &
                            "to_char(o.rmd_relesedate, " & DateTimeText & ") AS rmd_relesedate, o.patienttype, o.rmc_rtcode, o.bd_code, o.rmc_relesetype, o.pk_code " &
                            "FROM room_occupancy o JOIN bed b ON b.bd_code = o.bd_code JOIN room_type rt ON rt.rt_code = o.rmc_rtcode JOIN admission a ON a.ipno = o.ipno " &
                            "WHERE o.ipno = @p0 AND a.ho_code = @p1 AND o.rmd_occupdate::date <= @p2 ORDER BY o.rmd_occupdate, o.rm_slno", ipNo, hoCode, asOf)
        End Function

        ''' <summary>The package's lines of one category with their full quotas and this admission's package dates.</summary>
        Public Function GetPackageMasterDetails(ByVal pkCode As String, ByVal ipNo As String, ByVal category As String) As DataTable
            ' The one line code is aliased three times, so a caller reading rt_code, pd_code or
            ' sr_code finds it for any category. The join returns rows only when this package is
            ' applied to this admission, and a null quota becomes 0.
            Return Db.Query("SELECT pl.code AS rt_code, pl.code AS pd_code, pl.code AS sr_code, COALESCE(pl.qty, 0) AS qty, " &
                            "to_char(pp.st_date, 'DD/MM/YYYY') AS st_date, to_char(pp.end_date, 'DD/MM/YYYY') AS end_date " &
                            "FROM package_line pl JOIN patient_package pp ON pp.pk_code = pl.pk_code AND pp.ipno = @p1 " &
                            "WHERE pl.pk_code = @p0 AND pl.category = @p2 ORDER BY pl.line_no", pkCode, ipNo, category)
        End Function

        ''' <summary>The admission's bill lines of one category, in bill order.</summary>
        Public Function GetPackageBillingDetails(ByVal ipNo As String, ByVal category As String) As DataTable
            ' Several columns are repeated under other aliases (item_name as visittype and
            ' surgery, item_code as sr_code), so category-specific readers find the names they
            ' expect.
            Return Db.Query("SELECT to_char(bill_date, 'DD/MM/YYYY') AS billdate, bill_no AS billno, bill_slno AS billslno, bill_cnt AS billcnt, " &
                            "item_code AS itemcode, item_name AS item, item_catg AS category, progroup, qty, loose, rate, gross, discount, net, doctor, " &
                            "item_name AS visittype, item_name AS surgery, item_code AS sr_code, on_advice AS onadvice, batch_no AS batchno, " &
                            "doc_type AS doctype, itc_slno, itc_docno, pk_code FROM bill_line WHERE ipno = @p0 AND category = @p1 " &
                            "ORDER BY bill_date, bill_no, bill_slno, bill_cnt", ipNo, category)
        End Function

        Public Function GetRMDiscount(ByVal rmSlno As String, ByVal ipNo As String) As DataTable
            ' The serial is compared as text, and one row comes back per rent category of the
            ' stay.
            Return Db.Query("SELECT d.rdn_discountper FROM room_rent_detail d JOIN room_occupancy o ON o.rm_slno = d.rm_slno AND o.rmc_occupby = d.rmc_occupby " &
                            "WHERE d.rm_slno::text = @p0 AND o.ipno = @p1", rmSlno, ipNo)
        End Function

        ''' <summary>The day rent of a room stay: the sum of its rent categories.</summary>
        Public Function GetPatientRommRentAmount(ByVal rmSlno As String, ByVal occupBy As String, ByVal ipNo As String, ByVal hoCode As String) As String
            ' Adds up all of the stay's rent categories; categories of 800 and 200 give "1000".
            ' With no categories, COALESCE still returns one row holding 0. hoCode is not used.
            Return Db.Scalar("SELECT COALESCE(sum(d.rdn_amount), 0) FROM room_rent_detail d JOIN room_occupancy o ON o.rm_slno = d.rm_slno AND o.rmc_occupby = d.rmc_occupby " &
                             "WHERE d.rm_slno::text = @p0 AND d.rmc_occupby = @p1 AND o.ipno = @p2", rmSlno, occupBy, ipNo)
        End Function

        ''' <summary>Days charged for a room stay: calendar days from occupancy to release, or to today.</summary>
        Public Function GetPatientRommRentDays(ByVal rmSlno As String, ByVal occupBy As String, ByVal ipNo As String, ByVal hoCode As String) As String
            ' Subtracting PostgreSQL dates gives whole days and ignores the time of day. Occupied
            ' at 23:00 and released two nights later at 01:00 counts 2, and a same-day stay counts
            ' 0. A stay with no release date is counted up to now().
            Dim days As String = Db.Scalar("SELECT COALESCE(rmd_relesedate, now())::date - rmd_occupdate::date FROM room_occupancy " &
                                           "WHERE rm_slno::text = @p0 AND rmc_occupby = @p1 AND ipno = @p2", rmSlno, occupBy, ipNo)
            ' No matching stay leaves Scalar's "" here, which is reported as "0" days.
            Return If(days = "", "0", days)
        End Function

        Public Function GetIsHalfDayFromBed(ByVal bdCode As String) As String
            Dim halfDay As String = Db.Scalar("SELECT bdc_halfday FROM bed WHERE bd_code = @p0", bdCode)
            ' A missing bed or an empty or null flag reads as "N", since Scalar turns DBNull into
            ' "".
            Return If(halfDay = "", "N", halfDay)
        End Function

        ''' <summary>A room stay's rent categories with their discount, the admission's copay and the room type's tax.</summary>
        Public Function GetCategoryWiseDetl(ByVal rmSlno As String, ByVal ipNo As String, ByVal rtCode As String, ByVal occupBy As String, ByVal filter As String) As DataTable
            ' The copay column is exposed as ip_copaymentoer, and readers must use that name. The
            ' room type is joined on the given rtCode, so an unknown code leaves the tax columns
            ' null. The filter argument is unused.
            Return Db.Query("SELECT d.rpc_scheme, d.rdn_amount, d.rdn_discountper, a.ip_copaymentper AS ip_copaymentoer, rt.rmn_taxper, rt.rmn_taxsplitper, rt.rmc_taxonnet " &
                            "FROM room_rent_detail d JOIN room_occupancy o ON o.rm_slno = d.rm_slno AND o.rmc_occupby = d.rmc_occupby JOIN admission a ON a.ipno = o.ipno " &
                            "LEFT JOIN room_type rt ON rt.rt_code = @p2 WHERE d.rm_slno::text = @p0 AND o.ipno = @p1 AND d.rmc_occupby = @p3 ORDER BY d.rpc_scheme",
                            rmSlno, ipNo, rtCode, occupBy)
        End Function

        ''' <summary>
        ''' Saves in one transaction which room stays and bill lines the package covers, splitting a
        ''' stay where its "E" and "N" rows say, and the package's approved amount and reason.
        ''' Returns "True", or "False" when anything fails.
        ''' </summary>
        Public Function SavePatientPackageBillDetails(ByVal list As List(Of PatientPackageBillDto), ByVal reason As String, ByVal pkCode As String, ByVal totalAmt As Double, ByVal ipNo As String) As String
            ' Any exception skips the commit, is logged, and gives "False".
            Try
                Using connection As NpgsqlConnection = Db.Open()
                    Using transaction As NpgsqlTransaction = connection.BeginTransaction()
                        ' First takes this package off every bill line of the admission; lines
                        ' still in the list get it back below, so lines that are no longer listed
                        ' end up uncovered. Room stays are not reset here.
                        Db.Command(connection, "UPDATE bill_line SET pk_code = NULL WHERE ipno = @p0 AND pk_code = @p1", {ipNo, pkCode}).ExecuteNonQuery()
                        For Each item As PatientPackageBillDto In list
                            ' Date.MinValue marks "no release" and becomes Nothing, which
                            ' Db.Command sends as DBNull.
                            Dim released As Object = If(item.ReleaseDate = Date.MinValue, Nothing, item.ReleaseDate)
                            ' Joins type and split marker: "ROM"&"" is "ROM", "ROM"&"E" is "ROME",
                            ' "ROM"&"N" is "ROMN". Every other type goes to Case Else whatever its
                            ' Addrow.
                            Select Case item.Transtype & item.Addrow
                                Case "ROM", "ROME"
                                    ' An empty Pkcode clears the stay's package through NULLIF.
                                    ' Only for an "E" row are the release date and type
                                    ' overwritten, which ends the covered part at the split point.
                                    Db.Command(connection, "UPDATE room_occupancy SET pk_code = NULLIF(@p3::text, ''), " &
                                               "rmd_relesedate = CASE WHEN @p4 = 'E' THEN @p5::timestamp ELSE rmd_relesedate END, " &
                                               "rmc_relesetype = CASE WHEN @p4 = 'E' THEN @p6::text ELSE rmc_relesetype END " &
                                               "WHERE ipno = @p0 AND rm_slno::text = @p1 AND rmc_occupby = @p2",
                                               {ipNo, item.Billslno, item.Occupby, item.Pkcode, item.Addrow, released, item.ReleaseType}).ExecuteNonQuery()
                                Case "ROMN"
                                    ' Creates the follow-on stay. It copies the original stay's
                                    ' bed, room type and patient type, starts it at OccupDate and
                                    ' returns the new serial. These copied columns are not changed
                                    ' by the "E" update, so the order of the "E" and "N" rows in
                                    ' the list does not matter.
                                    Dim newSlno As Object = Db.Command(connection, "INSERT INTO room_occupancy (rmc_occupby, ipno, bd_code, rmc_rtcode, rmd_occupdate, rmd_relesedate, rmc_relesetype, patienttype, pk_code) " &
                                               "SELECT rmc_occupby, ipno, bd_code, rmc_rtcode, @p3, @p4::timestamp, @p5::text, patienttype, NULLIF(@p6::text, '') FROM room_occupancy " &
                                               "WHERE ipno = @p0 AND rm_slno::text = @p1 AND rmc_occupby = @p2 RETURNING rm_slno",
                                               {ipNo, item.Billslno, item.Occupby, item.OccupDate, released, item.ReleaseType, item.Pkcode}).ExecuteScalar()
                                    ' Copies each rent category and discount of the original stay
                                    ' to the new serial, so the follow-on is charged the same
                                    ' rates.
                                    Db.Command(connection, "INSERT INTO room_rent_detail (rm_slno, rmc_occupby, rpc_scheme, rdn_amount, rdn_discountper) " &
                                               "SELECT @p2, rmc_occupby, rpc_scheme, rdn_amount, rdn_discountper FROM room_rent_detail WHERE rm_slno::text = @p0 AND rmc_occupby = @p1",
                                               {item.Billslno, item.Occupby, newSlno}).ExecuteNonQuery()
                                Case Else
                                    ' An empty line Pkcode falls back to the package being saved.
                                    ' SVC is mapped to the stored SVR category. Each optional key
                                    ' narrows the match only when it is Nothing-free. Nothing
                                    ' becomes DBNull and matches any value, while "" must equal
                                    ' the stored value.
                                    Db.Command(connection, "UPDATE bill_line SET pk_code = COALESCE(NULLIF(@p1::text, ''), @p2) WHERE ipno = @p0 AND category = @p3 AND bill_slno = @p4 " &
                                               "AND (@p5::text IS NULL OR item_code = @p5) AND (@p6::text IS NULL OR bill_cnt = @p6) AND (@p7::text IS NULL OR doc_type = @p7) " &
                                               "AND (@p8::text IS NULL OR itc_slno = @p8) AND (@p9::text IS NULL OR itc_docno = @p9)",
                                               {ipNo, item.Pkcode, pkCode, If(item.Transtype = "SVC", "SVR", item.Transtype), item.Billslno,
                                                item.Itemcode, item.Billcnt, item.Doctype, item.Itcslno, item.Itcdocno}).ExecuteNonQuery()
                            End Select
                        Next
                        ' No updated row means the package is not applied to this admission.
                        ' Returning inside the Using disposes the transaction uncommitted, so
                        ' every change above is discarded.
                        If Db.Command(connection, "UPDATE patient_package SET appamount = @p2, reason = @p3, saved_at = now() WHERE ipno = @p0 AND pk_code = @p1",
                                      {ipNo, pkCode, totalAmt, reason}).ExecuteNonQuery() = 0 Then
                            Return "False"
                        End If
                        ' Committed only after every line and the package row are written, so a
                        ' partial save never persists.
                        transaction.Commit()
                    End Using
                End Using
                Return "True"
            Catch ex As Exception
                Dim _genFun As New GenFunction
                ' Records the method name and message. AddToLogFile swallows its own failures, so
                ' this path still reaches the return.
                _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message, ex, "", "")
                Return "False"
            End Try
        End Function
    End Class
End Namespace
