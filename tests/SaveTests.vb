''' <summary>Saving which lines the package covers, and clearing the form.</summary>
Public Class SaveTests
    Public Sub New()
        PageSession.Seed()
    End Sub

    ''' <summary>
    ''' Posts with __EVENTTARGET set to btSave, the way a script-raised postback names its control,
    ''' plus the reason and any further changes.
    ''' </summary>
    Private Shared Function Save(ByVal page As PageSession, ByVal reason As String, ByVal ParamArray changes As String()) As String
        Return page.Post({"__EVENTTARGET", "btSave", "hidReason", reason}.Concat(changes).ToArray())
    End Function

    ''' <summary>
    ''' Convert.ToString turns a NULL result into an empty string, so an aggregate over no rows
    ''' compares equal to "".
    ''' </summary>
    Private Shared Function PackageOf(ByVal sql As String) As String
        Return Convert.ToString(PageSession.Execute(sql))
    End Function

    <Fact>
    Public Sub SaveTagsTheLinesAndStoresTheApprovedAmount()
        Dim page As New PageSession()
        page.LoadPackage()
        Save(page, "approved by insurer")
        Assert.Contains("ShowError('Info','Data saved successfully.');", page.Html)
        Assert.Equal("", page.Value("txtPackname"))
        ' After the save, the form is cleared and the patient's package list shows PK1's approved
        ' amount of 37020.
        Assert.Matches("hidAppAmount_0"" type=""hidden"" value=""37020""", page.Html)
        Assert.Equal("37020|approved by insurer", PackageOf("SELECT appamount || '|' || reason FROM patient_package WHERE pk_code = 'PK1'"))
        ' Only the ticked lines are tagged PK1, listed in line_id order; B201 keeps its PK2.
        Assert.Equal("S1,V1,B1,P1,SU1", PackageOf("SELECT string_agg(bill_slno, ',' ORDER BY line_id) FROM bill_line WHERE pk_code = 'PK1'"))
        Assert.Equal("PK2", PackageOf("SELECT pk_code FROM bill_line WHERE item_code = 'B201'"))

        ' Reloading with the stored amount shows the saved line ticked and marked Y in hidColor,
        ' and the other line not.
        page.LoadPackage("37020")
        Assert.Equal({"S1:True:Y", "S2:False:N"}, page.Rows("rptSvcDetl").Select(Function(r) r.Values("hidBillslno") & ":" & r.Ticked & ":" & r.Values("hidColor")))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheForm()
        Dim page As New PageSession()
        page.LoadPackage()
        page.Post("btClear", "x")
        Assert.Equal("", String.Concat({"txtPatientID", "txtName", "txtIpno", "txtPackname", "txtAmount", "txtAppAmount"}.Select(Function(id) page.Value(id))))
        Assert.DoesNotContain("_rwSelected", page.Html)
        Assert.DoesNotContain("_hidPkcdesc", page.Html)
    End Sub

    <Fact>
    Public Sub SplitStayBecomesTwoOccupancies()
        Dim page As New PageSession()
        page.LoadPackage()
        Save(page, "")
        ' The B1 occupancy is split at 2026-11-03 15:00: the covered part has type T and is tagged
        ' PK1, and the rest has type D and no tag.
        Assert.Equal("2026-11-01 10:00:00|2026-11-03 15:00:00|T|PK1;2026-11-03 15:00:00|2026-11-06 15:00:00|D|",
                     PackageOf("SELECT string_agg(rmd_occupdate || '|' || rmd_relesedate || '|' || rmc_relesetype || '|' || COALESCE(pk_code, ''), ';' ORDER BY rm_slno) " &
                               "FROM room_occupancy WHERE bd_code = 'B1'"))
        ' The rent rows numbered above 100 must add up to 2000.
        Assert.Equal("2000", PackageOf("SELECT sum(rdn_amount) FROM room_rent_detail WHERE rm_slno > 100"))
    End Sub

    <Fact>
    Public Sub UntickedLinesLeaveThePackage()
        Dim page As New PageSession()
        page.LoadPackage()
        Save(page, "")
        page.LoadPackage("37020")
        ' Removing the first service row's checkbox field unticks it as a browser would; Prefix
        ' supplies its rptSvcDetl$ctlNN$ name.
        Save(page, "", page.Rows("rptSvcDetl")(0).Prefix & "chkInclude", Nothing)
        Assert.Contains("Data saved successfully.", page.Html)
        Assert.Equal("V1,B1,P1,SU1", PackageOf("SELECT string_agg(bill_slno, ',' ORDER BY line_id) FROM bill_line WHERE pk_code = 'PK1'"))
    End Sub

    <Fact>
    Public Sub SaveRefusals()
        Dim page As New PageSession()
        page.LoadPackage()
        ' A 201-character reason fails the save and leaves no line tagged; an empty package name
        ' is then refused with the warning.
        Save(page, New String("x"c, 201))
        Assert.Contains("ShowError('Warning','Failed to Save');", page.Html)
        Assert.Equal("", PackageOf("SELECT string_agg(bill_slno, ',') FROM bill_line WHERE pk_code = 'PK1'"))
        Save(page, "", "txtPackname", "")
        Assert.Contains("ShowError('Warning','Select any package from applied package list')", page.Html)
    End Sub
End Class
