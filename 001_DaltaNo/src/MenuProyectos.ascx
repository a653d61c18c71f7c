<%@ Control AutoEventWireup="false" CodeBehind="MenuProyectos.ascx.vb" Inherits="DaltaNo.MenuProyectos" %>
<div class="subMenu">
<asp:LoginView ID="LoginViewSubMenu" runat="server">
    <RoleGroups>
        <asp:RoleGroup Roles="Administrador">
            <ContentTemplate>
                <asp:LinkButton ID="LinkButtonMisProyectos" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Proyectos/Default.aspx" Text="<%$ Resources:Interfaz, MapMisProyectos %>" />
                <asp:LinkButton ID="LinkButtonAllProyectos" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Proyectos/AllProyectos.aspx" Text="<%$ Resources:Interfaz, MapAllProyectos %>" />
            </ContentTemplate>
        </asp:RoleGroup>
        <asp:RoleGroup Roles="Jefe de proyecto,Empleado">
            <ContentTemplate>
                <asp:LinkButton ID="LinkButtonMisProyectos" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Proyectos/Default.aspx" Text="<%$ Resources:Interfaz, MapMisProyectos %>" />
            </ContentTemplate>
        </asp:RoleGroup>
    </RoleGroups>
</asp:LoginView>
</div>
