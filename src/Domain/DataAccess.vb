Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Friend Module DataAccess
        Friend Function OpenConnection() As NpgsqlConnection
            ' The connection string comes from the "TheatreDb" entry of the configuration. The
            ' connection is returned already open, and the caller must dispose it.
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("TheatreDb").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Friend Function NewCommand(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim command As New NpgsqlCommand(sql, connection)
            For index As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & index, If(values(index), DBNull.Value))
            Next
            Return command
        End Function

        ''' <summary>
        ''' Each call opens its own connection and closes it before returning. Because of that it
        ''' cannot take part in another method's transaction and serves only stand-alone reads.
        ''' </summary>
        Friend Function FillTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = OpenConnection()
                Using adapter As New NpgsqlDataAdapter(NewCommand(connection, sql, values))
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function
    End Module
End Namespace
