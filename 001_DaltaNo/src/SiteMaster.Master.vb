' On page init, loads the signed-in user's resource record, shows its name and first role in the
' header, and stores it in the session; if any step fails, the exception modal opens instead.
Imports GarviLia.Recursos
Imports System.Configuration
Imports System.Web.Security

Public Partial Class Site
    Inherits System.Web.UI.MasterPage

    Private Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init

        Dim gestorRecurso As GestorRecurso = New GestorRecurso(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)

        Try
            Dim recurso As Recurso = gestorRecurso.ObtenerRecurso(Membership.GetUser(Page.User.Identity.Name).ProviderUserKey)
            labelNombre.Text = recurso.ToString()
            ' Only the first role is used, so a user with no roles throws here, after the name
            ' label is set but before the session entry is written.
            labelPerfil.Text = Roles.GetRolesForUser(Page.User.Identity.Name)(0)
            Session("CurrentUser") = recurso
        Catch ex As Exception
            MsgBoxExcepcion.cTextoCabecera = ex.GetType().ToString()

            MsgBoxExcepcion.cTextoExcepcion = ex.Message

            ' Mostramos la ventana modal con el error
            CType(MsgBoxExcepcion.FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

End Class
