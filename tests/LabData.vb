Imports System.Configuration
Imports Npgsql

''' <summary>A bill of one patient with one cytology test line, written to the lab database for one test.</summary>
Public Class Bill
    ''' <summary>
    ''' Twelve hex digits of a new GUID make every key below unique per Bill, so tests sharing one
    ''' database see only their own bill's rows.
    ''' </summary>
    Public ReadOnly Id As String = Guid.NewGuid().ToString("N").Substring(0, 12)
    Public ReadOnly Serial As String = "B" & Id
    Public ReadOnly Number As String = "BN" & Id
    Public ReadOnly Ho As String = "HO" & Id
    Public ReadOnly Lab As String = "LB" & Id
    Public ReadOnly User As String = "U" & Id
    Public ReadOnly Tech As String = "LT" & Id
    ''' <summary>
    ''' Every bill's first test line is count "1", group CYT, test PAP.
    ''' </summary>
    Public Const Count As String = "1", Group As String = "CYT", Test As String = "PAP"

    ''' <param name="rights">the user's rights in module LR</param>
    Public Sub New(ParamArray rights As String())
        ' Positional INSERTs, so the values must follow each table's column order; the patient's
        ' ages 34, 2 and 0 are what the header test reads back.
        LabData.Exec("INSERT INTO patient VALUES (@p0, 'Anna Thomas', 'F', 34, 2, 0)", "P" & Id)
        LabData.Exec("INSERT INTO doctor VALUES (@p0, 'Dr. Mary Joseph')", "D" & Id)
        LabData.Exec("INSERT INTO hospital VALUES (@p0, 'Mes Medical College')", "H" & Id)
        ' Ties the bill to the patient, doctor and hospital rows above; 'I' is the value the
        ' header test expects in bmc_ipop.
        LabData.Exec("INSERT INTO billmaster VALUES (@p0, @p1, 'I', @p2, @p3, @p4, @p5)", Serial, Number, Ho, "H" & Id, "P" & Id, "D" & Id)
        ' Starts at status "N", which the print queries leave out until a test changes it.
        AddLine(Count, Test, "N")
        LabData.Exec("INSERT INTO labtechnician VALUES (@p0, 'Ravi Kumar', @p1)", Tech, User)
        ' Work list required "Y" and sample number "N", the pair GetLabParameter's test expects.
        LabData.Exec("INSERT INTO labparameter VALUES (@p0, @p1, 'Y', 'N')", Ho, Lab)
        For Each right As String In rights
            LabData.Exec("INSERT INTO usermenu VALUES (@p0, @p1, 'LR', @p2)", Ho, User, right)
        Next
    End Sub

    ''' <summary>
    ''' pd_code is fixed to 'CYT', the value of Group, and sample, work list, pg_code and smc_slno
    ''' are fixed too, so lines differ only in count, test, status, hide and printed.
    ''' </summary>
    Public Sub AddLine(ByVal count As String, ByVal test As String, ByVal status As String, Optional ByVal hide As String = "N", Optional ByVal printed As String = "N")
        LabData.Exec("INSERT INTO testresult (bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub, lb_code, pg_code, smc_slno, tsc_samplenum, tsc_worknum, tsc_status, tsc_resulthide, tsc_printed)" &
                 " VALUES (@p0, @p1, 'CYT', @p2, @p3, 'PG1', 'S1', 'SN-77', 'WL-5', @p4, @p5, @p6)", Serial, count, test, Lab, status, hide, printed)
    End Sub

    ''' <summary>
    ''' Filters on the bill serial alone, so it changes every line of the bill; a test that wants
    ''' only the first line changed calls it before adding more lines.
    ''' </summary>
    Public Sub SetLine(ByVal status As String, Optional ByVal hide As String = "N")
        LabData.Exec("UPDATE testresult SET tsc_status = @p1, tsc_resulthide = @p2 WHERE bmc_slno = @p0", Serial, status, hide)
    End Sub

    ''' <summary>
    ''' Always test line "1"; throws when the bill has none.
    ''' </summary>
    Public Function Line() As DataRow
        Return LabData.Rows("SELECT * FROM testresult WHERE bmc_slno = @p0 AND bmc_cnt = '1'", Serial).Rows(0)
    End Function

    Public Function Results() As DataTable
        Return LabData.Rows("SELECT * FROM cytologyresult WHERE bmc_slno = @p0", Serial)
    End Function
End Class

''' <summary>Direct access to the lab database, for the tests' own data.</summary>
Public Module LabData
    Public Sub Exec(ByVal sql As String, ByVal ParamArray values As Object())
        Rows(sql, values)
    End Sub

    Public Function Rows(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("LabResult").ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand(sql, con)
                For i As Integer = 0 To values.Length - 1
                    ' Unlike Db.Command, a Nothing value is passed on as is, not turned into
                    ' DBNull.
                    cmd.Parameters.AddWithValue("p" & i, values(i))
                Next
                Dim table As New DataTable
                table.Load(cmd.ExecuteReader())
                Return table
            End Using
        End Using
    End Function
End Module
