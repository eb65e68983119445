Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class labresult_resultcytology_aspx
        Inherits Global.LabResult_ResultCytology
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/LabResult/ResultCytology.aspx"
            If Not labresult_resultcytology_aspx.__initialized Then
                labresult_resultcytology_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/LabResult/ResultCytology.aspx"
                dependencies(1) = "~/LabResult/ResultCytology.aspx.vb"
                labresult_resultcytology_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                labresult_resultcytology_aspx.__initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlMeta
            Dim ctrl As New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            ctrl.Content = "text/html; charset=utf-8"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Lab Result Entry :: Cytology"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim metaCtl As HtmlMeta = Me.__BuildControl__control2()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(metaCtl)
            Dim titleCtl As HtmlTitle = Me.__BuildControl__control3()
            parser.AddParsedSubObject(titleCtl)
            Dim emrStyleCtl As HtmlLink = Me.__BuildControl__control4()
            parser.AddParsedSubObject(emrStyleCtl)
            Dim patientRecordStyleCtl As HtmlLink = Me.__BuildControl__control5()
            parser.AddParsedSubObject(patientRecordStyleCtl)
            Dim nsStyleCtl As HtmlLink = Me.__BuildControl__control6()
            parser.AddParsedSubObject(nsStyleCtl)
            Dim jqueryUiStyleCtl As HtmlLink = Me.__BuildControl__control7()
            parser.AddParsedSubObject(jqueryUiStyleCtl)
            Dim dateTimePickerStyleCtl As HtmlLink = Me.__BuildControl__control8()
            parser.AddParsedSubObject(dateTimePickerStyleCtl)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
            Return ctrl
        End Function

        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 21628, True)
            __w.Write(Me.btnclose.ClientID)
            Me.WriteUTF8ResourceString(__w, 21628, 3460, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            Me.divLoadMessage = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivPtId() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivPtId = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivPtId"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DivAsTXT")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPatientNo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnPatientNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPatientNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivPtName() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivPtName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivPtName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DivAsTXT")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivPtAge() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivPtAge = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivPtAge"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", " ")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLgnd() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.divLgnd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divLgnd"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", " border: none; float: left; margin-top: -10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DivAsTXT")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivBillNo() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivBillNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivBillNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DivAsTXT")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBillBookNo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnBillBookNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnBillBookNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBillNo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnBillNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnBillNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivSampleNo() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivSampleNo = ctrl
            ctrl.ID = "DivSampleNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivSample() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivSample = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivSample"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                        Sample #</div>" & vbCrLf & "                                    "))
            Dim sampleNoCtl As HtmlGenericControl = Me.__BuildControlDivSampleNo()
            parser.AddParsedSubObject(sampleNoCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSex() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnSex = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnSex"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnDayAge() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnDayAge = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDayAge"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMothAge() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnMothAge = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMothAge"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnYearAge() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnYearAge = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnYearAge"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivDoctor() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivDoctor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivDoctor"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DivAsTXT")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnDoctorCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnDoctorCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDoctorCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivpatType() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivpatType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivpatType"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right:4px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivHospitalClinic() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivHospitalClinic = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivHospitalClinic"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DivAsTXT")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnHospitalCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnHospitalCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHospitalCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivworkListNo() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivworkListNo = ctrl
            ctrl.ID = "DivworkListNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivworkList() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivworkList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivworkList"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                        WorkList #</div>" & vbCrLf & "                                    "))
            Dim workListNoCtl As HtmlGenericControl = Me.__BuildControlDivworkListNo()
            parser.AddParsedSubObject(workListNoCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivAge() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivAge = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivAge"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "DivAsTXT")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLBLtest() As Label
            Dim ctrl As New Label()
            Me.LBLtest = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 2px;")
            ctrl.ID = "LBLtest"
            ctrl.Text = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtClinicalDiagnosis() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            Me.txtClinicalDiagnosis = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtClinicalDiagnosis"
            ctrl.ID = "txtClinicalDiagnosis"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%; height: 20px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
            ctrl.Cols = 20
            ctrl.Rows = 2
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSpecimenReceived() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            Me.txtSpecimenReceived = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtSpecimenReceived"
            ctrl.ID = "txtSpecimenReceived"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%; height: 20px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
            ctrl.Cols = 20
            ctrl.Rows = 2
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSatisfactory() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkSatisfactory = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkSatisfactory"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkUNsatisfactory() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkUNsatisfactory = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkUNsatisfactory"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkConventionalSmear() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkConventionalSmear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkConventionalSmear"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkLiquidBasedSmear() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkLiquidBasedSmear = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkLiquidBasedSmear"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkEphithelialCellAbnormally() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkEphithelialCellAbnormally = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkEphithelialCellAbnormally"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkTypicalSquamousCells() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkTypicalSquamousCells = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkTypicalSquamousCells"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkASCuS() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkASCuS = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkASCuS"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkASCH() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkASCH = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkASCH"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkLSIL() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkLSIL = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkLSIL"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCINI() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkCINI = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkCINI"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkHSIL() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkHSIL = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkHSIL"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCISandCIS23() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkCISandCIS23 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkCISandCIS23"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkSuspiciousInvasion() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkSuspiciousInvasion = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkSuspiciousInvasion"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCarcinoma() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkCarcinoma = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkCarcinoma"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkNOS() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkNOS = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkNOS"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkNOSEndocervical() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkNOSEndocervical = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkNOSEndocervical"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkNOSEndometrial() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkNOSEndometrial = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkNOSEndometrial"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkNOSGlandular() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkNOSGlandular = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkNOSGlandular"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkFavNeoplastic() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkFavNeoplastic = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkFavNeoplastic"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkFavNeoplasticEndocervical() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkFavNeoplasticEndocervical = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkFavNeoplasticEndocervical"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkFavNeoplasticGlandular() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkFavNeoplasticGlandular = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkFavNeoplasticGlandular"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAIS() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkAIS = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkAIS"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAdenocarcinoma() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkAdenocarcinoma = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkAdenocarcinoma"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAISEndocervical() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkAISEndocervical = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkAISEndocervical"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAISEndometrial() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkAISEndometrial = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkAISEndometrial"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAISOther() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkAISOther = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkAISOther"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkOMN() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkOMN = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkOMN"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkNegativeLesionOrMalignancy() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkNegativeLesionOrMalignancy = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkNegativeLesionOrMalignancy"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkOrganismsconsistent() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkOrganismsconsistent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkOrganismsconsistent"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkFungalconsistent() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkFungalconsistent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkFungalconsistent"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkBacteriaconsistent() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkBacteriaconsistent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkBacteriaconsistent"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkShiftflora() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkShiftflora = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkShiftflora"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCellchanges() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkCellchanges = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkCellchanges"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkReactivecellular() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkReactivecellular = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkReactivecellular"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkInflammation() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkInflammation = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkInflammation"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkRadiation() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkRadiation = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkRadiation"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkIUCD() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkIUCD = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkIUCD"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAtrophy() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkAtrophy = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkAtrophy"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkGlandularCells() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkGlandularCells = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkGlandularCells"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCTGRYNegativeintraepithelial() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkCTGRYNegativeintraepithelial = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkCTGRYNegativeintraepithelial"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCTGRYEpithelialCellAbnormality() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkCTGRYEpithelialCellAbnormality = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkCTGRYEpithelialCellAbnormality"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkCTGRYOther() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkCTGRYOther = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkCTGRYOther"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtInterpretationORrecommendation() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            Me.txtInterpretationORrecommendation = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtInterpretationORrecommendation"
            ctrl.ID = "txtInterpretationORrecommendation"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 96%; height: 265px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "2000")
            ctrl.Cols = 20
            ctrl.Rows = 15
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDoneBy() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.txtDoneBy = ctrl
            ctrl.TemplateControl = Me
            ctrl.Name = "txtDoneBy"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDoneBy"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory clsDictList")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Done by")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkHideResult() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkHideResult = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkHideResult"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkProvisionalResult() As HtmlInputCheckBox
            Dim ctrl As New HtmlInputCheckBox()
            Me.chkProvisionalResult = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "chkProvisionalResult"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "blockswitching ")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnViewpreResult() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnViewpreResult = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnViewpreResult"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
            ctrl.Value = "View Previous"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To View previous entered result in  same bill")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "S")
            ctrl.Value = "Save [Alt+S]"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Save Result")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton eventSave")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrint() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnPrint = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
            ctrl.ID = "btnPrint"
            ctrl.Value = "Print[Alt+P]"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Print Result")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton eventPreview")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnclose() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnclose = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnclose"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
            ctrl.Value = "Close[Alt+O]"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Close Window")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton eventNew")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnAntibioticSearch() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnAntibioticSearch = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnAntibioticSearch"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnListAntibiotics() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btnListAntibiotics = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnListAntibiotics"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnCurrentTab() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnCurrentTab = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnCurrentTab"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnLabTechName() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnLabTechName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnLabTechName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnLabTechCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnLabTechCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnLabTechCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnOutletCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnOutletCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnOutletCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnRequiredAction() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnRequiredAction = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRequiredAction"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnUserCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnUserCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnUserCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnTestGroup() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnTestGroup = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTestGroup"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnTestCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnTestCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTestCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnExistingSerial() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnExistingSerial = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnExistingSerial"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnTempSave() As HtmlInputSubmit
            Dim ctrl As New HtmlInputSubmit()
            Me.btnTempSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnTempSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;display :none ")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25088, 894, True))
            Dim ptIdCtl As HtmlGenericControl = Me.__BuildControlDivPtId()
            parser.AddParsedSubObject(ptIdCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim patientNoCtl As HtmlInputHidden = Me.__BuildControlhdnPatientNo()
            parser.AddParsedSubObject(patientNoCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(25982, 277, True))
            Dim ptNameCtl As HtmlGenericControl = Me.__BuildControlDivPtName()
            parser.AddParsedSubObject(ptNameCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                              <td style=""width:37%;"">" & vbCrLf & "                              <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Gender/Age</div>" & vbCrLf & "                                "))
            Dim ptAgeCtl As HtmlGenericControl = Me.__BuildControlDivPtAge()
            parser.AddParsedSubObject(ptAgeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                              <td style=""width:3%;"">" & vbCrLf & "                                "))
            Dim legendCtl As HtmlGenericControl = Me.__BuildControldivLgnd()
            parser.AddParsedSubObject(legendCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26259, 281, True))
            Dim billNoDivCtl As HtmlGenericControl = Me.__BuildControlDivBillNo()
            parser.AddParsedSubObject(billNoDivCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim billBookNoCtl As HtmlInputHidden = Me.__BuildControlhdnBillBookNo()
            parser.AddParsedSubObject(billBookNoCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim billNoCtl As HtmlInputHidden = Me.__BuildControlhdnBillNo()
            parser.AddParsedSubObject(billNoCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                   "))
            Dim sampleCtl As HtmlGenericControl = Me.__BuildControlDivSample()
            parser.AddParsedSubObject(sampleCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                      " & vbCrLf & "                        " & vbCrLf & "                           " & vbCrLf & vbCrLf & vbCrLf & "                                "))
            Dim sexCtl As HtmlInputHidden = Me.__BuildControlhdnSex()
            parser.AddParsedSubObject(sexCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim dayAgeCtl As HtmlInputHidden = Me.__BuildControlhdnDayAge()
            parser.AddParsedSubObject(dayAgeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim monthAgeCtl As HtmlInputHidden = Me.__BuildControlhdnMothAge()
            parser.AddParsedSubObject(monthAgeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim yearAgeCtl As HtmlInputHidden = Me.__BuildControlhdnYearAge()
            parser.AddParsedSubObject(yearAgeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                 <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Doctor</div>" & vbCrLf & "                                "))
            Dim doctorCtl As HtmlGenericControl = Me.__BuildControlDivDoctor()
            parser.AddParsedSubObject(doctorCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim doctorCodeCtl As HtmlInputHidden = Me.__BuildControlhdnDoctorCode()
            parser.AddParsedSubObject(doctorCodeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                " & vbCrLf & "     "))
            Dim patTypeCtl As HtmlGenericControl = Me.__BuildControlDivpatType()
            parser.AddParsedSubObject(patTypeCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26540, 294, True))
            Dim hospitalClinicCtl As HtmlGenericControl = Me.__BuildControlDivHospitalClinic()
            parser.AddParsedSubObject(hospitalClinicCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim hospitalCodeCtl As HtmlInputHidden = Me.__BuildControlhdnHospitalCode()
            parser.AddParsedSubObject(hospitalCodeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim workListCtl As HtmlGenericControl = Me.__BuildControlDivworkList()
            parser.AddParsedSubObject(workListCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26834, 442, True))
            Dim ageCtl As HtmlGenericControl = Me.__BuildControlDivAge()
            parser.AddParsedSubObject(ageCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27276, 864, True))
            Dim testLabelCtl As Label = Me.__BuildControlLBLtest()
            parser.AddParsedSubObject(testLabelCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28140, 940, True))
            Dim clinicalDiagnosisCtl As HtmlTextArea = Me.__BuildControltxtClinicalDiagnosis()
            parser.AddParsedSubObject(clinicalDiagnosisCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29080, 496, True))
            Dim specimenReceivedCtl As HtmlTextArea = Me.__BuildControltxtSpecimenReceived()
            parser.AddParsedSubObject(specimenReceivedCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29576, 1099, True))
            Dim satisfactoryCtl As HtmlInputCheckBox = Me.__BuildControlchkSatisfactory()
            parser.AddParsedSubObject(satisfactoryCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30675, 625, True))
            Dim unsatisfactoryCtl As HtmlInputCheckBox = Me.__BuildControlchkUNsatisfactory()
            parser.AddParsedSubObject(unsatisfactoryCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31300, 762, True))
            Dim conventionalSmearCtl As HtmlInputCheckBox = Me.__BuildControlchkConventionalSmear()
            parser.AddParsedSubObject(conventionalSmearCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32062, 517, True))
            Dim liquidBasedSmearCtl As HtmlInputCheckBox = Me.__BuildControlchkLiquidBasedSmear()
            parser.AddParsedSubObject(liquidBasedSmearCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32579, 1956, True))
            Dim epithelialAbnormallyCtl As HtmlInputCheckBox = Me.__BuildControlchkEphithelialCellAbnormally()
            parser.AddParsedSubObject(epithelialAbnormallyCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34535, 1738, True))
            Dim typicalSquamousCellsCtl As HtmlInputCheckBox = Me.__BuildControlchkTypicalSquamousCells()
            parser.AddParsedSubObject(typicalSquamousCellsCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36273, 1137, True))
            Dim ascusCtl As HtmlInputCheckBox = Me.__BuildControlchkASCuS()
            parser.AddParsedSubObject(ascusCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(37410, 1155, True))
            Dim aschCtl As HtmlInputCheckBox = Me.__BuildControlchkASCH()
            parser.AddParsedSubObject(aschCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38565, 999, True))
            Dim lsilCtl As HtmlInputCheckBox = Me.__BuildControlchkLSIL()
            parser.AddParsedSubObject(lsilCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(39564, 1146, True))
            Dim cin1Ctl As HtmlInputCheckBox = Me.__BuildControlchkCINI()
            parser.AddParsedSubObject(cin1Ctl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(40710, 1010, True))
            Dim hsilCtl As HtmlInputCheckBox = Me.__BuildControlchkHSIL()
            parser.AddParsedSubObject(hsilCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(41720, 1147, True))
            Dim cin23Ctl As HtmlInputCheckBox = Me.__BuildControlchkCISandCIS23()
            parser.AddParsedSubObject(cin23Ctl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(42867, 1156, True))
            Dim suspiciousInvasionCtl As HtmlInputCheckBox = Me.__BuildControlchkSuspiciousInvasion()
            parser.AddParsedSubObject(suspiciousInvasionCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(44023, 1023, True))
            Dim carcinomaCtl As HtmlInputCheckBox = Me.__BuildControlchkCarcinoma()
            parser.AddParsedSubObject(carcinomaCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45046, 1700, True))
            Dim nosCtl As HtmlInputCheckBox = Me.__BuildControlchkNOS()
            parser.AddParsedSubObject(nosCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46746, 1129, True))
            Dim nosEndocervicalCtl As HtmlInputCheckBox = Me.__BuildControlchkNOSEndocervical()
            parser.AddParsedSubObject(nosEndocervicalCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47875, 576, True))
            Dim nosEndometrialCtl As HtmlInputCheckBox = Me.__BuildControlchkNOSEndometrial()
            parser.AddParsedSubObject(nosEndometrialCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48451, 574, True))
            Dim nosGlandularCtl As HtmlInputCheckBox = Me.__BuildControlchkNOSGlandular()
            parser.AddParsedSubObject(nosGlandularCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49025, 977, True))
            Dim favNeoplasticCtl As HtmlInputCheckBox = Me.__BuildControlchkFavNeoplastic()
            parser.AddParsedSubObject(favNeoplasticCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50002, 1133, True))
            Dim favNeoplasticEndocervicalCtl As HtmlInputCheckBox = Me.__BuildControlchkFavNeoplasticEndocervical()
            parser.AddParsedSubObject(favNeoplasticEndocervicalCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51135, 586, True))
            Dim favNeoplasticGlandularCtl As HtmlInputCheckBox = Me.__BuildControlchkFavNeoplasticGlandular()
            parser.AddParsedSubObject(favNeoplasticGlandularCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(51721, 999, True))
            Dim aisCtl As HtmlInputCheckBox = Me.__BuildControlchkAIS()
            parser.AddParsedSubObject(aisCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(52720, 992, True))
            Dim adenocarcinomaCtl As HtmlInputCheckBox = Me.__BuildControlchkAdenocarcinoma()
            parser.AddParsedSubObject(adenocarcinomaCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(53712, 1121, True))
            Dim aisEndocervicalCtl As HtmlInputCheckBox = Me.__BuildControlchkAISEndocervical()
            parser.AddParsedSubObject(aisEndocervicalCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(54833, 576, True))
            Dim aisEndometrialCtl As HtmlInputCheckBox = Me.__BuildControlchkAISEndometrial()
            parser.AddParsedSubObject(aisEndometrialCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(55409, 574, True))
            Dim aisOtherCtl As HtmlInputCheckBox = Me.__BuildControlchkAISOther()
            parser.AddParsedSubObject(aisOtherCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(55983, 969, True))
            Dim omnCtl As HtmlInputCheckBox = Me.__BuildControlchkOMN()
            parser.AddParsedSubObject(omnCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(56952, 1175, True))
            Dim negativeLesionCtl As HtmlInputCheckBox = Me.__BuildControlchkNegativeLesionOrMalignancy()
            parser.AddParsedSubObject(negativeLesionCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(58127, 1786, True))
            Dim organismsConsistentCtl As HtmlInputCheckBox = Me.__BuildControlchkOrganismsconsistent()
            parser.AddParsedSubObject(organismsConsistentCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(59913, 1013, True))
            Dim fungalConsistentCtl As HtmlInputCheckBox = Me.__BuildControlchkFungalconsistent()
            parser.AddParsedSubObject(fungalConsistentCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(60926, 1019, True))
            Dim bacteriaConsistentCtl As HtmlInputCheckBox = Me.__BuildControlchkBacteriaconsistent()
            parser.AddParsedSubObject(bacteriaConsistentCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(61945, 1018, True))
            Dim shiftFloraCtl As HtmlInputCheckBox = Me.__BuildControlchkShiftflora()
            parser.AddParsedSubObject(shiftFloraCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(62963, 1003, True))
            Dim cellChangesCtl As HtmlInputCheckBox = Me.__BuildControlchkCellchanges()
            parser.AddParsedSubObject(cellChangesCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(63966, 1771, True))
            Dim reactiveCellularCtl As HtmlInputCheckBox = Me.__BuildControlchkReactivecellular()
            parser.AddParsedSubObject(reactiveCellularCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(65737, 1142, True))
            Dim inflammationCtl As HtmlInputCheckBox = Me.__BuildControlchkInflammation()
            parser.AddParsedSubObject(inflammationCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(66879, 1137, True))
            Dim radiationCtl As HtmlInputCheckBox = Me.__BuildControlchkRadiation()
            parser.AddParsedSubObject(radiationCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(68016, 1131, True))
            Dim iucdCtl As HtmlInputCheckBox = Me.__BuildControlchkIUCD()
            parser.AddParsedSubObject(iucdCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(69147, 1121, True))
            Dim atrophyCtl As HtmlInputCheckBox = Me.__BuildControlchkAtrophy()
            parser.AddParsedSubObject(atrophyCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(70268, 1127, True))
            Dim glandularCellsCtl As HtmlInputCheckBox = Me.__BuildControlchkGlandularCells()
            parser.AddParsedSubObject(glandularCellsCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(71395, 1489, True))
            Dim categoryNegativeCtl As HtmlInputCheckBox = Me.__BuildControlchkCTGRYNegativeintraepithelial()
            parser.AddParsedSubObject(categoryNegativeCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(72884, 880, True))
            Dim categoryAbnormalityCtl As HtmlInputCheckBox = Me.__BuildControlchkCTGRYEpithelialCellAbnormality()
            parser.AddParsedSubObject(categoryAbnormalityCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(73764, 922, True))
            Dim categoryOtherCtl As HtmlInputCheckBox = Me.__BuildControlchkCTGRYOther()
            parser.AddParsedSubObject(categoryOtherCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(74686, 1448, True))
            Dim interpretationCtl As HtmlTextArea = Me.__BuildControltxtInterpretationORrecommendation()
            parser.AddParsedSubObject(interpretationCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76134, 598, True))
            Dim doneByCtl As HtmlInputText = Me.__BuildControltxtDoneBy()
            parser.AddParsedSubObject(doneByCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(76732, 667, True))
            Dim hideResultCtl As HtmlInputCheckBox = Me.__BuildControlchkHideResult()
            parser.AddParsedSubObject(hideResultCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <label style=""font-weight: bold; cursor: pointer;"" for=""chkHideResult"">" & vbCrLf & "                            Hide Result</label>" & vbCrLf & "                        "))
            Dim provisionalResultCtl As HtmlInputCheckBox = Me.__BuildControlchkProvisionalResult()
            parser.AddParsedSubObject(provisionalResultCtl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(77399, 444, True))
            Dim viewPreviousCtl As HtmlInputButton = Me.__BuildControlbtnViewpreResult()
            parser.AddParsedSubObject(viewPreviousCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim saveCtl As HtmlInputButton = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                 "))
            Dim printCtl As HtmlInputButton = Me.__BuildControlbtnPrint()
            parser.AddParsedSubObject(printCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                      "))
            Dim closeCtl As HtmlInputButton = Me.__BuildControlbtnclose()
            parser.AddParsedSubObject(closeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim antibioticSearchCtl As HtmlInputButton = Me.__BuildControlbtnAntibioticSearch()
            parser.AddParsedSubObject(antibioticSearchCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim listAntibioticsCtl As HtmlInputButton = Me.__BuildControlbtnListAntibiotics()
            parser.AddParsedSubObject(listAntibioticsCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim currentTabCtl As HtmlInputHidden = Me.__BuildControlhdnCurrentTab()
            parser.AddParsedSubObject(currentTabCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim labTechNameCtl As HtmlInputHidden = Me.__BuildControlhdnLabTechName()
            parser.AddParsedSubObject(labTechNameCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim labTechCodeCtl As HtmlInputHidden = Me.__BuildControlhdnLabTechCode()
            parser.AddParsedSubObject(labTechCodeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim outletCodeCtl As HtmlInputHidden = Me.__BuildControlhdnOutletCode()
            parser.AddParsedSubObject(outletCodeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim requiredActionCtl As HtmlInputHidden = Me.__BuildControlhdnRequiredAction()
            parser.AddParsedSubObject(requiredActionCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim userCodeCtl As HtmlInputHidden = Me.__BuildControlhdnUserCode()
            parser.AddParsedSubObject(userCodeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim testGroupCtl As HtmlInputHidden = Me.__BuildControlhdnTestGroup()
            parser.AddParsedSubObject(testGroupCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim testCodeCtl As HtmlInputHidden = Me.__BuildControlhdnTestCode()
            parser.AddParsedSubObject(testCodeCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim existingSerialCtl As HtmlInputHidden = Me.__BuildControlhdnExistingSerial()
            parser.AddParsedSubObject(existingSerialCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            "))
            Dim tempSaveCtl As HtmlInputSubmit = Me.__BuildControlbtnTempSave()
            parser.AddParsedSubObject(tempSaveCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & vbCrLf & "                      " & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnTempSave"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control12()
            __ctrl.Add(trigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdMessage() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            Me.updMessage = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            ctrl.ID = "updMessage"
            Me.__BuildControl__control11(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlREurineMicroscopy() As HtmlForm
            Dim ctrl As New HtmlForm()
            Me.REurineMicroscopy = ctrl
            ctrl.ID = "REurineMicroscopy"
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManagerCtl As ScriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           "))
            Dim loadMessageCtl As UpdateProgress = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(loadMessageCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "    "))
            Dim messagePanelCtl As UpdatePanel = Me.__BuildControlupdMessage()
            parser.AddParsedSubObject(messagePanelCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As labresult_resultcytology_aspx)
            Me.InitializeCulture()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim headCtl As HtmlHead = Me.__BuildControlHead1()
            parser.AddParsedSubObject(headCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim formCtl As HtmlForm = Me.__BuildControlREurineMicroscopy()
            parser.AddParsedSubObject(formCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(labresult_resultcytology_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(labresult_resultcytology_aspx.__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1863378185
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
