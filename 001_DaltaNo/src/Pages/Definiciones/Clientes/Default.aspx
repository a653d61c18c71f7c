<%@ Page MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../../Clientes.aspx.vb" Inherits="DaltaNo._Default2" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelClientes" runat="server">
        <ContentTemplate>
            <div class="botonesLista">
                <asp:ImageButton ID="ButtonNewCliente" runat="server" CausesValidation="false" ImageUrl="~/Images/nuevo.svg"
                    AlternateText="<%$ Resources:Interfaz, MapAddCliente %>" ToolTip="<%$ Resources:Interfaz, MapAddCliente %>"
                    PostBackUrl="~/Pages/Definiciones/Clientes/AddCliente.aspx" />
                <asp:ImageButton ID="ButtonSearch" runat="server" CausesValidation="false" ImageUrl="~/Images/buscar.svg"
                    AlternateText="<%$ Resources:Interfaz, BotonBuscar %>" ToolTip="<%$ Resources:Interfaz, BotonBuscar %>" />
            </div>
            <asp:GridView ID="GridViewClientes" runat="server" DataSourceID="EntityDataSourceClientes" DataKeyNames="ClienteID"
                AutoGenerateColumns="false" AllowPaging="true" AllowSorting="true" PageSize="10"
                EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>" CssClass="grid">
                <Columns>
                    <asp:BoundField DataField="CIF" SortExpression="CIF" HeaderText="<%$ Resources:Interfaz, CIF %>" />
                    <asp:BoundField DataField="Nombre" SortExpression="Nombre" HeaderText="<%$ Resources:Interfaz, Nombre %>" />
                    <asp:BoundField DataField="Poblacion" SortExpression="Poblacion" HeaderText="<%$ Resources:Interfaz, Poblacion %>" />
                    <asp:BoundField DataField="PersonaContacto" SortExpression="PersonaContacto" HeaderText="<%$ Resources:Interfaz, PersonaContacto %>" />
                    <asp:BoundField DataField="Telefono" SortExpression="Telefono" HeaderText="<%$ Resources:Interfaz, Telefono %>" />
                    <asp:BoundField DataField="Email" SortExpression="Email" HeaderText="<%$ Resources:Interfaz, Email %>" />
                    <asp:CheckBoxField DataField="IsBaja" SortExpression="IsBaja" HeaderText="<%$ Resources:Interfaz, Baja %>" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar"
                                CommandArgument='<%# Eval("ClienteID") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonActivar" runat="server" CausesValidation="false" CommandName="Activar"
                                CommandArgument='<%# Eval("ClienteID") %>' Text="<%$ Resources:Interfaz, AlternateTextActivarGrid %>" />
                            <asp:LinkButton ID="LinkButtonDesactivar" runat="server" CausesValidation="false" CommandName="Desactivar"
                                CommandArgument='<%# Eval("ClienteID") %>' Text="<%$ Resources:Interfaz, AlternateTextDesactivarGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar"
                                CommandArgument='<%# Eval("ClienteID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar"
                                ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <asp:EntityDataSource ID="EntityDataSourceClientes" runat="server" ConnectionString="name=DaltaNoEntities"
                DefaultContainerName="DaltaNoEntities" EntitySetName="tblCliente" OrderBy="it.Nombre" />
            <asp:Panel ID="PanelSearch" runat="server" CssClass="modalPopup" DefaultButton="ButtonBuscar">
                <asp:Panel ID="PanelCab" runat="server" CssClass="modalCabecera">
                    <asp:Label ID="LabelCabecera" runat="server" Text="<%$ Resources:Interfaz, CabFiltros %>" />
                </asp:Panel>
                <asp:Panel ID="PanelText" runat="server" CssClass="modalTexto">
                    <asp:Label ID="LabelCamposFiltro" runat="server" Text="<%$ Resources:Interfaz, CamposFiltro %>" />
                    <div class="campo">
                        <asp:Label ID="LabelCIF" runat="server" AssociatedControlID="TextBoxCIF" Text="<%$ Resources:Interfaz, CIF %>" />
                        <asp:TextBox ID="TextBoxCIF" runat="server" />
                    </div>
                    <div class="campo">
                        <asp:Label ID="LabelNombre" runat="server" AssociatedControlID="TextBoxNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
                        <asp:TextBox ID="TextBoxNombre" runat="server" />
                    </div>
                </asp:Panel>
                <asp:Panel ID="PanelButton" runat="server" CssClass="modalBotones">
                    <asp:Button ID="ButtonBuscar" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonBuscar %>" />
                    <asp:Button ID="ButtonResetear" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonResetear %>" />
                    <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonCancelar %>" />
                </asp:Panel>
            </asp:Panel>
            <ajaxToolkit:ModalPopupExtender ID="ModalPopupExtenderSearchPanel" runat="server" TargetControlID="ButtonSearch"
                PopupControlID="PanelSearch" CancelControlID="ButtonCancelar" BackgroundCssClass="modalBackground" />
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
