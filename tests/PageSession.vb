Imports System.Net
Imports Npgsql

''' <summary>
''' A browser's session with the started page: it posts the page's own form fields back, as a full
''' postback or as the UpdatePanel's async postback, and reads the answer.
''' </summary>
Public Class PageSession
    Public Shared ReadOnly Url As String = If(Environment.GetEnvironmentVariable("PAGE_URL"), "http://127.0.0.1:8080/IP/IpPackageBilling.aspx")
    Public Shared ReadOnly Database As String = If(Environment.GetEnvironmentVariable("PAGE_DB"), "Host=127.0.0.1;Port=5433;Database=cas;Username=postgres;Pooling=false")

    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Html As String

    Public Sub New()
        Html = _client.GetStringAsync(Url).Result
    End Sub

    ''' <summary>Loads tests/seed.sql afresh, then runs the given SQL.</summary>
    Public Shared Sub Seed(Optional ByVal sql As String = "")
        Execute(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "seed.sql")) & sql)
    End Sub

    Public Shared Function Execute(ByVal sql As String) As Object
        Using connection As New NpgsqlConnection(Database)
            connection.Open()
            Return New NpgsqlCommand(sql, connection).ExecuteScalar()
        End Using
    End Function

    ''' <summary>The form's fields as a browser posts them: text, hidden and ticked boxes.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input([^>]*)>")
            Dim a As String = input.Groups(1).Value
            Dim name As String = Attr(a, "name"), type As String = If(Attr(a, "type"), "text")
            If name Is Nothing OrElse {"submit", "button", "image"}.Contains(type) Then Continue For
            If type = "checkbox" AndAlso Not a.Contains("checked") Then Continue For
            result(name) = If(Attr(a, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea[^>]*name=""([^""]*)""[^>]*>([^<]*)</textarea>")
            result(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value.Trim())
        Next
        Return result
    End Function

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, WebUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The form's fields with these name/value changes; a value of Nothing leaves the field out.</summary>
    Private Function Changed(ByVal changes As String()) As Dictionary(Of String, String)
        Dim form As Dictionary(Of String, String) = Fields()
        For i As Integer = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then form.Remove(changes(i)) Else form(changes(i)) = changes(i + 1)
        Next
        Return form
    End Function

    ''' <summary>Posts the form with these changes.</summary>
    Public Function Post(ByVal ParamArray changes As String()) As String
        Dim form As Dictionary(Of String, String) = Changed(changes)
        Html = _client.PostAsync(Url, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    ''' <summary>The UpdatePanel's partial postback of a button, as the page's script manager sends it; Html holds its answer.</summary>
    Public Function AsyncPost(ByVal button As String, ByVal ParamArray changes As String()) As String
        Dim form As Dictionary(Of String, String) = Changed(changes)
        form(button) = "x"
        form("ScriptManger1") = "UpdatePanel1|" & button
        form("__ASYNCPOST") = "true"
        Dim request As New HttpRequestMessage(HttpMethod.Post, Url) With {.Content = New FormUrlEncodedContent(form)}
        request.Headers.Add("X-MicrosoftAjax", "Delta=true")
        Html = _client.SendAsync(request).Result.Content.ReadAsStringAsync().Result
        Return Html
    End Function

    Public Function Value(ByVal id As String) As String
        Dim m As Match = Regex.Match(Html, "<(input|textarea)[^>]*id=""" & id & """[^>]*>")
        Return If(Attr(m.Value, "value"), "")
    End Function

    ''' <summary>Looks up patient P001 and loads package PK1's billing, as a click on its row does.</summary>
    Public Sub LoadPackage(Optional ByVal appAmount As String = "0")
        Post("txtPatientID", "P001", "btnPatientSearch", "x")
        Post("hidPkcode", "PK1", "txtPackname", "Knee Replacement", "hidTotAppamount", appAmount, "hidincludemedvalue", "Y",
             "hidincludeprocvalue", "Y", "btnGetPackDetl", "x")
    End Sub

    ''' <summary>The rows of one of the six grids.</summary>
    Public Function Rows(ByVal repeater As String) As List(Of GridRow)
        Dim result As New List(Of GridRow)
        For Each row As Match In Regex.Matches(Html, "<tr([^>]*)id=""" & repeater & "_(ctl\d+)_rwSelected[^""]*""([^>]*)>(.*?)</tr>", RegexOptions.Singleline)
            Dim body As String = row.Groups(4).Value
            Dim item As New GridRow With {.Style = row.Groups(1).Value & row.Groups(3).Value, .Prefix = repeater & "$" & row.Groups(2).Value & "$"}
            For Each cell As Match In Regex.Matches(body, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline)
                item.Cells.Add(Regex.Replace(Regex.Replace(cell.Groups(1).Value, "<[^>]*>", ""), "\s+", " ").Trim())
            Next
            For Each hidden As Match In Regex.Matches(body, "name=""[^""]*\$(\w+)""[^>]*value=""([^""]*)""")
                item.Values(hidden.Groups(1).Value) = hidden.Groups(2).Value
            Next
            Dim box As String = Regex.Match(body, "<input[^>]*\$chkInclude""[^>]*>").Value
            item.Ticked = box.Contains("checked")
            item.Locked = box.Contains("disabled")
            result.Add(item)
        Next
        Return result
    End Function
End Class

Public Class GridRow
    Public Style As String
    Public Prefix As String
    Public Cells As New List(Of String)
    Public Values As New Dictionary(Of String, String)
    Public Ticked As Boolean
    Public Locked As Boolean
End Class
