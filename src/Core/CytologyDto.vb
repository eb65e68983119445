Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>One cytology result as the entry screen saves it; each finding is "Y" when marked, else "N".</summary>
    Public Class CytologyDto
        ''' <summary>
        ''' This and the 41 flags after it, through LiquidBasedSmear, are the 42 findings that
        ''' SaveCytologyResult writes one per cyc_ column; the "N" default means a flag the caller
        ''' leaves unset is stored as "N" rather than null.
        ''' </summary>
        Public Property EpithelialCellAbnormally As String = "N"
        Public Property ASC As String = "N"
        Public Property ASCUS As String = "N"
        Public Property ASCH As String = "N"
        Public Property LSIL As String = "N"
        Public Property LSICINI As String = "N"
        Public Property HSIL As String = "N"
        Public Property HSILencompass As String = "N"
        Public Property HSILinvasion As String = "N"
        Public Property SquamousCarcinoma As String = "N"
        Public Property NOS As String = "N"
        Public Property NOSEndocervial As String = "N"
        Public Property NOSEndometrial As String = "N"
        Public Property NOSGlandular As String = "N"
        Public Property FavOrNeoplastic As String = "N"
        Public Property FavOrNeoplasticEndocervial As String = "N"
        Public Property FavOrNeoplasticGlandular As String = "N"
        Public Property AIS As String = "N"
        Public Property Adenocarcinoma As String = "N"
        Public Property AdenocarcinomaEndocervical As String = "N"
        Public Property AdenocarcinomaEndometrial As String = "N"
        Public Property AdenocarcinomaOther As String = "N"
        Public Property OtherNeoplasm As String = "N"
        Public Property NegativeIntraepithelial As String = "N"
        Public Property OrgTrichomonas As String = "N"
        Public Property OrgCandida As String = "N"
        Public Property OrgActinomyces As String = "N"
        Public Property OrgShiftFlora As String = "N"
        Public Property OrgHerpesSimplex As String = "N"
        Public Property NonNeoplasticReactive As String = "N"
        Public Property NonNeoplasticInflamation As String = "N"
        Public Property NonNeoplasticRadiation As String = "N"
        Public Property NonNeoplasticIucd As String = "N"
        Public Property NonNeoplasticAtrophy As String = "N"
        Public Property NonNeoplasticHysterectomy As String = "N"
        ''' <summary>
        ''' Saved to cyc_cat_diagnosis, while DiagnosisEpithelial and DiagnosisOther go to
        ''' cyc_cat_diagnosis_eca and cyc_cat_diagnosis_other.
        ''' </summary>
        Public Property DiagnosisNegative As String = "N"
        Public Property DiagnosisEpithelial As String = "N"
        Public Property DiagnosisOther As String = "N"
        Public Property Satisfactory As String = "N"
        Public Property Unsatisfactory As String = "N"
        Public Property ConventionalSmear As String = "N"
        Public Property LiquidBasedSmear As String = "N"
        ''' <summary>
        ''' The text fields from here on have no default; one left Nothing reaches the database as
        ''' null, because Db.Command binds Nothing as DBNull.
        ''' </summary>
        Public Property ClinicalDiagnosis As String
        Public Property SpecimenReceived As String
        Public Property InterpretationORrecommendation As String
        ''' <summary>
        ''' Read only when saving with action "U": it is converted with CInt and matched against
        ''' cyc_slno, so it must hold a whole number then; an insert ignores it.
        ''' </summary>
        Public Property CytologySerial As String
        ''' <summary>
        ''' Lab technician code, stored in cyc_done and joined to labtechnician.lt_code when the
        ''' result is read back.
        ''' </summary>
        Public Property EntryDone As String
        Public Property MultiHospitalCode As String
        Public Property OuCode As String
        ''' <summary>
        ''' With BmcCnt, PdCode and PdSubCode it identifies the testresult line (bmc_slno, bmc_cnt,
        ''' pd_code, tsc_pdcodesub) whose status is checked and updated on save.
        ''' </summary>
        Public Property BillNo As String
        Public Property UserCode As String
        ''' <summary>
        ''' Written to cyc_entrydate as given; as a value type it is never Nothing, so an unset date
        ''' is saved as Date's default, not as null.
        ''' </summary>
        Public Property EntryDate As Date
        Public Property PdCode As String
        Public Property PdSubCode As String
        Public Property BmcCnt As String
        ''' <summary>
        ''' "Y" saves the line's tsc_status as "P"; any other value, Nothing included, saves "E".
        ''' </summary>
        Public Property ProvisionalResult As String
        ''' <summary>
        ''' Copied unchanged into testresult.tsc_resulthide.
        ''' </summary>
        Public Property HideResult As String
        ''' <summary>
        ''' Set by SaveCytologyResult on the object it returns: "T" after a commit, "C" when the
        ''' line was already verified, and then ReturnRemark holds PdSubCode.
        ''' </summary>
        Public Property ReturnStatus As String
        Public Property ReturnRemark As String
    End Class
End Namespace
