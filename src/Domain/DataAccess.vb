Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Runs a query against the database that the EMR connection string of web.config names.
    ''' </summary>
    Friend Module DataAccess
        Friend Function GetDataTable(ByVal sql As String, ByVal ParamArray parameters As NpgsqlParameter()) As DataTable
            Dim dat As New DataTable
            Using conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
                Using cmd As New NpgsqlCommand(sql, conn)
                    cmd.Parameters.AddRange(parameters)
                    Using adapter As New NpgsqlDataAdapter(cmd)
                        adapter.Fill(dat)
                    End Using
                End Using
            End Using
            Return dat
        End Function
    End Module
End Namespace
