Namespace Cylaza.Mediware.CAS.Domain
    Public Class MenuBLL

        ' The rights (CMENU_UNIQUEID) that the user holds in the hospital, of the menu type, for the module (none: every module)
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal menuCode As String) As DataTable
            Return GetTable("select MENUMAST.CMENU_UNIQUEID as ""CMENU_UNIQUEID"" from USERMENU join MENUMAST on MENUMAST.CMENU_UNIQUEID = USERMENU.CMENU_UNIQUEID " &
                "where USERMENU.MH_CODE = @p0 and USERMENU.USER_CODE = @p1 and MENUMAST.CMENU_TYPE = @p2 and (@p3 = '' or MENUMAST.CMENU_MODULE = @p3)",
                hoCode, userCode, menuType, If(moduleCode, ""))
        End Function

        ' The menu master's rows of the unique id, in the module (empty: every module)
        Public Function GetMenuFromUniqId(ByVal uniqueId As String, ByVal moduleCode As String) As DataTable
            Return GetTable("select CMENU_UNIQUEID as ""CMENU_UNIQUEID"", CMENU_MODULE as ""CMENU_MODULE"", CMENU_TYPE as ""CMENU_TYPE"" from MENUMAST " &
                "where CMENU_UNIQUEID = @p0 and (@p1 = '' or CMENU_MODULE = @p1)", uniqueId, If(moduleCode, ""))
        End Function

    End Class
End Namespace
