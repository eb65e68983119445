Imports System.Web.UI
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Public Class LabResult_ResultCytology
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared helper instance used by every handler here for the session check, error logging and,
    ''' in the print handlers, for registering client script.
    ''' </summary>
    Dim objGenFun As New GenFunction

    ''' <summary>
    ''' Does all of its work only on the first GET. It fills the header from two business-layer
    ''' queries and restores any saved result. It then loads menu rights into ViewState and sets
    ''' control states. Postbacks skip all of this and rely on view state and the hidden fields set
    ''' here.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs on every request, postbacks included, because it sits before the IsPostBack test.
        objGenFun.CheckSession()
        If Not Page.IsPostBack Then
            Try
                ' All four query keys must be non-empty. Len of a missing key (Nothing) is 0, so a
                ' missing key fails the test and the page renders empty without any error. The
                ' plain And evaluates all four Len calls.
                If Len(Request("bmcCnt")) > 0 And _
                    Len(Request("BmcSlno")) > 0 And _
                    Len(Request("Mainpro")) > 0 And _
                    Len(Request("Subpro")) > 0 Then
                    Dim drColl As DataTable
                    Dim patientName As String
                    LBLtest.Text = ""
                    ' The identifiers are copied into hidden fields because the save and
                    ' validation paths read them from there on postback, not from Request. BmcSlno
                    ' goes into hdnBillBookNo and bmcCnt into hdnBillNo, and every later call
                    ' keeps this pairing.
                    hdnBillBookNo.Value = Request("BmcSlno").Trim
                    hdnBillNo.Value = Request("bmcCnt").Trim
                    ' Outlet and user come from the session, not the query string. validateEntries
                    ' refuses to save if either ends up blank.
                    hdnOutletCode.Value = Session("OutletCode")
                    hdnUserCode.Value = Session("UserCode")

                    ' Mainpro is treated as the test group (PdCode on save) and Subpro as the test
                    ' code (PdSubCode on save).
                    hdnTestGroup.Value = Request("Mainpro").Trim
                    hdnTestCode.Value = Request("Subpro").Trim

                    ' LBLtest is built piece by piece and each request value is HTML-encoded,
                    ' because the label writes its text into the page as is. Example: namemainproc
                    ' "Pap", TestName "Smear" gives "Procedure Name : Pap | Test Name : Smear".
                    If Len(Request("namemainproc")) > 0 Then
                        LBLtest.Text &= "Procedure Name : " & HttpUtility.HtmlEncode(Request("namemainproc").Trim) & " | "
                    End If

                    If Len(Request("TestName")) > 0 Then
                        LBLtest.Text &= "Test Name : " & HttpUtility.HtmlEncode(Request("TestName").Trim)
                    Else
                        ' When no test name is passed, the label part is still written with an
                        ' empty value, so the label always has the "Test Name : " segment.
                        LBLtest.Text &= "Test Name : "
                    End If

                    patientName = ""

                    ' Only the first returned row is used. Each non-null number appends a segment,
                    ' continuing the example: "... Test Name : Smear | Sample# : 12 | Work Order#
                    ' : 7".
                    drColl = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetSampleAndWorkNum(hdnBillBookNo.Value.Trim, hdnBillNo.Value.Trim, hdnTestCode.Value.Trim, hdnTestGroup.Value.Trim)

                    If drColl.Rows.Count > 0 Then
                        If Not IsDBNull(drColl.Rows(0)("SampleNum")) Then
                            LBLtest.Text &= " | Sample# : " & HttpUtility.HtmlEncode(drColl.Rows(0)("SampleNum").ToString)
                        End If
                        If Not IsDBNull(drColl.Rows(0)("WorkNum")) Then
                            LBLtest.Text &= " | Work Order# : " & HttpUtility.HtmlEncode(drColl.Rows(0)("WorkNum").ToString)
                        End If
                        ' No explicit encoding is needed here, because InnerText HTML-encodes what
                        ' it is given. A null number leaves the div empty.
                        Me.DivworkListNo.InnerText = IIf(Not IsDBNull(drColl.Rows(0)("WorkNum")), drColl.Rows(0)("WorkNum"), "")
                        Me.DivSampleNo.InnerText = IIf(Not IsDBNull(drColl.Rows(0)("SampleNum")), drColl.Rows(0)("SampleNum").ToString.Trim, "")

                    End If

                    ' The header is looked up by bill book number alone, so it describes the bill
                    ' and patient, not the single test.
                    drColl = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetHeaderDetailsForResultScreen(hdnBillBookNo.Value.Trim)
                    If drColl.Rows.Count > 0 Then
                        ' The IP/OP flag is trimmed before matching. Only "I" and "O" set a legend
                        ' and class; any other non-empty value leaves DivpatType as it is in the
                        ' markup.
                        If Not IsDBNull(drColl.Rows(0)("BMC_IPOP")) AndAlso drColl.Rows(0)("BMC_IPOP").Trim.Length > 0 Then
                            Select Case drColl.Rows(0)("BMC_IPOP").Trim
                                Case "I"
                                    DivpatType.Attributes.Add("class", "IP Legend")
                                    DivpatType.InnerText = "IP"
                                Case "O"
                                    DivpatType.Attributes.Add("class", "OP Legend")
                                    DivpatType.InnerText = "OP"
                            End Select
                        End If
                        If Not IsDBNull(drColl.Rows(0)("BM_NO")) Then
                            DivBillNo.InnerText = drColl.Rows(0)("BM_NO").ToString.Trim
                        Else
                            DivBillNo.InnerText = ""
                        End If
                        If Not IsDBNull(drColl.Rows(0)("PatientNo")) Then
                            DivPtId.InnerText = drColl.Rows(0)("PatientNo").ToString.Trim
                            hdnPatientNo.Value = DivPtId.InnerText.Trim
                        Else
                            DivPtId.InnerText = ""
                            hdnPatientNo.Value = ""
                        End If
                        ' The name goes into a local and is written to DivPtName further down,
                        ' after all branches. The VIP legend is built only when a patient name
                        ' exists.
                        If Not IsDBNull(drColl.Rows(0)("PatientName")) Then
                            patientName = drColl.Rows(0)("PatientName").ToString.Trim
                            ' Clears any legend first, so a ptType other than vip or vvip shows
                            ' nothing.
                            divLgnd.InnerHtml = vbNullString
                            ' ptType is trimmed and lower-cased, so "VIP " and "vip" match the
                            ' same way. Both VIP levels also pre-check chkHideResult;
                            ' LoadPreviousDataIfExists later settles the final hide state.
                            If Len(Trim(Request("ptType"))) > 0 Then
                                If Request("ptType").Trim.ToLower = "vip" Then
                                    divLgnd.InnerHtml = "<div class='" + "vipStyle Legend " + "'>VIP</div>"
                                    chkHideResult.Checked = True
                                ElseIf Request("ptType").Trim.ToLower = "vvip" Then
                                    divLgnd.InnerHtml = "<div class='" + "vvipStyle Legend " + "'>VVIP</div>"
                                    chkHideResult.Checked = True
                                End If
                            End If
                        Else
                            DivPtName.InnerText = ""
                        End If

                        ' The doctor code is read only when the doctor name is non-null, so the
                        ' two hidden values stay paired.
                        If Not IsDBNull(drColl.Rows(0)("DoctorName")) Then
                            DivDoctor.InnerText = drColl.Rows(0)("DoctorName").ToString.Trim
                            hdnDoctorCode.Value = drColl.Rows(0)("DoctorCode").ToString.Trim
                        Else
                            DivDoctor.InnerText = ""
                            hdnDoctorCode.Value = ""
                        End If

                        ' The age is built from year, month and day parts. A null or zero part is
                        ' skipped, and all three zero gives "". Example: year 34, month 2, day 0
                        ' gives "34Y 2M " (the trailing space stays).
                        Dim patientAge As String = ""
                        Dim patSex As String
                        ' Only the single letters M, F, T and O are recognised; every other value
                        ' falls through to "Other".
                        Select Case drColl.Rows(0)("PatientSexName")
                            Case "M"
                                patSex = "Male"
                            Case "F"
                                patSex = "Female"
                            Case "T"
                                patSex = "Transgender"
                            Case "O"
                                patSex = "Other"
                            Case Else
                                patSex = "Other"
                        End Select
                        If Not IsDBNull(drColl.Rows(0)("PTN_YEARAGE")) AndAlso drColl.Rows(0)("PTN_YEARAGE") > 0 Then
                            patientAge = patientAge + drColl.Rows(0)("PTN_YEARAGE").ToString + "Y" + " "
                        End If
                        If Not IsDBNull(drColl.Rows(0)("PTN_MONTHAGE")) AndAlso drColl.Rows(0)("PTN_MONTHAGE") > 0 Then
                            patientAge = patientAge + drColl.Rows(0)("PTN_MONTHAGE").ToString + "M" + " "
                        End If

                        If Not IsDBNull(drColl.Rows(0)("PTN_DAYAGE")) AndAlso drColl.Rows(0)("PTN_DAYAGE") > 0 Then
                            patientAge = patientAge + drColl.Rows(0)("PTN_DAYAGE").ToString + "D"
                        End If

                        ' The shown age depends on the PatientAge column being non-null, but the
                        ' text itself comes from the three separate parts. The raw parts are kept
                        ' in hidden fields.
                        If Not IsDBNull(drColl.Rows(0)("PatientAge")) Then
                            DivAge.InnerText = patientAge
                            hdnYearAge.Value = drColl.Rows(0)("PTN_YEARAGE").ToString.Trim
                            hdnMothAge.Value = drColl.Rows(0)("PTN_MONTHAGE").ToString.Trim
                            hdnDayAge.Value = drColl.Rows(0)("PTN_DAYAGE").ToString.Trim
                        Else
                            DivAge.InnerText = ""
                        End If
                        ' The null test is on PatientSexName, while the value stored is
                        ' PatientSexCode.
                        If Not IsDBNull(drColl.Rows(0)("PatientSexName")) Then
                            hdnSex.Value = drColl.Rows(0)("PatientSexCode").ToString.Trim
                        Else
                            hdnSex.Value = ""
                        End If
                        Me.DivPtName.InnerText = patientName
                        ' Combines sex and age, for example "Female/34Y 2M ".
                        Me.DivPtAge.InnerText = patSex + "/" + patientAge
                        If Not IsDBNull(drColl.Rows(0)("HospitalName")) Then
                            ' Replace is case-sensitive and matches only "Mes " followed by a
                            ' space, turning it into "MES ". Other spellings are left alone.
                            DivHospitalClinic.InnerText = drColl.Rows(0)("HospitalName").ToString.Trim.Replace("Mes ", "MES ")
                            hdnHospitalCode.Value = drColl.Rows(0)("HospitalCode").ToString.Trim
                        Else
                            DivHospitalClinic.InnerText = ""
                            hdnHospitalCode.Value = ""
                        End If
                    End If

                    ' The saved result is restored before rights are loaded.
                    ' LoadPreviousDataIfExists may itself call LoadRights through
                    ' ConfirmWhetherEligibleToViewPreview, and the explicit call below makes sure
                    ' ViewState("Rights") exists before the checks that follow.
                    LoadPreviousDataIfExists()
                    LoadRights()
                    Dim cnt As Integer = 0
                    ' DataTable.Select returns the matching rows. Any row with this menu id grants
                    ' the right, and zero rows means the right is absent.
                    cnt = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_LABTECH_CHANGE'").Count
                    If cnt > 0 Then
                        ' Without the right, the technician box stays read-only and keeps the
                        ' saved or default technician.
                        txtDoneBy.Disabled = False
                    Else
                        txtDoneBy.Disabled = True
                    End If
                    cnt = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='PROVI_RESULTMARK_INENTRY'").Count
                    If cnt > 0 Then
                        ' The checkbox is disabled just by having the attribute present, so the
                        ' attribute is removed rather than set to false.
                        chkProvisionalResult.Attributes.Remove("disabled")
                    Else
                        chkProvisionalResult.Attributes.Add("disabled", "disabled")
                    End If
                End If
            Catch ex As Exception
                ' Any failure during load, including the missing-serial exception from
                ' LoadPreviousDataIfExists, is logged. The user gets a warning and the window is
                ' asked to close.
                objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
                RunScript("ShowError('Warning','Page load error');", False)
                RunScript("closethewindow();", False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Rights are put into ViewState so that later postbacks, such as print, can check them without
    ''' querying again. The same call also sets the work-list and sample panels from the lab
    ''' parameters for the session's HoCode and LbCode.
    ''' </summary>
    Private Sub LoadRights()
        Dim _MenuBLL As Cylaza.Mediware.CAS.Domain.MenuBLL = New Cylaza.Mediware.CAS.Domain.MenuBLL()
        Dim dtMenuAccess As DataTable
        dtMenuAccess = _MenuBLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "LR", "S", "")
        ViewState("Rights") = dtMenuAccess

        Dim validation As Cylaza.Mediware.CAS.Core.LABParameterSettingDTO
        Dim resBC As New Cylaza.Mediware.CAS.Domain.LabResultBLL

        objGenFun.CheckSession()
        ' The session check runs again before the lab parameters are read, because this method is
        ' also reached from ConfirmWhetherEligibleToViewPreview.
        validation = resBC.GetLabParameter(Session("HoCode"), Session("LbCode"))
        Dim necessaryVal_wrklistNo As Char
        necessaryVal_wrklistNo = validation.WorkListRequired
        ' The defaults differ: the work-list panel shows only on "Y", while the sample panel below
        ' hides only on "N" and shows for any other value.
        If necessaryVal_wrklistNo = "Y" Then
            DivworkList.Visible = True
        Else
            DivworkList.Visible = False
        End If
        Dim necessaryVal_samplNo As Char
        necessaryVal_samplNo = validation.SCRequired
        If necessaryVal_samplNo = "N" Then
            DivSample.Visible = False
        Else
            DivSample.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' When addScriptTag is True, the script is wrapped to run on document ready. The key joins a
    ''' second-resolution timestamp with a Rnd value so that several scripts registered in one
    ''' request get different keys; ScriptManager ignores a second block with the same type and key.
    ''' The final True makes ScriptManager add the script tags.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CType(Rnd(1500), String), Script, True)
    End Sub

    ''' <summary>
    ''' Sets the form mode: "U" with every control filled from the saved row, or "I" with the
    ''' default technician. It then applies the provisional and hide status either way. It is called
    ''' from Page_Load and again after a successful save, so the form shows stored data and switches
    ''' from insert to update.
    ''' </summary>
    Public Sub LoadPreviousDataIfExists()
        Dim dt As DataTable
        dt = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetExistingCytologyResult(hdnBillBookNo.Value.Trim, hdnBillNo.Value.Trim, hdnTestCode.Value.Trim)
        If dt.Rows.Count > 0 Then
            ' Print is enabled only once a saved result exists.
            ' ConfirmWhetherEligibleToViewPreview may queue a later script that disables it again,
            ' and because scripts run in the order they are registered, the later one wins.
            Me.RunScript("$('#btnPrint').removeAttr('disabled');", True)
            ' The mode tells SaveCytologyResult whether to insert or update. validateEntries also
            ' uses it to demand a serial in update mode.
            hdnRequiredAction.Value = "U"

            If Not IsDBNull(dt.Rows(0)("CYC_SLNO")) Then
                hdnExistingSerial.Value = dt.Rows(0)("CYC_SLNO")
            Else
                ' Without a serial, an update cannot target the row, so the exception stops the
                ' restore. On first load Page_Load catches it; after a save, the save handler's
                ' catch reports it.
                Throw New Exception("Unable to filter serial code")
            End If

            ' The technician's name and code are filled only when the description is non-null. The
            ' saved code comes from CYC_DONE, while the default path uses LT_CODE.
            If Not IsDBNull(dt.Rows(0)("LTC_DESC")) Then
                txtDoneBy.Value = dt.Rows(0)("LTC_DESC")
                hdnLabTechName.Value = dt.Rows(0)("LTC_DESC")
                hdnLabTechCode.Value = dt.Rows(0)("CYC_DONE")
            End If

            ' The same pattern is used for every flag: a trimmed, case-insensitive "Y" checks the
            ' box, and anything else or null unchecks it. Unchecking explicitly matters on the
            ' reload after a save, because the controls still hold the values that were posted.
            If Not IsDBNull(dt.Rows(0)("CYC_EPITH_CELL_ABNORMAL")) Then
                If dt.Rows(0)("CYC_EPITH_CELL_ABNORMAL").ToString.Trim.ToUpper = "Y" Then
                    chkEphithelialCellAbnormally.Checked = True
                Else
                    chkEphithelialCellAbnormally.Checked = False
                End If
            Else
                chkEphithelialCellAbnormally.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ASC")) Then
                If dt.Rows(0)("CYC_ASC").ToString.Trim.ToUpper = "Y" Then
                    chkTypicalSquamousCells.Checked = True
                Else
                    chkTypicalSquamousCells.Checked = False
                End If
            Else
                chkTypicalSquamousCells.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ASC_US")) Then
                If dt.Rows(0)("CYC_ASC_US").ToString.Trim.ToUpper = "Y" Then
                    chkASCuS.Checked = True
                Else
                    chkASCuS.Checked = False
                End If

            Else
                chkASCuS.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ASC_H")) Then
                If dt.Rows(0)("CYC_ASC_H").ToString.Trim.ToUpper = "Y" Then
                    chkASCH.Checked = True
                Else
                    chkASCH.Checked = False
                End If

            Else
                chkASCH.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_LSIL")) Then
                If dt.Rows(0)("CYC_LSIL").ToString.Trim.ToUpper = "Y" Then
                    chkLSIL.Checked = True
                Else
                    chkLSIL.Checked = False
                End If

            Else
                chkLSIL.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_LSIL_CINI")) Then
                If dt.Rows(0)("CYC_LSIL_CINI").ToString.Trim.ToUpper = "Y" Then
                    chkCINI.Checked = True
                Else
                    chkCINI.Checked = False
                End If

            Else
                chkCINI.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_HSIL")) Then
                If dt.Rows(0)("CYC_HSIL").ToString.Trim.ToUpper = "Y" Then
                    chkHSIL.Checked = True
                Else
                    chkHSIL.Checked = False
                End If

            Else
                chkHSIL.Checked = False
            End If
            ' CYC_HSIL_ENCOMPASS is shown in chkCISandCIS23, and the save writes that box back to
            ' HSILencompass.
            If Not IsDBNull(dt.Rows(0)("CYC_HSIL_ENCOMPASS")) Then
                If dt.Rows(0)("CYC_HSIL_ENCOMPASS").ToString.Trim.ToUpper = "Y" Then
                    chkCISandCIS23.Checked = True
                Else
                    chkCISandCIS23.Checked = False
                End If

            Else
                chkCISandCIS23.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_HSIL_INVASION")) Then
                If dt.Rows(0)("CYC_HSIL_INVASION").ToString.Trim.ToUpper = "Y" Then
                    chkSuspiciousInvasion.Checked = True
                Else
                    chkSuspiciousInvasion.Checked = False
                End If

            Else
                chkSuspiciousInvasion.Checked = False
            End If
            ' CYC_CARCINOMA is shown in chkCarcinoma, and the save writes it to SquamousCarcinoma.
            If Not IsDBNull(dt.Rows(0)("CYC_CARCINOMA")) Then
                If dt.Rows(0)("CYC_CARCINOMA").ToString.Trim.ToUpper = "Y" Then
                    chkCarcinoma.Checked = True
                Else
                    chkCarcinoma.Checked = False
                End If

            Else
                chkCarcinoma.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NOS")) Then
                If dt.Rows(0)("CYC_NOS").ToString.Trim.ToUpper = "Y" Then
                    chkNOS.Checked = True
                Else
                    chkNOS.Checked = False
                End If

            Else
                chkNOS.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NOS_ENDOCERVICAL")) Then
                If dt.Rows(0)("CYC_NOS_ENDOCERVICAL").ToString.Trim.ToUpper = "Y" Then
                    chkNOSEndocervical.Checked = True
                Else
                    chkNOSEndocervical.Checked = False
                End If

            Else
                chkNOSEndocervical.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NOS_ENDOMETRIAL")) Then
                If dt.Rows(0)("CYC_NOS_ENDOMETRIAL").ToString.Trim.ToUpper = "Y" Then
                    chkNOSEndometrial.Checked = True
                Else
                    chkNOSEndometrial.Checked = False
                End If

            Else
                chkNOSEndometrial.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NOS_GLANDULAR")) Then
                If dt.Rows(0)("CYC_NOS_GLANDULAR").ToString.Trim.ToUpper = "Y" Then
                    chkNOSGlandular.Checked = True
                Else
                    chkNOSGlandular.Checked = False
                End If

            Else
                chkNOSGlandular.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NEOPLAST")) Then
                If dt.Rows(0)("CYC_NEOPLAST").ToString.Trim.ToUpper = "Y" Then
                    chkFavNeoplastic.Checked = True
                Else
                    chkFavNeoplastic.Checked = False
                End If

            Else
                chkFavNeoplastic.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NEOPLAST_CERVICAL")) Then
                If dt.Rows(0)("CYC_NEOPLAST_CERVICAL").ToString.Trim.ToUpper = "Y" Then
                    chkFavNeoplasticEndocervical.Checked = True
                Else
                    chkFavNeoplasticEndocervical.Checked = False
                End If

            Else
                chkFavNeoplasticEndocervical.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NEOPLAST_GLANDULAR")) Then
                If dt.Rows(0)("CYC_NEOPLAST_GLANDULAR").ToString.Trim.ToUpper = "Y" Then
                    chkFavNeoplasticGlandular.Checked = True
                Else
                    chkFavNeoplasticGlandular.Checked = False
                End If

            Else
                chkFavNeoplasticGlandular.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_AIS")) Then
                If dt.Rows(0)("CYC_AIS").ToString.Trim.ToUpper = "Y" Then
                    chkAIS.Checked = True
                Else
                    chkAIS.Checked = False
                End If

            Else
                chkAIS.Checked = False
            End If
            ' The adenocarcinoma columns use the boxes with AIS in their names: CERVICAL goes to
            ' chkAISEndocervical, METRIAL to chkAISEndometrial, OTHER to chkAISOther. The save
            ' maps them back to the Adenocarcinoma* properties.
            If Not IsDBNull(dt.Rows(0)("CYC_ADENO_CARCI")) Then
                If dt.Rows(0)("CYC_ADENO_CARCI").ToString.Trim.ToUpper = "Y" Then
                    chkAdenocarcinoma.Checked = True
                Else
                    chkAdenocarcinoma.Checked = False
                End If

            Else
                chkAdenocarcinoma.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ADENO_CARCI_CERVICAL")) Then
                If dt.Rows(0)("CYC_ADENO_CARCI_CERVICAL").ToString.Trim.ToUpper = "Y" Then
                    chkAISEndocervical.Checked = True
                Else
                    chkAISEndocervical.Checked = False
                End If

            Else
                chkAISEndocervical.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ADENO_CARCI_METRIAL")) Then
                If dt.Rows(0)("CYC_ADENO_CARCI_METRIAL").ToString.Trim.ToUpper = "Y" Then
                    chkAISEndometrial.Checked = True
                Else
                    chkAISEndometrial.Checked = False
                End If

            Else
                chkAISEndometrial.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ADENO_CARCI_OTHER")) Then
                If dt.Rows(0)("CYC_ADENO_CARCI_OTHER").ToString.Trim.ToUpper = "Y" Then
                    chkAISOther.Checked = True
                Else
                    chkAISOther.Checked = False
                End If

            Else
                chkAISOther.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_NEOPLASM")) Then
                If dt.Rows(0)("CYC_NEOPLASM").ToString.Trim.ToUpper = "Y" Then
                    chkOMN.Checked = True
                Else
                    chkOMN.Checked = False
                End If

            Else
                chkOMN.Checked = False
            End If
            ' CYC_INTRAEPITH is shown in chkNegativeLesionOrMalignancy and saved as
            ' NegativeIntraepithelial.
            If Not IsDBNull(dt.Rows(0)("CYC_INTRAEPITH")) Then
                If dt.Rows(0)("CYC_INTRAEPITH").ToString.Trim.ToUpper = "Y" Then
                    chkNegativeLesionOrMalignancy.Checked = True
                Else
                    chkNegativeLesionOrMalignancy.Checked = False
                End If

            Else
                chkNegativeLesionOrMalignancy.Checked = False
            End If
            ' The organism columns map as follows: TRICHOMONAS to chkOrganismsconsistent, CANDIDA
            ' to chkFungalconsistent, ACTINOMYCES to chkBacteriaconsistent, FLORA to
            ' chkShiftflora, HERPES to chkCellchanges. The save uses the same pairing.
            If Not IsDBNull(dt.Rows(0)("CYC_ORG_TRICHOMONAS")) Then
                If dt.Rows(0)("CYC_ORG_TRICHOMONAS").ToString.Trim.ToUpper = "Y" Then
                    chkOrganismsconsistent.Checked = True
                Else
                    chkOrganismsconsistent.Checked = False
                End If

            Else
                chkOrganismsconsistent.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ORG_CANDIDA")) Then
                If dt.Rows(0)("CYC_ORG_CANDIDA").ToString.Trim.ToUpper = "Y" Then
                    chkFungalconsistent.Checked = True
                Else
                    chkFungalconsistent.Checked = False
                End If

            Else
                chkFungalconsistent.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ORG_ACTINOMYCES")) Then
                If dt.Rows(0)("CYC_ORG_ACTINOMYCES").ToString.Trim.ToUpper = "Y" Then
                    chkBacteriaconsistent.Checked = True
                Else
                    chkBacteriaconsistent.Checked = False
                End If

            Else
                chkBacteriaconsistent.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ORG_FLORA")) Then
                If dt.Rows(0)("CYC_ORG_FLORA").ToString.Trim.ToUpper = "Y" Then
                    chkShiftflora.Checked = True
                Else
                    chkShiftflora.Checked = False
                End If

            Else
                chkShiftflora.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ORG_HERPES")) Then
                If dt.Rows(0)("CYC_ORG_HERPES").ToString.Trim.ToUpper = "Y" Then
                    chkCellchanges.Checked = True
                Else
                    chkCellchanges.Checked = False
                End If

            Else
                chkCellchanges.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_REACTIVE")) Then
                If dt.Rows(0)("CYC_REACTIVE").ToString.Trim.ToUpper = "Y" Then
                    chkReactivecellular.Checked = True
                Else
                    chkReactivecellular.Checked = False
                End If

            Else
                chkReactivecellular.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_INFLAMATION")) Then
                If dt.Rows(0)("CYC_INFLAMATION").ToString.Trim.ToUpper = "Y" Then
                    chkInflammation.Checked = True
                Else
                    chkInflammation.Checked = False
                End If

            Else
                chkInflammation.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_RADIATION")) Then
                If dt.Rows(0)("CYC_RADIATION").ToString.Trim.ToUpper = "Y" Then
                    chkRadiation.Checked = True
                Else
                    chkRadiation.Checked = False
                End If

            Else
                chkRadiation.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_IUCD")) Then
                If dt.Rows(0)("CYC_IUCD").ToString.Trim.ToUpper = "Y" Then
                    chkIUCD.Checked = True
                Else
                    chkIUCD.Checked = False
                End If

            Else
                chkIUCD.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_ATROPHY")) Then
                If dt.Rows(0)("CYC_ATROPHY").ToString.Trim.ToUpper = "Y" Then
                    chkAtrophy.Checked = True
                Else
                    chkAtrophy.Checked = False
                End If

            Else
                chkAtrophy.Checked = False
            End If
            ' CYC_HYSTERECTOMY is shown in chkGlandularCells and saved as
            ' NonNeoplasticHysterectomy.
            If Not IsDBNull(dt.Rows(0)("CYC_HYSTERECTOMY")) Then
                If dt.Rows(0)("CYC_HYSTERECTOMY").ToString.Trim.ToUpper = "Y" Then
                    chkGlandularCells.Checked = True
                Else
                    chkGlandularCells.Checked = False
                End If

            Else
                chkGlandularCells.Checked = False
            End If
            ' The three category boxes are independent flags; nothing here stops more than one
            ' from being checked.
            If Not IsDBNull(dt.Rows(0)("CYC_CAT_DIAGNOSIS")) Then
                If dt.Rows(0)("CYC_CAT_DIAGNOSIS").ToString.Trim.ToUpper = "Y" Then
                    chkCTGRYNegativeintraepithelial.Checked = True
                Else
                    chkCTGRYNegativeintraepithelial.Checked = False
                End If

            Else
                chkCTGRYNegativeintraepithelial.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_CAT_DIAGNOSIS_ECA")) Then
                If dt.Rows(0)("CYC_CAT_DIAGNOSIS_ECA").ToString.Trim.ToUpper = "Y" Then
                    chkCTGRYEpithelialCellAbnormality.Checked = True
                Else
                    chkCTGRYEpithelialCellAbnormality.Checked = False
                End If

            Else
                chkCTGRYEpithelialCellAbnormality.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_CAT_DIAGNOSIS_OTHER")) Then
                If dt.Rows(0)("CYC_CAT_DIAGNOSIS_OTHER").ToString.Trim.ToUpper = "Y" Then
                    chkCTGRYOther.Checked = True
                Else
                    chkCTGRYOther.Checked = False
                End If

            Else
                chkCTGRYOther.Checked = False
            End If
            ' The adequacy and smear-type boxes are also independent flags, so Satisfactory and
            ' Unsatisfactory can both be restored as checked.
            If Not IsDBNull(dt.Rows(0)("CYC_SPC_ADEQUACY_SAT")) Then
                If dt.Rows(0)("CYC_SPC_ADEQUACY_SAT").ToString.Trim.ToUpper = "Y" Then
                    chkSatisfactory.Checked = True
                Else
                    chkSatisfactory.Checked = False
                End If

            Else
                chkSatisfactory.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_SPC_ADEQUACY_UNSAT")) Then
                If dt.Rows(0)("CYC_SPC_ADEQUACY_UNSAT").ToString.Trim.ToUpper = "Y" Then
                    chkUNsatisfactory.Checked = True
                Else
                    chkUNsatisfactory.Checked = False
                End If

            Else
                chkUNsatisfactory.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_SPC_ADEQUACY_CSMEAR")) Then
                If dt.Rows(0)("CYC_SPC_ADEQUACY_CSMEAR").ToString.Trim.ToUpper = "Y" Then
                    chkConventionalSmear.Checked = True
                Else
                    chkConventionalSmear.Checked = False
                End If

            Else
                chkConventionalSmear.Checked = False
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_SPC_ADEQUACY_LBSMEAR")) Then
                If dt.Rows(0)("CYC_SPC_ADEQUACY_LBSMEAR").ToString.Trim.ToUpper = "Y" Then
                    chkLiquidBasedSmear.Checked = True
                Else
                    chkLiquidBasedSmear.Checked = False
                End If

            Else
                chkLiquidBasedSmear.Checked = False
            End If
            ' The text fields are trimmed and a null becomes empty, so the reload after a save
            ' clears stale text.
            If Not IsDBNull(dt.Rows(0)("CYC_CLINICAL")) Then
                txtClinicalDiagnosis.Value = dt.Rows(0)("CYC_CLINICAL").ToString.Trim
            Else
                txtClinicalDiagnosis.Value = ""
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_SPECIMEN")) Then
                txtSpecimenReceived.Value = dt.Rows(0)("CYC_SPECIMEN").ToString.Trim
            Else
                txtSpecimenReceived.Value = ""
            End If
            If Not IsDBNull(dt.Rows(0)("CYC_RECOMMEND")) Then
                txtInterpretationORrecommendation.Value = dt.Rows(0)("CYC_RECOMMEND").ToString.Trim
            Else
                txtInterpretationORrecommendation.Value = ""
            End If

            ' These client functions are queued to run on document ready, in this order, after the
            ' restored checkbox states are in the page. Only the existing-result path queues them.
            Call RunScript("ApplyCommonConditions();", True)
            Call RunScript("EnableBaseRoot();", True)
            Call RunScript("EnableSecondBaseRoot();", True)
        Else
            ' With no saved row, the mode becomes insert and print stays disabled until a save
            ' succeeds.
            hdnRequiredAction.Value = "I"

            Me.RunScript("$('#btnPrint').attr('disabled','disabled');", True)
            Dim dtLabTech As DataTable
            ' The default technician is looked up by the logged-in user's code. If there is no
            ' row, the technician fields stay empty, and validateEntries blocks saving until both
            ' the name and the code are filled.
            dtLabTech = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetDefaultLabTechnician(hdnUserCode.Value)
            If dtLabTech.Rows.Count > 0 Then
                txtDoneBy.Value = dtLabTech.Rows(0)("LTC_DESC")
                hdnLabTechName.Value = dtLabTech.Rows(0)("LTC_DESC")
                hdnLabTechCode.Value = dtLabTech.Rows(0)("LT_CODE")
            End If
        End If
        ' The provisional and hide status is read in both modes. Unlike the result lookup, it also
        ' uses the test group.
        dt = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetProvionalAndHideStatus(hdnBillBookNo.Value.Trim, hdnBillNo.Value.Trim, hdnTestCode.Value.Trim, hdnTestGroup.Value.Trim)

        If dt.Rows.Count > 0 Then
            ' The box is checked only when the stored value is exactly "P". The save handler sends
            ' "Y" or "N" in the DTO.
            If dt.Rows(0)("ProvisionalResult") = "P" Then
                chkProvisionalResult.Checked = True
            Else
                chkProvisionalResult.Checked = False
            End If
            ' The hide box ends up checked when the stored flag is "Y" or when ptType is vip or
            ' vvip. With no status row, the state set in Page_Load stands.
            If dt.Rows(0)("HideResult") = "Y" Then
                chkHideResult.Checked = True
                ' A hidden result also re-decides the print button from the view-hidden right and
                ' the current mode.
                ConfirmWhetherEligibleToViewPreview()
            Else
                chkHideResult.Checked = False
                ' Trim of a missing ptType gives "", so a request without ptType simply does not
                ' match.
                If Trim(Request("ptType")).ToLower = "vip" Or Trim(Request("ptType")).ToLower = "vvip" Then
                    chkHideResult.Checked = True
                    ConfirmWhetherEligibleToViewPreview()
                End If
            End If
        End If
        ' Registered last, so it runs after every script queued above in this method.
        Call RunScript("MakeBaseRootsDisabled();", True)
    End Sub

    ''' <summary>
    ''' Stops early if validateEntries reports a problem. Otherwise it copies the form into a
    ''' CytologyDto and saves it in the current I/U mode. On success it reloads, which switches the
    ''' page to update mode.
    ''' </summary>
    Protected Sub btnTempSave_Click(sender As Object, e As EventArgs) Handles btnTempSave.ServerClick
        Try
            ' validateEntries returns True when something is wrong and has already shown its
            ' message, so True means stop.
            If validateEntries() Then
                Exit Sub
            End If

            Dim resDTO As Cylaza.Mediware.CAS.Core.CytologyDto = New Cylaza.Mediware.CAS.Core.CytologyDto
            Dim resBC As New Cylaza.Mediware.CAS.Domain.LabResultBLL
            ' A checked box sets its property to "Y". An unchecked box leaves the property at
            ' whatever the new DTO holds, so unchecking is sent by omission.
            If chkEphithelialCellAbnormally.Checked Then
                resDTO.EpithelialCellAbnormally = "Y"
            End If
            If chkTypicalSquamousCells.Checked Then
                resDTO.ASC = "Y"
            End If
            If chkASCuS.Checked Then
                resDTO.ASCUS = "Y"
            End If
            If chkASCH.Checked Then
                resDTO.ASCH = "Y"
            End If
            If chkLSIL.Checked Then
                resDTO.LSIL = "Y"
            End If
            If chkCINI.Checked Then
                resDTO.LSICINI = "Y"
            End If
            If chkHSIL.Checked Then
                resDTO.HSIL = "Y"
            End If
            If chkCISandCIS23.Checked Then
                resDTO.HSILencompass = "Y"
            End If
            If chkSuspiciousInvasion.Checked Then
                resDTO.HSILinvasion = "Y"
            End If
            If chkCarcinoma.Checked Then
                resDTO.SquamousCarcinoma = "Y"
            End If
            If chkNOS.Checked Then
                resDTO.NOS = "Y"
            End If
            If chkNOSEndocervical.Checked Then
                resDTO.NOSEndocervial = "Y"
            End If
            If chkNOSEndometrial.Checked Then
                resDTO.NOSEndometrial = "Y"
            End If
            If chkNOSGlandular.Checked Then
                resDTO.NOSGlandular = "Y"
            End If
            If chkFavNeoplastic.Checked Then
                resDTO.FavOrNeoplastic = "Y"
            End If
            If chkFavNeoplasticEndocervical.Checked Then
                resDTO.FavOrNeoplasticEndocervial = "Y"
            End If
            If chkFavNeoplasticGlandular.Checked Then
                resDTO.FavOrNeoplasticGlandular = "Y"
            End If
            If chkAIS.Checked Then
                resDTO.AIS = "Y"
            End If
            If chkAdenocarcinoma.Checked Then
                resDTO.Adenocarcinoma = "Y"
            End If
            If chkAISEndocervical.Checked Then
                resDTO.AdenocarcinomaEndocervical = "Y"
            End If
            If chkAISEndometrial.Checked Then
                resDTO.AdenocarcinomaEndometrial = "Y"
            End If
            If chkAISOther.Checked Then
                resDTO.AdenocarcinomaOther = "Y"
            End If
            If chkOMN.Checked Then
                resDTO.OtherNeoplasm = "Y"
            End If
            If chkNegativeLesionOrMalignancy.Checked Then
                resDTO.NegativeIntraepithelial = "Y"
            End If
            If chkOrganismsconsistent.Checked Then
                resDTO.OrgTrichomonas = "Y"
            End If
            If chkFungalconsistent.Checked Then
                resDTO.OrgCandida = "Y"
            End If
            If chkBacteriaconsistent.Checked Then
                resDTO.OrgActinomyces = "Y"
            End If
            If chkShiftflora.Checked Then
                resDTO.OrgShiftFlora = "Y"
            End If
            If chkCellchanges.Checked Then
                resDTO.OrgHerpesSimplex = "Y"
            End If
            If chkReactivecellular.Checked Then
                resDTO.NonNeoplasticReactive = "Y"
            End If
            If chkInflammation.Checked Then
                resDTO.NonNeoplasticInflamation = "Y"
            End If
            If chkRadiation.Checked Then
                resDTO.NonNeoplasticRadiation = "Y"
            End If
            If chkIUCD.Checked Then
                resDTO.NonNeoplasticIucd = "Y"
            End If
            If chkAtrophy.Checked Then
                resDTO.NonNeoplasticAtrophy = "Y"
            End If
            If chkGlandularCells.Checked Then
                resDTO.NonNeoplasticHysterectomy = "Y"
            End If
            If chkCTGRYNegativeintraepithelial.Checked Then
                resDTO.DiagnosisNegative = "Y"
            End If
            If chkCTGRYEpithelialCellAbnormality.Checked Then
                resDTO.DiagnosisEpithelial = "Y"
            End If
            If chkCTGRYOther.Checked Then
                resDTO.DiagnosisOther = "Y"
            End If
            ' A text property is set only when the trimmed text is non-empty, so a cleared field
            ' is sent the same way as one that was never filled.
            If Len(txtClinicalDiagnosis.Value.Trim) > 0 Then
                resDTO.ClinicalDiagnosis = txtClinicalDiagnosis.Value.Trim
            End If
            If Len(txtSpecimenReceived.Value.Trim) > 0 Then
                resDTO.SpecimenReceived = txtSpecimenReceived.Value.Trim
            End If
            If chkSatisfactory.Checked Then
                resDTO.Satisfactory = "Y"
            End If
            If chkUNsatisfactory.Checked Then
                resDTO.Unsatisfactory = "Y"
            End If
            If chkConventionalSmear.Checked Then
                resDTO.ConventionalSmear = "Y"
            End If
            If chkLiquidBasedSmear.Checked Then
                resDTO.LiquidBasedSmear = "Y"
            End If
            If Len(txtInterpretationORrecommendation.Value.Trim) > 0 Then
                resDTO.InterpretationORrecommendation = txtInterpretationORrecommendation.Value.Trim
            End If
            ' The serial is sent only in update mode. In insert mode it is left unset, and
            ' validateEntries has already required it for update.
            If hdnRequiredAction.Value.Trim = "U" Then
                resDTO.CytologySerial = hdnExistingSerial.Value.Trim
            End If
            ' The technician code comes from the hidden field filled by the saved result or by the
            ' default-technician lookup.
            resDTO.EntryDone = hdnLabTechCode.Value
            resDTO.MultiHospitalCode = hdnHospitalCode.Value.Trim
            resDTO.OuCode = hdnOutletCode.Value.Trim
            ' The entry date is the web server's local time when the save is clicked.
            resDTO.EntryDate = Date.Now
            resDTO.BillNo = hdnBillBookNo.Value.Trim
            ' The user code is read from the session again here rather than from hdnUserCode. A
            ' missing session value throws and ends in the generic save error.
            resDTO.UserCode = Session("UserCode").ToString.Trim
            resDTO.PdCode = hdnTestGroup.Value.Trim
            resDTO.PdSubCode = hdnTestCode.Value.Trim
            resDTO.BmcCnt = hdnBillNo.Value.Trim

            ' Provisional and hide are always sent as an explicit "Y" or "N", unlike the result
            ' flags.
            If chkProvisionalResult.Checked Then
                resDTO.ProvisionalResult = "Y"
            Else
                resDTO.ProvisionalResult = "N"
            End If
            If chkHideResult.Checked Then
                resDTO.HideResult = "Y"
            Else
                resDTO.HideResult = "N"
            End If
            Dim resultDTO As Cylaza.Mediware.CAS.Core.CytologyDto
            ' Return statuses: "T" means saved, "C" means blocked because the item named in
            ' ReturnRemark is already verified, and anything else is turned into an exception so
            ' the catch shows the generic save error.
            resultDTO = resBC.SaveCytologyResult(resDTO, hdnRequiredAction.Value.Trim)
            If resultDTO.ReturnStatus = "T" Then
                RunScript("ShowSuccess();", False)
                ' Reloading fetches the serial and sets the mode to "U", so a second click updates
                ' the same row instead of inserting another one.
                LoadPreviousDataIfExists()
            ElseIf resultDTO.ReturnStatus = "C" Then
                objGenFun.RunScript(Me, "ShowError('Warning','Cannot save the result, " + resultDTO.ReturnRemark + " is already verified ');", True)
            Else
                Throw New Exception("Save Failed")
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Warning','Something went wrong, unable to save result');", False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the save must not go ahead, after showing a warning for the first check
    ''' that fails. The checks run in a fixed order, so a single click shows at most one message.
    ''' </summary>
    Function validateEntries() As Boolean
        Try
            If hdnOutletCode.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify outlet');", False)
                Return True
            End If
            If hdnHospitalCode.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify hospital name');", False)
                Return True
            End If
            ' Both the visible technician name and the hidden code are required, because the box
            ' can be edited by users with the change right.
            If txtDoneBy.Value.Trim = "" Then
                RunScript("ShowError('Warning','Lab Technician cannot be blank');", False)
                txtDoneBy.Focus()
                Return True
            End If
            If hdnLabTechCode.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify lab technician');", False)
                Return True
            End If
            If hdnRequiredAction.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify required action');", False)
                Return True
            End If
            If hdnBillBookNo.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify bill serial');", False)
                Return True
            End If
            If hdnBillNo.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify bill number');", False)
                Return True
            End If
            If hdnUserCode.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify logged in user');", False)
                Return True
            End If
            If hdnTestCode.Value.Trim = "" Then
                RunScript("ShowError('Warning','Unable to identify name of test');", False)
                Return True
            End If
            ' The serial is required only in update mode, to match the save handler, which sends
            ' it only then.
            If hdnExistingSerial.Value.Trim = "" And hdnRequiredAction.Value.Trim = "U" Then
                RunScript("ShowError('Warning','Unable to identify serial code');", False)
                Return True
            End If
            Return False
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Call RunScript("ShowError('Warning','Unable to validate entries');", False)
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Collects the printable rows for this test on this bill, puts them in Session("PrintData"),
    ''' and asks the client to open the print preview page, which reads that table.
    ''' </summary>
    Protected Sub btnPrint_ServerClick(sender As Object, e As EventArgs) Handles btnPrint.ServerClick
        Try
            Dim printTable As New DataTable
            Dim objResultBLL = New Cylaza.Mediware.CAS.Domain.LabResultBLL()
            Dim dtShowForPrint As DataTable
            ' The filter is a SQL fragment built from text. Single quotes in the values are
            ' doubled before they are placed between quotes. The bill count and bill book number
            ' come from Request, so this relies on the query string still being present on the
            ' postback URL.
            dtShowForPrint = objResultBLL.GetResultVerification("", HttpContext.Current.Session("lbCode"), " and TESTRESULT.PDC_TESTREPTYPE in ('T') and testresult.TSC_PDCODESUB='" + Replace(hdnTestCode.Value.Trim, "'", "''") + "' and testresult.BMC_CNT='" + Replace(Request("bmcCnt"), "'", "''") + "'", HttpContext.Current.Session("HoCode"), Request("BmcSlno"), "", False, False, False)
            If dtShowForPrint.Rows.Count > 0 Then
                Dim hidCnt As Integer = 0
                ' The rights table comes from ViewState, which was filled during the first load
                ' and is restored on postback.
                hidCnt = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count
                Dim row As DataRow

                printTable.Columns.Add("BmcSlno")
                printTable.Columns.Add("BmcCnt")
                printTable.Columns.Add("BmNo")
                printTable.Columns.Add("PdCode")
                printTable.Columns.Add("PdSubCode")
                printTable.Columns.Add("REPTYPE")
                printTable.Columns.Add("PGCODE")
                printTable.Columns.Add("SMC_SLNO")
                ' A new row is created on every pass but added only when it is kept. Rows that are
                ' not kept are never attached to the table.
                For Each dr As DataRow In dtShowForPrint.Rows
                    row = printTable.NewRow()
                    ' Rows whose printed flag is "B" are always skipped. Hidden rows ("Y") are
                    ' kept only with the view-hidden right. Example: one "B" row, one hidden row
                    ' and one normal row give one printable row without the right and two with it.
                    If Not (dr("tsc_printed") = "B") Then
                        If dr("tsc_resulthide") = "Y" Then
                            If hidCnt > 0 Then
                                row("BmcSlno") = dr("BMC_SLNO")
                                row("BmcCnt") = dr("BMC_CNT")
                                row("BmNo") = dr("bm_no")
                                row("PdCode") = dr("PD_CODE")
                                row("PdSubCode") = dr("TSC_PDCODESUB")
                                row("REPTYPE") = dr("PDC_REPTYPE")
                                row("PGCODE") = dr("pg_code")
                                row("SMC_SLNO") = dr("SMC_SLNO")
                                printTable.Rows.Add(row)
                            End If
                        Else
                            row("BmcSlno") = dr("BMC_SLNO")
                            row("BmcCnt") = dr("BMC_CNT")
                            row("BmNo") = dr("bm_no")
                            row("PdCode") = dr("PD_CODE")
                            row("PdSubCode") = dr("TSC_PDCODESUB")
                            row("REPTYPE") = dr("PDC_REPTYPE")
                            row("PGCODE") = dr("pg_code")
                            row("SMC_SLNO") = dr("SMC_SLNO")
                            printTable.Rows.Add(row)
                        End If
                    End If
                Next
            Else
                objGenFun.RunScript(Me, "ShowError('Warning','No Entry Completed Results Found ');", True)
                Exit Sub
            End If
            Dim printUrl As String = "ResultPrintPreview.aspx?Page=ResultPrint"
            ' The session table is replaced even when it is empty, so a preview never shows an
            ' earlier request's rows.
            Session("PrintData") = printTable
            ' Rows were found but none were kept, which means every one was blocked or hidden
            ' without the right, so a permission message is shown instead.
            If printTable.Rows.Count > 0 Then
                objGenFun.RunScript(Me, "PrintPreview('" & printUrl & "');", True)
            Else
                objGenFun.RunScript(Me, "ShowError('Warning','Sorry you have no permission to view hidden or blocked results ');", True)
                Exit Sub
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            objGenFun.RunScript(Me, "ShowError('Warning','Something wrong happens');", True)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the rights, which also refreshes ViewState and the work-list and sample panels.
    ''' Print is enabled only when the user may view hidden results and the form is not in insert
    ''' mode.
    ''' </summary>
    Public Sub ConfirmWhetherEligibleToViewPreview()
        Try
            Call LoadRights()
            Dim viewHiddenReportCount As Integer = 0
            viewHiddenReportCount = CType(ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count
            If viewHiddenReportCount > 0 Then
                ' In insert mode nothing has been saved yet, so print stays disabled even when the
                ' user has the right.
                If hdnRequiredAction.Value <> "I" Then
                    Me.RunScript("$('#btnPrint').removeAttr('disabled');", True)
                Else
                    Me.RunScript("$('#btnPrint').attr('disabled','disabled');", True)
                End If
            Else
                Me.RunScript("$('#btnPrint').attr('disabled','disabled');", True)
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Warning','Unable to confirm rights');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a preview of earlier results for the whole bill book number, not only this test. It
    ''' checks the view-hidden right with a fresh menu query instead of ViewState, and reads the
    ''' hide flag from tsc_resulthideParam.
    ''' </summary>
    Protected Sub btnViewpreResult_ServerClick(sender As Object, e As EventArgs) Handles btnViewpreResult.ServerClick
        Try
            Dim billBookNum As String = Request("BmcSlno")
            Dim menuDt As DataTable
            menuDt = New Cylaza.Mediware.CAS.Domain.MenuBLL().GetUserMenuData(HttpContext.Current.Session("HoCode"), HttpContext.Current.Session("UserCode"), HttpContext.Current.Session("UserName"), "LR", "S", "")
            Dim hiddernCount As Integer
            hiddernCount = menuDt.Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count
            Dim printTable As New DataTable
            printTable.Columns.Add("BmcSlno")
            printTable.Columns.Add("BmcCnt")
            printTable.Columns.Add("BmNo")
            printTable.Columns.Add("PdCode")
            printTable.Columns.Add("PdSubCode")
            printTable.Columns.Add("REPTYPE")
            printTable.Columns.Add("PGCODE")
            printTable.Columns.Add("SMC_SLNO")
            Dim dtResult As DataTable
            dtResult = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetSelectedResultForTempPrint(billBookNum)
            Dim row As DataRow
            For Each dr In dtResult.Rows
                row = printTable.NewRow()
                ' Same filtering as print: "B" rows are dropped and hidden rows are kept only with
                ' the right. The report type is taken from PDC_TESTREPTYPE here, rather than
                ' PDC_REPTYPE.
                If Not (dr("tsc_printed") = "B") Then
                    If dr("tsc_resulthideParam") = "Y" Then
                        If hiddernCount > 0 Then
                            row("BmcSlno") = dr("BMC_SLNO")
                            row("BmcCnt") = dr("BMC_CNT")
                            row("BmNo") = dr("BM_NO")
                            row("PdCode") = dr("pd_code")
                            row("PdSubCode") = dr("TSC_PDCODESUB")
                            row("REPTYPE") = dr("PDC_TESTREPTYPE")
                            row("PGCODE") = dr("PG_CODE")
                            row("SMC_SLNO") = dr("SMC_SLNO")
                            printTable.Rows.Add(row)
                        End If
                    Else
                        row("BmcSlno") = dr("BMC_SLNO")
                        row("BmcCnt") = dr("BMC_CNT")
                        row("BmNo") = dr("BM_NO")
                        row("PdCode") = dr("pd_code")
                        row("PdSubCode") = dr("TSC_PDCODESUB")
                        row("REPTYPE") = dr("PDC_TESTREPTYPE")
                        row("PGCODE") = dr("PG_CODE")
                        row("SMC_SLNO") = dr("SMC_SLNO")
                        printTable.Rows.Add(row)
                    End If
                End If
            Next
            ' The preview URL carries PrintStat=N and Mode=P, for example
            ' "ResultPrintPreview.aspx?Page=ResultPreview&PrintStat=N&Mode=P". The session table
            ' is set only when at least one row was kept.
            If printTable.Rows.Count > 0 Then
                Dim printUrl As String = ""
                Dim mode As String = ""
                mode = "P"
                printUrl = "ResultPrintPreview.aspx?Page=ResultPreview"
                printUrl = printUrl + "&PrintStat=N" & "&Mode=" & mode
                Session("PrintData") = printTable
                objGenFun.RunScript(Me, "PrintPreview('" & printUrl & "');", False)
            Else
                objGenFun.RunScript(Me, "ShowError('Warning','no result found ');", False)
                Exit Sub
            End If
        Catch ex As Exception
            ' Failures show the warning first and then log the exception.
            objGenFun.RunScript(Me, "ShowError('Warning','Failed to load previous result ');", False)
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
