Imports Xunit
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Public Class LabResultBLLTests
    Private ReadOnly bll As New LabResultBLL

    ''' <summary>
    ''' The 42 finding columns: every cyc_ column except the serial, text, technician, date and user
    ''' ones; hos_code and ou_code lack the prefix.
    ''' </summary>
    Private Shared Function FlagColumns(ByVal row As DataRow) As IEnumerable(Of String)
        Return row.Table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).
            Where(Function(n) n.StartsWith("cyc_") AndAlso Not {"cyc_slno", "cyc_done", "cyc_clinical", "cyc_specimen", "cyc_recommend", "cyc_entrydate", "cyc_user"}.Contains(n))
    End Function

    ''' <summary>
    ''' Builds a result for the bill's first line, then sets every property still equal to "N" to
    ''' flag; besides the 42 findings this catches ProvisionalResult and HideResult, which the
    ''' initializer sets to "N", so flag "Y" also makes the line provisional and hidden.
    ''' </summary>
    Private Shared Function Result(ByVal bill As Bill, ByVal flag As String) As CytologyDto
        Dim dto As New CytologyDto With {.BillNo = bill.Serial, .BmcCnt = Bill.Count, .PdCode = Bill.Group, .PdSubCode = Bill.Test, .EntryDone = bill.Tech,
            .UserCode = bill.User, .MultiHospitalCode = "H" & bill.Id, .OuCode = "OU1", .EntryDate = Date.Now, .ProvisionalResult = "N", .HideResult = "N"}
        ' Only String properties can equal "N", and a property the initializer set to anything
        ' else keeps its value.
        For Each p In GetType(CytologyDto).GetProperties().Where(Function(x) "N".Equals(x.GetValue(dto)))
            p.SetValue(dto, flag)
        Next
        Return dto
    End Function

    <Fact>
    Public Sub SaveInsertsThenUpdatesTheResultAndMarksTheLine()
        Dim bill As New Bill
        Dim dto As CytologyDto = Result(bill, "Y")
        dto.ClinicalDiagnosis = "Post coital bleeding"
        dto.SpecimenReceived = "Cervical smear"
        dto.InterpretationORrecommendation = "Repeat after 6 months"
        dto.ProvisionalResult = "Y"
        dto.HideResult = "Y"
        Assert.Equal("T", bll.SaveCytologyResult(dto, "I").ReturnStatus)

        Dim saved As DataRow = bll.GetExistingCytologyResult(bill.Serial, Bill.Count, Bill.Test).Rows(0)
        ' Forty-two is both the number of finding flags in CytologyDto and the number of fields
        ' mapped to them in SaveCytologyResult.
        Assert.Equal(42, FlagColumns(saved).Count())
        Assert.All(FlagColumns(saved), Sub(c) Assert.Equal("Y", saved(c)))
        ' DataRow lookups by name ignore case, so the upper-case names find PostgreSQL's
        ' lower-case columns; "Ravi Kumar" comes from the left join on cyc_done, which shows the
        ' technician code was saved.
        Assert.Equal({"Post coital bleeding", "Cervical smear", "Repeat after 6 months", bill.Tech, "Ravi Kumar"},
                     {saved("CYC_CLINICAL"), saved("CYC_SPECIMEN"), saved("CYC_RECOMMEND"), saved("CYC_DONE"), saved("LTC_DESC")})
        Dim status As DataRow = bll.GetProvionalAndHideStatus(bill.Serial, Bill.Count, Bill.Test, Bill.Group).Rows(0)
        ' ProvisionalResult "Y" was stored as status "P".
        Assert.Equal({"P", "Y"}, {status("ProvisionalResult"), status("HideResult")})

        Dim update As CytologyDto = Result(bill, "N")
        ' The update finds the row by the serial the insert produced.
        update.CytologySerial = saved("CYC_SLNO").ToString()
        update.ClinicalDiagnosis = "Follow up"
        Assert.Equal("T", bll.SaveCytologyResult(update, "U").ReturnStatus)
        ' After an update with every flag, provisional and hide "N", there is still one row, every
        ' flag is rewritten, and the line is back to "E" and not hidden.
        Dim rows As DataTable = bill.Results()
        Assert.Equal(1, rows.Rows.Count)
        Assert.All(FlagColumns(rows.Rows(0)), Sub(c) Assert.Equal("N", rows.Rows(0)(c)))
        Assert.Equal("Follow up", rows.Rows(0)("cyc_clinical"))
        Assert.Equal({"E", "N"}, {bill.Line()("tsc_status"), bill.Line()("tsc_resulthide")})
    End Sub

    <Fact>
    Public Sub SaveRefusesAVerifiedLineAndWritesNothing()
        Dim bill As New Bill
        ' The line is verified before the save is tried.
        bill.SetLine("V")
        Dim answer As CytologyDto = bll.SaveCytologyResult(Result(bill, "Y"), "I")
        ' The refusal names the test code, and neither the result table nor the line status
        ' changes.
        Assert.Equal({"C", Bill.Test}, {answer.ReturnStatus, answer.ReturnRemark})
        Assert.Equal(0, bill.Results().Rows.Count)
        Assert.Equal("V", bill.Line()("tsc_status"))
    End Sub

    <Fact>
    Public Sub HeaderGivesThePatientDoctorHospitalAndTheInpatientLetter()
        Dim bill As New Bill
        Dim row As DataRow = bll.GetHeaderDetailsForResultScreen(bill.Serial).Rows(0)
        ' Both sex columns come from ptn_sex, hence "F" twice.
        Assert.Equal({"I", bill.Number, "P" & bill.Id, "Anna Thomas", "Dr. Mary Joseph", "D" & bill.Id, "F", "F", "Mes Medical College", "H" & bill.Id},
                     {row("BMC_IPOP"), row("BM_NO"), row("PatientNo"), row("PatientName"), row("DoctorName"), row("DoctorCode"), row("PatientSexName"), row("PatientSexCode"), row("HospitalName"), row("HospitalCode")})
        Assert.Equal({34, 2, 0, 34}, {row("PTN_YEARAGE"), row("PTN_MONTHAGE"), row("PTN_DAYAGE"), row("PatientAge")})
        ' SN-77 and WL-5 are the fixed values AddLine writes.
        Dim line As DataRow = bll.GetSampleAndWorkNum(bill.Serial, Bill.Count, Bill.Test, Bill.Group).Rows(0)
        Assert.Equal({"SN-77", "WL-5"}, {line("SampleNum"), line("WorkNum")})
    End Sub

    <Fact>
    Public Sub TechnicianRightsAndLabParametersAreTheUsersAndTheLabs()
        Dim bill As New Bill("ALLOW_LABTECH_CHANGE", "PROVI_RESULTMARK_INENTRY")
        ' A right in another module and one at another head office, neither of which may show up
        ' in the user's rights below.
        LabData.Exec("INSERT INTO usermenu VALUES (@p0, @p1, 'OT', 'OTHER_MODULE_RIGHT'), ('HO-OTHER', @p1, 'LR', 'OTHER_OFFICE_RIGHT')", bill.Ho, bill.User)
        Dim tech As DataRow = bll.GetDefaultLabTechnician(bill.User).Rows(0)
        Assert.Equal({bill.Tech, "Ravi Kumar"}, {tech("LT_CODE"), tech("LTC_DESC")})
        ' An unknown user gives no rows rather than an error.
        Assert.Equal(0, bll.GetDefaultLabTechnician("NOBODY").Rows.Count)

        Dim rights As DataTable = New MenuBLL().GetUserMenuData(bill.Ho, bill.User, "Ravi", "LR", "S", "")
        ' Sorted before comparing, since the query has no ORDER BY.
        Assert.Equal({"ALLOW_LABTECH_CHANGE", "PROVI_RESULTMARK_INENTRY"}, rights.Rows.Cast(Of DataRow).Select(Function(r) r("CMENU_UNIQUEID").ToString()).OrderBy(Function(r) r))

        Dim setting As LABParameterSettingDTO = bll.GetLabParameter(bill.Ho, bill.Lab)
        Assert.Equal({"Y", "N"}, {setting.WorkListRequired, setting.SCRequired})
        ' With no labparameter row for the lab, the settings stay Nothing.
        Assert.Null(bll.GetLabParameter(bill.Ho, "NO-LAB").WorkListRequired)
    End Sub

    <Fact>
    Public Sub PrintLinesAreTheBillsEnteredLinesNarrowedByThePagesCondition()
        Dim bill As New Bill
        bill.SetLine("E", "Y")
        bill.AddLine("2", Bill.Test, "P", printed:="B")
        bill.AddLine("3", "HPV", "V")
        bill.AddLine("4", Bill.Test, "N")
        LabData.Exec("UPDATE testresult SET lb_code = 'OTHER' WHERE bmc_slno = @p0 AND bmc_cnt = '3'", bill.Serial)

        Dim all As DataTable = bll.GetResultVerification("", bill.Lab, "", bill.Ho, bill.Serial, "", False, False, False)
        Assert.Equal({"1", "2"}, all.Rows.Cast(Of DataRow).Select(Function(r) r("BMC_CNT").ToString()))
        Dim line As DataRow = all.Rows(0)
        ' AddLine sets no pdc_testreptype, so the "T" read back as PDC_REPTYPE comes from the
        ' database itself.
        Assert.Equal({"N", "Y", bill.Serial, bill.Number, Bill.Group, Bill.Test, "T", "PG1", "S1"},
                     {line("tsc_printed"), line("tsc_resulthide"), line("BMC_SLNO"), line("bm_no"), line("PD_CODE"), line("TSC_PDCODESUB"), line("PDC_REPTYPE"), line("pg_code"), line("SMC_SLNO")})
        Dim narrowed As DataTable = bll.GetResultVerification("", bill.Lab, " and TESTRESULT.PDC_TESTREPTYPE in ('T') and testresult.TSC_PDCODESUB='PAP' and testresult.BMC_CNT='2'", bill.Ho, bill.Serial, "", False, False, False)
        Assert.Equal("B", narrowed.Rows.Cast(Of DataRow).Single()("tsc_printed"))
        ' Another head office gives no lines, since the query tests billmaster.ho_code.
        Assert.Equal(0, bll.GetResultVerification("", bill.Lab, "", "HO-OTHER", bill.Serial, "", False, False, False).Rows.Count)

        Dim temp As DataTable = bll.GetSelectedResultForTempPrint(bill.Serial)
        Assert.Equal({"1", "2", "3"}, temp.Rows.Cast(Of DataRow).Select(Function(r) r("BMC_CNT").ToString()))
        Assert.Equal({"Y", "N", "B", bill.Number, "T"}, {temp.Rows(0)("tsc_resulthideParam"), temp.Rows(1)("tsc_resulthideParam"), temp.Rows(1)("tsc_printed"), temp.Rows(0)("BM_NO"), temp.Rows(0)("PDC_TESTREPTYPE")})
    End Sub
End Class
