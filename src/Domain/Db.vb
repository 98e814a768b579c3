Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Runs the domain classes' SQL against the database named by the "CAS" connection string.
    ''' Values always go in as parameters @p0, @p1, ... in the order given.
    ''' </summary>
    Friend Module Db

        Friend Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Friend Function Command(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Dim dt As New DataTable
            Using connection As NpgsqlConnection = Open()
                Using adapter As New NpgsqlDataAdapter(Command(connection, sql, values))
                    adapter.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>The first column of the first row as text, or "" when there is no row.</summary>
        Friend Function Scalar(ByVal sql As String, ByVal ParamArray values As Object()) As String
            Dim dt As DataTable = Query(sql, values)
            If dt.Rows.Count = 0 Then
                Return ""
            End If
            Return dt.Rows(0)(0).ToString()
        End Function
    End Module
End Namespace
