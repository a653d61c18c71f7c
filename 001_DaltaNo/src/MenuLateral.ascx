<%@ Control AutoEventWireup="false" CodeBehind="MenuLateral.ascx.vb" Inherits="DaltaNo.MenuLateral" %>
<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="ajaxToolkit" %>
<div class="menuLateral">
    <asp:UpdatePanel ID="UpdatePanelMenu" runat="server">
        <ContentTemplate>
            <asp:LinkButton ID="LinkButtonPassword" runat="server" CausesValidation="false"
                Text="<%$ Resources:Interfaz, CambioPassword %>" />
            <asp:Calendar ID="CalendarioTareas" runat="server" CssClass="calendario" />
            <div class="tareasDia">
                <asp:Label ID="labelCabeceraTareas" runat="server" Text="<%$ Resources:Interfaz, Tareas %>" /><asp:Label
                    ID="labelFechaTareas" runat="server" />
                <asp:BulletedList ID="BulletedListTareas" runat="server" DisplayMode="LinkButton" />
            </div>
        </ContentTemplate>
        <Triggers>
            <asp:PostBackTrigger ControlID="BulletedListTareas" />
        </Triggers>
    </asp:UpdatePanel>
    <asp:LoginView ID="LoginViewMenu" runat="server">
        <RoleGroups>
            <asp:RoleGroup Roles="Administrador">
                <ContentTemplate>
                    <asp:Button ID="ButtonRecursos" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuRecursos %>" OnClick="ButtonRecursos_Click" />
                    <asp:Button ID="ButtonDefiniciones" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuDefiniciones %>" OnClick="ButtonDefiniciones_Click" />
                    <asp:Button ID="ButtonProyectos" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuProyectos %>" OnClick="ButtonProyectos_Click" />
                    <asp:Button ID="ButtonTareas" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuTareas %>" OnClick="ButtonTareas_Click" />
                    <asp:Button ID="ButtonHorasGastos" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuHoras %>" OnClick="ButtonHorasGastos_Click" />
                    <asp:Button ID="ButtonArchivos" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuArchivos %>" OnClick="ButtonArchivos_Click" />
                    <asp:Button ID="ButtonReporting" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuReporting %>" OnClick="ButtonReporting_Click" />
                </ContentTemplate>
            </asp:RoleGroup>
            <asp:RoleGroup Roles="Jefe de proyecto,Empleado">
                <ContentTemplate>
                    <asp:Button ID="ButtonProyectos" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuProyectos %>" OnClick="ButtonProyectos_Click" />
                    <asp:Button ID="ButtonTareas" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuTareas %>" OnClick="ButtonTareas_Click" />
                    <asp:Button ID="ButtonHorasGastos" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuHoras %>" OnClick="ButtonHorasGastos_Click" />
                    <asp:Button ID="ButtonArchivos" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuArchivos %>" OnClick="ButtonArchivos_Click" />
                    <asp:Button ID="ButtonReporting" runat="server" CssClass="botonMenu" CausesValidation="false"
                        Text="<%$ Resources:Interfaz, MenuReporting %>" OnClick="ButtonReporting_Click" />
                </ContentTemplate>
            </asp:RoleGroup>
        </RoleGroups>
    </asp:LoginView>
</div>
<asp:Panel ID="PanelPerfil" runat="server" CssClass="modalPopup">
    <asp:Panel ID="PanelPerfilCab" runat="server" CssClass="modalCabecera">
        <asp:Label ID="LabelAccionGasto" runat="server" Text="<%$ Resources:Interfaz, CambioPassword %>" />
    </asp:Panel>
    <asp:Panel ID="PanelText2" runat="server" CssClass="modalTexto">
        <asp:Label ID="LabelFormPerfil" runat="server" CssClass="tituloForm" Text="<%$ Resources:Interfaz, DatosPassword %>" />
        <div class="campo">
            <asp:Label ID="LabelFormPasswordAnterior" runat="server" AssociatedControlID="TextBoxPasswordAnterior"
                Text="<%$ Resources:Interfaz, PasswordAnterior %>" />
            <asp:TextBox ID="TextBoxPasswordAnterior" runat="server" TextMode="Password" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidatorPasswordAnterior" runat="server" ControlToValidate="TextBoxPasswordAnterior"
                ErrorMessage="<%$ Resources:Interfaz, PasswordAnteriorRequired %>" ValidationGroup="Perfil" Display="Dynamic" />
        </div>
        <div class="campo">
            <asp:Label ID="Label1" runat="server" AssociatedControlID="TextBoxNuevoPassword" Text="<%$ Resources:Interfaz, Password %>" />
            <asp:TextBox ID="TextBoxNuevoPassword" runat="server" TextMode="Password" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="TextBoxNuevoPassword"
                ErrorMessage="<%$ Resources:Interfaz, PasswordRequired %>" ValidationGroup="Perfil" Display="Dynamic" />
        </div>
        <div class="campo">
            <asp:Label ID="Label2" runat="server" AssociatedControlID="TextBoxConfirmarPassword" Text="<%$ Resources:Interfaz, ConfirmarPassword %>" />
            <asp:TextBox ID="TextBoxConfirmarPassword" runat="server" TextMode="Password" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="TextBoxConfirmarPassword"
                ErrorMessage="<%$ Resources:Interfaz, ConfirmarPasswordRequired %>" ValidationGroup="Perfil" Display="Dynamic" />
        </div>
    </asp:Panel>
    <asp:Panel ID="PanelButton2" runat="server" CssClass="modalBotones">
        <asp:Button ID="ButtonGuardarPassword" runat="server" ValidationGroup="Perfil" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
        <asp:Button ID="ButtonCancelarPassword" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonCancelar %>" />
    </asp:Panel>
</asp:Panel>
<ajaxToolkit:ModalPopupExtender ID="ModalPopupExtenderPerfilPanel" runat="server" TargetControlID="LinkButtonPassword"
    PopupControlID="PanelPerfil" CancelControlID="ButtonCancelarPassword" BackgroundCssClass="modalBackground" />
