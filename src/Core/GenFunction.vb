Imports System.Globalization
Imports System.IO

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' The page's general helpers: date parsing and formatting, client script, and the error log.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Parses text in the given format into value. Empty or unparsable text gives Date.MinValue
        ''' and False; it never throws.
        ''' </summary>
        Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
            If Not Date.TryParseExact(If(text, "").Trim(), format, CultureInfo.InvariantCulture, DateTimeStyles.None, value) Then
                value = Date.MinValue
                Return False
            End If
            Return True
        End Function

        Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
            Return value.ToString(format, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Runs the script in the browser after this response, on full and partial postbacks alike.
        ''' </summary>
        Public Sub RunScript(ByVal page As System.Web.UI.Page, ByVal script As String, ByVal flag As Boolean)
            System.Web.UI.ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
        End Sub

        ''' <summary>
        ''' Appends the message and the exception to App_Data/ErrorLog.txt; it never throws.
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
            Try
                Dim path As String = System.Web.Hosting.HostingEnvironment.MapPath("~/App_Data/ErrorLog.txt")
                File.AppendAllText(path, Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
            Catch
            End Try
        End Sub
    End Class
End Namespace
