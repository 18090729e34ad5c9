Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ' Runs a query on the database of web.config's connection string "CAS"; the values are bound as @p0, @p1, ...
    Friend Module DataAccess
        ''' <summary>
        ''' Binds each value by position as p0, p1, ... and returns the rows the query selects.
        ''' </summary>
        Friend Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            ' Each call uses a new connection, disposed on return even when the query throws.
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                Using command As New NpgsqlCommand(sql, connection)
                    For index As Integer = 0 To values.Length - 1
                        ' Nothing is sent as DBNull.Value, so it reaches SQL as null. AddWithValue
                        ' infers each parameter's type from its value.
                        command.Parameters.AddWithValue("p" & index, If(values(index), DBNull.Value))
                    Next
                    Using adapter As New NpgsqlDataAdapter(command)
                        ' Fill opens the closed connection and closes it again. Columns take the
                        ' names that the query's quoted aliases give.
                        adapter.Fill(table)
                    End Using
                End Using
            End Using
            Return table
        End Function
    End Module
End Namespace
