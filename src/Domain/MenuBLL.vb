Namespace Cylaza.Mediware.CAS.Domain

    Public Class MenuBLL

        ''' <summary>The rights (CMENU_UNIQUEID) the user holds in the module at the head office.</summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal parentMenu As String) As DataTable
            Return Db.Fill("SELECT cmenu_uniqueid FROM usermenu WHERE ho_code = @p0 AND user_code = @p1 AND cmenu_module = @p2", hoCode, userCode, moduleCode)
        End Function
    End Class
End Namespace
