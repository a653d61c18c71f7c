<%@ Page MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../../AddCliente.aspx.vb" Inherits="DaltaNo.AddCliente" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelClientes" runat="server">
        <ContentTemplate>
            <fieldset class="formulario">
                <legend><asp:Label ID="LabelLegend" runat="server" Text="<%$ Resources:Interfaz, DatosEmpresa %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelCIF" runat="server" AssociatedControlID="TextBoxCIF" Text="<%$ Resources:Interfaz, CIF %>" />
                    <asp:TextBox ID="TextBoxCIF" runat="server" MaxLength="20" />
                    <asp:RequiredFieldValidator ID="RequiredFieldCIF" runat="server" ControlToValidate="TextBoxCIF" Display="Dynamic" Text="*"
                        ErrorMessage="<%$ Resources:Interfaz, CIFRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelNombre" runat="server" AssociatedControlID="TextBoxNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
                    <asp:TextBox ID="TextBoxNombre" runat="server" MaxLength="100" />
                    <asp:RequiredFieldValidator ID="RequiredFieldNombre" runat="server" ControlToValidate="TextBoxNombre" Display="Dynamic" Text="*"
                        ErrorMessage="<%$ Resources:Interfaz, NombreRequired %>" />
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
                    <asp:Label ID="LabelContacto" runat="server" AssociatedControlID="TextBoxContacto" Text="<%$ Resources:Interfaz, PersonaContacto %>" />
                    <asp:TextBox ID="TextBoxContacto" runat="server" MaxLength="100" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelTelefono" runat="server" AssociatedControlID="TextBoxTelefono" Text="<%$ Resources:Interfaz, Telefono %>" />
                    <asp:TextBox ID="TextBoxTelefono" runat="server" MaxLength="20" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFax" runat="server" AssociatedControlID="TextBoxFax" Text="<%$ Resources:Interfaz, Fax %>" />
                    <asp:TextBox ID="TextBoxFax" runat="server" MaxLength="20" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelEmail" runat="server" AssociatedControlID="TextBoxEmail" Text="<%$ Resources:Interfaz, Email %>" />
                    <asp:TextBox ID="TextBoxEmail" runat="server" MaxLength="100" />
                    <asp:RegularExpressionValidator ID="RegulaExpresionEmail" runat="server" ControlToValidate="TextBoxEmail" Display="Dynamic" Text="*"
                        ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*" ErrorMessage="<%$ Resources:Interfaz, EmailFormat %>" />
                </div>
                <div class="campo">
                    <asp:CheckBox ID="CheckBoxBaja" runat="server" Text="<%$ Resources:Interfaz, Baja %>" />
                </div>
            </fieldset>
            <asp:ValidationSummary ID="ValidationSummary1" runat="server" />
            <div class="botones">
                <asp:Button ID="ButtonGuardar" runat="server" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
                <asp:Button ID="ButtonModificar" runat="server" Visible="false" Text="<%$ Resources:Interfaz, BotonModificar %>" />
                <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderModificar" runat="server" TargetControlID="ButtonModificar"
                    ConfirmText="<%$ Resources:Interfaz, ConfirmUpdateClientes %>" />
                <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonCancelar %>"
                    PostBackUrl="~/Pages/Definiciones/Clientes/Default.aspx" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
