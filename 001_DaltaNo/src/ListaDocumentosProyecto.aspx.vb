' Web page that, at init, copies the logged-in user's RecursoID into session, and on filter click
' opens a popup viewer listing the selected project's documents. Either handler's exception is
' shown in the master page's modal exception box.
Imports System.Web.UI

Public Class ListaDocumentosProyecto
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        Try
            ' If Session("CurrentUser") is empty or not a Recurso, this line throws and the catch
            ' reports it instead of failing the page.
            Session("RecursoID") = CType(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID
        Catch ex As Exception
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    Private Sub ButtonFiltrar_Click(sender As Object, e As EventArgs) Handles ButtonFiltrar.Click
        Try
            ' The script runs in the browser after the postback returns, opening the viewer with
            ' the dropdown's selected value as ProyectoID.
            ScriptManager.RegisterStartupScript(sender, sender.GetType(), "Visor", "window.open('Visor/Visor.aspx?List=ListaDocumentos&ProyectoID=" & DropDownListProyectos.SelectedValue & "',null,'width=800px,height=500px,center=yes,resizable=no,status=false');", True)
        Catch ex As Exception
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub
End Class
