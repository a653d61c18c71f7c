<%@ Page AutoEventWireup="false" CodeBehind="../../../Visor.aspx.vb" Inherits="DaltaNo.Visor" %>
<%@ Register Assembly="AjaxControlToolkit" Namespace="AjaxControlToolkit" TagPrefix="ajaxToolkit" %>
<%@ Register Assembly="Microsoft.ReportViewer.WebForms" Namespace="Microsoft.Reporting.WebForms" TagPrefix="rsweb" %>
<%@ Register Src="~/MsgBoxException.ascx" TagName="MsgBoxException" TagPrefix="uc" %>
<!DOCTYPE html>
<html xmlns="http://www.w3.org/1999/xhtml">
<head>
    <title>DaltaNo</title>
    <link href="../../../Styles/Site.css" rel="stylesheet" type="text/css" />
</head>
<body>
    <form id="form1" runat="server">
    <ajaxToolkit:ToolkitScriptManager ID="ToolkitScriptManager1" runat="server" />
    <rsweb:ReportViewer ID="ReportViewer" runat="server" Width="100%" />
    <uc:MsgBoxException ID="MsgBoxExcepcion" runat="server" />
    </form>
</body>
</html>
