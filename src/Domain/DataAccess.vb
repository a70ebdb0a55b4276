Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Friend Module DataAccess
        'Runs a query on the "EMR" connection string of web.config, with its values as parameters.
        Friend Function GetDataTable(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Dim _dt As New DataTable
            Using _con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
                Using _cmd As New NpgsqlCommand(sql, _con)
                    _cmd.Parameters.AddRange(parameters)
                    Using _da As New NpgsqlDataAdapter(_cmd)
                        _da.Fill(_dt)
                    End Using
                End Using
            End Using
            Return _dt
        End Function
    End Module
End Namespace
