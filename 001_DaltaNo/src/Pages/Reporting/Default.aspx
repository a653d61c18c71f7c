<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../FichaProyecto.aspx.vb" Inherits="DaltaNo._Default5" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<%@ Register Src="~/MenuReporting.ascx" TagName="MenuReporting" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentSubMenu" ContentPlaceHolderID="SubMenu" runat="server">
    <uc:MenuReporting ID="MenuReporting" runat="server" />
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
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorCliente" runat="server" ControlToValidate="DropDownListClientes" InitialValue="" Display="Dynamic" Text="*" ErrorMessage="<%$ Resources:Interfaz, ClienteRequired %>" />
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
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorProyectos" runat="server" ControlToValidate="DropDownListProyectos" InitialValue="" Display="Dynamic" Text="*" ErrorMessage="<%$ Resources:Interfaz, ProyectoRequired %>" />
                </div>
                <asp:ValidationSummary ID="ValidationSummaryReporting" runat="server" />
                <asp:Button ID="ButtonFiltrar" runat="server" Text="<%$ Resources:Interfaz, BotonFiltrar %>" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
