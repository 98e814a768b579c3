''' <summary>The page method that draws a package's contents.</summary>
Public Class PackageDetailsTests
    Public Sub New()
        PageSession.Seed()
    End Sub

    ''' <summary>
    ''' Posts JSON to the page method at Url/GetPackageDetails with the argument wrapped as
    ''' paramData; the answer comes wrapped in a d object, and its inner dictionary is returned.
    ''' </summary>
    Private Shared Function Ask(ByVal pkCode As String) As Dictionary(Of String, Object)
        Dim client As New HttpClient()
        Dim answer As String = client.PostAsync(PageSession.Url & "/GetPackageDetails",
            New StringContent("{""paramData"":{""pkCode"":""" & pkCode & """}}", Text.Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
        Return New System.Web.Script.Serialization.JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Dictionary(Of String, Object)))(answer)("d")
    End Function

    <Fact>
    Public Sub ContentsAreOneTablePerType()
        Dim answer As Dictionary(Of String, Object) = Ask("PK1")
        Assert.Equal("True", answer("success"))
        ' Splitting on "<table " and skipping the text before the first table leaves one string
        ' per table, expected in the order room, visit, surgery, service, billing, pharmacy.
        Dim tables As String() = Regex.Split(answer("Detail").ToString(), "<table ").Skip(1).ToArray()
        Assert.Equal(6, tables.Length)
        Assert.Matches("Room Category[\s\S]*Room Details[\s\S]*<td[^>]*>1</td>\s*<td[^>]*>Deluxe</td>\s*<td[^>]*>Single Room</td>\s*<td[^>]*>3</td>", tables(0))
        Assert.Matches("Visit Details[\s\S]*>Consultation</td>", tables(1))
        Assert.Matches("Surgery Details[\s\S]*>Knee Surgery</td>", tables(2))
        Assert.Matches("Service Details[\s\S]*>Physiotherapy</td>\s*<td[^>]*>2</td>", tables(3))
        Assert.Matches("Billing Details[\s\S]*>X-Ray</td>\s*<td[^>]*>1</td>\s*<td[^>]*>No</td>", tables(4))
        Assert.Matches("Pharmacy Details[\s\S]*>Paracetamol</td>\s*<td[^>]*>10</td>\s*<td[^>]*>5</td>\s*<td[^>]*>Yes</td>", tables(5))
    End Sub

    <Fact>
    Public Sub PackageWithoutLinesHasNoDetails()
        Dim answer As Dictionary(Of String, Object) = Ask("PK3")
        ' PK3 has no lines, so success carries a message instead of True and no Detail key is
        ' sent.
        Assert.Equal("No pending visit details found..", answer("success"))
        Assert.False(answer.ContainsKey("Detail"))
    End Sub
End Class
