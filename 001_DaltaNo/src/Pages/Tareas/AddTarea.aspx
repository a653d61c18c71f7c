<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../AddTarea.aspx.vb" Inherits="DaltaNo.AddTarea" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<%@ Register Src="~/MenuTareas.ascx" TagName="MenuTareas" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentSubMenu" ContentPlaceHolderID="SubMenu" runat="server">
    <uc:MenuTareas ID="MenuTareas" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelTareas" runat="server">
        <ContentTemplate>
            <fieldset>
                <legend><asp:Label ID="LabelLegend" runat="server" Text="<%$ Resources:Interfaz, DatosPrincipales %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelCliente" runat="server" AssociatedControlID="DropDownListClientes" Text="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:DropDownList ID="DropDownListClientes" runat="server" AutoPostBack="true" CausesValidation="false" DataTextField="Nombre" DataValueField="ClienteID" />
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderClientes" runat="server" TargetControlID="DropDownListClientes" PromptText="<%$ Resources:Interfaz, SearchExtenderClientes %>" />
                    <asp:LoginView ID="LoginViewClientes" runat="server">
                        <RoleGroups>
                            <asp:RoleGroup Roles="Administrador">
                                <ContentTemplate>
                                    <asp:EntityDataSource ID="EntityDataSourceCliente" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                        EntitySetName="tblCliente" Select="it.ClienteID, it.Nombre" OrderBy="it.Nombre" />
                                </ContentTemplate>
                            </asp:RoleGroup>
                        </RoleGroups>
                        <LoggedInTemplate>
                            <asp:EntityDataSource ID="EntityDataSourceCliente" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                EntitySetName="vClientesTareas" Select="it.ClienteID, it.Nombre" Where="it.RecursoID=@RecursoID" OrderBy="it.Nombre">
                                <WhereParameters>
                                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                                </WhereParameters>
                            </asp:EntityDataSource>
                        </LoggedInTemplate>
                    </asp:LoginView>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorCliente" runat="server" ControlToValidate="DropDownListClientes" Text="*" ErrorMessage="<%$ Resources:Interfaz, ClienteRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelProyecto" runat="server" AssociatedControlID="DropDownListProyectos" Text="<%$ Resources:Interfaz, Proyecto %>" />
                    <asp:DropDownList ID="DropDownListProyectos" runat="server" AutoPostBack="true" CausesValidation="false" DataTextField="Nombre" DataValueField="ProyectoID" />
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderProyectos" runat="server" TargetControlID="DropDownListProyectos" PromptText="<%$ Resources:Interfaz, SearchExtenderProyectos %>" />
                    <asp:LoginView ID="LoginViewProyectos" runat="server">
                        <RoleGroups>
                            <asp:RoleGroup Roles="Administrador">
                                <ContentTemplate>
                                    <asp:EntityDataSource ID="EntityDataSourceProyecto" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                        EntitySetName="tblProyecto" Select="it.ProyectoID, it.Nombre" Where="it.ClienteID=@ClienteID" OrderBy="it.Nombre">
                                        <WhereParameters>
                                            <asp:ControlParameter Name="ClienteID" ControlID="DropDownListClientes" PropertyName="SelectedValue" Type="Decimal" DefaultValue="0" />
                                        </WhereParameters>
                                    </asp:EntityDataSource>
                                </ContentTemplate>
                            </asp:RoleGroup>
                        </RoleGroups>
                        <LoggedInTemplate>
                            <asp:EntityDataSource ID="EntityDataSourceProyecto" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                EntitySetName="vProyectosTareas" Select="it.ProyectoID, it.Nombre" Where="it.RecursoID=@RecursoID AND it.ClienteID=@ClienteID" OrderBy="it.Nombre">
                                <WhereParameters>
                                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                                    <asp:ControlParameter Name="ClienteID" ControlID="DropDownListClientes" PropertyName="SelectedValue" Type="Decimal" DefaultValue="0" />
                                </WhereParameters>
                            </asp:EntityDataSource>
                        </LoggedInTemplate>
                    </asp:LoginView>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorProyectos" runat="server" ControlToValidate="DropDownListProyectos" Text="*" ErrorMessage="<%$ Resources:Interfaz, ProyectoRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFase" runat="server" AssociatedControlID="DropDownListFases" Text="<%$ Resources:Interfaz, Fase %>" />
                    <asp:DropDownList ID="DropDownListFases" runat="server" DataSourceID="EntityDataSourceFases" DataTextField="Nombre" DataValueField="FaseID" />
                    <asp:EntityDataSource ID="EntityDataSourceFases" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="tblFase" Select="it.FaseID, it.Nombre" Where="it.ProyectoID=@ProyectoID" OrderBy="it.OrdenPresentacion">
                        <WhereParameters>
                            <asp:ControlParameter Name="ProyectoID" ControlID="DropDownListProyectos" PropertyName="SelectedValue" Type="Decimal" DefaultValue="0" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorFases" runat="server" ControlToValidate="DropDownListFases" Text="*" ErrorMessage="<%$ Resources:Interfaz, FaseRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelRecurso" runat="server" AssociatedControlID="DropDownListRecursos" Text="<%$ Resources:Interfaz, Recurso %>" />
                    <asp:DropDownList ID="DropDownListRecursos" runat="server" DataTextField="Nombre" DataValueField="RecursoID" />
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderRecursos" runat="server" TargetControlID="DropDownListRecursos" PromptText="<%$ Resources:Interfaz, SearchExtenderRecursos %>" />
                    <asp:LoginView ID="LoginViewRecursos" runat="server">
                        <RoleGroups>
                            <asp:RoleGroup Roles="Administrador,Jefe de proyecto">
                                <ContentTemplate>
                                    <asp:EntityDataSource ID="EntityDataSourceRecurso" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                        EntitySetName="vRecursosTareas" Select="it.RecursoID, it.Nombre" Where="it.ProyectoID=@ProyectoID" OrderBy="it.Nombre">
                                        <WhereParameters>
                                            <asp:ControlParameter Name="ProyectoID" ControlID="DropDownListProyectos" PropertyName="SelectedValue" Type="Decimal" DefaultValue="0" />
                                        </WhereParameters>
                                    </asp:EntityDataSource>
                                </ContentTemplate>
                            </asp:RoleGroup>
                        </RoleGroups>
                        <LoggedInTemplate>
                            <asp:EntityDataSource ID="EntityDataSourceRecurso" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                EntitySetName="vRecursosTareas" Select="it.RecursoID, it.Nombre" Where="it.ProyectoID=@ProyectoID AND it.RecursoID=@RecursoID">
                                <WhereParameters>
                                    <asp:ControlParameter Name="ProyectoID" ControlID="DropDownListProyectos" PropertyName="SelectedValue" Type="Decimal" DefaultValue="0" />
                                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                                </WhereParameters>
                            </asp:EntityDataSource>
                        </LoggedInTemplate>
                    </asp:LoginView>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorRecursos" runat="server" ControlToValidate="DropDownListRecursos" Text="*" ErrorMessage="<%$ Resources:Interfaz, RecursoRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelAsunto" runat="server" AssociatedControlID="TextBoxAsunto" Text="<%$ Resources:Interfaz, Asunto %>" />
                    <asp:TextBox ID="TextBoxAsunto" runat="server" MaxLength="200" />
                    <asp:RequiredFieldValidator ID="RequiredFieldAsunto" runat="server" ControlToValidate="TextBoxAsunto" Text="*" ErrorMessage="<%$ Resources:Interfaz, AsuntoRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelObservaciones" runat="server" AssociatedControlID="TextBoxObservaciones" Text="<%$ Resources:Interfaz, Observaciones %>" />
                    <asp:TextBox ID="TextBoxObservaciones" runat="server" TextMode="MultiLine" Rows="3" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelPrioridad" runat="server" AssociatedControlID="DropDownListPrioridades" Text="<%$ Resources:Interfaz, Prioridad %>" />
                    <asp:DropDownList ID="DropDownListPrioridades" runat="server" DataSourceID="EntityDataSourcePrioridad" DataTextField="Nombre" DataValueField="PrioridadID" />
                    <asp:EntityDataSource ID="EntityDataSourcePrioridad" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vPrioridadesTareas" OrderBy="it.PrioridadID" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorPrioridad" runat="server" ControlToValidate="DropDownListPrioridades" Text="*" ErrorMessage="<%$ Resources:Interfaz, PrioridadRequired %>" />
                </div>
                <div class="campo">
                    <asp:CheckBox ID="CheckBoxBaja" runat="server" Text="<%$ Resources:Interfaz, Baja %>" />
                </div>
            </fieldset>
            <fieldset>
                <legend><asp:Label ID="LabelLegen2" runat="server" Text="<%$ Resources:Interfaz, Planificacion %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelFechaInicio" runat="server" AssociatedControlID="TextBoxFechaInicio" Text="<%$ Resources:Interfaz, FechaInicio %>" />
                    <asp:TextBox ID="TextBoxFechaInicio" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaInicio" runat="server" TargetControlID="TextBoxFechaInicio" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaInicio" runat="server" TargetControlID="TextBoxFechaInicio" Mask="99/99/9999" MaskType="Date" />
                    <asp:RequiredFieldValidator ID="RequiredFieldFechaInicio" runat="server" ControlToValidate="TextBoxFechaInicio" Text="*" ErrorMessage="<%$ Resources:Interfaz, FechaInicioRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFechaPrevisionFin" runat="server" AssociatedControlID="TextBoxFechaPrevisionFin" Text="<%$ Resources:Interfaz, FechaPrevisionFin %>" />
                    <asp:TextBox ID="TextBoxFechaPrevisionFin" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaPrevisionFin" runat="server" TargetControlID="TextBoxFechaPrevisionFin" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaPrevisionFin" runat="server" TargetControlID="TextBoxFechaPrevisionFin" Mask="99/99/9999" MaskType="Date" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorFechaPrevisionFin" runat="server" ControlToValidate="TextBoxFechaPrevisionFin" Text="*" ErrorMessage="<%$ Resources:Interfaz, FechaPrevisionFinRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelFechaFin" runat="server" AssociatedControlID="TextBoxFechaFin" Text="<%$ Resources:Interfaz, FechaFin %>" />
                    <asp:TextBox ID="TextBoxFechaFin" runat="server" />
                    <ajaxToolkit:CalendarExtender ID="CalendarExtenderFechaFin" runat="server" TargetControlID="TextBoxFechaFin" />
                    <ajaxToolkit:MaskedEditExtender ID="MaskedEditExtenderFechaFin" runat="server" TargetControlID="TextBoxFechaFin" Mask="99/99/9999" MaskType="Date" />
                </div>
            </fieldset>
            <fieldset>
                <legend><asp:Label ID="LabelLegend3" runat="server" Text="<%$ Resources:Interfaz, Situacion %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelEstado" runat="server" AssociatedControlID="DropDownListEstados" Text="<%$ Resources:Interfaz, Estado %>" />
                    <asp:DropDownList ID="DropDownListEstados" runat="server" AutoPostBack="true" CausesValidation="false" DataSourceID="EntityDataSourceEstado" DataTextField="Nombre" DataValueField="EstadoID" />
                    <asp:EntityDataSource ID="EntityDataSourceEstado" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="vEstadosTareas" OrderBy="it.EstadoID" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorEstado" runat="server" ControlToValidate="DropDownListEstados" Text="*" ErrorMessage="<%$ Resources:Interfaz, EstadoRequired %>" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelProgreso" runat="server" AssociatedControlID="TextBoxProgreso" Text="<%$ Resources:Interfaz, Progreso %>" />
                    <asp:TextBox ID="TextBoxProgreso" runat="server" Text="0" />
                    <asp:ImageButton ID="ImageButtonSubir" runat="server" CausesValidation="false" AlternateText="+" />
                    <asp:ImageButton ID="ImageButtonBajar" runat="server" CausesValidation="false" AlternateText="-" />
                    <ajaxToolkit:NumericUpDownExtender ID="NumericUpDownExtenderProgreso" runat="server" TargetControlID="TextBoxProgreso"
                        TargetButtonUpID="ImageButtonSubir" TargetButtonDownID="ImageButtonBajar" Minimum="0" Maximum="100" Step="10" />
                </div>
            </fieldset>
            <asp:ValidationSummary ID="ValidationSummaryTareas" runat="server" />
            <asp:Button ID="ButtonGuardar" runat="server" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
            <asp:Button ID="ButtonModificar" runat="server" Visible="false" Text="<%$ Resources:Interfaz, BotonModificar %>" />
            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderModificar" runat="server" TargetControlID="ButtonModificar" ConfirmText="<%$ Resources:Interfaz, ConfirmUpdateTareas %>" />
            <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Tareas/Default.aspx" Text="<%$ Resources:Interfaz, BotonCancelar %>" />
        </ContentTemplate>
        <Triggers>
            <asp:PostBackTrigger ControlID="ButtonCancelar" />
        </Triggers>
    </asp:UpdatePanel>
</asp:Content>
