<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../Default.aspx.vb" Inherits="DaltaNo._Default4" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<%@ Register Src="~/MenuProyectos.ascx" TagName="MenuProyectos" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentSubMenu" ContentPlaceHolderID="SubMenu" runat="server">
    <uc:MenuProyectos ID="MenuProyectos" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelProyectos" runat="server">
        <ContentTemplate>
            <asp:ImageButton ID="ButtonNewProyecto" runat="server" CausesValidation="false" ImageUrl="~/Images/nuevo.svg" PostBackUrl="~/Pages/Proyectos/AddProyecto.aspx" AlternateText="<%$ Resources:Interfaz, MapAddProyecto %>" />
            <asp:ImageButton ID="ButtonSearch" runat="server" CausesValidation="false" ImageUrl="~/Images/buscar.svg" AlternateText="<%$ Resources:Interfaz, BotonBuscar %>" />
            <asp:GridView ID="GridViewProyectos" runat="server" DataSourceID="EntityDataSourceProyectos" DataKeyNames="ProyectoID"
                AutoGenerateColumns="false" AllowPaging="true" AllowSorting="true" PageSize="10" EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>">
                <Columns>
                    <asp:BoundField DataField="Cliente" SortExpression="Cliente" HeaderText="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:BoundField DataField="Proyecto" SortExpression="Proyecto" HeaderText="<%$ Resources:Interfaz, Proyecto %>" />
                    <asp:BoundField DataField="Estado" SortExpression="Estado" HeaderText="<%$ Resources:Interfaz, Estado %>" />
                    <asp:BoundField DataField="FechaInicio" SortExpression="FechaInicio" DataFormatString="{0:d}" HeaderText="<%$ Resources:Interfaz, FechaInicio %>" />
                    <asp:BoundField DataField="FechaFin" SortExpression="FechaFin" DataFormatString="{0:d}" HeaderText="<%$ Resources:Interfaz, FechaFin %>" />
                    <asp:CheckBoxField DataField="IsBaja" SortExpression="IsBaja" HeaderText="<%$ Resources:Interfaz, Baja %>" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar" CommandArgument='<%# Eval("ProyectoID") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar" CommandArgument='<%# Eval("ProyectoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar" ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                            <asp:LinkButton ID="LinkButtonActivar" runat="server" CausesValidation="false" CommandName="Activar" CommandArgument='<%# Eval("ProyectoID") %>' Text="<%$ Resources:Interfaz, AlternateTextActivarGrid %>" />
                            <asp:LinkButton ID="LinkButtonDesactivar" runat="server" CausesValidation="false" CommandName="Desactivar" CommandArgument='<%# Eval("ProyectoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDesactivarGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <asp:EntityDataSource ID="EntityDataSourceProyectos" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                EntitySetName="vProyectos" Where="it.RecursoID=@RecursoID" OrderBy="it.ProyectoID DESC">
                <WhereParameters>
                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                    <asp:Parameter Name="FechaInicioDesde" Type="DateTime" />
                    <asp:Parameter Name="FechaInicioHasta" Type="DateTime" />
                    <asp:Parameter Name="FechaFinDesde" Type="DateTime" />
                    <asp:Parameter Name="FechaFinHasta" Type="DateTime" />
                </WhereParameters>
            </asp:EntityDataSource>
            <asp:Panel ID="PanelSearch" runat="server" CssClass="modalPopup">
                <asp:Panel ID="PanelCab" runat="server" CssClass="modalCabecera">
                    <asp:Label ID="LabelCabecera" runat="server" Text="<%$ Resources:Interfaz, CabFiltros %>" />
                </asp:Panel>
                <asp:Panel ID="PanelText" runat="server" CssClass="modalTexto">
                    <asp:Label ID="LabelCamposFiltro" runat="server" Text="<%$ Resources:Interfaz, CamposFiltro %>" />
                    <div class="campo">
                        <asp:Label ID="LabelFechaInicioDesde" runat="server" AssociatedControlID="TextBoxFechaInicioDesde" Text="<%$ Resources:Interfaz, FechaInicio %>" />
                        <asp:TextBox ID="TextBoxFechaInicioDesde" runat="server" />
                        <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaInicioDesde" runat="server" TargetControlID="TextBoxFechaInicioDesde" />
                        <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaInicioDesde" runat="server" TargetControlID="TextBoxFechaInicioDesde" Mask="99/99/9999" MaskType="Date" />
                        <asp:Label ID="LabelFechaInicioHasta" runat="server" AssociatedControlID="TextBoxFechaInicioHasta" Text="<%$ Resources:Interfaz, Hasta %>" />
                        <asp:TextBox ID="TextBoxFechaInicioHasta" runat="server" />
                        <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaInicioHasta" runat="server" TargetControlID="TextBoxFechaInicioHasta" />
                        <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaInicioHasta" runat="server" TargetControlID="TextBoxFechaInicioHasta" Mask="99/99/9999" MaskType="Date" />
                    </div>
                    <div class="campo">
                        <asp:Label ID="LabelFechaFinDesde" runat="server" AssociatedControlID="TextBoxFechaFinDesde" Text="<%$ Resources:Interfaz, FechaFin %>" />
                        <asp:TextBox ID="TextBoxFechaFinDesde" runat="server" />
                        <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaFinDesde" runat="server" TargetControlID="TextBoxFechaFinDesde" />
                        <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaFinDesde" runat="server" TargetControlID="TextBoxFechaFinDesde" Mask="99/99/9999" MaskType="Date" />
                        <asp:Label ID="LabelFechaFinHasta" runat="server" AssociatedControlID="TextBoxFechaFinHasta" Text="<%$ Resources:Interfaz, Hasta %>" />
                        <asp:TextBox ID="TextBoxFechaFinHasta" runat="server" />
                        <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaFinHasta" runat="server" TargetControlID="TextBoxFechaFinHasta" />
                        <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaFinHasta" runat="server" TargetControlID="TextBoxFechaFinHasta" Mask="99/99/9999" MaskType="Date" />
                    </div>
                    <div class="campo">
                        <asp:Label ID="LabelEstado" runat="server" AssociatedControlID="DropDownListEstado" Text="<%$ Resources:Interfaz, Estado %>" />
                        <asp:DropDownList ID="DropDownListEstado" runat="server" DataSourceID="EntityDataSourceEstado" DataTextField="Nombre" DataValueField="EstadoID" AppendDataBoundItems="true">
                            <asp:ListItem Value="0" Text="" />
                        </asp:DropDownList>
                        <asp:EntityDataSource ID="EntityDataSourceEstado" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                            EntitySetName="vEstadosProyectos" OrderBy="it.EstadoID" />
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
        <Triggers>
            <asp:PostBackTrigger ControlID="ButtonNewProyecto" />
        </Triggers>
    </asp:UpdatePanel>
</asp:Content>
