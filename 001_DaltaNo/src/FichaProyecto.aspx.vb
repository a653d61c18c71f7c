' Opens the shared Visor viewer in a popup for the project picked in DropDownListProyectos, with
' List=FichaProyecto. On Init it copies the current user's RecursoID into Session("RecursoID"). If
' either handler fails, the exception type and message are shown in the master page's
' MsgBoxExcepcion modal.
Imports GarviLia.Recursos
Imports System.Web.UI

Public Class _Default5
    Inherits System.Web.UI.Page

    Private Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
        Try
            ' Runs on every request, postbacks included. If CurrentUser is Nothing, reading
            ' RecursoID throws NullReferenceException, the Catch runs and Session("RecursoID")
            ' keeps its old value.
            Session("RecursoID") = DirectCast(Session("CurrentUser"), Recurso).RecursoID
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            ' The ModalPopupExtender sits inside the MsgBoxExcepcion control, so it is found
            ' through that control and not through the master page.
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonFiltrar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonFiltrar.Click
        Try
            ' For example, SelectedValue 12 opens
            ' Visor/Visor.aspx?List=FichaProyecto&ProyectoID=12 in an 800x500 window once the
            ' response loads in the browser. The "Visor" key stops the script from being added
            ' twice in one response.
            ScriptManager.RegisterStartupScript(sender, sender.GetType(), "Visor", "window.open('Visor/Visor.aspx?List=FichaProyecto&ProyectoID=" + Me.DropDownListProyectos.SelectedValue + "',null,'width=800px,height=500px,center=yes,resizable=no,status=false');", True)
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

End Class
