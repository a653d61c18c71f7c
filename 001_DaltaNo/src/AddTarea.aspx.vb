Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports GarviLia.Tareas

''' <summary>
''' Lets a user create a task or edit an existing one. Page_Init copies the signed-in resource's ID
''' into the session. On the first request, Page_Load binds the lists and, when a TareaID is in the
''' query string, fills the form from the stored task and swaps the save button for the modify
''' button. The dropdown handlers rebind dependent lists as selections change. Save builds a new
''' Tarea and Modify overwrites the loaded one; both persist it, email the assigned resource, and
''' redirect to the task list. Errors in each handler go to the master page's exception popup.
''' </summary>
Public Class AddTarea
    Inherits Page


    ''' <summary>
    ''' En el mètodo de carga de la pàgina primero se establece en la varible de sesion con el identificador del usuario registrado.
    ''' </summary>
    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' If Session("CurrentUser") is empty, DirectCast yields Nothing and reading RecursoID
        ' throws, so the popup is shown instead of storing an ID.
        Try
            Session("RecursoID") = DirectCast(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID
        Catch ex As Exception
            ' Every handler reports errors the same way: the master page's MsgBoxExcepcion control
            ' gets the exception type as its header and the message as its text, then its
            ' ModalPopupExtender is shown.
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Binding and filling happen only on the first GET, so values the user types survive
            ' postbacks.
            If Not IsPostBack Then
                'Se les asigna el ItemsSource al inicio y si se selecciona un cliente, este debe refrescar los proyectos
                '=======================================================================================================
                DropDownListClientes.DataSource = DirectCast(LoginViewClientes.FindControl("EntityDataSourceCliente"), EntityDataSource)
                DropDownListClientes.DataBind()
                DropDownListProyectos.DataSource = DirectCast(LoginViewProyectos.FindControl("EntityDataSourceProyecto"), EntityDataSource)
                DropDownListProyectos.DataBind()
                DropDownListRecursos.DataSource = DirectCast(LoginViewRecursos.FindControl("EntityDataSourceRecurso"), EntityDataSource)
                DropDownListRecursos.DataBind()

                ' Defaults the start date to today for new tasks; in edit mode it is overwritten
                ' with the stored date further down.
                TextBoxFechaInicio.Text = Today

                ' A TareaID in the query string switches the page into edit mode.
                If Not IsNothing(Request.QueryString("TareaID")) Then
                    Dim gestorTarea As New GestorTarea(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim tarea As Tarea = gestorTarea.ObtenerTarea(Request.QueryString("TareaID"))

                    ' The client is looked up from the project of the task's phase, because the
                    ' task itself links only to a phase.
                    DropDownListClientes.SelectedValue = gestorTarea.ClienteID(tarea.Fase.ProyectoID)
                    ' The handler is called directly so the project and resource lists are rebound
                    ' for the chosen client before a project value is selected in them.
                    DropDownListClientes_SelectedIndexChanged(Nothing, Nothing)

                    DropDownListProyectos.SelectedValue = tarea.Fase.ProyectoID
                    ' Same cascade one level down: resources are rebound for the selected project
                    ' before the resource value is set.
                    DropDownListProyectos_SelectedIndexChanged(Nothing, Nothing)
                    DropDownListFases.SelectedValue = tarea.Fase.FaseID

                    ' RecursoID is a Guid elsewhere (New Guid is used when saving), so it is
                    ' turned into text to match the list's values.
                    DropDownListRecursos.SelectedValue = tarea.Recurso.RecursoID.ToString
                    TextBoxAsunto.Text = tarea.Asunto
                    TextBoxObservaciones.Text = tarea.Observaciones
                    DropDownListPrioridades.SelectedValue = tarea.Prioridad.PrioridadID
                    CheckBoxBaja.Checked = tarea.IsBaja

                    TextBoxFechaInicio.Text = tarea.FechaInicio
                    TextBoxFechaPrevisionFin.Text = tarea.FechaPrevisionFin
                    ' FechaFin is optional; when it has no value the end-date box keeps its empty
                    ' text.
                    If Not IsNothing(tarea.FechaFin) Then
                        TextBoxFechaFin.Text = tarea.FechaFin
                    End If

                    DropDownListEstados.SelectedValue = tarea.Estado.EstadoID
                    TextBoxProgreso.Text = tarea.Progreso

                    ' ButtonModificar_Click reads TareaID from the query string again, so edit
                    ' mode relies on the postback URL keeping that parameter.
                    ButtonModificar.Visible = True
                    ButtonGuardar.Visible = False
                End If
            End If
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Changing the client rebinds both projects and resources. The resource list is rebound here
    ''' too, because it follows the project list, which has just changed.
    ''' </summary>
    Private Sub DropDownListClientes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListClientes.SelectedIndexChanged
        Try

            DropDownListProyectos.DataSource = DirectCast(LoginViewProyectos.FindControl("EntityDataSourceProyecto"), EntityDataSource)
            DropDownListProyectos.DataBind()
            DropDownListRecursos.DataSource = DirectCast(LoginViewRecursos.FindControl("EntityDataSourceRecurso"), EntityDataSource)
            DropDownListRecursos.DataBind()

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub DropDownListProyectos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListProyectos.SelectedIndexChanged
        Try
            DropDownListRecursos.DataSource = DirectCast(LoginViewRecursos.FindControl("EntityDataSourceRecurso"), EntityDataSource)
            DropDownListRecursos.DataBind()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub DropDownListEstados_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DropDownListEstados.SelectedIndexChanged
        Try
            ' The state is matched by its display text. For example, picking "Finalizada" with an
            ' empty end date sets the end date to today and progress to 100. If an end date was
            ' already typed, only the progress changes.
            If DropDownListEstados.SelectedItem.Text.Equals("Finalizada") Then
                If TextBoxFechaFin.Text.Equals("") Then
                    TextBoxFechaFin.Text = Today
                End If
                TextBoxProgreso.Text = 100
            End If
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonGuardar_Click(sender As Object, e As EventArgs) Handles ButtonGuardar.Click
        ' All managers share the "DaltaNoEntities" connection string. They are built before the
        ' Try, so only the steps after it report errors through the popup.
        Dim gestorTarea As New GestorTarea(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorFase As New GarviLia.Proyectos.Fases.GestorFase(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorRecurso As New GarviLia.Recursos.GestorRecurso(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorPrioridad As New GarviLia.Definiciones.Prioridades.GestorPrioridad(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorEstado As New GarviLia.Definiciones.Estados.GestorEstado(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorProyectos As New GarviLia.Proyectos.GestorProyecto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)

        Try
            Dim fechaFin As Nullable(Of Date)

            ' An empty end-date box means no end date. Any other text goes through CDate, and text
            ' it cannot parse throws into the popup.
            If TextBoxFechaFin.Text.Equals("") Then
                fechaFin = Nothing
            Else
                fechaFin = CDate(TextBoxFechaFin.Text)
            End If

            ' The new task is built with ID 0 from the form. Phase, resource, priority and state
            ' are fetched by the selected list values. Progress and the two required dates must
            ' parse with CInt and CDate, or the whole save fails before anything is stored.
            Dim nuevaTarea As New Tarea(0, gestorFase.ObtenerFase(DropDownListFases.SelectedValue), gestorRecurso.ObtenerRecurso(New Guid(DropDownListRecursos.SelectedValue)),
                                        TextBoxAsunto.Text, gestorPrioridad.ObtenerPrioridad(DropDownListPrioridades.SelectedValue),
                            gestorEstado.ObtenerEstado(DropDownListEstados.SelectedValue), CInt(TextBoxProgreso.Text), CDate(TextBoxFechaInicio.Text),
                            CDate(TextBoxFechaPrevisionFin.Text), CheckBoxBaja.Checked, TextBoxObservaciones.Text, fechaFin)

            ' The task is stored before any email is attempted, so a mail failure cannot undo the
            ' insert.
            gestorTarea.AñadirTarea(nuevaTarea)

            ' This inner Try swallows mail errors, so the user is still redirected after a
            ' successful save even if no email is sent.
            Try
                Dim gestorCorreos As New GarviLia.Tareas.Mail.GestorCorreos

                Dim asunto As String = "Tiene una nueva tarea referente a [" & nuevaTarea.Asunto & "]"
                ' The body is HTML assembled by concatenation; the field values go in as typed.
                ' The project name needs one more lookup because the phase holds only ProyectoID.
                Dim cuerpo As String = nuevaTarea.Recurso.Nombre & ",<br><br>" & _
                        "Tienes una nueva tarea asignada con la siguiente información:" & "<br><br>" & _
                        "<b>Proyecto: </b>" & gestorProyectos.ObtenerProyecto(nuevaTarea.Fase.ProyectoID).Nombre & "<br>" & _
                        "<b>Fase: </b>" & nuevaTarea.Fase.Nombre & "<br>" & _
                        "<b>Prioridad: </b>" & nuevaTarea.Prioridad.Nombre & "<br>" & _
                        "<b>Estado: </b>" & nuevaTarea.Estado.Nombre & "<br>" & _
                        "<b>Fecha inicio: </b>" & nuevaTarea.FechaInicio & "<br>" & _
                        "<b>Fecha previsión fin: </b>" & nuevaTarea.FechaPrevisionFin & "<br><br>" & _
                        "<b>Asunto: </b>" & nuevaTarea.Asunto & "<br>" & _
                        "<b>Observaciones: </b>" & nuevaTarea.Observaciones & "<br><br>" & _
                        "Saludos!"

                gestorCorreos.Enviar(nuevaTarea.Recurso.Email, asunto, cuerpo)
            Catch ex As Exception
                'El registro se ha añadido pero no se ha enviado el correo
            End Try

            ' The "new" parameter carries the task's TareaID as read after AñadirTarea has run.
            Response.Redirect("~/Pages/Tareas/Default.aspx?new=" & nuevaTarea.TareaID)
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Editing reloads the stored task and overwrites every editable field from the form. The
    ''' task's own ID and any fields the form does not show keep their stored values.
    ''' </summary>
    Private Sub ButtonModificar_Click(sender As Object, e As EventArgs) Handles ButtonModificar.Click
        Dim gestorTarea As New GestorTarea(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorFase As New GarviLia.Proyectos.Fases.GestorFase(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorRecurso As New GarviLia.Recursos.GestorRecurso(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorPrioridad As New GarviLia.Definiciones.Prioridades.GestorPrioridad(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorEstado As New GarviLia.Definiciones.Estados.GestorEstado(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)

        Try
            ' The task to update is identified only by the query-string TareaID, not by anything
            ' posted in the form.
            Dim tarea As Tarea = gestorTarea.ObtenerTarea(Request.QueryString("TareaID"))
            tarea.Fase = gestorFase.ObtenerFase(DropDownListFases.SelectedValue)
            tarea.Recurso = gestorRecurso.ObtenerRecurso(New Guid(DropDownListRecursos.SelectedValue))
            tarea.Asunto = TextBoxAsunto.Text
            tarea.Observaciones = TextBoxObservaciones.Text
            tarea.Prioridad = gestorPrioridad.ObtenerPrioridad(DropDownListPrioridades.SelectedValue)
            tarea.IsBaja = CheckBoxBaja.Checked
            tarea.FechaInicio = CDate(TextBoxFechaInicio.Text)
            tarea.FechaPrevisionFin = CDate(TextBoxFechaPrevisionFin.Text)
            ' Clearing the end-date box removes a previously stored end date, mirroring the
            ' empty-text rule used when saving.
            If TextBoxFechaFin.Text.Equals("") Then
                tarea.FechaFin = Nothing
            Else
                tarea.FechaFin = CDate(TextBoxFechaFin.Text)
            End If

            tarea.Estado = gestorEstado.ObtenerEstado(DropDownListEstados.SelectedValue)
            tarea.Progreso = CInt(TextBoxProgreso.Text)

            ' Persisting comes first; as on save, the email below is best-effort and its failure
            ' does not block the redirect.
            gestorTarea.ModificarTarea(tarea)

            Try
                Dim gestorCorreos As New GarviLia.Tareas.Mail.GestorCorreos

                Dim asunto As String = "Se ha modificado su tarea referente a [" & tarea.Asunto & "]"
                ' Unlike the creation email, this one lists no field values and asks the resource
                ' to check the application.
                Dim cuerpo As String = tarea.Recurso.Nombre & ",<br><br>" & _
                            "Se ha modificado tu tarea, revisa los nuevos datos desde la aplicación.<br><br>Saludos!"

                gestorCorreos.Enviar(tarea.Recurso.Email, asunto, cuerpo)
            Catch ex As Exception
                'El registro se ha modificado pero no se ha enviado el correo
            End Try

            ' The "upd" parameter tells the task list which task was just modified.
            Response.Redirect("~/Pages/Tareas/Default.aspx?upd=" & tarea.TareaID)

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
End Class
