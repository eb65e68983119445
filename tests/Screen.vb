Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions


''' <summary>A browser's view of the running screen: one session's cookies, the last page, and its form posted back.</summary>
Public Class Screen
    Public Shared ReadOnly Base As String = If(Environment.GetEnvironmentVariable("LAB_URL"), "http://127.0.0.1:8080")
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = False})
    Public Html As String
    Public Url As String

    Public Shared Function PathOf(ByVal bill As Bill, Optional ByVal ptType As String = "") As String
        Return "/LabResult/ResultCytology.aspx?BmcSlno=" & bill.Serial & "&bmcCnt=1&Mainpro=CYT&Subpro=PAP&namemainproc=Cytology&TestName=PAP%20smear&ptType=" & ptType
    End Function

    ''' <summary>
    ''' Blocks on the request and always replaces Html with the response body, whatever the status,
    ''' so after a redirect Html holds the redirect's own body; Url is left unchanged.
    ''' </summary>
    Public Function [Get](ByVal path As String) As HttpResponseMessage
        Dim response As HttpResponseMessage = client.GetAsync(Base & path).Result
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

    Public Shared Function SignInPath(ByVal bill As Bill) As String
        Return "/Login.aspx?UserCode=" & bill.User & "&UserName=Ravi&HoCode=" & bill.Ho & "&LbCode=" & bill.Lab & "&OutletCode=OU1"
    End Function

    ''' <summary>Signs the bill's user in and opens the screen on the bill's test line.</summary>
    Public Sub Open(ByVal bill As Bill, Optional ByVal ptType As String = "")
        ' Signs in first so the session cookie is in the shared container before the screen is
        ' asked for; the redirect this answers with is returned, not followed.
        [Get](SignInPath(bill) & "&ReturnUrl=%2F")
        ' Url is kept so that every later PostBack goes to this same screen address.
        Url = PathOf(bill, ptType)
        [Get](Url)
    End Sub

    ''' <summary>Posts the form back as a browser does (enabled fields, checked boxes only), with the changes made; Nothing removes a field.</summary>
    Public Sub PostBack(ByVal ParamArray changes As String())
        ' Starts from the fields of the current page, so hidden inputs go back as the server wrote
        ' them. Changes come in name/value pairs and an odd count throws at changes(i + 1); for
        ' example PostBack("btnTempSave", "", "txtDoneBy", Nothing) adds btnTempSave with an empty
        ' value and drops txtDoneBy.
        Dim fields As Dictionary(Of String, String) = Form()
        For i As Integer = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then fields.Remove(changes(i)) Else fields(changes(i)) = changes(i + 1)
        Next
        ' Posts to Url rather than to the form's action; Html becomes the new page and Url stays,
        ' so PostBack calls can follow one another.
        Dim response As HttpResponseMessage = client.PostAsync(Base & Url, New FormUrlEncodedContent(fields)).Result
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    Public Function Form() As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim a As Dictionary(Of String, String) = Attributes(tag.Value)
            ' Only attributes written as name="value" are seen, so a bare disabled is missed; a
            ' named input without a type attribute makes the a("type") lookup throw.
            If Not a.ContainsKey("name") OrElse a.ContainsKey("disabled") OrElse {"button", "submit"}.Contains(a("type")) Then Continue For
            If a("type") = "checkbox" Then
                ' Unchecked boxes are left out, as a browser leaves them out; a checked box is
                ' always sent as "on", whatever its value attribute says.
                If a.ContainsKey("checked") Then fields(a("name")) = "on"
            Else
                ' Inputs sharing a name overwrite one another, so the last one on the page wins.
                fields(a("name")) = If(a.ContainsKey("value"), a("value"), "")
            End If
        Next
        For Each area As Match In Regex.Matches(Html, "<textarea name=""([^""]+)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            ' The name must be the textarea's first attribute. Leading CR/LF is trimmed because
            ' the body's first newline belongs to the markup, not to the field's value.
            fields(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value).TrimStart(ControlChars.Cr, ControlChars.Lf)
        Next
        Return fields
    End Function

    Public Function Input(ByVal id As String) As Dictionary(Of String, String)
        ' The id goes into the pattern unescaped; when no tag matches, the empty match gives an
        ' empty dictionary, so Value returns "".
        Return Attributes(Regex.Match(Html, "<input\b[^>]*\bid=""" & id & """[^>]*>").Value)
    End Function

    Public Function Value(ByVal id As String) As String
        Dim a As Dictionary(Of String, String) = Input(id)
        Return If(a.ContainsKey("value"), a("value"), "")
    End Function

    ''' <summary>The ids of the check boxes, in the page's order: all, or the checked ones.</summary>
    Public Function Boxes(ByVal checkedOnly As Boolean) As IEnumerable(Of String)
        ' Each input must carry a type and each check box an id, or the lookups throw; the list
        ' keeps page order.
        Return Regex.Matches(Html, "<input\b[^>]*>").Cast(Of Match).Select(Function(m) Attributes(m.Value)).
            Where(Function(a) a("type") = "checkbox" AndAlso (a.ContainsKey("checked") OrElse Not checkedOnly)).Select(Function(a) a("id")).ToList()
    End Function

    Private Shared Function Attributes(ByVal tag As String) As Dictionary(Of String, String)
        ' Values are HTML-decoded, e.g. &amp; becomes &; an attribute repeated in one tag makes
        ' ToDictionary throw.
        Return Regex.Matches(tag, "([\w-]+)=""([^""]*)""").Cast(Of Match).ToDictionary(Function(m) m.Groups(1).Value, Function(m) WebUtility.HtmlDecode(m.Groups(2).Value))
    End Function
End Class
