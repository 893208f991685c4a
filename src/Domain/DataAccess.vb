Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Runs the domain layer's queries against the hospital database named by the "HospitalDb"
    ''' connection string in web.config. The values are passed as the parameters @p0, @p1, ...
    ''' </summary>
    Friend NotInheritable Class DataAccess

        Public Shared Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("HospitalDb").ConnectionString)
                Using cmd As New NpgsqlCommand(sql, con)
                    For i As Integer = 0 To values.Length - 1
                        cmd.Parameters.AddWithValue("p" & i, values(i))
                    Next
                    Using da As New NpgsqlDataAdapter(cmd)
                        da.Fill(dt)
                    End Using
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>The rows of a master whose description contains the filter, in any case.</summary>
        Public Shared Function Lookup(ByVal columns As String, ByVal table As String, ByVal description As String, ByVal sFilter As String) As DataTable
            Return GetDataTable("SELECT " & columns & " FROM " & table & " WHERE strpos(upper(" & description & "), upper(@p0)) > 0 ORDER BY " & description, sFilter)
        End Function

    End Class

End Namespace
