<%@ Page MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../Recursos.aspx.vb" Inherits="DaltaNo._Default1" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelRecursos" runat="server">
        <ContentTemplate>
            <div class="botonesLista">
                <asp:ImageButton ID="ButtonNewRecurso" runat="server" CausesValidation="false" ImageUrl="~/Images/nuevo.svg"
                    AlternateText="<%$ Resources:Interfaz, MapAddRecurso %>" ToolTip="<%$ Resources:Interfaz, MapAddRecurso %>"
                    PostBackUrl="~/Pages/Recursos/AddRecurso.aspx" />
                <asp:ImageButton ID="ButtonSearch" runat="server" CausesValidation="false" ImageUrl="~/Images/buscar.svg"
                    AlternateText="<%$ Resources:Interfaz, BotonBuscar %>" ToolTip="<%$ Resources:Interfaz, BotonBuscar %>" />
            </div>
            <asp:GridView ID="GridViewRecursos" runat="server" DataSourceID="EntityDataSourceRecursos" DataKeyNames="RecursoID"
                AutoGenerateColumns="false" AllowPaging="true" AllowSorting="true" PageSize="10"
                EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>" CssClass="grid">
                <Columns>
                    <asp:BoundField DataField="DNI" SortExpression="DNI" HeaderText="<%$ Resources:Interfaz, DNI %>" />
                    <asp:BoundField DataField="Nombre" SortExpression="Nombre" HeaderText="<%$ Resources:Interfaz, Nombre %>" />
                    <asp:BoundField DataField="PrimerApellido" SortExpression="PrimerApellido" HeaderText="<%$ Resources:Interfaz, Apellido1 %>" />
                    <asp:BoundField DataField="SegundoApellido" SortExpression="SegundoApellido" HeaderText="<%$ Resources:Interfaz, Apellido2 %>" />
                    <asp:BoundField DataField="Email" SortExpression="Email" HeaderText="<%$ Resources:Interfaz, Email %>" />
                    <asp:BoundField DataField="Telefono" SortExpression="Telefono" HeaderText="<%$ Resources:Interfaz, Telefono %>" />
                    <asp:CheckBoxField DataField="IsBaja" SortExpression="IsBaja" HeaderText="<%$ Resources:Interfaz, Baja %>" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar"
                                CommandArgument='<%# Eval("RecursoID") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonActivar" runat="server" CausesValidation="false" CommandName="Activar"
                                CommandArgument='<%# Eval("RecursoID") %>' Text="<%$ Resources:Interfaz, AlternateTextActivarGrid %>" />
                            <asp:LinkButton ID="LinkButtonDesactivar" runat="server" CausesValidation="false" CommandName="Desactivar"
                                CommandArgument='<%# Eval("RecursoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDesactivarGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar"
                                CommandArgument='<%# Eval("RecursoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar"
                                ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <asp:EntityDataSource ID="EntityDataSourceRecursos" runat="server" ConnectionString="name=DaltaNoEntities"
                DefaultContainerName="DaltaNoEntities" EntitySetName="tblRecurso" OrderBy="it.PrimerApellido, it.Nombre" />
            <asp:Panel ID="PanelSearch" runat="server" CssClass="modalPopup" DefaultButton="ButtonBuscar">
                <asp:Panel ID="PanelCab" runat="server" CssClass="modalCabecera">
                    <asp:Label ID="LabelCabecera" runat="server" Text="<%$ Resources:Interfaz, CabFiltros %>" />
                </asp:Panel>
                <asp:Panel ID="PanelText" runat="server" CssClass="modalTexto">
                    <asp:Label ID="LabelCamposFiltro" runat="server" Text="<%$ Resources:Interfaz, CamposFiltro %>" />
                    <div class="campo">
                        <asp:Label ID="LabelDNI" runat="server" AssociatedControlID="TextBoxDNI" Text="<%$ Resources:Interfaz, DNI %>" />
                        <asp:TextBox ID="TextBoxDNI" runat="server" />
                    </div>
                    <div class="campo">
                        <asp:Label ID="LabelNombre" runat="server" AssociatedControlID="TextBoxNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
                        <asp:TextBox ID="TextBoxNombre" runat="server" />
                    </div>
                    <div class="campo">
                        <asp:Label ID="LabelApellido1" runat="server" AssociatedControlID="TextBoxApellido1" Text="<%$ Resources:Interfaz, Apellido1 %>" />
                        <asp:TextBox ID="TextBoxApellido1" runat="server" />
                    </div>
                    <div class="campo">
                        <asp:Label ID="LabelApellido2" runat="server" AssociatedControlID="TextBoxApellido2" Text="<%$ Resources:Interfaz, Apellido2 %>" />
                        <asp:TextBox ID="TextBoxApellido2" runat="server" />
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
