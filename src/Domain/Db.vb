Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Opens the lab database named in the config file and runs parameterised statements on it.</summary>
    Friend Module Db
        Friend Const ConnectionName As String = "LabResult"

        Friend Function Open() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings(ConnectionName).ConnectionString)
            con.Open()
            Return con
        End Function

        ''' <summary>A command whose values are bound to @p0, @p1, … in order.</summary>
        Friend Function Command(ByVal con As NpgsqlConnection, ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Function Fill(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Dim table As New DataTable
            Using con As NpgsqlConnection = Open(), cmd As NpgsqlCommand = Command(con, sql, values), reader As NpgsqlDataReader = cmd.ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Function
    End Module
End Namespace
