<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../ListaTareas1.aspx.vb" Inherits="DaltaNo.ListaTareas1" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<%@ Register Src="~/MenuTareas.ascx" TagName="MenuTareas" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentSubMenu" ContentPlaceHolderID="SubMenu" runat="server">
    <uc:MenuTareas ID="MenuTareas" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelReporting" runat="server">
        <ContentTemplate>
            <div class="filtro">
                <asp:Label ID="LabelCamposFiltro" runat="server" Text="<%$ Resources:Interfaz, CamposFiltro %>" />
                <div class="campo">
                    <asp:Label ID="LabelCliente" runat="server" AssociatedControlID="DropDownListClientes" Text="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:DropDownList ID="DropDownListClientes" runat="server" AutoPostBack="true" DataSourceID="EntityDataSourceCliente" DataTextField="Nombre" DataValueField="ClienteID" AppendDataBoundItems="true">
                        <asp:ListItem Value="" Text="" />
                    </asp:DropDownList>
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderClientes" runat="server" TargetControlID="DropDownListClientes" PromptText="<%$ Resources:Interfaz, SearchExtenderClientes %>" />
                    <asp:EntityDataSource ID="EntityDataSourceCliente" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vClientesTareas" Select="it.ClienteID, it.Nombre" Where="it.RecursoID = @RecursoID" OrderBy="it.Nombre">
                        <WhereParameters>
                            <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                </div>
                <div class="campo">
                    <asp:Label ID="LabelProyecto" runat="server" AssociatedControlID="DropDownListProyectos" Text="<%$ Resources:Interfaz, Proyecto %>" />
                    <asp:DropDownList ID="DropDownListProyectos" runat="server" DataSourceID="EntityDataSourceProyecto" DataTextField="Nombre" DataValueField="ProyectoID" AppendDataBoundItems="true">
                        <asp:ListItem Value="" Text="" />
                    </asp:DropDownList>
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderProyectos" runat="server" TargetControlID="DropDownListProyectos" PromptText="<%$ Resources:Interfaz, SearchExtenderProyectos %>" />
                    <asp:EntityDataSource ID="EntityDataSourceProyecto" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vProyectosTareas" Select="it.ProyectoID, it.Nombre" Where="it.RecursoID = @RecursoID AND it.ClienteID = @ClienteID" OrderBy="it.Nombre">
                        <WhereParameters>
                            <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                            <asp:ControlParameter Name="ClienteID" ControlID="DropDownListClientes" PropertyName="SelectedValue" Type="Decimal" DefaultValue="0" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:CheckBox ID="CheckBoxProyectosTodos" runat="server" AutoPostBack="true" Text="<%$ Resources:Interfaz, TodosProyectos %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFechaInicioDesde" runat="server" AssociatedControlID="TextBoxFechaInicioDesde" Text="<%$ Resources:Interfaz, FechaInicio %>" />
                    <asp:TextBox ID="TextBoxFechaInicioDesde" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaInicioDesde" runat="server" TargetControlID="TextBoxFechaInicioDesde" Format="dd/MM/yyyy" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaInicioDesde" runat="server" TargetControlID="TextBoxFechaInicioDesde" Mask="99/99/9999" MaskType="Date" />
                    <asp:Label ID="LabelFechaInicioHasta" runat="server" AssociatedControlID="TextBoxFechaInicioHasta" Text="<%$ Resources:Interfaz, Hasta %>" />
                    <asp:TextBox ID="TextBoxFechaInicioHasta" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaInicioHasta" runat="server" TargetControlID="TextBoxFechaInicioHasta" Format="dd/MM/yyyy" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaInicioHasta" runat="server" TargetControlID="TextBoxFechaInicioHasta" Mask="99/99/9999" MaskType="Date" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFechaPrevisionFinDesde" runat="server" AssociatedControlID="TextBoxFechaPrevisionFinDesde" Text="<%$ Resources:Interfaz, FechaPrevisionFin %>" />
                    <asp:TextBox ID="TextBoxFechaPrevisionFinDesde" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaPrevisionFinDesde" runat="server" TargetControlID="TextBoxFechaPrevisionFinDesde" Format="dd/MM/yyyy" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaPrevisionFinDesde" runat="server" TargetControlID="TextBoxFechaPrevisionFinDesde" Mask="99/99/9999" MaskType="Date" />
                    <asp:Label ID="LabelFechaPrevisionFinHasta" runat="server" AssociatedControlID="TextBoxFechaPrevisionFinHasta" Text="<%$ Resources:Interfaz, Hasta %>" />
                    <asp:TextBox ID="TextBoxFechaPrevisionFinHasta" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaPrevisionFinHasta" runat="server" TargetControlID="TextBoxFechaPrevisionFinHasta" Format="dd/MM/yyyy" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaPrevisionFinHasta" runat="server" TargetControlID="TextBoxFechaPrevisionFinHasta" Mask="99/99/9999" MaskType="Date" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFechaFinDesde" runat="server" AssociatedControlID="TextBoxFechaFinDesde" Text="<%$ Resources:Interfaz, FechaFin %>" />
                    <asp:TextBox ID="TextBoxFechaFinDesde" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaFinDesde" runat="server" TargetControlID="TextBoxFechaFinDesde" Format="dd/MM/yyyy" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaFinDesde" runat="server" TargetControlID="TextBoxFechaFinDesde" Mask="99/99/9999" MaskType="Date" />
                    <asp:Label ID="LabelFechaFinHasta" runat="server" AssociatedControlID="TextBoxFechaFinHasta" Text="<%$ Resources:Interfaz, Hasta %>" />
                    <asp:TextBox ID="TextBoxFechaFinHasta" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaFinHasta" runat="server" TargetControlID="TextBoxFechaFinHasta" Format="dd/MM/yyyy" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaFinHasta" runat="server" TargetControlID="TextBoxFechaFinHasta" Mask="99/99/9999" MaskType="Date" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelEstado" runat="server" AssociatedControlID="DropDownListEstado" Text="<%$ Resources:Interfaz, Estado %>" />
                    <asp:DropDownList ID="DropDownListEstado" runat="server" DataSourceID="EntityDataSourceEstado" DataTextField="Nombre" DataValueField="EstadoID" AppendDataBoundItems="true">
                        <asp:ListItem Value="" Text="" />
                    </asp:DropDownList>
                    <asp:EntityDataSource ID="EntityDataSourceEstado" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vEstadosTareas" OrderBy="it.EstadoID" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelPrioridad" runat="server" AssociatedControlID="DropDownListPrioridades" Text="<%$ Resources:Interfaz, Prioridad %>" />
                    <asp:DropDownList ID="DropDownListPrioridades" runat="server" DataSourceID="EntityDataSourcePrioridad" DataTextField="Nombre" DataValueField="PrioridadID" AppendDataBoundItems="true">
                        <asp:ListItem Value="" Text="" />
                    </asp:DropDownList>
                    <asp:EntityDataSource ID="EntityDataSourcePrioridad" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vPrioridadesTareas" OrderBy="it.PrioridadID" />
                </div>
                <asp:Button ID="ButtonFiltrar" runat="server" Text="<%$ Resources:Interfaz, BotonFiltrar %>" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
