#Region "Imports"

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports GarviLia.Tareas

Imports System.Configuration
Imports GarviLia.Tareas.Mail

#End Region

Partial Public Class _Default3
    Inherits System.Web.UI.Page

#Region "Eventos page"
    ''' <summary>
    ''' Evento de carga de la página
    ''' Initialize event which raised before page is first loaded. Use this event to
    ''' * create dynamic controls.
    ''' * read or initialize control properties.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        ' Any failure here, including a missing CurrentUser session entry (CType of Nothing gives
        ' Nothing, so reading RecursoID throws), is shown in the master page's exception popup
        ' instead of breaking the page.
        Try

            ' Runs on every request's Init, so the session value is in place before any click or
            ' grid handler below runs.
            Session("RecursoID") = CType(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID

        Catch ex As Exception
            ' The exception type becomes the popup header and its message the body, then the
            ' nested ModalPopupExtenderPanel shows it; every handler in this class reports errors
            ' with this same three-step pattern.
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString()
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
#End Region

#Region "Eventos Controles"

    ''' <summary>
    ''' Evento click en botón de búsqueda
    '''
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBuscar.Click
        ' Starting from the per-user condition means the string is never empty, so each IIf below
        ' adds " AND ". Filling only the start-from date and Estado 3 gives "it.RecursoID =
        ' @RecursoID AND it.FechaInicio >= @FechaInicioDesde AND it.EstadoID = 3".
        Dim where As String = "it.RecursoID = @RecursoID"

        Try

            'Filtro por fecha desde
            If Not String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text) Then
                where += IIf(String.IsNullOrEmpty(where), "", " AND ")
                ' The date goes through a named WhereParameter rather than into the string. CType
                ' reads the text with the current culture; text that is not a date throws
                ' InvalidCastException, so Where is not reassigned and the Catch shows the popup.
                EntityDataSourceTareas.WhereParameters("FechaInicioDesde").DefaultValue = CType(TextBoxFechaInicioDesde.Text, Date)
                where += "it.FechaInicio >= @FechaInicioDesde"
            End If

            'Filtro por fecha hasta
            If Not String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text) Then
                where += IIf(String.IsNullOrEmpty(where), "", " AND ")
                ' Inclusive upper bound on the start date; a "hasta" earlier than the "desde"
                ' simply matches no rows.
                EntityDataSourceTareas.WhereParameters("FechaInicioHasta").DefaultValue = CType(TextBoxFechaInicioHasta.Text, Date)
                where += "it.FechaInicio <= @FechaInicioHasta"
            End If

            'Filtro por fecha desde
            If Not String.IsNullOrEmpty(TextBoxFechaFinDesde.Text) Then
                where += IIf(String.IsNullOrEmpty(where), "", " AND ")
                ' Same parameter pattern as above, but applied to FechaFin instead of FechaInicio.
                EntityDataSourceTareas.WhereParameters("FechaFinDesde").DefaultValue = CType(TextBoxFechaFinDesde.Text, Date)
                where += "it.FechaFin >= @FechaFinDesde"
            End If

            'Filtro por fecha hasta
            If Not String.IsNullOrEmpty(TextBoxFechaFinHasta.Text) Then
                where += IIf(String.IsNullOrEmpty(where), "", " AND ")
                ' Inclusive upper bound on FechaFin, passed through its own named parameter.
                EntityDataSourceTareas.WhereParameters("FechaFinHasta").DefaultValue = CType(TextBoxFechaFinHasta.Text, Date)
                where += "it.FechaFin <= @FechaFinHasta"
            End If

            ' SelectedValue is a string compared with 0 by VB's implicit conversion, so a selected
            ' value of 0 means no Estado filter. Any other value is converted with CLng and
            ' written into the string as a literal.
            If DropDownListEstado.SelectedValue <> 0 Then
                where += IIf(String.IsNullOrEmpty(where), "", " AND ")
                where += "it.EstadoID = " & CLng(DropDownListEstado.SelectedValue)
            End If

            ' Same rule as Estado: value 0 skips the filter, any other value is inlined as a Long
            ' literal.
            If DropDownListPrioridad.SelectedValue <> 0 Then
                where += IIf(String.IsNullOrEmpty(where), "", " AND ")
                where += "it.PrioridadID = " & CLng(DropDownListPrioridad.SelectedValue)
            End If

            ' Stored in ViewState so the paging and sorting handlers can put the same filter back
            ' on the data source in later postbacks.
            Me.ViewState("TareasWhere") = where

            EntityDataSourceTareas.Where = where
            EntityDataSourceTareas.DataBind()
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString()
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try


    End Sub

    ''' <summary>
    ''' Evento click en botón de resetear
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonResetear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonResetear.Click

        ' Clears only the inputs. ViewState("TareasWhere") and the data source's Where stay as
        ' they were, so the grid keeps the previous results until Buscar is pressed again.
        Try
            TextBoxFechaInicioDesde.Text = ""
            TextBoxFechaInicioHasta.Text = ""
            TextBoxFechaFinDesde.Text = ""
            TextBoxFechaFinHasta.Text = ""

            ' Index 0 is selected; the search handler skips a list's filter only when its selected
            ' value is 0.
            DropDownListEstado.SelectedIndex = 0
            DropDownListPrioridad.SelectedIndex = 0
            ' Reopens the search panel so new criteria can be entered right away.
            ModalPopupExtenderSearchPanel.Show()
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString()
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

#End Region

#Region "Eventos Grid"

    ''' <summary>
    ''' Almacenar cuando pulsa en la paginación
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewTareas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewTareas.PageIndexChanging
        Try
            ' No search yet on this page means no stored filter; fall back to showing only the
            ' current user's tasks.
            If IsNothing(Me.ViewState("TareasWhere")) Then
                Me.ViewState("TareasWhere") = "it.RecursoID=@RecursoID"
            End If
            ' Reapplied before the grid re-queries for the new page, so paging keeps the filter
            ' built in ButtonBuscar_Click.
            EntityDataSourceTareas.Where = CType(Me.ViewState("TareasWhere"), String)
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString()
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    ''' <summary>
    ''' Almacenar cuando pulsa en el sortExpession
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewTareas_Sorting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles GridViewTareas.Sorting
        Try
            ' Same fallback as in paging: without a prior search, sort only the current user's
            ' tasks.
            If IsNothing(Me.ViewState("TareasWhere")) Then
                Me.ViewState("TareasWhere") = "it.RecursoID=@RecursoID"
            End If
            ' Reapplied before the grid re-queries in the new order, so sorting does not drop the
            ' search filter.
            EntityDataSourceTareas.Where = CType(Me.ViewState("TareasWhere"), String)
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString()
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    ''' <summary>
    ''' Manejador del evento RowCreated
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewTareas_RowCreated(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles GridViewTareas.RowCreated

        'Control de excepciones genérico
        Try

            'Control de si la fila es una fila de datos
            If e.Row.RowType = DataControlRowType.DataRow And Not IsNothing(e.Row.DataItem) Then

                'Coloreado de la fila con la última Tarea tratada
                If Not IsNothing(Request.QueryString("new")) Then
                    ' DataItem is set only while the grid is data-bound, so rows rebuilt from view
                    ' state are skipped. The "new" query value wins over "upd" when both are
                    ' present, and it must parse as Long or the popup shows. Example: ?new=42
                    ' colours the row with TareaID 42 green.
                    If DataBinder.Eval(e.Row.DataItem, "TareaID") = CType(Request.QueryString("new"), Long) Then
                        e.Row.BackColor = System.Drawing.Color.Green
                    End If

                ElseIf Not IsNothing(Request.QueryString("upd")) Then
                    ' Checked only when "new" is absent; ?upd=42 colours the row with TareaID 42
                    ' orange.
                    If DataBinder.Eval(e.Row.DataItem, "TareaID") = CType(Request.QueryString("upd"), Long) Then
                        e.Row.BackColor = System.Drawing.Color.Orange
                    End If
                End If
            End If

        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString()
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    ''' <summary>
    ''' Manejador del evento RowCommand
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridViewTareas_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles GridViewTareas.RowCommand

        'Control de excepciones genérico
        Try
            ' For every command, CommandArgument carries the task's TareaID.
            Select Case e.CommandName

                Case "Modificar"
                    ' Editing happens on AddTarea.aspx, which receives the id in its TareaID query
                    ' value.
                    Response.Redirect("~/Pages/Tareas/AddTarea.aspx?TareaID=" & e.CommandArgument)

                Case "Eliminar"
                    ' Each command builds its own GestorTarea from the DaltaNoEntities connection
                    ' string.
                    Dim GTareas As New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    ' The task is loaded before deletion so its fields, and its Recurso, Fase,
                    ' Prioridad and Estado, can still fill the mail afterwards.
                    Dim t As Tarea = GTareas.ObtenerTarea(e.CommandArgument)
                    GTareas.EliminarTarea(t)
                    ' Any mail failure is caught and ignored, so the deletion, already done, is
                    ' neither undone nor reported in the popup.
                    Try
                        'Mail
                        Dim Mailer As New GestorCorreos

                        Dim Subject As String = "Se ha eliminado tu tarea referente a [" & t.Asunto & "]"

                        ' HTML body built by plain concatenation; the project appears by its
                        ' ProyectoID, and the dates use VB's default string conversion.
                        Dim Body As String = t.Recurso.Nombre & ",<br><br>Se ha eliminado tu tarea con la siguiente información:<br><br>" & _
                                                "<b>Proyecto: </b>" & t.Fase.ProyectoID & "<br>" & _
                                                "<b>Fase: </b>" & t.Fase.Nombre & "<br>" & _
                                                "<b>Prioridad: </b>" & t.Prioridad.Nombre & "<br>" & _
                                                "<b>Estado: </b>" & t.Estado.Nombre & "<br>" & _
                                                "<b>Fecha inicio: </b>" & t.FechaInicio & "<br>" & _
                                                "<b>Fecha previsión fin: </b>" & t.FechaPrevisionFin & "<br>" & _
                                                "<b>Fecha fin: </b>" & t.FechaFin & "<br>" & _
                                                "<b>Progreso: </b>" & t.Progreso & "%<br>" & _
                                                "<br><b>Asunto: </b>" & t.Asunto & "<br>" & _
                                                "<b>Observaciones: </b>" & t.Observaciones & "<br>" & _
                                                "<br>Saludos!"

                        ' The notice goes to the email of the resource the task belonged to.
                        Mailer.Enviar(t.Recurso.Email, Subject, Body)
                    Catch ex As Exception

                    End Try
                    ' Rebinding re-runs the query so the deleted row disappears from the grid.
                    GridViewTareas.DataBind()

                Case "Activar"
                    Dim GTareas As New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim t As Tarea = GTareas.ObtenerTarea(e.CommandArgument)
                    ' The task row is kept; only its IsBaja flag is cleared, and no mail is sent.
                    t.IsBaja = False
                    GTareas.ModificarTarea(t)
                    ' Rebinds so the grid shows the changed flag.
                    GridViewTareas.DataBind()

                Case "Desactivar"
                    Dim GTareas As New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim t As Tarea = GTareas.ObtenerTarea(e.CommandArgument)
                    ' Unlike Eliminar, the task is kept and only IsBaja is set; no mail is sent.
                    t.IsBaja = True
                    GTareas.ModificarTarea(t)
                    ' Rebinds so the grid shows the changed flag.
                    GridViewTareas.DataBind()
            End Select
        Catch ex As Exception
            ' Also receives failures from the Select above, such as an id that ObtenerTarea cannot
            ' resolve.
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString()
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub


#End Region

End Class
