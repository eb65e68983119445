' Stand-in for the lab system's result print preview (/LabResult/ResultPrintPreview.aspx): it renders no report.
' It shows the Page, PrintStat and Mode it was asked with and the rows of Session("PrintData") as a table.
Imports System.Web
Imports System.Web.SessionState

''' <summary>
''' Builds the preview as one HTML string, encoding each query value, column name and cell; a
''' session without a DataTable gives a notice instead of the table.
''' </summary>
Public Class ResultPrintPreview
    Implements IHttpHandler, IReadOnlySessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim request As HttpRequest = context.Request
        Dim page As New Text.StringBuilder("<!DOCTYPE html><html><head><title>Result Print Preview</title></head><body>")
        For Each name As String In {"Page", "PrintStat", "Mode"}
            page.AppendFormat("<p>{0}: <span id=""{0}"">{1}</span></p>", name, HttpUtility.HtmlEncode(request.QueryString(name)))
        Next
        Dim rows As DataTable = TryCast(context.Session("PrintData"), DataTable)
        If rows Is Nothing Then
            page.Append("<p>No print data.</p>")
        Else
            page.Append("<table id=""PrintData"" border=""1""><tr>")
            For Each column As DataColumn In rows.Columns
                page.AppendFormat("<th>{0}</th>", HttpUtility.HtmlEncode(column.ColumnName))
            Next
            page.Append("</tr>")
            For Each row As DataRow In rows.Rows
                page.Append("<tr>")
                For Each value As Object In row.ItemArray
                    page.AppendFormat("<td>{0}</td>", HttpUtility.HtmlEncode(value.ToString()))
                Next
                page.Append("</tr>")
            Next
            page.Append("</table>")
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write(page.Append("</body></html>").ToString())
    End Sub
End Class
