<%@ Control AutoEventWireup="false" CodeBehind="MsgBoxException.ascx.vb" Inherits="DaltaNo.MsgBoxException" %>
<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="ajaxToolkit" %>
<asp:UpdatePanel ID="UpdatePanelException" runat="server" UpdateMode="Conditional">
    <ContentTemplate>
        <asp:Panel ID="PanelException" runat="server" CssClass="modalPopup">
            <asp:Panel ID="PanelCab" runat="server" CssClass="modalCabecera">
                <asp:Label ID="LabelCabecera" runat="server" />
            </asp:Panel>
            <asp:Panel ID="PanelText" runat="server" CssClass="modalTexto">
                <asp:Label ID="LabelMensaje" runat="server" />
            </asp:Panel>
            <asp:Panel ID="PanelButton" runat="server" CssClass="modalBotones">
                <asp:Button ID="ButtonCerrar" runat="server" Text="Cerrar" CausesValidation="false" />
            </asp:Panel>
        </asp:Panel>
        <asp:HiddenField ID="HiddenFieldPanel" runat="server" />
        <ajaxToolkit:ModalPopupExtender ID="ModalPopupExtenderPanel" runat="server" TargetControlID="HiddenFieldPanel"
            PopupControlID="PanelException" BackgroundCssClass="modalBackground" />
    </ContentTemplate>
</asp:UpdatePanel>
