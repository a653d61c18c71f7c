<%@ Page MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../AddRecurso.aspx.vb" Inherits="DaltaNo.AddRecurso" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelRecursos" runat="server">
        <ContentTemplate>
            <fieldset class="formulario">
                <legend><asp:Label ID="LabelLegend" runat="server" Text="<%$ Resources:Interfaz, DatosPersonales %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelDNI" runat="server" AssociatedControlID="TextBoxDNI" Text="<%$ Resources:Interfaz, DNI %>" />
                    <asp:TextBox ID="TextBoxDNI" runat="server" MaxLength="20" />
                    <asp:RequiredFieldValidator ID="RequiredFieldDNI" runat="server" ControlToValidate="TextBoxDNI" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, DNIRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelNombre" runat="server" AssociatedControlID="TextBoxNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
                    <asp:TextBox ID="TextBoxNombre" runat="server" MaxLength="100" />
                    <asp:RequiredFieldValidator ID="RequiredFieldNombre" runat="server" ControlToValidate="TextBoxNombre" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, NombreRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelApellido1" runat="server" AssociatedControlID="TextBoxApellido1" Text="<%$ Resources:Interfaz, Apellido1 %>" />
                    <asp:TextBox ID="TextBoxApellido1" runat="server" MaxLength="100" />
                    <asp:RequiredFieldValidator ID="RequiredFieldApellido1" runat="server" ControlToValidate="TextBoxApellido1" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, Apellido1Required %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelApellido2" runat="server" AssociatedControlID="TextBoxApellido2" Text="<%$ Resources:Interfaz, Apellido2 %>" />
                    <asp:TextBox ID="TextBoxApellido2" runat="server" MaxLength="100" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelDireccion" runat="server" AssociatedControlID="TextBoxDireccion" Text="<%$ Resources:Interfaz, Direccion %>" />
                    <asp:TextBox ID="TextBoxDireccion" runat="server" MaxLength="200" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelPoblacion" runat="server" AssociatedControlID="TextBoxPoblacion" Text="<%$ Resources:Interfaz, Poblacion %>" />
                    <asp:TextBox ID="TextBoxPoblacion" runat="server" MaxLength="100" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelCP" runat="server" AssociatedControlID="TextBoxCP" Text="<%$ Resources:Interfaz, CP %>" />
                    <asp:TextBox ID="TextBoxCP" runat="server" MaxLength="10" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelTelefono" runat="server" AssociatedControlID="TextBoxTelefono" Text="<%$ Resources:Interfaz, Telefono %>" />
                    <asp:TextBox ID="TextBoxTelefono" runat="server" MaxLength="20" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelEmail" runat="server" AssociatedControlID="TextBoxEmail" Text="<%$ Resources:Interfaz, Email %>" />
                    <asp:TextBox ID="TextBoxEmail" runat="server" MaxLength="100" />
                    <asp:RequiredFieldValidator ID="RequiredFieldEmail" runat="server" ControlToValidate="TextBoxEmail" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, EmailRequired %>" />
                    <asp:RegularExpressionValidator ID="RegulaExpresionEmail" runat="server" ControlToValidate="TextBoxEmail" Display="Dynamic"
                        ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" ErrorMessage="<%$ Resources:Interfaz, EmailFormat %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelCosteHora" runat="server" AssociatedControlID="TextBoxCosteHora" Text="<%$ Resources:Interfaz, CosteHora %>" />
                    <asp:TextBox ID="TextBoxCosteHora" runat="server" />
                    <asp:RequiredFieldValidator ID="RequiredFieldCosteHora" runat="server" ControlToValidate="TextBoxCosteHora" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, CosteHoraRequired %>" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderCosteHora" runat="server" TargetControlID="TextBoxCosteHora"
                        Mask="999.99" MaskType="Number" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelColorID" runat="server" AssociatedControlID="TextBoxColorID" Text="<%$ Resources:Interfaz, Color %>" />
                    <asp:TextBox ID="TextBoxColorID" runat="server" MaxLength="20" />
                    <asp:RequiredFieldValidator ID="RequiredFieldColorID" runat="server" ControlToValidate="TextBoxColorID" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, ColorRequired %>" />
                    <ajaxToolkit:ColorPickerExtender ID="ColorPickerExtenderID" runat="server" TargetControlID="TextBoxColorID" />
                </div>
                <div class="campo">
                    <asp:CheckBox ID="CheckBoxBaja" runat="server" Text="<%$ Resources:Interfaz, Baja %>" />
                </div>
            </fieldset>
            <fieldset class="formulario">
                <legend><asp:Label ID="LabelLegen2" runat="server" Text="<%$ Resources:Interfaz, CuentaUsuario %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelUserName" runat="server" AssociatedControlID="TextBoxUserName" Text="<%$ Resources:Interfaz, NombreUsuario %>" />
                    <asp:TextBox ID="TextBoxUserName" runat="server" MaxLength="256" />
                    <asp:RequiredFieldValidator ID="RequiredFieldUserName" runat="server" ControlToValidate="TextBoxUserName" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, NombreUsuarioRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelPerfil" runat="server" AssociatedControlID="DropDownListPerfiles" Text="<%$ Resources:Interfaz, Perfil %>" />
                    <asp:DropDownList ID="DropDownListPerfiles" runat="server" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelPassword" runat="server" AssociatedControlID="TextBoxPassword" Text="<%$ Resources:Interfaz, LoginPassword %>" />
                    <asp:TextBox ID="TextBoxPassword" runat="server" TextMode="Password" />
                    <asp:RequiredFieldValidator ID="RequiredFieldPassword" runat="server" ControlToValidate="TextBoxPassword" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, PasswordRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelConfirmPassword" runat="server" AssociatedControlID="TextBoxConfirmPassword" Text="<%$ Resources:Interfaz, ConfirmarPassword %>" />
                    <asp:TextBox ID="TextBoxConfirmPassword" runat="server" TextMode="Password" />
                    <asp:RequiredFieldValidator ID="RequiredFieldConfirmPassword" runat="server" ControlToValidate="TextBoxConfirmPassword" Display="Dynamic"
                        ErrorMessage="<%$ Resources:Interfaz, ConfirmarPasswordRequired %>" />
                    <asp:CompareValidator ID="ComparePassword" runat="server" ControlToValidate="TextBoxConfirmPassword" ControlToCompare="TextBoxPassword"
                        Display="Dynamic" ErrorMessage="<%$ Resources:Interfaz, ConfirmarPasswordCompare %>" />
                </div>
            </fieldset>
            <div class="botones">
                <asp:Button ID="ButtonGuardar" runat="server" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
                <asp:Button ID="ButtonModificar" runat="server" Visible="false" Text="<%$ Resources:Interfaz, BotonModificar %>" />
                <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderModificar" runat="server" TargetControlID="ButtonModificar"
                    ConfirmText="<%$ Resources:Interfaz, ConfirmUpdateRecurso %>" />
                <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonCancelar %>"
                    PostBackUrl="~/Pages/Recursos/Default.aspx" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
