' Highlights the menu link for the current page by switching it to black text on white, based on
' the request path.
Imports System.Drawing

Public Partial Class MenuHorasGastos
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim path = Request.Url.AbsolutePath
        ' This is a case-sensitive substring test, so at most one link is recolored, and any other
        ' path leaves both links unchanged.
        If path.Contains("HorasGastos/AddHoras.aspx") Then
            LinkButtonHoras.BackColor = Color.White
            LinkButtonHoras.ForeColor = Color.Black
        ElseIf path.Contains("HorasGastos/AddGastos.aspx") Then
            LinkButtonGastos.BackColor = Color.White
            LinkButtonGastos.ForeColor = Color.Black
        End If
    End Sub

End Class
