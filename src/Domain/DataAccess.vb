Namespace Cylaza.Mediware.CAS.Domain
    ' The EMR database (PostgreSQL), reached through the connection string "EMR" of the configuration.
    Friend Module DataAccess

        ''' <summary>
        ''' Returns an opened connection that the caller owns and must dispose.
        ''' </summary>
        Private Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Public Function GetTable(sql As String, ParamArray parameters() As NpgsqlParameter) As DataTable
            ' Parameters are bound rather than joined into the SQL; an empty ParamArray adds none.
            Using connection As NpgsqlConnection = Open(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Dim table As New DataTable
                ' Load reads every row before the Using block closes the connection, so the table
                ' stays usable afterwards.
                table.Load(command.ExecuteReader())
                Return table
            End Using
        End Function

        Public Function Execute(sql As String, ParamArray parameters() As NpgsqlParameter) As Integer
            Using connection As NpgsqlConnection = Open(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                ' Returns the count of rows the statement changed, which callers compare with
                ' zero.
                Return command.ExecuteNonQuery()
            End Using
        End Function

    End Module
End Namespace
