Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    'Runs a query on the hospital database that the connection string "CAS" of the settings names.
    Friend Module DataAccess

        Friend Function GetDataTable(ByVal strSql As String) As DataTable
            Dim dtData As New DataTable
            Using objConnection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                Using objAdapter As New NpgsqlDataAdapter(strSql, objConnection)
                    objAdapter.Fill(dtData)
                End Using
            End Using
            Return dtData
        End Function

    End Module

End Namespace
