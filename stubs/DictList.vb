' Stand-in for the lab system's common pick-list script for inputs of class clsDictList (/LabResult/DictList.aspx);
' here it serves "Done by" alone. It lists the lab technicians (code and name) from labtechnician and binds each such
' input to that list as an HTML datalist: a picked name sets hdnLabTechCode and hdnLabTechName, and a text that names
' no technician clears hdnLabTechCode.
Imports System.Configuration
Imports System.Web
Imports System.Web.Script.Serialization
Imports Npgsql

Public Class DictList
    Implements IHttpHandler

    Private Const Script As String = "
$(function () {
    var list = $('<datalist id=""DictList""></datalist>').appendTo(document.body);
    $.each(DictListTechnicians, function (i, t) { $('<option></option>').attr('value', t[1]).text(t[0]).appendTo(list); });
});
$(document).on('focusin', 'input.clsDictList', function () {
    $(this).attr({ list: 'DictList', autocomplete: 'off' });
}).on('input change', 'input.clsDictList', function () {
    var name = $.trim(this.value), picked = $.grep(DictListTechnicians, function (t) { return t[1] === name; })[0];
    $('#hdnLabTechCode').val(picked ? picked[0] : '');
    if (picked) $('#hdnLabTechName').val(picked[1]);
});"

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim technicians As New List(Of String())
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("LabResult").ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand("SELECT lt_code, ltc_desc FROM labtechnician ORDER BY ltc_desc, lt_code", con), reader As NpgsqlDataReader = cmd.ExecuteReader()
                While reader.Read()
                    technicians.Add({reader.GetString(0), reader.GetString(1)})
                End While
            End Using
        End Using
        context.Response.ContentType = "text/javascript"
        context.Response.Write("var DictListTechnicians = " & New JavaScriptSerializer().Serialize(technicians) & ";" & Script)
    End Sub
End Class
