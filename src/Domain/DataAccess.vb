Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ' Runs the BLL classes' SQL on the database of the connection string "Mediware"; value i is the parameter @pi.
    Friend Module DataAccess
        Friend Function GetDataTable(ByVal sql As String, ParamArray ByVal values() As Object) As DataTable
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Mediware").ConnectionString), cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                Using da As New NpgsqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function
    End Module
End Namespace
