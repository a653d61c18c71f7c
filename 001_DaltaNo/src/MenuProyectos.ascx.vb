' Highlights the submenu link for the current page by checking the request path. It uses white
' background and black text for "my projects" or "all projects".
Imports System.Drawing
Imports System.Web.UI

Public Class MenuProyectos
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim path As String = Request.Url.AbsolutePath


        ' The match is a case-sensitive substring test. The active LoginView template must contain
        ' the named link, or the cast yields Nothing and setting the color fails.
        If path.Contains("Proyectos/Default.aspx") Then
            CType(LoginViewSubMenu.FindControl("LinkButtonMisProyectos"), LinkButton).BackColor = System.Drawing.Color.White
            CType(LoginViewSubMenu.FindControl("LinkButtonMisProyectos"), LinkButton).ForeColor = System.Drawing.Color.Black
        ElseIf path.Contains("Proyectos/AllProyectos.aspx") Then
            CType(LoginViewSubMenu.FindControl("LinkButtonAllProyectos"), LinkButton).BackColor = System.Drawing.Color.White
            CType(LoginViewSubMenu.FindControl("LinkButtonAllProyectos"), LinkButton).ForeColor = System.Drawing.Color.Black
        End If


    End Sub

End Class
