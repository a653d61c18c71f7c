<%@ Page Title="" MasterPageFile="~/SiteMaster.Master" AutoEventWireup="false" CodeBehind="../../AddArchivos.aspx.vb" Inherits="DaltaNo.AddArchivos" %>
<%@ Register Src="~/MenuLateral.ascx" TagName="MenuLateral" TagPrefix="uc" %>
<asp:Content ID="ContentLeft" ContentPlaceHolderID="LeftContent" runat="server">
    <uc:MenuLateral ID="MenuLateral" runat="server" />
</asp:Content>
<asp:Content ID="ContentMain" ContentPlaceHolderID="MainContent" runat="server">
    <asp:UpdatePanel ID="UpdatePanelGastos" runat="server">
        <ContentTemplate>
            <fieldset>
                <legend><asp:Label ID="LabelLegend" runat="server" Text="<%$ Resources:Interfaz, AñadirArchivo %>" /></legend>
                <div class="campo">
                    <asp:Label ID="LabelCliente" runat="server" AssociatedControlID="DropDownListClientes" Text="<%$ Resources:Interfaz, Cliente %>" />
                    <asp:DropDownList ID="DropDownListClientes" runat="server" AutoPostBack="true" DataTextField="Nombre" DataValueField="ClienteID" />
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
                                EntitySetName="vClientesTareas" Where="it.RecursoID=@RecursoID" OrderBy="it.Nombre">
                                <WhereParameters>
                                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                                </WhereParameters>
                            </asp:EntityDataSource>
                        </LoggedInTemplate>
                    </asp:LoginView>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorCliente" runat="server" ControlToValidate="DropDownListClientes" ErrorMessage="<%$ Resources:Interfaz, ClienteRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelProyecto" runat="server" AssociatedControlID="DropDownListProyectos" Text="<%$ Resources:Interfaz, Proyecto %>" />
                    <asp:DropDownList ID="DropDownListProyectos" runat="server" AutoPostBack="true" DataTextField="Nombre" DataValueField="ProyectoID" />
                    <ajaxToolkit:ListSearchExtender ID="ListSearchExtenderProyectos" runat="server" TargetControlID="DropDownListProyectos" PromptText="<%$ Resources:Interfaz, SearchExtenderProyectos %>" />
                    <asp:LoginView ID="LoginViewProyectos" runat="server">
                        <RoleGroups>
                            <asp:RoleGroup Roles="Administrador">
                                <ContentTemplate>
                                    <asp:EntityDataSource ID="EntityDataSourceProyecto" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                        EntitySetName="tblProyecto" Select="it.ProyectoID, it.Nombre" Where="it.ClienteID=@ClienteID" OrderBy="it.Nombre">
                                        <WhereParameters>
                                            <asp:ControlParameter Name="ClienteID" ControlID="DropDownListClientes" PropertyName="SelectedValue" Type="Decimal" />
                                        </WhereParameters>
                                    </asp:EntityDataSource>
                                </ContentTemplate>
                            </asp:RoleGroup>
                        </RoleGroups>
                        <LoggedInTemplate>
                            <asp:EntityDataSource ID="EntityDataSourceProyecto" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                                EntitySetName="vProyectosTareas" Where="it.RecursoID=@RecursoID AND it.ClienteID=@ClienteID" OrderBy="it.Nombre">
                                <WhereParameters>
                                    <asp:SessionParameter Name="RecursoID" SessionField="RecursoID" />
                                    <asp:ControlParameter Name="ClienteID" ControlID="DropDownListClientes" PropertyName="SelectedValue" Type="Decimal" />
                                </WhereParameters>
                            </asp:EntityDataSource>
                        </LoggedInTemplate>
                    </asp:LoginView>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorProyectos" runat="server" ControlToValidate="DropDownListProyectos" ErrorMessage="<%$ Resources:Interfaz, ProyectoRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelCategoria" runat="server" AssociatedControlID="DropDownListCategoria" Text="<%$ Resources:Interfaz, Categoria %>" />
                    <asp:DropDownList ID="DropDownListCategoria" runat="server" AutoPostBack="true" DataSourceID="EntityDataSourceCategoria" DataTextField="Nombre" DataValueField="CategoriaID" />
                    <asp:EntityDataSource ID="EntityDataSourceCategoria" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="tblArchivoCategoria" OrderBy="it.OrdenPresentacion" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorCategoria" runat="server" ControlToValidate="DropDownListCategoria" ErrorMessage="<%$ Resources:Interfaz, CategoriaRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelSubCategoria" runat="server" AssociatedControlID="DropDownListSubCategoria" Text="<%$ Resources:Interfaz, SubCategoria %>" />
                    <asp:DropDownList ID="DropDownListSubCategoria" runat="server" DataSourceID="EntityDataSourceSubCategoria" DataTextField="Nombre" DataValueField="SubCategoriaID" />
                    <asp:EntityDataSource ID="EntityDataSourceSubCategoria" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                        EntitySetName="tblArchivoSubCategoria" Where="it.CategoriaID=@CategoriaID" OrderBy="it.OrdenPresentacion">
                        <WhereParameters>
                            <asp:ControlParameter Name="CategoriaID" ControlID="DropDownListCategoria" PropertyName="SelectedValue" Type="Decimal" />
                        </WhereParameters>
                    </asp:EntityDataSource>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidatorSubCategoria" runat="server" ControlToValidate="DropDownListSubCategoria" ErrorMessage="<%$ Resources:Interfaz, SubCategoriaRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelArchivo" runat="server" AssociatedControlID="AsyncFileUploadArchivo" Text="<%$ Resources:Interfaz, Archivo %>" />
                    <ajaxToolkit:AsyncFileUpload ID="AsyncFileUploadArchivo" runat="server" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelNombre" runat="server" AssociatedControlID="TextBoxNombre" Text="<%$ Resources:Interfaz, Nombre %>" />
                    <asp:TextBox ID="TextBoxNombre" runat="server" />
                    <asp:RequiredFieldValidator ID="RequiredFieldNombre" runat="server" ControlToValidate="TextBoxNombre" ErrorMessage="<%$ Resources:Interfaz, NombreRequired %>" Text="*" />
                </div>
                <div class="campo">
                    <asp:Label ID="LabelObservaciones" runat="server" AssociatedControlID="TextBoxObservaciones" Text="<%$ Resources:Interfaz, Observaciones %>" />
                    <asp:TextBox ID="TextBoxObservaciones" runat="server" />
                </div>
                <asp:ValidationSummary ID="ValidationSummaryArchivos" runat="server" />
                <asp:Button ID="ButtonGuardar" runat="server" Text="<%$ Resources:Interfaz, BotonGuardar %>" />
                <asp:Button ID="ButtonModificar" runat="server" Visible="false" Text="<%$ Resources:Interfaz, BotonModificar %>" />
                <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderModificar" runat="server" TargetControlID="ButtonModificar" ConfirmText="<%$ Resources:Interfaz, ConfirmUpdateArchivos %>" />
                <asp:Button ID="ButtonCancelar" runat="server" CausesValidation="false" Text="<%$ Resources:Interfaz, BotonCancelar %>" />
            </fieldset>
            <asp:GridView ID="GridViewArchivos" runat="server" DataSourceID="EntityDataSourceArchivos" AutoGenerateColumns="false" EmptyDataText="<%$ Resources:Interfaz, EmptyDataText %>">
                <Columns>
                    <asp:BoundField DataField="Categoria" HeaderText="<%$ Resources:Interfaz, Categoria %>" />
                    <asp:BoundField DataField="SubCategoria" HeaderText="<%$ Resources:Interfaz, SubCategoria %>" />
                    <asp:BoundField DataField="Archivo" HeaderText="<%$ Resources:Interfaz, Nombre %>" />
                    <asp:CheckBoxField DataField="IsBaja" HeaderText="<%$ Resources:Interfaz, Baja %>" />
                    <asp:TemplateField>
                        <ItemTemplate>
                            <asp:LinkButton ID="LinkButtonModificar" runat="server" CausesValidation="false" CommandName="Modificar" CommandArgument='<%# Eval("ArchivoID") %>' Text="<%$ Resources:Interfaz, AlternateTextUpdateGrid %>" />
                            <asp:LinkButton ID="LinkButtonEliminar" runat="server" CausesValidation="false" CommandName="Eliminar" CommandArgument='<%# Eval("ArchivoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDeleteGrid %>" />
                            <ajaxToolkit:ConfirmButtonExtender ID="ConfirmButtonExtenderEliminar" runat="server" TargetControlID="LinkButtonEliminar" ConfirmText="<%$ Resources:Interfaz, ConfirmDeleteGrid %>" />
                            <asp:LinkButton ID="LinkButtonActivar" runat="server" CausesValidation="false" CommandName="Activar" CommandArgument='<%# Eval("ArchivoID") %>' Text="<%$ Resources:Interfaz, AlternateTextActivarGrid %>" />
                            <asp:LinkButton ID="LinkButtonDesactivar" runat="server" CausesValidation="false" CommandName="Desactivar" CommandArgument='<%# Eval("ArchivoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDesactivarGrid %>" />
                            <asp:LinkButton ID="LinkButtonDescargar" runat="server" CausesValidation="false" CommandName="Descargar" CommandArgument='<%# Eval("ArchivoID") %>' Text="<%$ Resources:Interfaz, AlternateTextDownloadGrid %>" />
                        </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
            <asp:EntityDataSource ID="EntityDataSourceArchivos" runat="server" ConnectionString="name=DaltaNoEntities" DefaultContainerName="DaltaNoEntities"
                EntitySetName="vArchivos" Where="it.ProyectoID=@ProyectoID" OrderBy="it.Categoria, it.SubCategoria, it.Archivo">
                <WhereParameters>
                    <asp:ControlParameter Name="ProyectoID" ControlID="DropDownListProyectos" PropertyName="SelectedValue" Type="Decimal" />
                </WhereParameters>
            </asp:EntityDataSource>
        </ContentTemplate>
        <Triggers>
            <asp:PostBackTrigger ControlID="ButtonGuardar" />
            <asp:PostBackTrigger ControlID="ButtonModificar" />
        </Triggers>
    </asp:UpdatePanel>
</asp:Content>
