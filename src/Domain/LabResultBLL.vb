Imports Npgsql
Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Reads and writes the lab results of a bill's test lines.</summary>
    Public Class LabResultBLL

        ''' <summary>The sample and work list numbers of a test line.</summary>
        Public Function GetSampleAndWorkNum(ByVal billSerial As String, ByVal billCount As String, ByVal testCode As String, ByVal testGroup As String) As DataTable
            ' Db.Fill binds the arguments to @p0 to @p3 in order, so here testCode meets
            ' tsc_pdcodesub and testGroup meets pd_code; a line that does not exist gives an empty
            ' table.
            Return Db.Fill("SELECT tsc_samplenum AS SampleNum, tsc_worknum AS WorkNum FROM testresult" &
                           " WHERE bmc_slno = @p0 AND bmc_cnt = @p1 AND tsc_pdcodesub = @p2 AND pd_code = @p3", billSerial, billCount, testCode, testGroup)
        End Function

        ''' <summary>The bill's patient, doctor and hospital, as the result screens show them.</summary>
        Public Function GetHeaderDetailsForResultScreen(ByVal billSerial As String) As DataTable
            ' Patient is an inner join, so a bill without a matching patient gives no row; doctor
            ' and hospital are left joins, so missing ones give nulls. ptn_sex is returned under
            ' two names and ptn_yearage under two, each pair holding the same value.
            Return Db.Fill("SELECT b.bmc_ipop, b.bm_no, p.ptn_no AS PatientNo, p.ptn_name AS PatientName, d.doc_name AS DoctorName, d.doc_code AS DoctorCode," &
                           " p.ptn_sex AS PatientSexName, p.ptn_sex AS PatientSexCode, p.ptn_yearage, p.ptn_monthage, p.ptn_dayage, p.ptn_yearage AS PatientAge," &
                           " h.hos_name AS HospitalName, h.hos_code AS HospitalCode" &
                           " FROM billmaster b JOIN patient p ON p.ptn_no = b.ptn_no" &
                           " LEFT JOIN doctor d ON d.doc_code = b.doc_code LEFT JOIN hospital h ON h.hos_code = b.hos_code" &
                           " WHERE b.bmc_slno = @p0", billSerial)
        End Function

        ''' <summary>Whether the lab asks for a work list number and a sample number.</summary>
        Public Function GetLabParameter(ByVal hoCode As String, ByVal lbCode As String) As LABParameterSettingDTO
            ' Both settings start as Nothing, which is what the caller gets when no labparameter
            ' row matches the head office and lab.
            Dim setting As New LABParameterSettingDTO
            Dim table As DataTable = Db.Fill("SELECT lp_worklistrequired, lp_samplerequired FROM labparameter WHERE ho_code = @p0 AND lb_code = @p1", hoCode, lbCode)
            ' Only the first matching row is read.
            If table.Rows.Count > 0 Then
                setting.WorkListRequired = table.Rows(0)("lp_worklistrequired")
                setting.SCRequired = table.Rows(0)("lp_samplerequired")
            End If
            Return setting
        End Function

        ''' <summary>The saved cytology result of a test line, with the name of the technician who did it.</summary>
        Public Function GetExistingCytologyResult(ByVal billSerial As String, ByVal billCount As String, ByVal testCode As String) As DataTable
            ' c.* brings every cytologyresult column, cyc_slno included, which a caller passes
            ' back as CytologySerial to update; the left join adds ltc_desc, the name of the
            ' technician whose code is in cyc_done, null when no technician has that code. Unlike
            ' the other line lookups it does not filter on pd_code.
            Return Db.Fill("SELECT c.*, l.ltc_desc FROM cytologyresult c LEFT JOIN labtechnician l ON l.lt_code = c.cyc_done" &
                           " WHERE c.bmc_slno = @p0 AND c.bmc_cnt = @p1 AND c.tsc_pdcodesub = @p2", billSerial, billCount, testCode)
        End Function

        ''' <summary>The lab technician of the user.</summary>
        Public Function GetDefaultLabTechnician(ByVal userCode As String) As DataTable
            ' Finds the technician by the user code stored on the technician row; an unknown user
            ' gives an empty table, not an error.
            Return Db.Fill("SELECT lt_code, ltc_desc FROM labtechnician WHERE ltc_usercode = @p0", userCode)
        End Function

        ''' <summary>The status (P when provisional) and the hide flag of a test line.</summary>
        Public Function GetProvionalAndHideStatus(ByVal billSerial As String, ByVal billCount As String, ByVal testCode As String, ByVal testGroup As String) As DataTable
            ' Returns the raw tsc_status under the name ProvisionalResult, so callers compare it
            ' to "P" themselves; SaveCytologyResult writes "P" or "E" there, and "V" marks a
            ' verified line.
            Return Db.Fill("SELECT tsc_status AS ProvisionalResult, tsc_resulthide AS HideResult FROM testresult" &
                           " WHERE bmc_slno = @p0 AND bmc_cnt = @p1 AND tsc_pdcodesub = @p2 AND pd_code = @p3", billSerial, billCount, testCode, testGroup)
        End Function

        ''' <summary>
        ''' Inserts ("I") or updates ("U") the result and marks its test line entered (or provisional) and hidden or not, in one transaction.
        ''' ReturnStatus is "T" when saved, "C" when the line is already verified (ReturnRemark names the test; nothing is written).
        ''' </summary>
        Public Function SaveCytologyResult(ByVal result As CytologyDto, ByVal action As String) As CytologyDto
            ' The four keys of the test line with pd_code before tsc_pdcodesub, the order in which
            ' every statement below binds them as @p0 to @p3.
            Dim line As Object() = {result.BillNo, result.BmcCnt, result.PdCode, result.PdSubCode}
            ' Pairs each cytologyresult column with its value; the INSERT and the UPDATE are both
            ' built from this one table, so a row added here goes into both statements, and its
            ' position decides its @p number.
            Dim fields As Object(,) = {
                {"cyc_epith_cell_abnormal", result.EpithelialCellAbnormally},
                {"cyc_asc", result.ASC},
                {"cyc_asc_us", result.ASCUS},
                {"cyc_asc_h", result.ASCH},
                {"cyc_lsil", result.LSIL},
                {"cyc_lsil_cini", result.LSICINI},
                {"cyc_hsil", result.HSIL},
                {"cyc_hsil_encompass", result.HSILencompass},
                {"cyc_hsil_invasion", result.HSILinvasion},
                {"cyc_carcinoma", result.SquamousCarcinoma},
                {"cyc_nos", result.NOS},
                {"cyc_nos_endocervical", result.NOSEndocervial},
                {"cyc_nos_endometrial", result.NOSEndometrial},
                {"cyc_nos_glandular", result.NOSGlandular},
                {"cyc_neoplast", result.FavOrNeoplastic},
                {"cyc_neoplast_cervical", result.FavOrNeoplasticEndocervial},
                {"cyc_neoplast_glandular", result.FavOrNeoplasticGlandular},
                {"cyc_ais", result.AIS},
                {"cyc_adeno_carci", result.Adenocarcinoma},
                {"cyc_adeno_carci_cervical", result.AdenocarcinomaEndocervical},
                {"cyc_adeno_carci_metrial", result.AdenocarcinomaEndometrial},
                {"cyc_adeno_carci_other", result.AdenocarcinomaOther},
                {"cyc_neoplasm", result.OtherNeoplasm},
                {"cyc_intraepith", result.NegativeIntraepithelial},
                {"cyc_org_trichomonas", result.OrgTrichomonas},
                {"cyc_org_candida", result.OrgCandida},
                {"cyc_org_actinomyces", result.OrgActinomyces},
                {"cyc_org_flora", result.OrgShiftFlora},
                {"cyc_org_herpes", result.OrgHerpesSimplex},
                {"cyc_reactive", result.NonNeoplasticReactive},
                {"cyc_inflamation", result.NonNeoplasticInflamation},
                {"cyc_radiation", result.NonNeoplasticRadiation},
                {"cyc_iucd", result.NonNeoplasticIucd},
                {"cyc_atrophy", result.NonNeoplasticAtrophy},
                {"cyc_hysterectomy", result.NonNeoplasticHysterectomy},
                {"cyc_cat_diagnosis", result.DiagnosisNegative},
                {"cyc_cat_diagnosis_eca", result.DiagnosisEpithelial},
                {"cyc_cat_diagnosis_other", result.DiagnosisOther},
                {"cyc_spc_adequacy_sat", result.Satisfactory},
                {"cyc_spc_adequacy_unsat", result.Unsatisfactory},
                {"cyc_spc_adequacy_csmear", result.ConventionalSmear},
                {"cyc_spc_adequacy_lbsmear", result.LiquidBasedSmear},
                {"cyc_clinical", result.ClinicalDiagnosis},
                {"cyc_specimen", result.SpecimenReceived},
                {"cyc_recommend", result.InterpretationORrecommendation},
                {"cyc_done", result.EntryDone},
                {"cyc_entrydate", result.EntryDate},
                {"cyc_user", result.UserCode},
                {"hos_code", result.MultiHospitalCode},
                {"ou_code", result.OuCode}}
            ' All statements below share this connection and transaction; if any of them throws,
            ' the Using block disposes the transaction without Commit, and Npgsql rolls it back,
            ' so nothing of the save is kept.
            Using con As NpgsqlConnection = Db.Open(), tran As NpgsqlTransaction = con.BeginTransaction()
                ' FOR UPDATE locks the test line until the transaction ends, so its status cannot
                ' change between this check and the writes below; ExecuteScalar gives Nothing when
                ' no line matches, and the save then goes ahead.
                Dim status As Object = Db.Command(con, "SELECT tsc_status FROM testresult WHERE bmc_slno = @p0 AND bmc_cnt = @p1 AND pd_code = @p2 AND tsc_pdcodesub = @p3 FOR UPDATE", line).ExecuteScalar()
                ' Calling Equals on the literal keeps a Nothing or DBNull status from throwing;
                ' only the exact string "V" refuses the save.
                If "V".Equals(status) Then
                    result.ReturnStatus = "C"
                    result.ReturnRemark = result.PdSubCode
                    ' Leaving here skips Commit, so the transaction ends with nothing written.
                    Return result
                End If
                Dim names As New List(Of String)
                Dim values As New List(Of Object)
                ' Splits the table into parallel lists, so names(i) is always bound as @p{i}.
                For i As Integer = 0 To fields.GetLength(0) - 1
                    names.Add(fields(i, 0))
                    values.Add(fields(i, 1))
                Next
                ' Any action other than "I" is handled as an update.
                If action = "I" Then
                    ' The line keys go after the 50 fields, taking @p50 to @p53 in the same order
                    ' as line.
                    names.AddRange({"bmc_slno", "bmc_cnt", "pd_code", "tsc_pdcodesub"})
                    values.AddRange(line)
                    ' The indexed Select numbers the placeholders, so three names give "@p0, @p1,
                    ' @p2".
                    Db.Command(con, "INSERT INTO cytologyresult (" & String.Join(", ", names) & ") VALUES (" &
                               String.Join(", ", names.Select(Function(n, i) "@p" & i)) & ")", values.ToArray()).ExecuteNonQuery()
                Else
                    ' Placed after the 50 fields, the serial is bound as @p50, the number the
                    ' WHERE clause takes from names.Count; CInt throws on a non-numeric serial
                    ' before anything is written.
                    values.Add(CInt(result.CytologySerial))
                    ' Builds "cyc_epith_cell_abnormal = @p0, cyc_asc = @p1, …" then " WHERE
                    ' cyc_slno = @p50"; the line keys are not in the SET list, so an update leaves
                    ' the result on its own test line.
                    Db.Command(con, "UPDATE cytologyresult SET " & String.Join(", ", names.Select(Function(n, i) n & " = @p" & i)) &
                               " WHERE cyc_slno = @p" & names.Count, values.ToArray()).ExecuteNonQuery()
                End If
                ' Reuses the keys as @p0 to @p3 and adds status and hide flag as @p4 and @p5:
                ' ProvisionalResult "Y" with HideResult "N" writes "P" and "N". It runs on insert
                ' and update alike, so an update with ProvisionalResult "N" returns a provisional
                ' line to "E".
                Db.Command(con, "UPDATE testresult SET tsc_status = @p4, tsc_resulthide = @p5 WHERE bmc_slno = @p0 AND bmc_cnt = @p1 AND pd_code = @p2 AND tsc_pdcodesub = @p3",
                           line.Concat({If(result.ProvisionalResult = "Y", "P", "E"), result.HideResult}).ToArray()).ExecuteNonQuery()
                ' The result row and the line status become visible together; ReturnStatus is set
                ' only after the commit succeeds.
                tran.Commit()
            End Using
            result.ReturnStatus = "T"
            Return result
        End Function

        ''' <summary>The bill's entered test lines of the lab at the head office, narrowed by the caller's condition on testresult.</summary>
        Public Function GetResultVerification(ByVal verifyStatus As String, ByVal lbCode As String, ByVal condition As String, ByVal hoCode As String, ByVal billSerial As String,
                                              ByVal billNo As String, ByVal verifiedOnly As Boolean, ByVal printedOnly As Boolean, ByVal withHistory As Boolean) As DataTable
            ' The caller's condition is added to the WHERE clause as SQL text after the bound
            ' tests, so it must start with its own AND, and an empty string adds nothing; lines at
            ' status "N" are left out, rows come in bill count order, and pdc_testreptype is
            ' renamed pdc_reptype.
            Return Db.Fill("SELECT testresult.tsc_printed, testresult.tsc_resulthide, testresult.bmc_slno, testresult.bmc_cnt, billmaster.bm_no, testresult.pd_code," &
                           " testresult.tsc_pdcodesub, testresult.pdc_testreptype AS pdc_reptype, testresult.pg_code, testresult.smc_slno" &
                           " FROM testresult JOIN billmaster ON billmaster.bmc_slno = testresult.bmc_slno" &
                           " WHERE testresult.tsc_status <> 'N' AND testresult.lb_code = @p0 AND billmaster.ho_code = @p1 AND testresult.bmc_slno = @p2 " & condition &
                           " ORDER BY testresult.bmc_cnt", lbCode, hoCode, billSerial)
        End Function

        ''' <summary>The bill's entered test lines, for the preview of its results.</summary>
        Public Function GetSelectedResultForTempPrint(ByVal billSerial As String) As DataTable
            ' Same kind of lines as GetResultVerification but with no lab, head office or extra
            ' condition, so lines of every lab on the bill appear; the hide flag is named
            ' tsc_resulthideParam here.
            Return Db.Fill("SELECT t.tsc_printed, t.tsc_resulthide AS tsc_resulthideParam, t.bmc_slno, t.bmc_cnt, b.bm_no, t.pd_code, t.tsc_pdcodesub," &
                           " t.pdc_testreptype, t.pg_code, t.smc_slno FROM testresult t JOIN billmaster b ON b.bmc_slno = t.bmc_slno" &
                           " WHERE t.tsc_status <> 'N' AND t.bmc_slno = @p0 ORDER BY t.bmc_cnt", billSerial)
        End Function
    End Class
End Namespace
