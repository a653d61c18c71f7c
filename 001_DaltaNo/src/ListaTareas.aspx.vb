' Filters the task list and opens it in a popup viewer. On init, the logged-in resource's ID is
' copied into session. The two "all" checkboxes enable or disable the project, client and resource
' dropdowns. The filter button turns the chosen filters into a query string for Visor.aspx. Every
' handler catches any exception and shows its type and message in the master page's
' MsgBoxExcepcion popup.
Imports System.Web.UI
Imports GarviLia.Recursos

Public Class ListaTareas
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init
        ' If Session("CurrentUser") is empty, DirectCast yields Nothing and reading RecursoID
        ' throws, so the error popup appears and RecursoID is not stored.
        Try

            'Cargamos el recursoID propio en una variable de sesion
            Session("RecursoID") = DirectCast(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID

        Catch ex As Exception
            ' The master page must hold a MsgBoxExcepcion control with a ModalPopupExtenderPanel
            ' child, or these lines throw from inside the Catch.
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonFiltrar_Click(sender As Object, e As System.EventArgs) Handles ButtonFiltrar.Click
        ' Each included filter adds "name=value&", and only PrioridadID is added without the
        ' ampersand. For example, project 7 and state 2 give "ProyectoID=7&EstadoID=2&".
        Dim parametros As String = ""
        Try
            ' Project and resource filters follow the "all" checkboxes, not the dropdowns' Enabled
            ' state. Dates are added when their box is non-empty, and state and priority when a
            ' value is selected.
            If CheckBoxProyectosTodos.Checked = False Then
                parametros = parametros & "ProyectoID=" & DropDownListProyectos.SelectedValue & "&"
            End If
            If CheckBoxRecursosTodos.Checked = False Then
                parametros = parametros & "Responsable=" & DropDownListRecursos.SelectedValue & "&"
            End If
            If String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text) = False Then
                parametros = parametros & "FechaInicioDesde=" & TextBoxFechaInicioDesde.Text & "&"
            End If
            If String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text) = False Then
                parametros = parametros & "FechaInicioHasta=" & TextBoxFechaInicioHasta.Text & "&"
            End If
            If String.IsNullOrEmpty(TextBoxFechaFinDesde.Text) = False Then
                parametros = parametros & "FechaFinDesde=" & TextBoxFechaFinDesde.Text & "&"
            End If
            If String.IsNullOrEmpty(TextBoxFechaFinHasta.Text) = False Then
                parametros = parametros & "FechaFinHasta=" & TextBoxFechaFinHasta.Text & "&"
            End If
            If String.IsNullOrEmpty(TextBoxFechaPrevisionFinDesde.Text) = False Then
                parametros = parametros & "FechaPrevisionDesde=" & TextBoxFechaPrevisionFinDesde.Text & "&"
            End If
            If String.IsNullOrEmpty(TextBoxFechaPrevisionFinHasta.Text) = False Then
                parametros = parametros & "FechaPrevisionHasta=" & TextBoxFechaPrevisionFinHasta.Text & "&"
            End If
            If String.IsNullOrEmpty(DropDownListEstado.SelectedValue) = False Then
                parametros = parametros & "EstadoID=" & DropDownListEstado.SelectedValue & "&"
            End If
            If String.IsNullOrEmpty(DropDownListPrioridades.SelectedValue) = False Then
                parametros = parametros & "PrioridadID=" & DropDownListPrioridades.SelectedValue
            End If

            ' The parameters are escaped only for the JavaScript string literal. With no filters,
            ' the URL ends in "List=ListaTareas&". The script runs when the page reloads after the
            ' postback.
            ScriptManager.RegisterStartupScript(sender, sender.GetType, "Visor", "window.open('Visor/Visor.aspx?List=ListaTareas&" & System.Web.HttpUtility.JavaScriptStringEncode(parametros) & "',null,'width=800px,height=500px,center=yes,resizable=no,status=false');", True)

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub CheckBoxProyectosTodos_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxProyectosTodos.CheckedChanged
        Try
            ' Checking "all projects" disables the client and project dropdowns. The client value
            ' is never used in the query string.
            If CheckBoxProyectosTodos.Checked = True Then
                Me.DropDownListClientes.Enabled = False
                Me.DropDownListProyectos.Enabled = False
            Else
                Me.DropDownListClientes.Enabled = True
                Me.DropDownListProyectos.Enabled = True
            End If

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub CheckBoxRecursosTodos_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxRecursosTodos.CheckedChanged
        Try
            ' Disabling the dropdown does not drop the filter; ButtonFiltrar_Click omits
            ' Responsable by reading this checkbox.
            If CheckBoxRecursosTodos.Checked = True Then
                DropDownListRecursos.Enabled = False
            Else
                DropDownListRecursos.Enabled = True
            End If
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
End Class
