<%@ Application Inherits="DaltaNo.Global_asax" %>
