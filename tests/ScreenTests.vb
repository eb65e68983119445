Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>The screen's jobs through the running host, as a browser does them.</summary>
Public Class ScreenTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts with its own Screen and an
    ''' empty cookie jar.
    ''' </summary>
    Private ReadOnly screen As New Screen
    ''' <summary>
    ''' Submit buttons are left out by Screen.Form, so tests add this name with an empty value to
    ''' make the post count as a click of it.
    ''' </summary>
    Private Const Save As String = "btnTempSave"

    ''' <summary>The last of the page's scripts that enable or disable Print.</summary>
    Private Function LastPrintScript() As String
        ' Everything from the last occurrence to the end of the page, so StartsWith shows which
        ' script call runs last; if no such call is present, LastIndexOf gives -1 and Substring
        ' throws.
        Return screen.Html.Substring(screen.Html.LastIndexOf("$('#btnPrint')"))
    End Function

    <Fact>
    Public Sub WithoutASessionTheScreenSendsToSignInAndBack()
        Dim bill As New Bill
        Dim toLogin As HttpResponseMessage = screen.Get(Screen.PathOf(bill))
        ' No sign-in has happened yet, so the screen answers with a redirect instead of the page.
        Assert.Equal(HttpStatusCode.Found, toLogin.StatusCode)
        ' Splitting on "?ReturnUrl=" leaves the sign-in path and the still-encoded return address.
        Dim login As String() = toLogin.Headers.Location.OriginalString.Split({"?ReturnUrl="}, StringSplitOptions.None)
        Assert.Equal({"/Login.aspx", Screen.PathOf(bill)}, {login(0), WebUtility.UrlDecode(login(1))})
        ' The sign-in query is appended after ReturnUrl, and the redirect that comes back must
        ' point to the screen the test first asked for.
        Dim back As HttpResponseMessage = screen.Get(toLogin.Headers.Location.OriginalString & "&" & Screen.SignInPath(bill).Split("?"c)(1))
        Assert.Equal(Screen.PathOf(bill), back.Headers.Location.OriginalString)
        screen.Get(back.Headers.Location.OriginalString)
        Assert.Contains(">Anna Thomas</div>", screen.Html)
    End Sub

    <Fact>
    Public Sub OpeningANewEntryShowsTheHeaderTheUsersTechnicianAndInsertMode()
        Dim bill As New Bill("ALLOW_LABTECH_CHANGE")
        screen.Open(bill, "VIP")
        ' On a new entry Print starts disabled.
        For Each shown As String In {">P" & bill.Id & "</div>", ">Anna Thomas</div>", ">Female/34Y 2M </div>", ">" & bill.Number & "</div>", ">Dr. Mary Joseph</div>",
                                     "class=""IP Legend"">IP</div>", ">MES Medical College</div>", ">VIP</div>", ">WL-5</div>",
                                     "Procedure Name : Cytology | Test Name : PAP smear | Sample# : SN-77 | Work Order# : WL-5", "$('#btnPrint').attr('disabled','disabled');"}
            Assert.Contains(shown, screen.Html)
        Next
        Assert.DoesNotContain("id=""DivSample""", screen.Html)
        ' "I" in hdnRequiredAction marks insert mode before anything is saved.
        Assert.Equal({"Ravi Kumar", bill.Tech, "I"}, {screen.Value("txtDoneBy"), screen.Value("hdnLabTechCode"), screen.Value("hdnRequiredAction")})
        Assert.False(screen.Input("txtDoneBy").ContainsKey("disabled"))
        Assert.True(screen.Input("chkProvisionalResult").ContainsKey("disabled"))
        Assert.Equal({"chkHideResult"}, screen.Boxes(True))
    End Sub

    <Fact>
    Public Sub SavedResultsComeBackBoxByBoxInUpdateMode()
        Dim bill As New Bill("ALLOW_LABTECH_CHANGE", "PROVI_RESULTMARK_INENTRY")
        screen.Open(bill)
        ' Two check boxes are controls and not findings, which leaves 42 findings.
        Dim findings As List(Of String) = screen.Boxes(False).Except({"chkHideResult", "chkProvisionalResult"}).ToList()
        Assert.Equal(42, findings.Count)
        ' Each save checks the boxes whose number has bit k set, so no two boxes are saved alike.
        For k As Integer = 0 To 5
            ' E.g. for k = 0 the odd-numbered boxes 1, 3, … 41 are checked (21 boxes); for k = 5
            ' the boxes numbered 32 to 42 are (11 boxes).
            Dim checkedBoxes As List(Of String) = findings.Where(Function(b, i) ((i + 1) >> k And 1) = 1).ToList()
            ' Only the first save marks the result provisional, which is why the line reads "P"
            ' after it and "E" after the later ones.
            If k = 0 Then checkedBoxes.Add("chkProvisionalResult")
            ' The text fields change with k too, so each round must overwrite the previous save.
            Dim changes As New List(Of String) From {Save, "", "txtClinicalDiagnosis", "Bleeding " & k, "txtSpecimenReceived", "Smear " & k, "txtInterpretationORrecommendation", "Repeat " & k}
            For Each box As String In screen.Boxes(False)
                ' Every box is named: the chosen ones as "on", the rest with Nothing so they are
                ' dropped even if the reopened page had them checked.
                changes.AddRange({box, If(checkedBoxes.Contains(box), "on", Nothing)})
            Next
            screen.PostBack(changes.ToArray())
            Assert.Contains("ShowSuccess();", screen.Html)
            Assert.Equal("U", screen.Value("hdnRequiredAction"))

            ' Reopening reads the stored result instead of the page the post-back returned.
            screen.Open(bill)
            ' Both lists are sorted, so only the set of checked boxes is compared.
            Assert.Equal(checkedBoxes.OrderBy(Function(b) b), screen.Boxes(True).OrderBy(Function(b) b))
            Assert.Equal({"Bleeding " & k, "Smear " & k, "Repeat " & k, "U"},
                         {screen.Form()("txtClinicalDiagnosis"), screen.Form()("txtSpecimenReceived"), screen.Form()("txtInterpretationORrecommendation"), screen.Value("hdnRequiredAction")})
            Assert.Contains("$('#btnPrint').removeAttr('disabled');", screen.Html)
            Assert.Equal(If(k = 0, "P", "E"), bill.Line()("tsc_status"))
        Next
        ' Six saves still leave a single result row, so later saves update the first one rather
        ' than adding rows.
        Assert.Equal(1, bill.Results().Rows.Count)
    End Sub

    <Fact>
    Public Sub SavingStoresTheTechnicianPickedInDoneBy()
        Dim bill As New Bill("ALLOW_LABTECH_CHANGE")
        ' Code and name carry bill.Id so the inserted technician does not clash with other tests'
        ' rows.
        Dim code As String = "LU" & bill.Id, name As String = "Meera Nair " & bill.Id
        LabData.Exec("INSERT INTO labtechnician VALUES (@p0, @p1, NULL)", code, name)
        screen.Open(bill)
        ' The hidden fields are filled as a technician pick would fill them, along with the
        ' visible name.
        screen.PostBack(Save, "", "txtDoneBy", name, "hdnLabTechCode", code, "hdnLabTechName", name, "hdnUserCode", "U" & code)
        Assert.Contains("ShowSuccess();", screen.Html)
        Assert.Equal({code, bill.User}, {bill.Results().Rows(0)("cyc_done"), bill.Results().Rows(0)("cyc_user")})
        screen.Open(bill)
        Assert.Equal({name, code}, {screen.Value("txtDoneBy"), screen.Value("hdnLabTechCode")})
    End Sub

    <Fact>
    Public Sub WithoutAPatientTypeTheScreenOpensAndSaves()
        Dim bill As New Bill
        screen.Open(bill)
        ' Open signs in; the screen is then reloaded with the ptType parameter removed entirely,
        ' not just left empty.
        screen.Url = Screen.PathOf(bill).Replace("&ptType=", "")
        screen.Get(screen.Url)
        Assert.Contains(">Anna Thomas</div>", screen.Html)
        screen.PostBack(Save, "")
        Assert.Contains("ShowSuccess();", screen.Html)
        Assert.Equal("U", screen.Value("hdnRequiredAction"))
    End Sub

    <Fact>
    Public Sub SaveIsRefusedWithoutATechnicianOrOnAVerifiedLine()
        Dim bill As New Bill("ALLOW_LABTECH_CHANGE")
        screen.Open(bill)
        screen.PostBack(Save, "", "txtDoneBy", "")
        Assert.Contains("ShowError('Warning','Lab Technician cannot be blank');", screen.Html)
        ' A name with no technician code gets a different refusal from a blank name.
        screen.PostBack(Save, "", "txtDoneBy", "Nobody", "hdnLabTechCode", "")
        Assert.Contains("ShowError('Warning','Unable to identify lab technician');", screen.Html)

        ' The line is marked verified after the page loaded, so the refusal comes from the check
        ' made on save.
        bill.SetLine("V")
        screen.PostBack(Save, "", "txtDoneBy", "Ravi Kumar", "hdnLabTechCode", bill.Tech)
        Assert.Contains("ShowError('Warning','Cannot save the result, PAP is already verified ');", screen.Html)
        ' None of the three refused saves left a result row.
        Assert.Equal(0, bill.Results().Rows.Count)
    End Sub

    <Fact>
    Public Sub PrintHandsTheSavedLineToThePreviewAndAHiddenOneOnlyWithTheRight()
        Dim bill As New Bill
        screen.Open(bill)
        ' Setting __EVENTTARGET posts the Print button's event; nothing has been saved yet.
        screen.PostBack("__EVENTTARGET", "btnPrint")
        Assert.Contains("ShowError('Warning','No Entry Completed Results Found ');", screen.Html)

        ' Saving with the hide box checked stores "Y" on the line and disables Print.
        screen.PostBack(Save, "", "chkHideResult", "on")
        Assert.Equal("Y", bill.Line()("tsc_resulthide"))
        Assert.StartsWith("$('#btnPrint').attr('disabled','disabled');", LastPrintScript())
        screen.PostBack("__EVENTTARGET", "btnPrint")
        Assert.Contains("ShowError('Warning','Sorry you have no permission to view hidden or blocked results ');", screen.Html)

        ' Granting the right through a usermenu row only shows after reopening, which enables
        ' Print again.
        LabData.Exec("INSERT INTO usermenu VALUES (@p0, @p1, 'LR', 'ALLOW_TO_VIEW_HIDDEN_RESU')", bill.Ho, bill.User)
        screen.Open(bill)
        Assert.StartsWith("$('#btnPrint').removeAttr('disabled');", LastPrintScript())
        screen.PostBack("__EVENTTARGET", "btnPrint")
        Assert.Contains("PrintPreview('ResultPrintPreview.aspx?Page=ResultPrint');", screen.Html)
        screen.Get("/LabResult/ResultPrintPreview.aspx?Page=ResultPrint")
        ' The preview shows the saved line's values as one table row.
        Assert.Contains("<td>" & bill.Serial & "</td><td>1</td><td>" & bill.Number & "</td><td>CYT</td><td>PAP</td><td>T</td><td>PG1</td><td>S1</td>", screen.Html)
    End Sub

    <Fact>
    Public Sub ViewPreviousListsTheBillsEnteredLinesThatArePrintable()
        Dim bill As New Bill
        screen.Open(bill)
        screen.PostBack("__EVENTTARGET", "btnViewpreResult")
        ' Before any line is entered the list is empty.
        Assert.Contains("ShowError('Warning','no result found ');", screen.Html)

        ' Of these lines only PAP ("E") and HPV ("V") must be listed; the "N" line, the one with
        ' printed "B" and the hidden one are expected to be left out.
        bill.SetLine("E")
        bill.AddLine("2", "HPV", "V")
        bill.AddLine("3", "CBC", "N")
        bill.AddLine("4", "ESR", "E", printed:="B")
        bill.AddLine("5", "LFT", "E", hide:="Y")
        screen.PostBack("__EVENTTARGET", "btnViewpreResult")
        Assert.Contains("PrintPreview('ResultPrintPreview.aspx?Page=ResultPreview&PrintStat=N&Mode=P');", screen.Html)
        screen.Get("/LabResult/ResultPrintPreview.aspx?Page=ResultPreview&PrintStat=N&Mode=P")
        Assert.Contains("<span id=""Mode"">P</span>", screen.Html)
        ' The second cell after each CYT cell gives the listed tests in page order.
        Assert.Equal({"PAP", "HPV"}, Regex.Matches(screen.Html, "<td>CYT</td><td>(\w+)</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value))
    End Sub
End Class
