<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../AddHoras.aspx.vb" Inherits="DaltaNo.AddHoras" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<%@ Register Src="~/MenuHorasGastos.ascx" TagName="MenuHorasGastos" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentSubMenu" ContentPlaceHolderID="SubMenu" runat="server">
    <uc:MenuHorasGastos ID="MenuHorasGastos" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelHoras" runat="server">
        <ContentTemplate>
            <fieldset>
                <legend><asp:Label ID="LabelLegend" runat="server" Text="<%$ Resources:Interfaz, AñadirHora %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelFecha" runat="server" AssociatedControlID="TextBoxFecha" Text="<%$ Resources:Interfaz, Fecha %>" />
                    <asp:TextBox ID="TextBoxFecha" runat="server" AutoPostBack="true" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFecha" runat="server" TargetControlID="TextBoxFecha" />
                    <asp:RequiredFieldValidator ID="RequiredFieldFecha" runat="server" ControlToValidate="TextBoxFecha" ErrorMessage="<%$ Resources:Interfaz, FechaRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelCliente" runat="server" AssociatedControlID="DropDownListClientes" Text="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:DropDownList ID="DropDownListClientes" runat="server" AutoPostBack="true" DataSourceID="EntityDataSourceCliente" DataTextField="Nombre" DataValueField="ClienteID" />
                    <asp:EntityDataSource ID="EntityDataSourceCliente" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vClientesTareas" Where="it.RecursoID=@RecursoID" OrderBy="it.Nombre">
                        <WhereParameters>
                            <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorCliente" runat="server" ControlToValidate="DropDownListClientes" ErrorMessage="<%$ Resources:Interfaz, ClienteRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelProyecto" runat="server" AssociatedControlID="DropDownListProyectos" Text="<%$ Resources:Interfaz, Proyecto %>" />
                    <asp:DropDownList ID="DropDownListProyectos" runat="server" AutoPostBack="true" DataSourceID="EntityDataSourceProyecto" DataTextField="Nombre" DataValueField="ProyectoID" />
                    <asp:EntityDataSource ID="EntityDataSourceProyecto" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vProyectosTareas" Where="it.RecursoID=@RecursoID AND it.ClienteID=@ClienteID" OrderBy="it.Nombre">
                        <WhereParameters>
                            <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                            <asp:ControlParameter Name="ClienteID" ControlID="DropDownListClientes" PropertyName="SelectedValue" Type="Decimal" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorProyectos" runat="server" ControlToValidate="DropDownListProyectos" ErrorMessage="<%$ Resources:Interfaz, ProyectoRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFase" runat="server" AssociatedControlID="DropDownListFases" Text="<%$ Resources:Interfaz, Fase %>" />
                    <asp:DropDownList ID="DropDownListFases" runat="server" AutoPostBack="true" DataSourceID="EntityDataSourceFases" DataTextField="Nombre" DataValueField="FaseID" />
                    <asp:EntityDataSource ID="EntityDataSourceFases" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="tblFase" Where="it.ProyectoID=@ProyectoID" OrderBy="it.OrdenPresentacion">
                        <WhereParameters>
                            <asp:ControlParameter Name="ProyectoID" ControlID="DropDownListProyectos" PropertyName="SelectedValue" Type="Decimal" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorFases" runat="server" ControlToValidate="DropDownListFases" ErrorMessage="<%$ Resources:Interfaz, FaseRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelTarea" runat="server" AssociatedControlID="DropDownListTareas" Text="<%$ Resources:Interfaz, Tareas %>" />
                    <asp:DropDownList ID="DropDownListTareas" runat="server" DataSourceID="EntityDataSourceTareas" DataTextField="Asunto" DataValueField="TareaID" />
                    <asp:EntityDataSource ID="EntityDataSourceTareas" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="tblTarea" Where="it.FaseID=@FaseID AND it.RecursoID=@RecursoID" OrderBy="it.Asunto">
                        <WhereParameters>
                            <asp:ControlParameter Name="FaseID" ControlID="DropDownListFases" PropertyName="SelectedValue" Type="Decimal" />
                            <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorTareas" runat="server" ControlToValidate="DropDownListTareas" ErrorMessage="<%$ Resources:Interfaz, TareasRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelHoras" runat="server" AssociatedControlID="TextBoxHoras" Text="<%$ Resources:Interfaz, Horas %>" />
                    <asp:TextBox ID="TextBoxHoras" runat="server" />
                    <asp:RequiredFieldValidator ID="RequiredFieldHoras" runat="server" ControlToValidate="TextBoxHoras" ErrorMessage="<%$ Resources:Interfaz, HorasRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelObservaciones" runat="server" AssociatedControlID="TextBoxObservaciones" Text="<%$ Resources:Interfaz, Observaciones %>" />
                    <asp:TextBox ID="TextBoxObservaciones" runat="server" />
                </div>
                <asp:ValidationSummary ID="ValidationSummaryHoras" runat="server" />
                <asp:Button ID="ButtonGuardar" runat="server" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
                <asp:Button ID="ButtonModificar" runat="server" Visible="false" Text="<%$ Resources:Interfaz, BotonModificar %>" />
                <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderModificar" runat="server" TargetControlID="ButtonModificar" ConfirmText="<%$ Resources:Interfaz, ConfirmUpdateHoras %>" />
                <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonCancelar %>" />
            </fieldset>
            <asp:GridView ID="GridViewHoras" runat="server" DataSourceID="EntityDataSourceHoras" AutoGenerateColumns="false" EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>">
                <Columns>
                    <asp:BoundField DataField="Cliente" HeaderText="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:BoundField DataField="Proyecto" HeaderText="<%$ Resources:Interfaz, Proyecto %>" />
                    <asp:BoundField DataField="Fase" HeaderText="<%$ Resources:Interfaz, Fase %>" />
                    <asp:BoundField DataField="Tarea" HeaderText="<%$ Resources:Interfaz, Tareas %>" />
                    <asp:BoundField DataField="Horas" DataFormatString="{0:N2}" HeaderText="<%$ Resources:Interfaz, Horas %>" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar" CommandArgument='<%# Eval("HoraID") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar" CommandArgument='<%# Eval("HoraID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar" ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <asp:EntityDataSource ID="EntityDataSourceHoras" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                EntitySetName="vHoras" Where="it.RecursoID=@RecursoID AND it.Fecha=@Fecha" OrderBy="it.HoraID">
                <WhereParameters>
                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                    <asp:ControlParameter Name="Fecha" ControlID="TextBoxFecha" PropertyName="Text" Type="DateTime" />
                </WhereParameters>
            </asp:EntityDataSource>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
