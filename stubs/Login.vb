' Stand-in for the lab system's sign-in page (/Login.aspx); it checks no password.
' It puts UserCode, UserName, HoCode, LbCode and OutletCode from the request (its small form, or the query)
' into the session and returns to ReturnUrl.
Imports System.Web
Imports System.Web.SessionState

Public Class Login
    Implements IHttpHandler, IRequiresSessionState

    Private Shared ReadOnly Fields As String() = {"UserCode", "UserName", "HoCode", "LbCode", "OutletCode"}

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim returnUrl As String = If(request("ReturnUrl"), "")
        If Not String.IsNullOrEmpty(request("UserCode")) Then
            For Each name As String In Fields
                context.Session(name) = request(name)
            Next
            context.Response.Redirect(If(returnUrl = "", "/", returnUrl), False)
            Return
        End If
        Dim page As New Text.StringBuilder("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""get"" action=""/Login.aspx"">")
        For Each name As String In Fields
            page.AppendFormat("<p><label for=""{0}"">{0}</label> <input id=""{0}"" name=""{0}"" /></p>", name)
        Next
        page.AppendFormat("<input type=""hidden"" name=""ReturnUrl"" value=""{0}"" /><input type=""submit"" value=""Sign in"" /></form></body></html>", HttpUtility.HtmlAttributeEncode(returnUrl))
        context.Response.ContentType = "text/html"
        context.Response.Write(page.ToString())
    End Sub
End Class
