<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../AddProyecto.aspx.vb" Inherits="DaltaNo.AddProyecto" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<%@ Register Src="~/MenuProyectos.ascx" TagName="MenuProyectos" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentSubMenu" ContentPlaceHolderID="SubMenu" runat="server">
    <uc:MenuProyectos ID="MenuProyectos" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <fieldset>
        <legend><asp:Label ID="LabelLegend" runat="server" Text="<%$ Resources:Interfaz, DatosPrincipales %>" /></legend>
        <div class="campo">
            <asp:Label ID="LabelNombre" runat="server" AssociatedControlID="TextBoxNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
            <asp:TextBox ID="TextBoxNombre" runat="server" MaxLength="100" />
            <asp:RequiredFieldValidator ID="RequiredFieldNombre" runat="server" ControlToValidate="TextBoxNombre" Text="*" ErrorMessage="<%$ Resources:Interfaz, NombreRequired %>" />
        </div>
        <div class="campo">
            <asp:Label ID="LabelDescripcion" runat="server" AssociatedControlID="TextBoxDescripcion" Text="<%$ Resources:Interfaz, Descripcion %>" />
            <asp:TextBox ID="TextBoxDescripcion" runat="server" TextMode="MultiLine" Rows="3" />
        </div>
        <div class="campo">
            <asp:Label ID="LabelEstado" runat="server" AssociatedControlID="DropDownListEstados" Text="<%$ Resources:Interfaz, Estado %>" />
            <asp:DropDownList ID="DropDownListEstados" runat="server" DataSourceID="EntityDataSourceEstado" DataTextField="Nombre" DataValueField="EstadoID" />
            <asp:EntityDataSource ID="EntityDataSourceEstado" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                EntitySetName="vEstadosProyectos" OrderBy="it.EstadoID" />
        </div>
        <div class="campo">
            <asp:Label ID="LabelCliente" runat="server" AssociatedControlID="DropDownListClientes" Text="<%$ Resources:Interfaz, Cliente %>" />
            <asp:DropDownList ID="DropDownListClientes" runat="server" DataSourceID="EntityDataSourceCliente" DataTextField="Nombre" DataValueField="ClienteID" />
            <asp:EntityDataSource ID="EntityDataSourceCliente" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                EntitySetName="tblCliente" Select="it.ClienteID, it.Nombre" OrderBy="it.Nombre" />
            <asp:RequiredFieldValidator ID="RequiredFieldValidatorCliente" runat="server" ControlToValidate="DropDownListClientes" Text="*" ErrorMessage="<%$ Resources:Interfaz, ClienteRequired %>" />
        </div>
        <div class="campo">
            <asp:Label ID="LabelFechaInicio" runat="server" AssociatedControlID="TextBoxFechaInicio" Text="<%$ Resources:Interfaz, FechaInicio %>" />
            <asp:TextBox ID="TextBoxFechaInicio" runat="server" />
            <asp:RequiredFieldValidator ID="RequiredFieldFechaInicio" runat="server" ControlToValidate="TextBoxFechaInicio" Text="*" ErrorMessage="<%$ Resources:Interfaz, FechaInicioRequired %>" />
        </div>
        <div class="campo">
            <asp:Label ID="LabelFechaFin" runat="server" AssociatedControlID="TextBoxFechaFin" Text="<%$ Resources:Interfaz, FechaFin %>" />
            <asp:TextBox ID="TextBoxFechaFin" runat="server" />
            <asp:RequiredFieldValidator ID="RequiredFieldFechaFin" runat="server" ControlToValidate="TextBoxFechaFin" Text="*" ErrorMessage="<%$ Resources:Interfaz, FechaFinRequired %>" />
        </div>
        <div class="campo">
            <asp:Label ID="LabelImporte" runat="server" AssociatedControlID="TextBoxImporte" Text="<%$ Resources:Interfaz, Importe %>" />
            <asp:TextBox ID="TextBoxImporte" runat="server" />
            <asp:RequiredFieldValidator ID="RequiredFieldImporte" runat="server" ControlToValidate="TextBoxImporte" Text="*" ErrorMessage="<%$ Resources:Interfaz, ImporteRequired %>" />
        </div>
        <div class="campo">
            <asp:Label ID="LabelFechaCerrado" runat="server" AssociatedControlID="TextBoxFechaCerrado" Text="<%$ Resources:Interfaz, FechaCerrado %>" />
            <asp:TextBox ID="TextBoxFechaCerrado" runat="server" />
        </div>
        <div class="campo">
            <asp:CheckBox ID="CheckBoxBaja" runat="server" Text="<%$ Resources:Interfaz, Baja %>" />
        </div>
        <asp:ValidationSummary ID="ValidationSummaryProyecto" runat="server" />
        <asp:Button ID="ButtonGuardar" runat="server" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
        <asp:Button ID="ButtonModificar" runat="server" Visible="false" Text="<%$ Resources:Interfaz, BotonModificar %>" />
        <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderModificar" runat="server" TargetControlID="ButtonModificar" ConfirmText="<%$ Resources:Interfaz, ConfirmUpdateProyectos %>" />
        <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Proyectos/Default.aspx" Text="<%$ Resources:Interfaz, BotonCancelar %>" />
    </fieldset>
    <asp:Panel ID="PanelDetalle" runat="server" Visible="false">
        <fieldset>
            <legend><asp:Label ID="LabelFases" runat="server" Text="<%$ Resources:Interfaz, Fases %>" /></legend>
            <asp:GridView ID="GridViewFases" runat="server" AutoGenerateColumns="false" DataKeyNames="FaseID" EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>">
                <Columns>
                    <asp:BoundField DataField="Nombre" HeaderText="<%$ Resources:Interfaz, Fase %>" />
                    <asp:BoundField DataField="Horas" HeaderText="<%$ Resources:Interfaz, Horas %>" />
                    <asp:BoundField DataField="OrdenPresentacion" HeaderText="Orden" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar" CommandArgument='<%# Eval("FaseID") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar" CommandArgument='<%# Eval("FaseID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar" ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <div class="campo">
                <asp:Label ID="LabelFaseNombre" runat="server" AssociatedControlID="TextBoxFaseNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
                <asp:TextBox ID="TextBoxFaseNombre" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="RequiredFieldFaseNombre" runat="server" ControlToValidate="TextBoxFaseNombre" ValidationGroup="Fase" Text="<%$ Resources:Interfaz, NombreRequired %>" />
                <asp:Label ID="LabelFaseHoras" runat="server" AssociatedControlID="TextBoxFaseHoras" Text="<%$ Resources:Interfaz, Horas %>" />
                <asp:TextBox ID="TextBoxFaseHoras" runat="server" />
                <asp:RequiredFieldValidator ID="RequiredFieldFaseHoras" runat="server" ControlToValidate="TextBoxFaseHoras" ValidationGroup="Fase" Text="<%$ Resources:Interfaz, HorasRequired %>" />
                <asp:Label ID="LabelFaseOrden" runat="server" AssociatedControlID="TextBoxFaseOrden" Text="Orden" />
                <asp:TextBox ID="TextBoxFaseOrden" runat="server" />
                <asp:Button ID="ButtonGuardarFase" runat="server" ValidationGroup="Fase" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
            </div>
        </fieldset>
        <fieldset>
            <legend><asp:Label ID="LabelRecursos" runat="server" Text="<%$ Resources:Interfaz, Recursos %>" /></legend>
            <asp:GridView ID="GridViewRecursos" runat="server" AutoGenerateColumns="false" DataSourceID="EntityDataSourceProyectoRecursos" DataKeyNames="RecursoID" EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>">
                <Columns>
                    <asp:BoundField DataField="Nombre" HeaderText="<%$ Resources:Interfaz, Recurso %>" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonDesasociar" runat="server" CausesValidation="false" CommandName="Desasociar" CommandArgument='<%# Eval("RecursoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderDesasociar" runat="server" TargetControlID="LinkButtonDesasociar" ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <asp:EntityDataSource ID="EntityDataSourceProyectoRecursos" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                EntitySetName="vProyectoRecursos" Where="it.ProyectoID = @ProyectoID" OrderBy="it.Nombre">
                <WhereParameters>
                    <asp:QueryStringParameter Name="ProyectoID" QueryStringField="ProyectoID" Type="Decimal" />
                </WhereParameters>
            </asp:EntityDataSource>
            <div class="campo">
                <asp:DropDownList ID="DropDownListRecursos" runat="server" DataSourceID="EntityDataSourceRecurso" DataTextField="Nombre" DataValueField="RecursoID" />
                <asp:EntityDataSource ID="EntityDataSourceRecurso" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                    EntitySetName="tblRecurso" Select="it.RecursoID, it.Nombre + ' ' + it.PrimerApellido AS Nombre" Where="it.IsBaja = false" OrderBy="it.Nombre" />
                <asp:Button ID="ButtonAsociarRecurso" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, AñadirRecursos %>" />
            </div>
        </fieldset>
        <fieldset>
            <legend><asp:Label ID="LabelGastos" runat="server" Text="<%$ Resources:Interfaz, Gastos %>" /></legend>
            <asp:GridView ID="GridViewGastos" runat="server" AutoGenerateColumns="false" DataKeyNames="GastoID" EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>">
                <Columns>
                    <asp:BoundField DataField="Nombre" HeaderText="<%$ Resources:Interfaz, Gasto %>" />
                    <asp:BoundField DataField="OrdenPresentacion" HeaderText="Orden" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar" CommandArgument='<%# Eval("GastoID") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar" CommandArgument='<%# Eval("GastoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar" ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <div class="campo">
                <asp:Label ID="LabelGastoNombre" runat="server" AssociatedControlID="TextBoxGastoNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
                <asp:TextBox ID="TextBoxGastoNombre" runat="server" MaxLength="100" />
                <asp:RequiredFieldValidator ID="RequiredFieldGastoNombre" runat="server" ControlToValidate="TextBoxGastoNombre" ValidationGroup="Gasto" Text="<%$ Resources:Interfaz, NombreRequired %>" />
                <asp:Label ID="LabelGastoOrden" runat="server" AssociatedControlID="TextBoxGastoOrden" Text="Orden" />
                <asp:TextBox ID="TextBoxGastoOrden" runat="server" />
                <asp:Button ID="ButtonGuardarGasto" runat="server" ValidationGroup="Gasto" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
            </div>
        </fieldset>
    </asp:Panel>
</asp:Content>
