<%@ Control AutoEventWireup="false" CodeBehind="MenuReporting.ascx.vb" Inherits="DaltaNo.MenuReporting" %>
<div class="subMenu">
    <asp:LinkButton ID="LinkButtonFichaProyecto" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Reporting/Default.aspx" Text="<%$ Resources:Interfaz, MapFichaProyecto %>" />
    <asp:LinkButton ID="LinkButtonListaProyectos" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Reporting/ListaProyectos.aspx" Text="<%$ Resources:Interfaz, MapListaProyectos %>" />
    <asp:LinkButton ID="LinkButtonDocumentosProyecto" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Reporting/ListaDocumentosProyecto.aspx" Text="<%$ Resources:Interfaz, MapListaDocumentosProyecto %>" />
    <asp:LinkButton ID="LinkButtonListaTareas" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Reporting/ListaTareas.aspx" Text="<%$ Resources:Interfaz, MapListaTareas %>" />
    <asp:LinkButton ID="LinkButtonDesviaciones" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Reporting/ListaDesviaciones.aspx" Text="<%$ Resources:Interfaz, MapListaDesviaciones %>" />
    <asp:LinkButton ID="LinkButtonCumplimiento" runat="server" CausesValidation="false" PostBackUrl="~/Pages/Reporting/GraficoCumplimiento.aspx" Text="<%$ Resources:Interfaz, MapGraficoCumplimiento %>" />
</div>
