' Stand-in for the SQL role provider: roles of the tables aspnet_Roles and aspnet_UsersInRoles.
' Only the members the site calls do work; a user's roles come in the order they were given.
Public Class ProveedorRoles
    Inherits RoleProvider

    Private bd As BaseDatos

    Public Overrides Sub Initialize(name As String, config As Specialized.NameValueCollection)
        MyBase.Initialize(name, config)
        bd = New BaseDatos(config)
    End Sub

    ''' <summary>
    ''' Nothing checks that the role exists or that the user is not already in it, whereas
    ''' SqlRoleProvider throws a ProviderException in those cases.
    ''' </summary>
    Public Overrides Sub AddUsersToRoles(usernames() As String, roleNames() As String)
        For Each usuario As String In usernames
            For Each rol As String In roleNames
                bd.Ejecutar("INSERT INTO aspnet_UsersInRoles (UserId, RoleName) SELECT UserId, @p1 FROM aspnet_Users WHERE UserName = @p0", Nothing, usuario, rol)
            Next
        Next
    End Sub

    Public Overrides Sub RemoveUsersFromRoles(usernames() As String, roleNames() As String)
        For Each usuario As String In usernames
            For Each rol As String In roleNames
                bd.Ejecutar("DELETE FROM aspnet_UsersInRoles WHERE RoleName = @p1 AND UserId IN (SELECT UserId FROM aspnet_Users WHERE UserName = @p0)", Nothing, usuario, rol)
            Next
        Next
    End Sub

    Public Overrides Function GetRolesForUser(username As String) As String()
        Return bd.Lista("SELECT r.RoleName FROM aspnet_UsersInRoles r JOIN aspnet_Users u ON u.UserId = r.UserId WHERE u.UserName = @p0 ORDER BY r.rowid", username)
    End Function

    Public Overrides Function GetAllRoles() As String()
        Return bd.Lista("SELECT RoleName FROM aspnet_Roles ORDER BY RoleName")
    End Function

    Public Overrides Function IsUserInRole(username As String, roleName As String) As Boolean
        Return bd.Lista("SELECT r.RoleName FROM aspnet_UsersInRoles r JOIN aspnet_Users u ON u.UserId = r.UserId WHERE u.UserName = @p0 AND r.RoleName = @p1", username, roleName).Length > 0
    End Function

    Public Overrides Function RoleExists(roleName As String) As Boolean
        Return bd.Lista("SELECT RoleName FROM aspnet_Roles WHERE RoleName = @p0", roleName).Length > 0
    End Function

    ' Not called by the site.
    Public Overrides Sub CreateRole(roleName As String)
        Throw New NotSupportedException()
    End Sub
    Public Overrides Function DeleteRole(roleName As String, throwOnPopulatedRole As Boolean) As Boolean
        Throw New NotSupportedException()
    End Function
    Public Overrides Function GetUsersInRole(roleName As String) As String()
        Throw New NotSupportedException()
    End Function
    Public Overrides Function FindUsersInRole(roleName As String, usernameToMatch As String) As String()
        Throw New NotSupportedException()
    End Function

    Public Overrides Property ApplicationName As String = "/"

End Class
