Imports System.IO
Imports System.Web
Imports System.Web.Hosting
Imports System.Web.UI

''' <summary>Functions shared by the lab screens: session check, error log, client scripts.</summary>
Public Class GenFunction

    ''' <summary>Sends a request that has no signed-in user to the sign-in page, which returns to this URL.</summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("UserCode") Is Nothing Then
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl), True)
        End If
    End Sub

    ''' <summary>Appends a dated line with the message and the exception to the site's error log.</summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal moduleName As String)
        Dim folder As String = HostingEnvironment.MapPath("~/App_Data")
        Directory.CreateDirectory(folder)
        File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
                           DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & userCode & " " & moduleName & " " & message & " " & ex.ToString() & Environment.NewLine)
    End Sub

    ''' <summary>Registers a client script on the page, in full and partial page updates alike.</summary>
    Public Sub RunScript(ByVal page As Page, ByVal script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            script = "$(document).ready(function() {   " & script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CType(Rnd(1500), String), script, True)
    End Sub
End Class
