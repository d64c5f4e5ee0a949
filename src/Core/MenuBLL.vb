Namespace Cylaza.Sysatro.CAS.Core
    Public Class MenuBLL
        ''' <summary>The menu rights (CMENU_UNIQUEID) that a user of a hospital has in a module, for one menu type.
        ''' The user's name and the form code are not needed to find them.</summary>
        Public Function GetUserMenuData(ByVal sHoCode As String, ByVal sUserCode As String, ByVal sUserName As String,
                                        ByVal sModule As String, ByVal sMenuType As String, ByVal sFormCode As String) As DataTable
            Return DataAccess.GetTable("SELECT Cmenu_Uniqueid AS CMENU_UNIQUEID FROM UserMenu " &
                                       "WHERE Ho_Code = @p0 AND Us_Code = @p1 AND Cmenu_Module = @p2 AND Cmenu_Type = @p3",
                                       sHoCode, sUserCode, sModule, sMenuType)
        End Function
    End Class
End Namespace
