Imports System.Configuration
Imports Npgsql

Namespace Passwordstate

    ' Runs the library's SQL on the PostgreSQL database that web.config's "Database" setting names.
    Friend Module Database

        ' Returns the rows that the SQL selects; an UPDATE runs the same way and returns none.
        Function Query(ByVal Sql As String, ByVal ParamArray Parameters() As NpgsqlParameter) As DataTable
            Dim dt As New DataTable
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                Using command As New NpgsqlCommand(Sql, connection)
                    command.Parameters.AddRange(Parameters)
                    Using adapter As New NpgsqlDataAdapter(command)
                        adapter.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function

    End Module

End Namespace
