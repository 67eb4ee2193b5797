Namespace Passwordstate

    ''' <summary>
    ''' Runs the page's SQL against the PostgreSQL database named by the connection string "Database"
    ''' in web.config. Values are passed as the parameters @p0, @p1, ... in the order given.
    ''' </summary>
    Friend Module Database

        Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using cn As NpgsqlConnection = Open(), cmd As NpgsqlCommand = Command(cn, sql, values)
                dt.Load(cmd.ExecuteReader())
            End Using
            Return dt
        End Function

        Sub Execute(ByVal sql As String, ByVal ParamArray values() As Object)
            Using cn As NpgsqlConnection = Open(), cmd As NpgsqlCommand = Command(cn, sql, values)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Function Open() As NpgsqlConnection
            Dim cn As New NpgsqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("Database").ConnectionString)
            cn.Open()
            Return cn
        End Function

        Private Function Command(ByVal cn As NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, cn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

    End Module

End Namespace
