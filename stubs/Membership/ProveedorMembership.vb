' Stand-in for the SQL membership provider: users of the table aspnet_Users, with the password stored as
' Base64(SHA256(UTF8(PasswordSalt & password))). Only the members the site calls do work.
Public Class ProveedorMembership
    Inherits MembershipProvider

    Private bd As BaseDatos
    Private Const Columnas As String = "SELECT UserId, UserName, Email, IsApproved, IsLockedOut, CreateDate, LastLoginDate FROM aspnet_Users WHERE "

    Public Overrides Sub Initialize(name As String, config As Specialized.NameValueCollection)
        MyBase.Initialize(name, config)
        bd = New BaseDatos(config)
    End Sub

    Private Shared Function Hash(salt As String, clave As String) As String
        Using sha As New Security.Cryptography.SHA256Managed()
            Return Convert.ToBase64String(sha.ComputeHash(Text.Encoding.UTF8.GetBytes(salt & clave)))
        End Using
    End Function

    Private Shared Function NuevaSalt() As String
        Dim bytes(15) As Byte
        Using rng As New Security.Cryptography.RNGCryptoServiceProvider()
            rng.GetBytes(bytes)
        End Using
        Return Convert.ToBase64String(bytes)
    End Function

    Private Function Buscar(condicion As String, valor As Object) As MembershipUser
        Dim usuario As MembershipUser = Nothing
        bd.Ejecutar(Columnas & condicion, Sub(l) usuario = New MembershipUser(Name, l("UserName"), l("UserId"),
            If(IsDBNull(l("Email")), Nothing, l("Email")), Nothing, Nothing, CBool(l("IsApproved")), CBool(l("IsLockedOut")),
            CDate(l("CreateDate")), If(IsDBNull(l("LastLoginDate")), Date.MinValue, CDate(l("LastLoginDate"))),
            Date.MinValue, Date.MinValue, Date.MinValue), valor)
        Return usuario
    End Function

    ''' <summary>
    ''' No password length, email or question checks are made here, and only a duplicate name is
    ''' refused, unlike SqlMembershipProvider, which returns statuses such as InvalidPassword.
    ''' </summary>
    Public Overrides Function CreateUser(username As String, password As String, email As String, passwordQuestion As String, passwordAnswer As String, isApproved As Boolean, providerUserKey As Object, ByRef status As MembershipCreateStatus) As MembershipUser
        If Buscar("UserName = @p0", username) IsNot Nothing Then
            status = MembershipCreateStatus.DuplicateUserName
            Return Nothing
        End If
        Dim salt As String = NuevaSalt()
        bd.Ejecutar("INSERT INTO aspnet_Users (UserId, UserName, Email, Password, PasswordSalt, IsApproved, IsLockedOut, CreateDate) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 0, @p6)",
                    Nothing, If(providerUserKey, Guid.NewGuid()), username, email, Hash(salt, password), salt, isApproved, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))
        status = MembershipCreateStatus.Success
        Return GetUser(username, False)
    End Function

    ''' <summary>
    ''' userIsOnline is ignored here, whereas SqlMembershipProvider updates the user's last activity
    ''' date when it is true.
    ''' </summary>
    Public Overrides Function GetUser(username As String, userIsOnline As Boolean) As MembershipUser
        Return Buscar("UserName = @p0", username)
    End Function

    Public Overrides Function GetUser(providerUserKey As Object, userIsOnline As Boolean) As MembershipUser
        Return Buscar("UserId = @p0", If(TypeOf providerUserKey Is Guid, providerUserKey, New Guid(providerUserKey.ToString())))
    End Function

    Public Overrides Sub UpdateUser(user As MembershipUser)
        bd.Ejecutar("UPDATE aspnet_Users SET Email = @p0, IsApproved = @p1 WHERE UserName = @p2", Nothing, user.Email, user.IsApproved, user.UserName)
    End Sub

    ''' <summary>
    ''' Failed attempts are not counted and LastLoginDate is not updated here, unlike
    ''' SqlMembershipProvider, which locks a user out after too many failures.
    ''' </summary>
    Public Overrides Function ValidateUser(username As String, password As String) As Boolean
        Dim valido As Boolean = False
        bd.Ejecutar("SELECT Password, PasswordSalt FROM aspnet_Users WHERE UserName = @p0 AND IsApproved = 1 AND IsLockedOut = 0",
                    Sub(l) valido = Hash(l("PasswordSalt"), password) = l("Password"), username)
        Return valido
    End Function

    Public Overrides Function ChangePassword(username As String, oldPassword As String, newPassword As String) As Boolean
        If Not ValidateUser(username, oldPassword) Then Return False
        Dim salt As String = NuevaSalt()
        Return bd.Ejecutar("UPDATE aspnet_Users SET Password = @p0, PasswordSalt = @p1 WHERE UserName = @p2", Nothing, Hash(salt, newPassword), salt, username) = 1
    End Function

    Public Overrides Function DeleteUser(username As String, deleteAllRelatedData As Boolean) As Boolean
        bd.Ejecutar("DELETE FROM aspnet_UsersInRoles WHERE UserId IN (SELECT UserId FROM aspnet_Users WHERE UserName = @p0)", Nothing, username)
        Return bd.Ejecutar("DELETE FROM aspnet_Users WHERE UserName = @p0", Nothing, username) = 1
    End Function

    ' Not called by the site.
    Public Overrides Function GetUserNameByEmail(email As String) As String
        Throw New NotSupportedException()
    End Function
    Public Overrides Function ChangePasswordQuestionAndAnswer(username As String, password As String, newPasswordQuestion As String, newPasswordAnswer As String) As Boolean
        Throw New NotSupportedException()
    End Function
    Public Overrides Function GetPassword(username As String, answer As String) As String
        Throw New NotSupportedException()
    End Function
    Public Overrides Function ResetPassword(username As String, answer As String) As String
        Throw New NotSupportedException()
    End Function
    Public Overrides Function UnlockUser(userName As String) As Boolean
        Throw New NotSupportedException()
    End Function
    Public Overrides Function GetAllUsers(pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
        Throw New NotSupportedException()
    End Function
    Public Overrides Function GetNumberOfUsersOnline() As Integer
        Throw New NotSupportedException()
    End Function
    Public Overrides Function FindUsersByName(usernameToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
        Throw New NotSupportedException()
    End Function
    Public Overrides Function FindUsersByEmail(emailToMatch As String, pageIndex As Integer, pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
        Throw New NotSupportedException()
    End Function

    ''' <summary>
    ''' These settings are fixed and the provider's configuration is ignored, unlike
    ''' SqlMembershipProvider, which reads them from its config entries (its default minimum
    ''' password length, for example, is 7).
    ''' </summary>
    Public Overrides Property ApplicationName As String = "/"
    Public Overrides ReadOnly Property EnablePasswordRetrieval As Boolean = False
    Public Overrides ReadOnly Property EnablePasswordReset As Boolean = False
    Public Overrides ReadOnly Property RequiresQuestionAndAnswer As Boolean = False
    Public Overrides ReadOnly Property MaxInvalidPasswordAttempts As Integer = 5
    Public Overrides ReadOnly Property PasswordAttemptWindow As Integer = 10
    Public Overrides ReadOnly Property RequiresUniqueEmail As Boolean = False
    Public Overrides ReadOnly Property PasswordFormat As MembershipPasswordFormat = MembershipPasswordFormat.Hashed
    Public Overrides ReadOnly Property MinRequiredPasswordLength As Integer = 1
    Public Overrides ReadOnly Property MinRequiredNonAlphanumericCharacters As Integer = 0
    Public Overrides ReadOnly Property PasswordStrengthRegularExpression As String = ""

End Class
