<%@ Control AutoEventWireup="false" CodeBehind="MenuHorasGastos.ascx.vb" Inherits="DaltaNo.MenuHorasGastos" %>
<div class="subMenu">
    <asp:LinkButton ID="LinkButtonHoras" runat="server" CausesValidation="false" PostBackUrl="~/Pages/HorasGastos/AddHoras.aspx" Text="<%$ Resources:Interfaz, MapHoras %>" />
    <asp:LinkButton ID="LinkButtonGastos" runat="server" CausesValidation="false" PostBackUrl="~/Pages/HorasGastos/AddGastos.aspx" Text="<%$ Resources:Interfaz, MapGastos %>" />
</div>
