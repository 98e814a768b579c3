<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Opening the page and looking up an admitted patient.</summary>
Public Class LookupTests
    ''' <summary>
    ''' xUnit creates a fresh instance for each test, so the shared database is reseeded before
    ''' every test; the assembly attribute keeps tests from running against it at the same time.
    ''' </summary>
    Public Sub New()
        PageSession.Seed()
    End Sub

    <Fact>
    Public Sub OpenShowsTheForm()
        Dim page As New PageSession()
        For Each id As String In {"txtPatientID", "btnRoomRent", "btnService", "btnVisit", "btnSurgery", "btnPharm", "btnBill"}
            Assert.Contains("id=""" & id & """", page.Html)
        Next
        Using client As New HttpClient()
            ' Image paths are resolved against the page URL, so ../ climbs out of the page's
            ' folder; each image must answer 200.
            For Each image As String In {"../Img/26.png", "../img/Maximize16.png", "../Img/whiteclose.png", "../Img/favicon.ico"}
                Assert.Equal(200, CInt(client.GetAsync(New Uri(New Uri(PageSession.Url), image)).Result.StatusCode))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PageCarriesItsMarkupAndScript()
        Dim page As New PageSession()
        ' The patterns check order as well as presence: ShowError comes before ExcludeItemDetails,
        ' and the label sits in the cell just before the patient ID input.
        Assert.Matches("function ShowError\(type, message\)[\s\S]*function ExcludeItemDetails\(\)", page.Html)
        Assert.Matches("<label for=""txtPatientID"">Patient ID</label></td><td colspan=""2"">\s*<input name=""txtPatientID""", page.Html)
        page.LoadPackage()
        Assert.Matches("<th[^>]*>Package</th>[\s\S]*</thead>\s*<tbody>\s*<tr>\s*<td>\s*<label id=""lblSlNo""", page.Html)
        ' After loading, the first room row's include box follows the Rent header and is named
        ' with the repeater's ctl00 prefix.
        Assert.Matches("<th[^>]*>Rent</th>[\s\S]*title=""Include in package""><input name=""rptRomDetl\$ctl00\$chkRomInclude""", page.Html)
    End Sub

    <Fact>
    Public Sub LookupFillsThePatientAndItsPackages()
        Dim page As New PageSession()
        ' This is sent as the UpdatePanel's partial postback, so Html holds the delta answer;
        ' Value still finds the inputs in it.
        page.AsyncPost("btnPatientSearch", "txtPatientID", "P001")
        Assert.Equal({"Mr", "John Smith", "12 Lake Road", "Flat 3", "Kochi", "Kerala", "Dr Rao", "IP001", "01/11/2026", "101", "Deluxe"},
                     {"txtSalutation", "txtName", "txtAddress1", "txtAddress2", "txtAddress3", "txtAddress4", "txtDocAdmitted", "txtIpno",
                      "txtAdmissionDate", "txtBed", "txtRoomCategory"}.Select(Function(id) page.Value(id)))
        ' Only the shape, digits followed by " Y", is checked, not the number.
        Assert.Matches("^\d+ Y$", page.Value("txtAge"))
        Assert.Equal({"Knee Replacement", "Dialysis"}, Regex.Matches(page.Html, "hidPkcdesc_\d+"" type=""hidden"" value=""([^""]*)""").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
        ' PK1 starts 01/11/2026 and lasts 5 days, so its end, counting the start day, is
        ' 05/11/2026; the amount 50000.00 appears later in the markup.
        Assert.Matches("hidStdate[^>]*value=""01/11/2026""[\s\S]*hidDuration[^>]*value=""5""[\s\S]*hidEndDate[^>]*value=""05/11/2026""[\s\S]*50000\.00", page.Html)
    End Sub

    <Fact>
    Public Sub NextPatientKeepsNothingOfThePrevious()
        ' P001 is insured and has packages; P006 has neither.
        PageSession.Seed("UPDATE admission SET ins_slno = 'INS1', ip_coperbasedon = 'G' WHERE ipno = 'IP001'; " &
                         "INSERT INTO patient (ptno, ptc_ptname) VALUES ('P006', 'no insurance'); " &
                         "INSERT INTO admission (ipno, ptno, ho_code, ipd_date, bd_code, status) VALUES ('IP006', 'P006', 'H1', '2026-11-01 10:00', 'B2', 'D');")
        Dim page As New PageSession()
        ' P001's lookup fills hidCopaybased with G from the UPDATE; the next lookup, of P006 with
        ' no insurance or packages, must leave it empty and list no package.
        page.Post("txtPatientID", "P001", "btnPatientSearch", "x")
        Assert.Equal("G", page.Value("hidCopaybased"))
        page.Post("txtPatientID", "P006", "btnPatientSearch", "x")
        Assert.Equal({"IP006", ""}, {page.Value("txtIpno"), page.Value("hidCopaybased")})
        Assert.DoesNotContain("_hidPkcdesc", page.Html)
    End Sub

    <Theory>
    <InlineData("P002", "ShowError('Warning() ','Outstanding dues');")>
    <InlineData("P003", "ShowError('Warning','Patient is not marked for Package');")>
    <InlineData("P004", "ShowError('Warning','Patient already billed');")>
    <InlineData("P005", "ShowError('Warning','Patient not discharged');")>
    Public Sub RefusalsShowTheirMessageAndClearTheForm(ByVal patient As String, ByVal script As String)
        Dim page As New PageSession()
        ' P001 is loaded first so the form is full; the refused lookup must then empty the name,
        ' patient ID and IP number.
        page.Post("txtPatientID", "P001", "btnPatientSearch", "x")
        page.AsyncPost("btnPatientSearch", "txtPatientID", patient)
        Assert.Contains(script, page.Html)
        Assert.Equal("", page.Value("txtName") & page.Value("txtPatientID") & page.Value("txtIpno"))
        Assert.DoesNotContain("_hidPkcdesc", page.Html)
    End Sub
End Class
