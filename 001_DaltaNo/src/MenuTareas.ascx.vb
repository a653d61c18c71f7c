' Highlights the task submenu entry for the current page in white and black, picking it by
' substring match on the request path. Only the first matching branch runs.
Imports System.Web.UI.WebControls

Partial Public Class MenuTareas
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Only the path is compared, so the query string has no effect here.
        Dim url As String = Request.Url.AbsolutePath

        If url.Contains("Tareas/Default.aspx") Then
            ' The links sit inside the LoginView's displayed template, so each one is looked up by
            ' ID with FindControl and cast to LinkButton, once per colour property set.
            CType(LoginViewSubMenu.FindControl("LinkButtonMisTareas"), LinkButton).BackColor = Drawing.Color.White
            CType(LoginViewSubMenu.FindControl("LinkButtonMisTareas"), LinkButton).ForeColor = Drawing.Color.Black

        ElseIf url.Contains("Tareas/TareasEquipo.aspx") Then
            CType(LoginViewSubMenu.FindControl("LinkButtonTareasEquipo"), LinkButton).BackColor = Drawing.Color.White
            CType(LoginViewSubMenu.FindControl("LinkButtonTareasEquipo"), LinkButton).ForeColor = Drawing.Color.Black

        ElseIf url.Contains("Tareas/ListaTareas.aspx") Then
            CType(LoginViewSubMenu.FindControl("LinkButtonListaTareas"), LinkButton).BackColor = Drawing.Color.White
            CType(LoginViewSubMenu.FindControl("LinkButtonListaTareas"), LinkButton).ForeColor = Drawing.Color.Black
        End If

    End Sub
End Class
