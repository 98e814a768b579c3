''' <summary>Loading a package's billing, switching sections and showing excluded items only.</summary>
Public Class BillingTests
    ''' <summary>
    ''' Reseeds the database with any extra SQL run after seed.sql, and only then opens the page,
    ''' looks up P001 and loads PK1.
    ''' </summary>
    Private Shared Function Loaded(Optional ByVal sql As String = "") As PageSession
        PageSession.Seed(sql)
        Dim page As New PageSession()
        page.LoadPackage()
        Return page
    End Function

    <Fact>
    Public Sub LoadFillsTheSixGridsAgainstThePackage()
        Dim page As PageSession = Loaded()
        ' Row counts follow the order room, service, visit, bill, pharmacy, surgery, and include
        ' rows left unticked or belonging to another package.
        Dim counts As Integer() = {"rptRomDetl", "rptSvcDetl", "rptVstDetl", "rptBillDetl", "rptPhbDetl", "rptSurDetl"}.Select(Function(r) page.Rows(r).Count).ToArray()
        Assert.Equal({3, 2, 1, 2, 2, 1}, counts)
        Dim room As GridRow = page.Rows("rptRomDetl")(0)
        Assert.True(room.Ticked)
        Assert.Equal("PK1", room.Values("hidRomPkcode"))
        ' Cells 6 to 9 hold days, rate, discount and amount; later tests read the days from
        ' Cells(6) and the discount from Cells(8).
        Assert.Equal({"3", "2000.00", "900.00", "6000.00"}, room.Cells.Skip(6).Take(4))
        Assert.True(page.Rows("rptSurDetl")(0).Ticked)
        Assert.Equal("37020.00", page.Value("txtAppAmount"))
        Assert.Equal("37020.00", page.Value("hidTotAmount"))
        Assert.Contains("id=""BillMainRom"" style=""display:block;""", page.Html)
        Assert.Equal({"4300.00", "2700.00", "12600.00"}, {page.Value("txtRomGross"), page.Value("txtRomDiscount"), page.Value("txtRomNet")})
    End Sub

    <Fact>
    Public Sub SectionsShowTheirPanelAndTotals()
        Dim page As PageSession = Loaded()
        Dim expected As New Dictionary(Of String, String()) From {
            {"SVR", {"Svc", "1000.00", "50.00", "950.00"}}, {"VST", {"Vst", "500.00", "0.00", "500.00"}},
            {"BIL", {"Bill", "1100.00", "0.00", "1100.00"}}, {"PHB", {"Phb", "120.00", "0.00", "120.00"}},
            {"SUR", {"Sur", "30000.00", "1000.00", "29000.00"}}}
        For Each section As KeyValuePair(Of String, String()) In expected
            Dim name As String = section.Value(0)
            ' All sections are switched in one session, so each post must also hide the panel
            ' shown before it.
            page.Post("hidDetcode", section.Key, "btnGetDetails", "x")
            Assert.Contains("id=""BillMain" & name & """ style=""display:block;""", page.Html)
            Assert.Contains("id=""BillMainRom"" style=""display:none;""", page.Html)
            ' Skip(1) drops the panel name, leaving gross, discount and net; for SVR, gross 1000
            ' less discount 50 gives net 950.
            Assert.Equal(section.Value.Skip(1), {page.Value("txt" & name & "Gross"), page.Value("txt" & name & "Discount"), page.Value("txt" & name & "Net")})
        Next
    End Sub

    <Fact>
    Public Sub ExcludedItemsOnlyHidesTheTickedRows()
        Dim page As PageSession = Loaded()
        ' With the box ticked, ticked rows get display:none, so only the first of the two service
        ' rows is hidden.
        page.Post("chkExludedItem", "on", "btnExcludeItem", "x")
        Assert.Equal({True, False}, page.Rows("rptSvcDetl").Select(Function(r) r.Style.Contains("display:none")))
        Assert.Contains("display:none", page.Rows("rptRomDetl")(0).Style)
        ' Nothing removes the field from the post, as a browser omits an unticked box, and every
        ' row shows again.
        page.Post("chkExludedItem", Nothing, "btnExcludeItem", "x")
        Assert.DoesNotContain(page.Rows("rptSvcDetl").Concat(page.Rows("rptRomDetl")), Function(r) r.Style.Contains("display:none"))
    End Sub

    <Fact>
    Public Sub SectionsNeedAPackage()
        PageSession.Seed()
        Dim page As New PageSession()
        ' The patient is found but no package is loaded; both buttons must then give the warning.
        page.Post("txtPatientID", "P001", "btnPatientSearch", "x")
        For Each button As String In {"btnGetDetails", "btnExcludeItem"}
            page.Post("txtPackname", "", "hidDetcode", "SVR", button, "x")
            Assert.Contains("ShowError('Warning','Select any package from applied package list')", page.Html)
        Next
    End Sub

    <Fact>
    Public Sub LinesMatchWithinThePackageDatesWhileQuotaLasts()
        ' S1 (3 billed) uses up the quota of 2; S3 falls inside the dates but finds none left, S2
        ' falls after the package's end. Each visit draws one from a quota of 2.
        Dim page As PageSession = Loaded("INSERT INTO bill_line (ipno, category, bill_no, bill_slno, bill_date, item_code, item_name, qty, rate, gross, net) " &
                                         "VALUES ('IP001', 'SVR', 'S-3', 'S3', '2026-11-03', 'S100', 'Physiotherapy', 1, 250, 0, 0), " &
                                         "('IP001', 'VST', 'V-2', 'V2', '2026-11-03', 'V1', 'Consultation', 1, 0, 500, 500), " &
                                         "('IP001', 'VST', 'V-3', 'V3', '2026-11-04', 'V1', 'Consultation', 1, 0, 500, 500); " &
                                         "UPDATE package_line SET qty = 2 WHERE pk_code = 'PK1' AND category = 'VST';")
        ' Each row becomes its bill serial and tick state, so one assertion checks both the
        ' matching and the row order.
        Assert.Equal({"S1:True", "S3:False", "S2:False"}, page.Rows("rptSvcDetl").Select(Function(r) r.Values("hidBillslno") & ":" & r.Ticked))
        ' V1 and V2 use the two visits the UPDATE allows, so V3 on 2026-11-04 stays unticked,
        ' though it falls before the package's end.
        Assert.Equal({"V1:True", "V2:True", "V3:False"}, page.Rows("rptVstDetl").Select(Function(r) r.Values("hidBillslno") & ":" & r.Ticked))
    End Sub

    ''' <summary>
    ''' From 2026-11-01 10:00 to 11-06 10:00 is 5 days. A release at 15:00 is past 12:00, giving 6
    ''' days: 3 covered, 3 left over. At 11:30 with N it is 5 days: 3 and 2. With Y it is 5.5,
    ''' rounded to 6: 3 and 3.
    ''' </summary>
    <Theory>
    <InlineData("15:00", "N", "3", "3")>
    <InlineData("11:30", "N", "3", "2")>
    <InlineData("11:30", "Y", "3", "3")>
    Public Sub LongerStaySplitsIntoCoveredAndLeftOverDays(ByVal releaseTime As String, ByVal typeCalc As String, ByVal covered As String, ByVal leftOver As String)
        ' Released after occupancy time plus the 2 grace hours, the stay counts an extra day. A bed
        ' with type calculation "Y" adds half a day for 1:30 hours past whole days: 5.5 rounds to 6.
        Dim page As PageSession = Loaded("UPDATE room_occupancy SET rmd_relesedate = '2026-11-06 " & releaseTime & "' WHERE rm_slno = 1; " &
                                         "UPDATE bed SET bdc_typecalc = '" & typeCalc & "' WHERE bd_code = 'B1';")
        Dim rows As List(Of GridRow) = page.Rows("rptRomDetl")
        ' The covered row is flagged E, has type T and is ticked; the left-over row is flagged N,
        ' has type D, is unticked and starts where the first row ends.
        Assert.Equal({covered, "E", "T", "True"}, {rows(0).Cells(6), rows(0).Values("hidAddrow"), rows(0).Values("hidReleasetype"), rows(0).Ticked.ToString()})
        Assert.Equal({leftOver, "N", "D", "False"}, {rows(1).Cells(6), rows(1).Values("hidAddrow"), rows(1).Values("hidReleasetype"), rows(1).Ticked.ToString()})
        Assert.Equal(rows(0).Values("hidReleasedate"), rows(1).Values("hidOccupdate"))
        ' The release is printed as dd/MM/yyyy on a 12-hour clock, so 15:00 shows as 03:00:00 PM.
        Assert.Equal("06/11/2026 " & Date.Parse(releaseTime).ToString("hh:mm:ss tt", Globalization.CultureInfo.InvariantCulture), rows(1).Values("hidReleasedate"))
    End Sub

    ''' <summary>
    ''' Gross is 9000. G and N both take 10% of it, giving 900. D takes the 20% copay first, leaving
    ''' 7200, then 10% of that gives 720.
    ''' </summary>
    <Theory>
    <InlineData("G", "900.00")>
    <InlineData("N", "900.00")>
    <InlineData("D", "720.00")>
    Public Sub InsuredRoomDiscountFollowsTheCopayBasis(ByVal basis As String, ByVal discount As String)
        ' 6 days at 1500 with 10% discount and 20% copay: "D" takes the copay before the discount.
        Dim page As PageSession = Loaded("UPDATE admission SET ins_slno = 'INS1', ip_coperbasedon = '" & basis & "', ip_copaymentper = 20 WHERE ipno = 'IP001';")
        Assert.Equal(discount, page.Rows("rptRomDetl")(0).Cells(8))
    End Sub

    <Fact>
    Public Sub RowsOfAnotherPackageStayLocked()
        Dim page As PageSession = Loaded()
        ' These rows carry PK2 in a hidden value and must stay unticked, with their include box
        ' disabled.
        For Each row As GridRow In {page.Rows("rptRomDetl")(2), page.Rows("rptBillDetl")(1)}
            Assert.Equal({"False", "True"}, {row.Ticked.ToString(), row.Locked.ToString()})
            Assert.Contains("PK2", row.Values.Values)
        Next
    End Sub
End Class
