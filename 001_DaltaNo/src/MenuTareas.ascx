<%@ Control AutoEventWireup="false" CodeBehind="MenuTareas.ascx.vb" Inherits="DaltaNo.MenuTareas" %>
<div class="subMenu">
<asp:LoginView ID="LoginViewSubMenu" runat="server">
    <RoleGroups>
        <asp:RoleGroup Roles="Administrador,Jefe de proyecto">
            <ContentTemplate>
                <asp:LinkButton ID="LinkButtonMisTareas" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Tareas/Default.aspx" Text="<%$ Resources:Interfaz, MapMisTareas %>" />
                <asp:LinkButton ID="LinkButtonTareasEquipo" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Tareas/TareasEquipo.aspx" Text="<%$ Resources:Interfaz, MapTareasEquipo %>" />
                <asp:LinkButton ID="LinkButtonListaTareas" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Tareas/ListaTareas.aspx" Text="<%$ Resources:Interfaz, MapListaTareas %>" />
            </ContentTemplate>
        </asp:RoleGroup>
        <asp:RoleGroup Roles="Empleado">
            <ContentTemplate>
                <asp:LinkButton ID="LinkButtonMisTareas" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Tareas/Default.aspx" Text="<%$ Resources:Interfaz, MapMisTareas %>" />
                <asp:LinkButton ID="LinkButtonListaTareas" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Tareas/ListaTareas.aspx" Text="<%$ Resources:Interfaz, MapListaTareas %>" />
            </ContentTemplate>
        </asp:RoleGroup>
    </RoleGroups>
</asp:LoginView>
</div>
