' Builds the package-billing view of an inpatient's charges. For the selected package it loads
' room stays, services, visits, bills, pharmacy and surgery lines, checks each line against the
' package's remaining quantities, and marks it as inside or outside the package before binding it
' to that section's repeater. Each section fetches its package quantity table once and lowers its
' Qty column as lines use it up, so the order of the source rows decides which lines fall inside
' the package. Only an empty mode rebuilds the tables and writes the authorised totals. A mode of
' ROM, SVR, VST, BIL, PHB or SUR, or an empty one (which shows room), then shows that section's
' panels and sums the repeater's hidden gross, discount and net fields into its total boxes. The
' shared flags and row counter are reset between sections so that one section's state does not
' carry into the next.
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web

Partial Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

#Region " Private Methods "
    ''' <summary>
    ''' Fills the package-billing repeaters and their totals. An empty sMode rebuilds every section
    ''' from the data layer and then shows room. ROM, SVR, VST, BIL, PHB or SUR only switches the
    ''' visible panel and re-sums the rows already bound to that repeater. Every exception is caught
    ''' and logged at the end, so callers never see one, and the page keeps whatever was bound
    ''' before the failure.
    ''' </summary>
    Public Sub LoadTransactionData(ByVal sMode As String)
        Try
            Dim ipbillbll As New IpDischargeBillBLL
            Dim objApprox As New ApproximateBLL
            ' dt and dtPackage are reused by every section: dt holds the source lines and
            ' dtPackage holds that section's package quantities.
            Dim dt As DataTable = New DataTable
            Dim dtPackage As DataTable = New DataTable
            Dim PkStdate As Date
            Dim drow As DataRow
            Dim newsvcbill As Boolean
            Dim moveNext As Boolean
            Dim taxperc As Double
            Dim taxamt As Double
            Dim stdate As String
            Dim enddate As String
            Dim rowPkcode As String = ""
            ' pkstr is the package being billed, and each line's own package code is compared
            ' against it. When pkstr is empty, an untagged line (code "") also equals it and is
            ' treated as already tagged with the package.
            Dim pkstr As String = hidPkcode.Value
            Dim billdate As String
            Dim bedVal As Double
            Dim Amount As Double
            ' totalAmt sums only lines already tagged with pkstr. totalauthamount sums every line
            ' placed in the package, including lines that just used up quota. Both are written to
            ' hidden fields at the end of an empty-mode load.
            Dim totalAmt As Double = 0
            Dim totalauthamount As Double = 0
            ' dline stays True only while every line of the current section lands in the package.
            ' Any excluded line clears it, and after binding it decides whether the section's
            ' header checkboxes are ticked.
            Dim dline As Boolean = True
            Dim includemed As Boolean
            Dim includeproc As Boolean
            Dim excludeall As Boolean
            ' serv_count is the current line's quantity still to place. gen_count is the quantity
            ' left on the package row being tested.
            Dim serv_count As Integer
            Dim gen_count As Integer
            Dim afterdisc As Double
            ' day carries the room days across the two passes of a stay that the package covers
            ' only in part.
            Dim day As Integer
            ' s_NoOfRows numbers the rows of the section being built and restarts at 0 for each
            ' section.
            Dim s_NoOfRows As Integer

            ' Medicines and procedures count as included only for the exact value Y; any other
            ' text, including empty, means not included.
            If hidincludemedvalue.Value = "Y" Then
                includemed = True
            Else
                includemed = False
            End If
            If hidincludeprocvalue.Value = "Y" Then
                includeproc = True
            Else
                includeproc = False
            End If
            ' excludeall gates all quota matching below. It is true only when the hidden field
            ' holds exactly the text 0. An empty-mode load later overwrites that field with the
            ' formatted total of tagged lines, and the next call reads that value instead.
            If hidTotAppamount.Value = "0" Then
                excludeall = True
            Else
                excludeall = False
            End If
            ' newsvcbill marks that the current line has just matched a package quota row.
            ' moveNext marks that a room stay ran past its quota and needs a continuation row.
            ' Both are cleared again after each section.
            newsvcbill = False
            moveNext = False
            s_NoOfRows = 0
            ''''''''''''''''''''''''' Room detl '''''''''''''''''''''''''
            If sMode = "" Then
                Dim SDate As Date
                Dim Edate As Date
                Dim Roomrentdtl As DataTable
                Dim baserenthr As String
                Dim halfdayflag As String
                Dim TimeReleaseDate As Date
                Dim TimeOccupDate As Date
                Dim GraceTime As TimeSpan
                Dim ReleaseTime As TimeSpan
                Dim TotHours As Double
                Dim decSingleBypercentage As Decimal
                Dim BaseHourcalctype As String
                Dim totalrentamount As Double
                Dim Roomrentamountdetls As DataTable
                Dim strRoomrentamount As String
                Dim roomdays As String
                Dim Datediffdays As Decimal
                Dim RoundedDays As Double
                Dim ExtraHours As Double
                Dim roomcons As String
                Dim RoomTax As Double
                Dim totroomdiscountamt As Double
                Dim discountamt As Double
                Dim recoveryamt As Double
                Dim diffamountroom As Double
                Dim TotDiscount As Double

                dt = New DataTable
                Dim ParamDtlROMDS As New DataTable
                Dim RomHalfDayStr As String
                Dim RomGraceHrStr As String
                ' The hospital code held in session selects the inpatient parameters. If that
                ' session value is missing, ToString throws, and the whole load ends in the catch
                ' block.
                ParamDtlROMDS = objApprox.GetIPParamDetails(Session("HoCode").ToString())
                If ParamDtlROMDS.Rows.Count > 0 Then
                    ' The defaults apply only when a column is null: N for half-day rent and 2
                    ' grace hours. If the parameter table has no rows, both strings stay Nothing,
                    ' which never equals N, so the grace-day rule further down is skipped.
                    RomHalfDayStr = IIf(IsDBNull(ParamDtlROMDS.Rows(0)("IPC_HALFDAYROOMRENT")), "N", ParamDtlROMDS.Rows(0)("IPC_HALFDAYROOMRENT"))
                    RomGraceHrStr = IIf(IsDBNull(ParamDtlROMDS.Rows(0)("IPN_GRACEHOUR")), "2", ParamDtlROMDS.Rows(0)("IPN_GRACEHOUR"))
                End If

                Dim dtrmdiscount As DataTable = New DataTable
                Dim roomrentamount As Decimal = 0
                Dim totnet As Decimal = 0
                Dim totaltax As Decimal = 0
                Dim totSinglebypercentage As Decimal = 0
                Dim totrent As Decimal = 0
                Dim Roomdiscountamount As Decimal = 0
                Dim totalroomtax As Double = 0.0
                Dim totroomtax As Double = 0.0

                ' Columns added without a type are String columns, so every number stored in this
                ' grid is kept as text and is parsed back later with Convert or Val.
                dt.Columns.Add("Slno")
                dt.Columns.Add("Bdc_No")
                dt.Columns.Add("Rtc_Desc")
                dt.Columns.Add("Rmd_Occupdate")
                dt.Columns.Add("Rmd_Relesedate")
                dt.Columns.Add("Releasetype")
                dt.Columns.Add("Rt_Code")
                dt.Columns.Add("OccupBy")
                dt.Columns.Add("Rm_Slno")
                dt.Columns.Add("Patienttype")
                dt.Columns.Add("Days")
                dt.Columns.Add("Rent")
                dt.Columns.Add("Discount")
                dt.Columns.Add("TotalNet")
                dt.Columns.Add("TotalTax")
                dt.Columns.Add("Pk_Code")
                dt.Columns.Add("Pkc_Status")
                dt.Columns.Add("Pkc_Enable")
                dt.Columns.Add("Pkc_Color")
                dt.Columns.Add("Addrow")

                ' SDate is the admission date and Edate is today's date. They are only compared
                ' with each other, to detect a patient admitted today.
                _genFun.ConvertToDate(txtAdmissionDate.Value, SDate, "dd/MM/yyyy")
                _genFun.ConvertToDate(CStr(Date.Now.Date), Edate, "dd/MM/yyyy")
                ' There is one row per room stay of the patient as of today. Each row becomes one
                ' grid row, or two when a package quota splits the stay.
                Roomrentdtl = ipbillbll.GetPatientRommRentDetails("", "", hidIpno.Value, Session("HoCode").ToString(), Date.Now.Date, "")
                ' These are the room-type days left under the package. Qty is made writable
                ' because the loop below lowers it in place as stays use it, so an earlier stay
                ' draws on the quota before a later one.
                dtPackage = ipbillbll.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "ROM")
                dtPackage.Columns("Qty").ReadOnly = False

                If Roomrentdtl.Rows.Count > 0 Then
                    Dim j As Integer = 0
                    For j = 0 To Roomrentdtl.Rows.Count - 1
                        ' The per-stay accumulators are reset here once per stay, not once per row
                        ' emitted by the Do loop.
                        totalrentamount = 0
                        TotDiscount = 0
                        taxamt = 0
                        totroomdiscountamt = 0
                        totroomtax = 0
                        ' The loop runs once per stay, or twice when the package covers only part
                        ' of it. The first pass emits the covered days and sets moveNext; the
                        ' second pass emits the remaining days and clears it.
                        Do
                            drow = dt.NewRow()
                            ' Slno counts emitted rows, so both halves of a split stay get their
                            ' own serial.
                            drow("Slno") = s_NoOfRows + 1
                            drow("Bdc_No") = Roomrentdtl.Rows(j)("Bdc_No").ToString()
                            drow("Rtc_Desc") = Roomrentdtl.Rows(j)("Rtc_Desc").ToString()
                            drow("OccupBy") = Roomrentdtl.Rows(j)("Rmc_Occupby").ToString()
                            drow("Rmd_Occupdate") = Roomrentdtl.Rows(j)("Rmd_Occupdate").ToString()
                            drow("Rmd_Relesedate") = Roomrentdtl.Rows(j)("Rmd_Relesedate").ToString()
                            drow("Patienttype") = Roomrentdtl.Rows(j)("Patienttype").ToString()
                            drow("Rt_Code") = Roomrentdtl.Rows(j)("Rmc_Rtcode").ToString()
                            drow("Rm_Slno") = Roomrentdtl.Rows(j)("Rm_Slno").ToString()
                            ' On the first pass this value is a placeholder that is overwritten
                            ' further down. On the second pass, day already holds the days left
                            ' after the package portion.
                            drow("Days") = day
                            ' Each discount row for the stay adds its percentage of roomrentamount
                            ' to TotDiscount, which is added to Roomdiscountamount after the loop.
                            dtrmdiscount = ipbillbll.GetRMDiscount(Roomrentdtl.Rows(j)("Rm_Slno").ToString(), hidIpno.Value)
                            If dtrmdiscount.Rows.Count > 0 Then
                                For d = 0 To dtrmdiscount.Rows.Count - 1
                                    TotDiscount = TotDiscount + Convert.ToDouble(roomrentamount * Convert.ToDecimal(dtrmdiscount.Rows(d)("rdn_discountper").ToString()) / 100)
                                Next
                            End If
                            ' An empty base hour is treated as 0, so baserenthr is never empty
                            ' from here on.
                            baserenthr = objApprox.GetRommRentBaseHour
                            If baserenthr = "" Then
                                baserenthr = "0"
                            End If
                            ' The occupation and release times are parsed as day/month/year with a
                            ' 12-hour clock, and every day count below is derived from them.
                            _genFun.ConvertToDate(drow("Rmd_Occupdate"), TimeOccupDate, "dd/MM/yyyy hh:mm:ss tt")
                            _genFun.ConvertToDate(drow("Rmd_Relesedate"), TimeReleaseDate, "dd/MM/yyyy hh:mm:ss tt")
                            strRoomrentamount = ""
                            ' The per-day rent and the charged days come from the data layer. The
                            ' rent text is replaced further down when category rows exist, and
                            ' roomdays may be raised by the grace-hour or half-day rules.
                            strRoomrentamount = ipbillbll.GetPatientRommRentAmount(Roomrentdtl.Rows(j)("RM_SLNO").ToString(), Roomrentdtl.Rows(j)("RMC_OCCUPBY").ToString(), hidIpno.Value, Session("HoCode").ToString())
                            roomdays = ""
                            roomdays = ipbillbll.GetPatientRommRentDays(Roomrentdtl.Rows(j)("RM_SLNO").ToString(), Roomrentdtl.Rows(j)("RMC_OCCUPBY").ToString(), hidIpno.Value, Session("HoCode").ToString())
                            BaseHourcalctype = objApprox.GetRoomRentBaseHr().ToString()
                            ' halfdayflag is the bed's own half-day setting, read for each stay.
                            halfdayflag = ipbillbll.GetIsHalfDayFromBed(Roomrentdtl.Rows(j)("BD_CODE").ToString()).ToString()

                            ' This extra-day rule applies to stays with release type D and
                            ' occupant P when half-day rent is off both in the parameters and for
                            ' the bed. If the stay spans different dates and the occupation time
                            ' of day is earlier than the release time, one day is added when
                            ' occupation plus the grace hours still falls in an earlier clock
                            ' hour. Example with 2 grace hours: in at 10:00 and out at 14:00 two
                            ' days later gives 12 < 14, so a day is added; out at 11:00 adds none.
                            If RomHalfDayStr = "N" And Roomrentdtl.Rows(j)("RMC_RELESETYPE").ToString() = "D" And Roomrentdtl.Rows(j)("RMC_OCCUPBY").ToString() = "P" And halfdayflag = "N" Then
                                If Not TimeOccupDate.Date = TimeReleaseDate.Date Then
                                    If TimeOccupDate.TimeOfDay < TimeReleaseDate.TimeOfDay Then
                                        GraceTime = TimeOccupDate.AddHours(RomGraceHrStr).TimeOfDay
                                        ReleaseTime = TimeReleaseDate.TimeOfDay
                                        If TimeOccupDate.AddHours(RomGraceHrStr).TimeOfDay.Hours < TimeReleaseDate.TimeOfDay.Hours Then
                                            ' roomdays is a String, so the sum is turned back into
                                            ' text, and later lines rely on implicit conversion
                                            ' between strings and numbers.
                                            roomdays = Convert.ToDecimal(roomdays) + 1
                                        End If

                                    End If
                                End If
                            End If

                            ' A same-day admission with release type D, zero counted days and
                            ' base-hour type 0 is charged one day instead of none.
                            If roomdays = 0 And SDate = Edate And Roomrentdtl.Rows(j)("RMC_RELESETYPE").ToString() = "D" And Convert.ToDouble(BaseHourcalctype) = 0 Then
                                roomdays = 1
                            End If
                            ' A null release date means the stay is still open. The release time
                            ' is then taken from the base-hour setting and parsed in the same
                            ' format as the stored dates.
                            If IsDBNull(Roomrentdtl.Rows(j)("RMD_RELESEDATE")) Then
                                TimeReleaseDate = objApprox.GetRommRentBaseHour()
                                If Not baserenthr = "" Then
                                    _genFun.ConvertToDate(baserenthr, TimeReleaseDate, "dd/MM/yyyy hh:mm:ss tt")
                                End If
                            End If

                            ' ExtraHours is the value the half-day rule reads. Example: a stay of
                            ' 2 days 5 hours 30 minutes gives TotalHours 53.5, so TotHours is 53,
                            ' ExtraHours is 5.5 and RoundedDays is 2.
                            Datediffdays = Math.Floor(DateDiff(DateInterval.Day, TimeOccupDate.Date, TimeReleaseDate.Date))
                            TotHours = Math.Floor((TimeReleaseDate - TimeOccupDate).TotalHours)
                            ExtraHours = (TimeReleaseDate - TimeOccupDate).TotalHours Mod 24
                            RoundedDays = Math.Round((TimeReleaseDate - TimeOccupDate).TotalDays)

                            ' The bed's room type decides whether a part day is charged as half a
                            ' day.
                            roomcons = objApprox.GetRoomTypeCalc(Roomrentdtl.Rows(j)("bd_code"))
                            decSingleBypercentage = 0
                            ' ExtraHours holds the hours of the stay past its whole days.
                            If roomcons = "Y" Then
                                ' Half a day is added when the leftover is at most 12 whole hours
                                ' and has a non-zero minute part. With 5.5 extra hours, Hours is 5
                                ' and Minutes is 30, so 2 days become 2.5. Exactly 5.0 extra hours
                                ' has Minutes 0 and adds nothing.
                                If TimeSpan.FromHours(ExtraHours).Hours <= 12 And TimeSpan.FromHours(ExtraHours).Minutes <> 0 Then
                                    bedVal = 0.5
                                    roomdays = Convert.ToDouble(roomdays) + bedVal
                                End If
                            End If

                            ' On the second pass of a split stay, the row runs from the release
                            ' minus the days left up to the real release. Its Days stays at the
                            ' remainder already set, and AddRow N marks it as the continuation.
                            If moveNext = True Then
                                drow("Rmd_Occupdate") = _genFun.GetDateString(TimeReleaseDate.AddDays(-day), "dd/MM/yyyy hh:mm:ss tt")
                                drow("Rmd_Relesedate") = Roomrentdtl.Rows(j)("Rmd_Relesedate").ToString()
                                moveNext = False
                                drow("AddRow") = "N"
                                drow("Releasetype") = Roomrentdtl.Rows(j)("RMC_RELESETYPE").ToString()
                            Else
                                ' On the first pass the grid shows roomdays as it is, while day
                                ' takes CInt of it. CInt rounds halves to even, so 2.5 gives day 2
                                ' and 3.5 gives day 4.
                                drow("Days") = roomdays
                                day = CInt(roomdays)
                            End If
                            Dim strschemeCondi As String
                            strschemeCondi = "'"
                            Dim decTotalRmamount As Decimal = 0
                            Roomrentamountdetls = New DataTable
                            ' These are the category rows for this stay, with the stay serial
                            ' passed wrapped in single quotes and Date.MinValue for both dates.
                            ' Their rdn_amount values are summed into a per-day rent that replaces
                            ' the amount fetched earlier.
                            Roomrentamountdetls = objApprox.GetCategoryForRoomRentForSummary(hidIpno.Value, Session("HoCode").ToString(), strschemeCondi + Roomrentdtl.Rows(j)("RM_SLNO").ToString + strschemeCondi, Roomrentdtl.Rows(j)("RMC_OCCUPBY").ToString, Date.MinValue, Date.MinValue)
                            If Roomrentamountdetls.Rows.Count > 0 Then
                                For r = 0 To Roomrentamountdetls.Rows.Count - 1
                                    totalrentamount = totalrentamount + Convert.ToDouble(Roomrentamountdetls.Rows(r)("rdn_amount").ToString())
                                Next

                                strRoomrentamount = totalrentamount
                            End If
                            taxamt = CDbl(roomrentamount.ToString.Trim)
                            ' A stay with no rent shows 0.00. FormatNumber uses decCount decimals
                            ' and no digit grouping, which keeps the text readable by Convert and
                            ' Val later on; Val would stop at a thousands separator.
                            If strRoomrentamount = "" Then
                                drow("Rent") = "0.00"
                                strRoomrentamount = "0.00"
                            Else
                                drow("Rent") = FormatNumber(Convert.ToDecimal(strRoomrentamount.ToString.Trim), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            End If

                            ' Clearing the sum lets the second pass of a split stay add the
                            ' category rows afresh instead of on top of the first pass.
                            totalrentamount = 0
                            ' A null package code counts as untagged.
                            rowPkcode = IIf(IsDBNull(Roomrentdtl.Rows(j)("Pk_Code")), "", Roomrentdtl.Rows(j)("Pk_Code"))
                            ' Only untagged stays, or stays already tagged with this package, can
                            ' draw on the quota, and only while excludeall is set. The first
                            ' package row with the same room type and quota left is used, and the
                            ' search then stops.
                            If (rowPkcode = "" Or rowPkcode = pkstr) And excludeall = True Then
                                For pcount = 0 To dtPackage.Rows.Count - 1
                                    gen_count = CInt(dtPackage.Rows(pcount)("Qty"))
                                    If dtPackage.Rows(pcount)("Rt_Code") = Roomrentdtl.Rows(j)("Rmc_Rtcode") And gen_count > 0 Then
                                        ' When the stay is longer than the quota, the first row
                                        ' takes all the remaining quota days. Its release is moved
                                        ' back by the days left, it is marked T with AddRow E, and
                                        ' moveNext triggers the continuation row. Example: a 5-day
                                        ' stay against 3 quota days gives a 3-day row, quota 0 and
                                        ' day 2, then a 2-day row.
                                        If day > gen_count Then
                                            drow("Days") = gen_count
                                            dtPackage.Rows(pcount)("Qty") = 0
                                            day = day - gen_count
                                            drow("Rmd_Occupdate") = Roomrentdtl.Rows(j)("Rmd_Occupdate").ToString()
                                            drow("Rmd_Relesedate") = _genFun.GetDateString(TimeReleaseDate.AddDays(-day), "dd/MM/yyyy hh:mm:ss tt")
                                            drow("Releasetype") = "T"
                                            dtPackage.AcceptChanges()
                                            drow("Addrow") = "E"
                                            moveNext = True
                                        ElseIf gen_count > day Then
                                            drow("Days") = day
                                            dtPackage.Rows(pcount)("Qty") = gen_count - day
                                            dtPackage.AcceptChanges()
                                        Else
                                            drow("Days") = day
                                            dtPackage.Rows(pcount)("Qty") = 0
                                            dtPackage.AcceptChanges()
                                        End If
                                        ' newsvcbill is set in every branch, so the row is placed
                                        ' in the package below even when it was untagged.
                                        newsvcbill = True
                                        Exit For
                                    End If
                                Next
                            End If
                            ' The row net is Days times the formatted Rent; for example, 3 days at
                            ' 1500.00 gives 4500.00. On a split stay each row uses its own Days.
                            drow("TotalNet") = FormatNumber(Convert.ToDecimal(Convert.ToDouble(drow("Days")) * Convert.ToDouble(drow("Rent"))), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            Dim Roomrentdetls As New DataTable
                            ' The category-wise rows for the stay drive discount, co-pay recovery
                            ' and tax. Each amount is roomdays times the category amount, so it
                            ' covers the whole stay rather than the Days of one split row.
                            Roomrentdetls = ipbillbll.GetCategoryWiseDetl(Roomrentdtl.Rows(j)("RM_SLNO"), hidIpno.Value, CStr(drow("RT_CODE")), CStr(drow("OccupBy")), "")
                            If Roomrentdetls.Rows.Count > 0 Then
                                For r = 0 To Roomrentdetls.Rows.Count - 1
                                    Dim objRoomRent As New RoomRentdetlDto
                                    objRoomRent.rpcscheme = IIf(IsDBNull(Roomrentdetls.Rows(r)("RPC_SCHEME")), Nothing, Roomrentdetls.Rows(r)("RPC_SCHEME"))
                                    objRoomRent.rdnamount = IIf(IsDBNull(Roomrentdetls.Rows(r)("RDN_AMOUNT")), Nothing, Roomrentdetls.Rows(r)("RDN_AMOUNT"))

                                    objRoomRent.discountperc = IIf(IsDBNull(Roomrentdetls.Rows(r)("RDN_DISCOUNTPER")), Nothing, Roomrentdetls.Rows(r)("RDN_DISCOUNTPER"))
                                    objRoomRent.coperc = IIf(IsDBNull(Roomrentdetls.Rows(r)("IP_COPAYMENTOER")), Nothing, Roomrentdetls.Rows(r)("IP_COPAYMENTOER"))
                                    objRoomRent.Taxper = IIf(IsDBNull(Roomrentdetls.Rows(r)("RMN_TAXPER")), Nothing, Roomrentdetls.Rows(r)("RMN_TAXPER"))
                                    objRoomRent.Taxsplitper = IIf(IsDBNull(Roomrentdetls.Rows(r)("RMN_TAXSPLITPER")), Nothing, Roomrentdetls.Rows(r)("RMN_TAXSPLITPER"))

                                    objRoomRent.Taxonnet = IIf(IsDBNull(Roomrentdetls.Rows(r)("RMC_TAXONNET")), Nothing, Roomrentdetls.Rows(r)("RMC_TAXONNET"))

                                    ' taxperc is the category's tax rate, converted to a number
                                    ' for the tax computed after the discount.
                                    taxperc = Convert.ToDouble(objRoomRent.Taxper)
                                    taxamt = Convert.ToDouble(objRoomRent.Taxsplitper)

                                    Dim roomrentdiscountamount As Double = Convert.ToDouble(roomdays) * Convert.ToDouble(objRoomRent.rdnamount)
                                    ' When hidInsslno is non-empty, hidCopaybased sets the order
                                    ' of discount and co-pay; when it is empty, both are taken
                                    ' from the gross as in mode G. Example with gross 1000, 10%
                                    ' discount and 20% co-pay: G gives discount 100 and recovery
                                    ' 200; N gives discount 100, then recovery of 20% of 900,
                                    ' which is 180; D gives recovery 200, then discount of 10% of
                                    ' 800, which is 80. Any other mode keeps the previous row's
                                    ' amounts.
                                    If hidInsslno.Value <> "" Then
                                        If hidCopaybased.Value = "G" Then
                                            discountamt = roomrentdiscountamount * Convert.ToDouble(objRoomRent.discountperc) / 100
                                            recoveryamt = roomrentdiscountamount * Convert.ToDouble(objRoomRent.coperc) / 100
                                            diffamountroom = roomrentdiscountamount - discountamt
                                        ElseIf hidCopaybased.Value = "N" Then
                                            discountamt = roomrentdiscountamount * Convert.ToDouble(objRoomRent.discountperc) / 100
                                            diffamountroom = roomrentdiscountamount - discountamt
                                            recoveryamt = diffamountroom * Convert.ToDouble(objRoomRent.coperc) / 100
                                        ElseIf hidCopaybased.Value = "D" Then
                                            recoveryamt = roomrentdiscountamount * Convert.ToDouble(objRoomRent.coperc) / 100
                                            discountamt = (roomrentdiscountamount - recoveryamt) * Convert.ToDouble(objRoomRent.discountperc) / 100
                                            diffamountroom = roomrentdiscountamount - discountamt
                                        End If
                                    Else
                                        discountamt = roomrentdiscountamount * Convert.ToDouble(objRoomRent.discountperc) / 100
                                        recoveryamt = roomrentdiscountamount * Convert.ToDouble(objRoomRent.coperc) / 100
                                        diffamountroom = roomrentdiscountamount - discountamt
                                    End If
                                    ' The room type's tax rate, on the amount after discount when
                                    ' its tax is on net.
                                    RoomTax = IIf(objRoomRent.Taxonnet = "Y", diffamountroom, roomrentdiscountamount) * taxperc / 100
                                    ' With a 12% rate, a gross of 1000 and a net of 900, tax on
                                    ' net adds 108 and tax on gross adds 120. Each category's tax
                                    ' and discount then add to the stay's running sums.
                                    totalroomtax = totalroomtax + RoomTax
                                    totroomtax = totroomtax + RoomTax
                                    totroomdiscountamt = totroomdiscountamt + discountamt
                                Next
                            End If
                            ' TotalTax and Discount show the stay's sums across all category rows,
                            ' and both are formatted without grouping.
                            drow("TotalTax") = FormatNumber(totroomtax, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            drow("Discount") = FormatNumber(totroomdiscountamt, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                            ' A row is placed in the package if it already carries pkstr or has
                            ' just used quota. Only rows already tagged with pkstr get the colour
                            ' flag and count toward totalAmt; every placed row counts toward
                            ' totalauthamount.
                            If rowPkcode = pkstr Or newsvcbill = True Then
                                If rowPkcode = pkstr Then
                                    drow("Pkc_Color") = "Y"
                                    totalAmt = totalAmt + Val(drow("TotalNet"))
                                End If
                                drow("Pkc_Status") = "Y"
                                drow("Pkc_Enable") = "Y"
                                drow("Pk_Code") = pkstr
                                totalauthamount = totalauthamount + Val(drow("TotalNet"))
                                newsvcbill = False
                            Else
                                ' Rows outside the package keep their own code and clear dline.
                                ' Pkc_Enable is Y only when the row has no package code, so rows
                                ' tied to another package are marked N.
                                dline = False
                                drow("Pkc_Color") = "N"
                                drow("Pk_Code") = rowPkcode
                                drow("Pkc_Status") = "N"
                                drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                            End If
                            dt.Rows.Add(drow)
                            s_NoOfRows = s_NoOfRows + 1
                        Loop Until moveNext = False
                        totrent = totrent + CDbl(strRoomrentamount)
                        Roomdiscountamount = Roomdiscountamount + TotDiscount
                        totnet = totnet + Convert.ToDouble(drow("TotalNet"))
                        totaltax = totaltax + Convert.ToDouble(drow("TotalTax"))
                        totSinglebypercentage = totSinglebypercentage + Convert.ToDouble(drow("Discount"))
                    Next

                    ' The header checkboxes sit in the first child control of the repeater. Here
                    ' the box is ticked only when no room row was left outside the package.
                    rptRomDetl.DataSource = dt
                    rptRomDetl.DataBind()
                    If dline = True Then
                        CType(rptRomDetl.Controls(0).FindControl("chkRomInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If 'if mode
            ''''''''''''''''''''''''''' Room detl '''''''''''''''''''''''''
            s_NoOfRows = 0
            ' The flags and the serial counter are reset so that room state does not carry into
            ' services.
            moveNext = False
            newsvcbill = False
            dline = True

            ''''''''''''''''''''''''''' Svc det '''''''''''''''''''''''''
            If sMode = "" Then
                Dim SDate As Date
                Dim EdateCalc As Date

                Dim dtSvcDetl As New DataTable
                dtSvcDetl.Columns.Add("Slno")
                dtSvcDetl.Columns.Add("BillDate")
                dtSvcDetl.Columns.Add("BillNo")
                dtSvcDetl.Columns.Add("BillslNo")
                dtSvcDetl.Columns.Add("Itemcode")
                dtSvcDetl.Columns.Add("Item")
                dtSvcDetl.Columns.Add("Category")
                dtSvcDetl.Columns.Add("Progroup")
                dtSvcDetl.Columns.Add("Qty")
                dtSvcDetl.Columns.Add("Gross")
                dtSvcDetl.Columns.Add("Discount")
                dtSvcDetl.Columns.Add("Net")
                dtSvcDetl.Columns.Add("Pk_Code")
                dtSvcDetl.Columns.Add("Pkc_Status")
                dtSvcDetl.Columns.Add("Pkc_Enable")
                dtSvcDetl.Columns.Add("Pkc_Color")
                ' These are the billed service lines and this package's service quotas. Qty is
                ' made writable for the same in-place lowering used for rooms.
                dt = ipbillbll.GetPackageBillingDetails(hidIpno.Value, "SVR")
                dtPackage = ipbillbll.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "SVR")
                dtPackage.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then
                    For g = 0 To dt.Rows.Count - 1
                        drow = dtSvcDetl.NewRow()
                        ' Val reads the leading number of the quantity and gives 0 when there is
                        ' none, and CInt then makes it whole.
                        serv_count = CInt(Val(dt.Rows(g)("Qty")))
                        drow("Slno") = s_NoOfRows + 1
                        drow("BillDate") = dt.Rows(g)("Billdate")
                        drow("BillNo") = dt.Rows(g)("Billno")
                        drow("Billslno") = dt.Rows(g)("Billslno")
                        drow("Itemcode") = dt.Rows(g)("Itemcode")
                        drow("Item") = dt.Rows(g)("Item")
                        drow("Category") = dt.Rows(g)("Category")
                        drow("Progroup") = dt.Rows(g)("Progroup")
                        drow("Qty") = serv_count
                        Amount = Val(dt.Rows(g)("Rate"))
                        afterdisc = Val(dt.Rows(g)("Discount"))
                        rowPkcode = IIf(IsDBNull(dt.Rows(g)("Pk_Code")), "", dt.Rows(g)("Pk_Code"))
                        ' A service matches quota when the package row carries the same item code,
                        ' the bill date falls within its start and end dates inclusive, and some
                        ' quantity remains. All dates are parsed as day/month/year.
                        If (rowPkcode = "" Or rowPkcode = pkstr) And excludeall = True Then
                            For pcount = 0 To dtPackage.Rows.Count - 1
                                gen_count = CInt(dtPackage.Rows(pcount)("Qty"))
                                stdate = dtPackage.Rows(pcount)("St_Date")
                                enddate = dtPackage.Rows(pcount)("End_Date")
                                _genFun.ConvertToDate(stdate, PkStdate, "dd/MM/yyyy")
                                _genFun.ConvertToDate(enddate, EdateCalc, "dd/MM/yyyy")
                                billdate = dt.Rows(g)("Billdate")
                                _genFun.ConvertToDate(billdate, SDate, "dd/MM/yyyy")
                                If dtPackage.Rows(pcount)("Pd_Code") = dt.Rows(g)("Itemcode") And SDate >= PkStdate And SDate <= EdateCalc And gen_count > 0 Then
                                    ' In every branch the row shows the full billed quantity and
                                    ' is placed in the package; only the quota left over differs.
                                    ' Example: a quota of 5 with 3 billed leaves 2, while 7 billed
                                    ' against 5 sets the quota to 0.
                                    If serv_count > gen_count Then
                                        drow("Qty") = serv_count
                                        dtPackage.Rows(pcount)("Qty") = 0
                                        serv_count = serv_count - gen_count
                                        dtPackage.AcceptChanges()
                                        moveNext = True
                                    ElseIf gen_count > serv_count Then
                                        drow("Qty") = serv_count
                                        dtPackage.Rows(pcount)("Qty") = gen_count - serv_count
                                        dtPackage.AcceptChanges()
                                    Else
                                        drow("Qty") = serv_count
                                        dtPackage.Rows(pcount)("Qty") = 0
                                        dtPackage.AcceptChanges()
                                    End If
                                    newsvcbill = True
                                    Exit For
                                End If
                            Next

                        End If
                        ' Gross is quantity times rate and net is gross less the line's discount.
                        ' For example, 3 × 250 with a discount of 50 gives 750.00 and 700.00.
                        drow("Gross") = FormatNumber(Val(drow("Qty")) * Amount, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Discount") = FormatNumber(Val(afterdisc), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Net") = FormatNumber(Val(drow("Qty")) * Amount - afterdisc, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        ' As with rooms, tagged rows count toward both totals, while lines that
                        ' only matched quota count toward totalauthamount alone.
                        If rowPkcode = pkstr Or newsvcbill = True Then
                            If rowPkcode = pkstr Then
                                drow("Pkc_Color") = "Y"
                                totalAmt = totalAmt + Val(drow("Net"))
                            End If
                            drow("Pk_Code") = pkstr
                            drow("Pkc_Status") = "Y"
                            drow("Pkc_Enable") = "Y"
                            totalauthamount = totalauthamount + Val(drow("Net"))
                            newsvcbill = False
                        Else
                            dline = False
                            drow("Pkc_Color") = "N"
                            drow("Pk_Code") = rowPkcode
                            drow("Pkc_Status") = "N"
                            drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                        End If
                        dtSvcDetl.Rows.Add(drow)
                        s_NoOfRows = s_NoOfRows + 1
                    Next
                    rptSvcDetl.DataSource = dtSvcDetl
                    rptSvcDetl.DataBind()
                    ' Both header checkboxes are ticked only when every service line ended up in
                    ' the package.
                    If dline = True Then
                        CType(rptSvcDetl.Controls(0).FindControl("chkSvcInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                        CType(rptSvcDetl.Controls(0).FindControl("chkNewSvcInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If
            s_NoOfRows = 0
            moveNext = False
            newsvcbill = False
            dline = True

            ''''''''''''''''''''''''''' Vst det '''''''''''''''''''''''''
            If sMode = "" Then
                Dim SDate As Date
                Dim EdateCalc As Date

                Dim dtVstDetl As New DataTable
                dtVstDetl.Columns.Add("Slno")
                dtVstDetl.Columns.Add("BillDate")
                dtVstDetl.Columns.Add("BillSlno")
                dtVstDetl.Columns.Add("VisitType")
                dtVstDetl.Columns.Add("Doctor")
                dtVstDetl.Columns.Add("Gross")
                dtVstDetl.Columns.Add("Discount")
                dtVstDetl.Columns.Add("Net")
                dtVstDetl.Columns.Add("Pk_Code")
                dtVstDetl.Columns.Add("Pkc_Status")
                dtVstDetl.Columns.Add("Pkc_Color")
                dtVstDetl.Columns.Add("Pkc_Enable")
                ' Visits take their gross, discount and net from the data layer unchanged and only
                ' reformat them. The quota rows are made writable so that matches can lower them.
                dt = ipbillbll.GetPackageBillingDetails(hidIpno.Value, "VST")
                dtPackage = ipbillbll.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "VST")
                dtPackage.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then
                    For g = 0 To dt.Rows.Count - 1
                        drow = dtVstDetl.NewRow()
                        ' Each visit counts as one unit.
                        serv_count = 1
                        ' Visit serials follow the source row index rather than s_NoOfRows.
                        drow("Slno") = g + 1
                        drow("BillDate") = dt.Rows(g)("Billdate")
                        drow("Billslno") = dt.Rows(g)("Billslno")
                        drow("VisitType") = dt.Rows(g)("Visittype")
                        drow("Doctor") = dt.Rows(g)("Doctor")
                        drow("Gross") = FormatNumber(Val(dt.Rows(g)("Gross")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Discount") = FormatNumber(Val(dt.Rows(g)("Discount")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Net") = FormatNumber(Val(dt.Rows(g)("Net")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        rowPkcode = IIf(IsDBNull(dt.Rows(g)("Pk_Code")), "", dt.Rows(g)("Pk_Code"))
                        If (rowPkcode = "" Or rowPkcode = pkstr) And excludeall = True Then
                            For pcount = 0 To dtPackage.Rows.Count - 1
                                gen_count = CInt(dtPackage.Rows(pcount)("Qty"))
                                stdate = dtPackage.Rows(pcount)("St_Date")
                                enddate = dtPackage.Rows(pcount)("End_Date")
                                _genFun.ConvertToDate(stdate, PkStdate, "dd/MM/yyyy")
                                _genFun.ConvertToDate(enddate, EdateCalc, "dd/MM/yyyy")
                                billdate = dt.Rows(g)("Billdate")
                                _genFun.ConvertToDate(billdate, SDate, "dd/MM/yyyy")
                                ' Visits use the same code and date test as services. Each match
                                ' takes one unit off the package row, so a quota of 3 becomes 2,
                                ' and once that row reaches 0 it no longer matches.
                                If dtPackage.Rows(pcount)("Pd_Code") = dt.Rows(g)("Itemcode") And SDate >= PkStdate And SDate <= EdateCalc And gen_count > 0 Then
                                    If serv_count > gen_count Then
                                    Else
                                        dtPackage.Rows(pcount)("Qty") = gen_count - serv_count
                                        dtPackage.AcceptChanges()
                                    End If
                                    newsvcbill = True
                                    Exit For
                                End If
                            Next
                        End If


                        ' Visits follow the same placement rule: tagged rows add to both totals,
                        ' and quota matches add only to totalauthamount.
                        If rowPkcode = pkstr Or newsvcbill = True Then
                            If rowPkcode = pkstr Then
                                drow("Pkc_Color") = "Y"
                                totalAmt = totalAmt + Val(drow("Net"))
                            End If
                            drow("Pk_Code") = pkstr
                            drow("Pkc_Status") = "Y"
                            drow("Pkc_Enable") = "Y"
                            totalauthamount = totalauthamount + Val(drow("Net"))
                            newsvcbill = False
                        Else
                            dline = False
                            drow("Pkc_Color") = "N"
                            drow("Pk_Code") = rowPkcode
                            drow("Pkc_Status") = "N"
                            drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                        End If
                        dtVstDetl.Rows.Add(drow)
                    Next
                    rptVstDetl.DataSource = dtVstDetl
                    rptVstDetl.DataBind()
                    ' The visit header checkboxes are ticked only when no visit was left outside
                    ' the package.
                    If dline = True Then
                        CType(rptVstDetl.Controls(0).FindControl("chkVstInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                        CType(rptVstDetl.Controls(0).FindControl("chkNewVstInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If


            s_NoOfRows = 0
            moveNext = False
            newsvcbill = False
            dline = True
            ''''''''''''''''''''''''''' Bill det '''''''''''''''''''''''''
            If sMode = "" Then
                Dim SDate As Date
                Dim EdateCalc As Date

                Dim dtBillDetl As New DataTable
                dtBillDetl.Columns.Add("Slno")
                dtBillDetl.Columns.Add("BillDate")
                dtBillDetl.Columns.Add("BillNo")
                dtBillDetl.Columns.Add("Billslno")
                dtBillDetl.Columns.Add("Billcnt")
                dtBillDetl.Columns.Add("Itemcode")
                dtBillDetl.Columns.Add("Item")
                dtBillDetl.Columns.Add("Category")
                dtBillDetl.Columns.Add("Progroup")
                dtBillDetl.Columns.Add("Qty")
                dtBillDetl.Columns.Add("Gross")
                dtBillDetl.Columns.Add("Discount")
                dtBillDetl.Columns.Add("Net")
                dtBillDetl.Columns.Add("Pk_Code")
                dtBillDetl.Columns.Add("Pkc_Status")
                dtBillDetl.Columns.Add("Pkc_Color")
                dtBillDetl.Columns.Add("Pkc_Enable")

                s_NoOfRows = 0
                dt = ipbillbll.GetPackageBillingDetails(hidIpno.Value, "BIL")
                ' These are the bill lines and bill quotas. Unlike services, the line quantity
                ' goes through CInt directly, and a null quota counts as 0.
                dtPackage = ipbillbll.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "BIL")
                dtPackage.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then
                    For g = 0 To dt.Rows.Count - 1
                        serv_count = CInt(dt.Rows(g)("Qty"))
                        drow = dtBillDetl.NewRow()
                        drow("Slno") = s_NoOfRows + 1
                        drow("BillDate") = dt.Rows(g)("Billdate")
                        drow("BillNo") = dt.Rows(g)("Billno")
                        drow("Billslno") = dt.Rows(g)("Billslno")
                        drow("Billcnt") = dt.Rows(g)("Billcnt")
                        drow("Itemcode") = dt.Rows(g)("Itemcode")
                        drow("Item") = dt.Rows(g)("Item")
                        drow("Category") = dt.Rows(g)("Category")
                        drow("Progroup") = dt.Rows(g)("Progroup")
                        Amount = Val(dt.Rows(g)("Rate"))
                        afterdisc = Val(dt.Rows(g)("Discount"))
                        rowPkcode = IIf(IsDBNull(dt.Rows(g)("Pk_Code")), "", dt.Rows(g)("Pk_Code"))
                        If (rowPkcode = "" Or rowPkcode = pkstr) And excludeall = True Then
                            For pcount = 0 To dtPackage.Rows.Count - 1
                                gen_count = CInt(IIf(IsDBNull(dtPackage.Rows(pcount)("Qty")), 0, dtPackage.Rows(pcount)("Qty")))
                                stdate = dtPackage.Rows(pcount)("St_Date")
                                enddate = dtPackage.Rows(pcount)("End_Date")
                                _genFun.ConvertToDate(stdate, PkStdate, "dd/MM/yyyy")
                                _genFun.ConvertToDate(enddate, EdateCalc, "dd/MM/yyyy")
                                billdate = dt.Rows(g)("Billdate")
                                _genFun.ConvertToDate(billdate, SDate, "dd/MM/yyyy")
                                ' includeproc changes the match test. When procedures are
                                ' included, a package row needs quantity above 0. Otherwise a row
                                ' at 0 still matches, so an item listed in the package is
                                ' recognised even after its quota is used up.
                                If includeproc = True Then
                                    If dtPackage.Rows(pcount)("Pd_Code") = dt.Rows(g)("Itemcode") And SDate >= PkStdate And SDate <= EdateCalc And gen_count > 0 Then
                                        If serv_count > gen_count Then
                                            drow("Qty") = serv_count
                                            dtPackage.Rows(pcount)("Qty") = 0
                                            serv_count = serv_count - gen_count
                                            dtPackage.AcceptChanges()
                                            moveNext = True
                                        ElseIf gen_count > serv_count Then
                                            drow("Qty") = serv_count
                                            dtPackage.Rows(pcount)("Qty") = gen_count - serv_count
                                            dtPackage.AcceptChanges()
                                        Else
                                            drow("Qty") = serv_count
                                            dtPackage.Rows(pcount)("Qty") = 0
                                            dtPackage.AcceptChanges()
                                        End If
                                        newsvcbill = True
                                        Exit For
                                    End If
                                Else
                                    If dtPackage.Rows(pcount)("Pd_Code") = dt.Rows(g)("Itemcode") And SDate >= PkStdate And SDate <= EdateCalc And gen_count >= 0 Then
                                        If serv_count > gen_count Then
                                            drow("Qty") = serv_count
                                            dtPackage.Rows(pcount)("Qty") = 0
                                            serv_count = serv_count - gen_count
                                            dtPackage.AcceptChanges()
                                            moveNext = True
                                        ElseIf gen_count > serv_count Then
                                            drow("Qty") = serv_count
                                            dtPackage.Rows(pcount)("Qty") = gen_count - serv_count
                                            dtPackage.AcceptChanges()
                                        Else
                                            drow("Qty") = serv_count
                                            dtPackage.Rows(pcount)("Qty") = 0
                                            dtPackage.AcceptChanges()
                                        End If
                                        newsvcbill = True
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                        ' Unmatched lines get their billed quantity here, because matched lines
                        ' already had it set in their branch.
                        If newsvcbill = False Then

                            drow("Qty") = serv_count
                        End If
                        ' Gross, discount and net are worked out exactly as for services, from the
                        ' quantity shown, the rate and the line discount.
                        drow("Gross") = FormatNumber(Val(drow("Qty")) * Amount, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Discount") = FormatNumber(Val(afterdisc), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Net") = FormatNumber(Val(drow("Qty")) * Amount - afterdisc, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)

                        ' When procedures are not included and matching is on, the rule is
                        ' reversed. Lines tagged with pkstr, or matching a package item, are kept
                        ' out of the package. Every other line is placed in it and counted in
                        ' totalauthamount. In all other cases the usual rule applies.
                        If includeproc = False And excludeall = True Then
                            If rowPkcode = pkstr Or newsvcbill = True Then
                                dline = False
                                drow("Pkc_Color") = "N"
                                drow("Pk_Code") = rowPkcode
                                drow("Pkc_Status") = "N"
                                drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                                newsvcbill = False
                            Else
                                ' In the reversed rule, placed lines get the colour flag but add
                                ' only to totalauthamount, never to totalAmt.
                                drow("Pkc_Color") = "Y"
                                drow("Pk_Code") = pkstr
                                drow("Pkc_Status") = "Y"
                                drow("Pkc_Enable") = "Y"
                                totalauthamount = totalauthamount + Val(drow("Net"))
                            End If
                        Else
                            If rowPkcode = pkstr Or newsvcbill = True Then
                                If rowPkcode = pkstr Then
                                    drow("Pkc_Color") = "Y"
                                    totalAmt = totalAmt + Val(drow("Net"))
                                End If
                                drow("Pk_Code") = pkstr
                                drow("Pkc_Status") = "Y"
                                drow("Pkc_Enable") = "Y"
                                totalauthamount = totalauthamount + Val(drow("Net"))
                                newsvcbill = False
                            Else
                                dline = False
                                drow("Pkc_Color") = "N"
                                drow("Pk_Code") = rowPkcode
                                drow("Pkc_Status") = "N"
                                drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                            End If
                        End If

                        dtBillDetl.Rows.Add(drow)
                        s_NoOfRows = s_NoOfRows + 1
                    Next
                    rptBillDetl.DataSource = dtBillDetl
                    rptBillDetl.DataBind()
                    ' The bill header checkboxes are ticked only when every bill line ended up in
                    ' the package.
                    If dline = True Then
                        CType(rptBillDetl.Controls(0).FindControl("chkBillInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                        CType(rptBillDetl.Controls(0).FindControl("chknewBillInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If


            ''''''''''''''''''''''''''' Bill detl '''''''''''''''''''''''''
            s_NoOfRows = 0
            moveNext = False
            newsvcbill = False
            dline = True

            ''''''''''''''''''''''''''' Phb det  '''''''''''''''''''''''''
            If sMode = "" Then
                Dim SDate As Date
                Dim EdateCalc As Date

                Dim dtPhbDetl As New DataTable
                dtPhbDetl.Columns.Add("Slno")
                dtPhbDetl.Columns.Add("BillDate")
                dtPhbDetl.Columns.Add("BillNo")
                dtPhbDetl.Columns.Add("Billslno")
                dtPhbDetl.Columns.Add("Billcnt")
                dtPhbDetl.Columns.Add("Itemcode")
                dtPhbDetl.Columns.Add("Item")
                dtPhbDetl.Columns.Add("Category")
                dtPhbDetl.Columns.Add("OnAdvice")
                dtPhbDetl.Columns.Add("BatchNo")
                dtPhbDetl.Columns.Add("Doctype")
                dtPhbDetl.Columns.Add("Itc_Slno")
                dtPhbDetl.Columns.Add("Itc_Docno")
                dtPhbDetl.Columns.Add("Qty")
                dtPhbDetl.Columns.Add("Loose")
                dtPhbDetl.Columns.Add("Gross")
                dtPhbDetl.Columns.Add("Discount")
                dtPhbDetl.Columns.Add("Net")
                dtPhbDetl.Columns.Add("Pk_Code")
                dtPhbDetl.Columns.Add("Pkc_Status")
                dtPhbDetl.Columns.Add("Pkc_Enable")
                dtPhbDetl.Columns.Add("Pkc_Color")
                dt = ipbillbll.GetPackageBillingDetails(hidIpno.Value, "PHB")
                ' Pharmacy lines keep the quantity, gross, discount and net from the data layer.
                ' The quota loop only lowers the package's remaining quantity and flags the match.
                dtPackage = ipbillbll.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "PHB")
                dtPackage.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then
                    For g = 0 To dt.Rows.Count - 1
                        drow = dtPhbDetl.NewRow()
                        serv_count = CInt(Val(dt.Rows(g)("Qty")))
                        drow("Slno") = s_NoOfRows + 1
                        drow("BillDate") = dt.Rows(g)("Billdate")
                        drow("BillNo") = dt.Rows(g)("Billno")
                        drow("Billslno") = dt.Rows(g)("Billslno")
                        drow("Itemcode") = dt.Rows(g)("Itemcode")
                        drow("Item") = dt.Rows(g)("Item")
                        drow("Category") = dt.Rows(g)("Category")
                        drow("OnAdvice") = dt.Rows(g)("OnAdvice")
                        drow("BatchNo") = dt.Rows(g)("Batchno")
                        drow("Doctype") = dt.Rows(g)("Doctype")
                        drow("Itc_Slno") = dt.Rows(g)("Itc_Slno")
                        drow("Itc_Docno") = dt.Rows(g)("Itc_Docno")
                        drow("Qty") = dt.Rows(g)("Qty")
                        drow("Loose") = dt.Rows(g)("Loose")
                        drow("Gross") = FormatNumber(Val(dt.Rows(g)("Gross")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Discount") = FormatNumber(Val(dt.Rows(g)("Discount")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Net") = FormatNumber(Val(dt.Rows(g)("Net")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)

                        rowPkcode = IIf(IsDBNull(dt.Rows(g)("Pk_Code")), "", dt.Rows(g)("Pk_Code"))

                        If (rowPkcode = "" Or rowPkcode = pkstr) And excludeall = True Then

                            For pcount = 0 To dtPackage.Rows.Count - 1
                                gen_count = CInt(IIf(IsDBNull(dtPackage.Rows(pcount)("Qty")), 0, dtPackage.Rows(pcount)("Qty")))
                                stdate = dtPackage.Rows(pcount)("St_Date")
                                enddate = dtPackage.Rows(pcount)("End_Date")
                                _genFun.ConvertToDate(stdate, PkStdate, "dd/MM/yyyy")
                                _genFun.ConvertToDate(enddate, EdateCalc, "dd/MM/yyyy")
                                billdate = dt.Rows(g)("Billdate")
                                _genFun.ConvertToDate(billdate, SDate, "dd/MM/yyyy")
                                ' A package row with 0 left still matches, so every listed item is
                                ' recognised. A larger billed quantity just sets the quota to 0.
                                If dtPackage.Rows(pcount)("Pd_Code") = dt.Rows(g)("Itemcode") And SDate >= PkStdate And SDate <= EdateCalc And gen_count >= 0 Then
                                    If serv_count > gen_count Then
                                        dtPackage.Rows(pcount)("Qty") = 0
                                        serv_count = serv_count - gen_count
                                        dtPackage.AcceptChanges()
                                        moveNext = True
                                    ElseIf gen_count > serv_count Then
                                        dtPackage.Rows(pcount)("Qty") = gen_count - serv_count
                                        dtPackage.AcceptChanges()
                                    Else
                                        dtPackage.Rows(pcount)("Qty") = 0
                                        dtPackage.AcceptChanges()
                                    End If
                                    newsvcbill = True
                                    Exit For
                                End If
                            Next

                        End If

                        ' includemed reverses placement for pharmacy lines in the same way that
                        ' includeproc does for bills.
                        If includemed = False And excludeall = True Then
                            If rowPkcode = pkstr Or newsvcbill = True Then
                                dline = False
                                drow("Pkc_Color") = "N"
                                drow("Pk_Code") = rowPkcode
                                drow("Pkc_Status") = "N"
                                drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                                newsvcbill = False
                            Else
                                drow("Pkc_Color") = "Y"
                                drow("Pk_Code") = pkstr
                                drow("Pkc_Status") = "Y"
                                drow("Pkc_Enable") = "Y"
                                totalauthamount = totalauthamount + Val(drow("Net"))
                            End If
                        Else
                            If rowPkcode = pkstr Or newsvcbill = True Then
                                If rowPkcode = pkstr Then
                                    drow("Pkc_Color") = "Y"
                                    totalAmt = totalAmt + Val(drow("Net"))
                                End If
                                drow("Pk_Code") = pkstr
                                drow("Pkc_Status") = "Y"
                                drow("Pkc_Enable") = "Y"
                                totalauthamount = totalauthamount + Val(drow("Net"))
                                newsvcbill = False
                            Else
                                dline = False
                                drow("Pkc_Color") = "N"
                                drow("Pk_Code") = rowPkcode
                                drow("Pkc_Status") = "N"
                                drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                            End If
                        End If

                        dtPhbDetl.Rows.Add(drow)
                        s_NoOfRows = s_NoOfRows + 1
                    Next
                    rptPhbDetl.DataSource = dtPhbDetl
                    rptPhbDetl.DataBind()
                    ' The pharmacy header checkboxes are ticked only when no pharmacy line was
                    ' left outside the package.
                    If dline = True Then
                        CType(rptPhbDetl.Controls(0).FindControl("chkPhbInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                        CType(rptPhbDetl.Controls(0).FindControl("chkNewPhbInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If
            ''''''''''''''''''''''''''' Phb Details '''''''''''''''''''''''''''''''''''''''''''''''''''''''
            s_NoOfRows = 0
            moveNext = False
            newsvcbill = False
            dline = True
            ''''''''''''''''''''''''''' surg Details '''''''''''''''''''''''''


            If sMode = "" Then
                Dim SDate As Date
                Dim EdateCalc As Date

                Dim dtSurDetl As New DataTable
                dtSurDetl.Columns.Add("Slno")
                dtSurDetl.Columns.Add("BillDate")
                dtSurDetl.Columns.Add("Billslno")
                dtSurDetl.Columns.Add("Surgery")
                dtSurDetl.Columns.Add("Gross")
                dtSurDetl.Columns.Add("Discount")
                dtSurDetl.Columns.Add("Net")
                dtSurDetl.Columns.Add("Pk_Code")
                dtSurDetl.Columns.Add("Pkc_Status")
                dtSurDetl.Columns.Add("Pkc_Enable")
                dtSurDetl.Columns.Add("Pkc_Color")

                dt = ipbillbll.GetPackageBillingDetails(hidIpno.Value, "SUR")
                ' Surgery package rows are only read, never written, which is why their Qty column
                ' is left as fetched.
                dtPackage = ipbillbll.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "SUR")

                If dt.Rows.Count > 0 Then
                    For g = 0 To dt.Rows.Count - 1
                        ' Each surgery counts as one.
                        serv_count = 1
genamt:
                        drow = dtSurDetl.NewRow()
                        drow("Slno") = g + 1
                        drow("BillDate") = dt.Rows(g)("Billdate")
                        drow("Billslno") = dt.Rows(g)("Billslno")
                        drow("Surgery") = dt.Rows(g)("Surgery")
                        Amount = Val(dt.Rows(g)("Gross"))
                        afterdisc = Val(dt.Rows(g)("Discount"))
                        rowPkcode = IIf(IsDBNull(dt.Rows(g)("Pk_Code")), "", dt.Rows(g)("Pk_Code"))

                        If (rowPkcode = "" Or rowPkcode = pkstr) And excludeall = True Then
                            For pcount = 0 To dtPackage.Rows.Count - 1

                                ' gen_count is fixed at 1, so any package row with the same
                                ' surgery code whose date window holds the bill date matches,
                                ' however many surgeries have already matched it.
                                gen_count = 1
                                stdate = dtPackage.Rows(pcount)("St_Date")
                                enddate = dtPackage.Rows(pcount)("End_Date")
                                _genFun.ConvertToDate(stdate, PkStdate, "dd/MM/yyyy")
                                _genFun.ConvertToDate(enddate, EdateCalc, "dd/MM/yyyy")
                                billdate = dt.Rows(g)("Billdate")
                                _genFun.ConvertToDate(billdate, SDate, "dd/MM/yyyy")
                                If dtPackage.Rows(pcount)("Sr_Code") = dt.Rows(g)("Sr_Code") And SDate >= PkStdate And SDate <= EdateCalc And gen_count > 0 Then
                                    newsvcbill = True
                                    Exit For
                                End If
                            Next

                        End If
                        ' Surgery amounts come straight from the data layer and are only
                        ' reformatted.
                        drow("Gross") = FormatNumber(Val(dt.Rows(g)("Gross")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Discount") = FormatNumber(Val(dt.Rows(g)("Discount")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                        drow("Net") = FormatNumber(Val(dt.Rows(g)("Net")), decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)

                        ' Surgeries follow the same placement rule as services and visits.
                        If rowPkcode = pkstr Or newsvcbill = True Then
                            If rowPkcode = pkstr Then
                                drow("Pkc_Color") = "Y"
                                totalAmt = totalAmt + Val(drow("Net"))
                            End If
                            drow("Pk_Code") = pkstr
                            drow("Pkc_Status") = "Y"
                            drow("Pkc_Enable") = "Y"
                            totalauthamount = totalauthamount + Val(drow("Net"))
                            newsvcbill = False
                        Else
                            dline = False
                            drow("Pkc_Color") = "N"
                            drow("Pk_Code") = rowPkcode
                            drow("Pkc_Status") = "N"
                            drow("Pkc_Enable") = IIf(drow("Pk_Code") = "", "Y", "N")
                        End If
                        dtSurDetl.Rows.Add(drow)
                        s_NoOfRows = s_NoOfRows + 1
                        If moveNext = True Then
                            moveNext = False
                            GoTo genamt
                        End If
                    Next
                    rptSurDetl.DataSource = dtSurDetl
                    rptSurDetl.DataBind()
                    ' The surgery header checkboxes are ticked only when every surgery ended up in
                    ' the package.
                    If dline = True Then
                        CType(rptSurDetl.Controls(0).FindControl("chkSurInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                        CType(rptSurDetl.Controls(0).FindControl("chkNewSurInclude"), System.Web.UI.HtmlControls.HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If
            moveNext = False

            ' Only a full rebuild writes the totals. The authorised amount and its editable copy
            ' take every placed line, and hidTotAppamount takes only lines already tagged with
            ' pkstr; that is the field read for excludeall on the next call.
            If sMode = "" Then
                hidTotAmount.Value = FormatNumber(totalauthamount, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtAppAmount.Value = FormatNumber(totalauthamount, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                hidTotAppamount.Value = FormatNumber(totalAmt, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            Dim SingleBypercentage As Double = 0
            Dim total As Double
            Dim totdue As Double
            ' ROM or an empty mode shows the room panels and hides the rest. The net, gross and
            ' discount totals are summed from hidden fields inside each bound room item. Val reads
            ' up to the first character it cannot parse and always uses a dot as the decimal
            ' separator.
            If sMode = "ROM" Or sMode = "" Then
                BillMainRom.Style.Add("display", "block")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "block")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")
                For j = 0 To rptRomDetl.Items.Count - 1
                    total += Val((CType(rptRomDetl.Items(j).FindControl("hidNet"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    totdue += Val((CType(rptRomDetl.Items(j).FindControl("hidGross"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    SingleBypercentage += Val((CType(rptRomDetl.Items(j).FindControl("hidDiscount"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                Next
                txtRomGross.Value = FormatNumber(totdue, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtRomDiscount.Value = FormatNumber(SingleBypercentage, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtRomNet.Value = FormatNumber(total, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            ' In this mode the section tables are not rebuilt during the call, so the totals come
            ' from the items already in the service repeater.
            If sMode = "SVR" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "block")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "block")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")
                total = 0
                totdue = 0
                SingleBypercentage = 0
                For j = 0 To rptSvcDetl.Items.Count - 1

                    total += Val((CType(rptSvcDetl.Items(j).FindControl("hidNet"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    totdue += Val((CType(rptSvcDetl.Items(j).FindControl("hidGross"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    SingleBypercentage += Val((CType(rptSvcDetl.Items(j).FindControl("hidDiscount"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                Next
                txtSvcGross.Value = FormatNumber(totdue, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtSvcDiscount.Value = FormatNumber(SingleBypercentage, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtSvcNet.Value = FormatNumber(total, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If

            ' For visits, the same panel switch and totals are applied, read from the visit
            ' repeater's bound items.
            If sMode = "VST" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "block")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "block")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")
                total = 0
                totdue = 0
                SingleBypercentage = 0
                For j = 0 To rptVstDetl.Items.Count - 1

                    total += Val((CType(rptVstDetl.Items(j).FindControl("hidNet"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    totdue += Val((CType(rptVstDetl.Items(j).FindControl("hidGross"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    SingleBypercentage += Val((CType(rptVstDetl.Items(j).FindControl("hidDiscount"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                Next
                txtVstGross.Value = FormatNumber(totdue, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtVstDiscount.Value = FormatNumber(SingleBypercentage, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtVstNet.Value = FormatNumber(total, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If

            ' For bills, the bill panels are shown and the totals are summed from the bill
            ' repeater's bound items.
            If sMode = "BIL" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "block")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "block")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")
                total = 0
                totdue = 0
                SingleBypercentage = 0
                For j = 0 To rptBillDetl.Items.Count - 1

                    total += Val((CType(rptBillDetl.Items(j).FindControl("hidNet"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    totdue += Val((CType(rptBillDetl.Items(j).FindControl("hidGross"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    SingleBypercentage += Val((CType(rptBillDetl.Items(j).FindControl("hidDiscount"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                Next
                txtBillGross.Value = FormatNumber(totdue, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtBillDiscount.Value = FormatNumber(SingleBypercentage, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtBillNet.Value = FormatNumber(total, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            ' For pharmacy, the pharmacy panels are shown and the totals are summed from the
            ' pharmacy repeater's bound items.
            If sMode = "PHB" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "block")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "block")
                BillTotSur.Style.Add("display", "none")
                total = 0
                totdue = 0
                SingleBypercentage = 0
                For j = 0 To rptPhbDetl.Items.Count - 1

                    total += Val((CType(rptPhbDetl.Items(j).FindControl("hidNet"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    totdue += Val((CType(rptPhbDetl.Items(j).FindControl("hidGross"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    SingleBypercentage += Val((CType(rptPhbDetl.Items(j).FindControl("hidDiscount"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                Next
                txtPhbGross.Value = FormatNumber(totdue, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtPhbDiscount.Value = FormatNumber(SingleBypercentage, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtPhbNet.Value = FormatNumber(total, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            ' For surgery, the surgery panels are shown and the totals are summed from the surgery
            ' repeater's bound items.
            If sMode = "SUR" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "block")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "block")
                total = 0
                totdue = 0
                SingleBypercentage = 0
                For j = 0 To rptSurDetl.Items.Count - 1

                    total += Val((CType(rptSurDetl.Items(j).FindControl("hidNet"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    totdue += Val((CType(rptSurDetl.Items(j).FindControl("hidGross"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                    SingleBypercentage += Val((CType(rptSurDetl.Items(j).FindControl("hidDiscount"), System.Web.UI.HtmlControls.HtmlInputHidden).Value))
                Next
                txtSurGross.Value = FormatNumber(totdue, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtSurDiscount.Value = FormatNumber(SingleBypercentage, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                txtSurNet.Value = FormatNumber(total, decCount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If
            ' The client-side ExcludeItemDetails script is queued after every successful load,
            ' whatever the mode.
            _genFun.RunScript(Me, "ExcludeItemDetails();", False)
        Catch ex As Exception
            ' Any failure, such as a missing session value or an unparsable number or date, is
            ' logged with the method name and request URL and then swallowed. Sections bound
            ' before the failure stay as they are.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
#End Region
End Class
