Namespace Cylaza.Mediware.CAS.Domain
    Public Class MenuBLL

        ' The user's rights rows for the module and menu type; only the one menu when menuCode is given.
        ' Before sign-in the session values are Nothing and no row matches.
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal menuCode As String) As DataTable
            Return GetTable("SELECT m.mnc_code, m.mnc_name FROM menu_rights m JOIN app_user u ON u.usc_code = m.usc_code " & _
                "WHERE m.hoc_code = @p0 AND u.usc_code = @p1 AND u.usc_name = @p2 AND m.mnc_module = @p3 AND m.mnc_type = @p4 " & _
                "AND (@p5 = '' OR m.mnc_code = @p5) ORDER BY m.mnc_code", hoCode, userCode, userName, moduleCode, menuType, menuCode)
        End Function
    End Class
End Namespace
