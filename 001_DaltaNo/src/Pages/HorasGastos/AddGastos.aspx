<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../AddGastos.aspx.vb" Inherits="DaltaNo.AddGastos" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<%@ Register Src="~/MenuHorasGastos.ascx" TagName="MenuHorasGastos" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentSubMenu" ContentPlaceHolderID="SubMenu" runat="server">
    <uc:MenuHorasGastos ID="MenuHorasGastos" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelGastos" runat="server">
        <ContentTemplate>
            <fieldset>
                <legend><asp:Label ID="LabelLegend" runat="server" Text="<%$ Resources:Interfaz, AñadirGasto %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelFecha" runat="server" AssociatedControlID="TextBoxFecha" Text="<%$ Resources:Interfaz, Fecha %>" />
                    <asp:TextBox ID="TextBoxFecha" runat="server" AutoPostBack="true" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFecha" runat="server" TargetControlID="TextBoxFecha" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFecha" runat="server" TargetControlID="TextBoxFecha" Mask="99/99/9999" MaskType="Date" />
                    <asp:RequiredFieldValidator ID="RequiredFieldFecha" runat="server" ControlToValidate="TextBoxFecha" ErrorMessage="<%$ Resources:Interfaz, FechaRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelCliente" runat="server" AssociatedControlID="DropDownListClientes" Text="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:DropDownList ID="DropDownListClientes" runat="server" AutoPostBack="true" DataSourceID="EntityDataSourceCliente" DataTextField="Nombre" DataValueField="ClienteID" />
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderClientes" runat="server" TargetControlID="DropDownListClientes" PromptText="<%$ Resources:Interfaz, SearchExtenderClientes %>" />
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
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderProyectos" runat="server" TargetControlID="DropDownListProyectos" PromptText="<%$ Resources:Interfaz, SearchExtenderProyectos %>" />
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
                    <asp:Label ID="LabelGasto" runat="server" AssociatedControlID="DropDownListGastos" Text="<%$ Resources:Interfaz, Gasto %>" />
                    <asp:DropDownList ID="DropDownListGastos" runat="server" DataSourceID="EntityDataSourceGasto" DataTextField="Nombre" DataValueField="GastoID" />
                    <asp:EntityDataSource ID="EntityDataSourceGasto" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="tblGasto" Where="it.ProyectoID=@ProyectoID" OrderBy="it.OrdenPresentacion">
                        <WhereParameters>
                            <asp:ControlParameter Name="ProyectoID" ControlID="DropDownListProyectos" PropertyName="SelectedValue" Type="Decimal" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorGasto" runat="server" ControlToValidate="DropDownListGastos" ErrorMessage="<%$ Resources:Interfaz, ConceptoRequired %>" Text="*" />
                    <asp:CheckBox ID="CheckBoxPersonal" runat="server" Text="<%$ Resources:Interfaz, Personal %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelImporte" runat="server" AssociatedControlID="TextBoxImporte" Text="<%$ Resources:Interfaz, Importe %>" />
                    <asp:TextBox ID="TextBoxImporte" runat="server" />
                    <asp:RequiredFieldValidator ID="RequiredFieldImporte" runat="server" ControlToValidate="TextBoxImporte" ErrorMessage="<%$ Resources:Interfaz, ImporteRequired %>" Text="*" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderImporte" runat="server" TargetControlID="TextBoxImporte" Mask="999.99" MaskType="Number" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelObservaciones" runat="server" AssociatedControlID="TextBoxObservaciones" Text="<%$ Resources:Interfaz, Observaciones %>" />
                    <asp:TextBox ID="TextBoxObservaciones" runat="server" />
                </div>
                <asp:ValidationSummary ID="ValidationSummaryGastos" runat="server" />
                <asp:Button ID="ButtonGuardar" runat="server" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
                <asp:Button ID="ButtonModificar" runat="server" Visible="false" Text="<%$ Resources:Interfaz, BotonModificar %>" />
                <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderModificar" runat="server" TargetControlID="ButtonModificar" ConfirmText="<%$ Resources:Interfaz, ConfirmUpdateGastos %>" />
                <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonCancelar %>" />
            </fieldset>
            <asp:GridView ID="GridViewHoras" runat="server" DataSourceID="EntityDataSourceHoras" AutoGenerateColumns="false" EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>">
                <Columns>
                    <asp:BoundField DataField="Cliente" HeaderText="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:BoundField DataField="Proyecto" HeaderText="<%$ Resources:Interfaz, Proyecto %>" />
                    <asp:BoundField DataField="Gasto" HeaderText="<%$ Resources:Interfaz, Gasto %>" />
                    <asp:BoundField DataField="Importe" DataFormatString="{0:N2}" HeaderText="<%$ Resources:Interfaz, Importe %>" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar" CommandArgument='<%# Eval("GastoID") + ";" + Eval("Fecha", "{0:d}") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar" CommandArgument='<%# Eval("GastoID") + ";" + Eval("Fecha", "{0:d}") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar" ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <asp:EntityDataSource ID="EntityDataSourceHoras" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                EntitySetName="vGastos" Where="it.RecursoID=@RecursoID AND it.Fecha=@Fecha" OrderBy="it.GastoID">
                <WhereParameters>
                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                    <asp:ControlParameter Name="Fecha" ControlID="TextBoxFecha" PropertyName="Text" Type="DateTime" />
                </WhereParameters>
            </asp:EntityDataSource>
        </ContentTemplate>
    </asp:UpdatePanel>
</asp:Content>
