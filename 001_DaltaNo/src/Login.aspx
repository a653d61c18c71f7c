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
        <asp:Login ID="LoginUsuario" runat="server" TitleText="<%$ Resources:Interfaz, LoginTitulo %>"
            UserNameLabelText="<%$ Resources:Interfaz, LoginUser %>" PasswordLabelText="<%$ Resources:Interfaz, LoginPassword %>"
            RememberMeText="Recordarme la próxima vez" LoginButtonText="<%$ Resources:Interfaz, LoginIniciar %>"
            UserNameRequiredErrorMessage="<%$ Resources:Interfaz, UserRequired %>"
            PasswordRequiredErrorMessage="<%$ Resources:Interfaz, PasswordRequired %>"
            FailureText="<%$ Resources:Interfaz, ErrorLogin %>" />
    </form>
</body>
</html>
