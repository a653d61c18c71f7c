<%@ Page %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <title>DaltaNo - Iniciar sesión</title>
    <link runat="server" href="~/Styles/Site.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
        <h1>DaltaNo</h1>
        <asp:Login ID="LoginUsuario" runat="server" TitleText="Iniciar sesión"
            UserNameLabelText="Usuario:" PasswordLabelText="Contraseña:"
            RememberMeText="Recordarme la próxima vez" LoginButtonText="Entrar"
            UserNameRequiredErrorMessage="El usuario es obligatorio."
            PasswordRequiredErrorMessage="La contraseña es obligatoria."
            FailureText="El usuario o la contraseña no son correctos." />
    </form>
</body>
</html>
