Imports System.Web.UI.WebControls
Imports System.Data.Objects.SqlClient
Imports GarviLia.Tareas
Imports GarviLia.Recursos
Imports GarviLia.Tareas.Mail
Imports System.Web.Security
Imports System.Data.Entity

Public Class TareasEquipo
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Inicializaciones de los controles de la interfaz.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init

        'En el caso del jefe de proyectos sólo podrá visualizar 
        'tareas de proyectos en los que este cualificado como Jefe de Proyecto
        Dim vRoles As String() = Roles.GetRolesForUser(Me.Page.User.Identity.Name)
        If vRoles Is Nothing OrElse vRoles.Length = 0 OrElse Not ((vRoles(0).Equals("Administrador")) Or (vRoles(0).Equals("Jefe de proyecto"))) Then
            Response.Redirect("~/Pages/Tareas/Default.aspx")
        End If

        Try
            Session("RecursoID") = CType(Session("CurrentUser"), Recurso).RecursoID

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

    Private Sub TareasEquipo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            If Not IsPostBack Then

                'Obtenemos los proyectos en los que está cualificado como Jefe de Proyecto
                DropDownListProyectos.DataSource = CType(LoginViewProyectos.FindControl("EntityDataSourceProyecto"), EntityDataSource)
                DropDownListProyectos.DataBind()

            End If

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

    ''' <summary>
    ''' Elaboración de la condición Where en función de los parámetros introducidos para su búsqueda.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click

        Dim vCadenaSearch As String = "it.ProyectoID=@ProyectoID"

        Try
            'ON-DEMAND Where Expressions and Query Parameters
            'Para que el control EntityDataSource contemple la condición Where es necesario interactuar directamente
            'con la propiedad Where del control EntityDataSource.

            'Comprobamos si hay algún criterio de filtrado en el campo FechaInicioDesde
            If Not String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text) Then

                vCadenaSearch &= IIf(String.IsNullOrEmpty(vCadenaSearch), "", " AND ")

                EntityDataSourceTareas.WhereParameters("FechaInicioDesde").DefaultValue = CType(TextBoxFechaInicioDesde.Text, Date)
                vCadenaSearch &= "it.FechaInicio >= @FechaInicioDesde"

            End If

            'Comprobamos si hay algún criterio de filtrado en el campo FechaInicioHasta
            If Not String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text) Then

                vCadenaSearch &= IIf(String.IsNullOrEmpty(vCadenaSearch), "", " AND ")

                EntityDataSourceTareas.WhereParameters("FechaInicioHasta").DefaultValue = CType(TextBoxFechaInicioHasta.Text, Date)
                vCadenaSearch &= "it.FechaInicio <= @FechaInicioHasta"

            End If

            'Comprobamos si hay algún criterio de filtrado en el campo FechaFinDesde
            If Not String.IsNullOrEmpty(TextBoxFechaFinDesde.Text) Then

                vCadenaSearch &= IIf(String.IsNullOrEmpty(vCadenaSearch), "", " AND ")

                EntityDataSourceTareas.WhereParameters("FechaFinDesde").DefaultValue = CType(TextBoxFechaFinDesde.Text, Date)
                vCadenaSearch &= "it.FechaFin >= @FechaFinDesde"

            End If

            'Comprobamos si hay algún criterio de filtrado en el campo FechaFinHasta
            If Not String.IsNullOrEmpty(TextBoxFechaFinHasta.Text) Then

                vCadenaSearch &= IIf(String.IsNullOrEmpty(vCadenaSearch), "", " AND ")

                EntityDataSourceTareas.WhereParameters("FechaFinHasta").DefaultValue = CType(TextBoxFechaFinHasta.Text, Date)
                vCadenaSearch &= "it.FechaFin <= @FechaFinHasta"

            End If

            'Comprobamos si hay algún criterio de filtrado en el campo Estado
            '0 = Opción Todos
            If CType(DropDownListEstado.SelectedValue, Double) <> 0 Then

                vCadenaSearch &= IIf(String.IsNullOrEmpty(vCadenaSearch), "", " AND ")
                vCadenaSearch &= "it.EstadoID = " & CLng(DropDownListEstado.SelectedValue)

            End If

            'Comprobamos si hay algún criterio de filtrado en el campo Prioridad
            '0 = Opción Todos
            If CType(DropDownListPrioridad.SelectedValue, Double) <> 0 Then

                vCadenaSearch &= IIf(String.IsNullOrEmpty(vCadenaSearch), "", " AND ")
                vCadenaSearch &= "it.PrioridadID = " & CLng(DropDownListPrioridad.SelectedValue)

            End If

            'Almacenamos la condición Where para su utilización en el Sort de las columnas
            ViewState("TareasEquipoWhere") = vCadenaSearch

            EntityDataSourceTareas.Where = vCadenaSearch
            EntityDataSourceTareas.DataBind()

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

    ''' <summary>
    ''' Resetea los criterios de búsqueda introducidos por el usuario en los controles de la ventana de filtrado
    ''' </summary>
    Private Sub ButtonResetear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResetear.Click

        Try

            TextBoxFechaInicioDesde.Text = ""
            TextBoxFechaInicioHasta.Text = ""
            TextBoxFechaFinDesde.Text = ""
            TextBoxFechaFinHasta.Text = ""
            DropDownListEstado.SelectedIndex = 0
            DropDownListPrioridad.SelectedIndex = 0

            'El evento Click hace un postback a la página,
            'es necesario visualizar de nuevo el panel modal.
            ModalPopupExtenderSearchPanel.Show()

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

    ''' <summary>
    ''' Recuperamos nuevamente la condición Where almacenada
    ''' por si el usuario cambia de página en el grid
    ''' </summary>
    Private Sub GridViewTareas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewTareas.PageIndexChanging

        Try

            If IsNothing(ViewState("TareasEquipoWhere")) Then ViewState("TareasEquipoWhere") = "it.ProyectoID=@ProyectoID"
            EntityDataSourceTareas.Where = CType(ViewState("TareasEquipoWhere"), String)

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

    ''' <summary>
    ''' Recuperamos nuevamente la condición Where almacenada
    ''' por si el usuario hace click en la cabecera para ordenar
    ''' </summary>
    Private Sub GridViewTareas_Sorting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles GridViewTareas.Sorting

        Try

            If IsNothing(ViewState("TareasEquipoWhere")) Then ViewState("TareasEquipoWhere") = "it.ProyectoID=@ProyectoID"
            EntityDataSourceTareas.Where = CType(ViewState("TareasEquipoWhere"), String)

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

    ''' <summary>
    ''' Resalta la última tarea creada, o modificada, en el grid.
    ''' </summary>
    Private Sub GridViewTareas_RowCreated(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles GridViewTareas.RowCreated

        Try
            If e.Row.RowType = DataControlRowType.DataRow And Not IsNothing(e.Row.DataItem) Then

                If Not IsNothing(Request.QueryString("new")) Then
                    'Si se detecta la línea insertada por el usuario la resaltamos
                    If DataBinder.Eval(e.Row.DataItem, "TareaID") = CType(Request.QueryString("new"), Long) Then e.Row.BackColor = Drawing.Color.Green

                ElseIf Not IsNothing(Request.QueryString("upd")) Then
                    'Si se detecta la línea modificada por el usuario la resaltamos
                    If DataBinder.Eval(e.Row.DataItem, "TareaID") = CType(Request.QueryString("upd"), Long) Then e.Row.BackColor = Drawing.Color.Orange

                End If

            End If

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

    ''' <summary>
    ''' Procesado de los comandos de edición disponibles en el Gridview.
    ''' </summary>
    Private Sub GridViewTareas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles GridViewTareas.RowCommand

        Try

            Select Case e.CommandName

                Case "Modificar"

                    'Ir a la página del detalle de la tarea para su modificación
                    Response.Redirect("~/Pages/Tareas/AddTarea.aspx?TareaID=" & e.CommandArgument)

                Case "Eliminar"
                    Dim gestorTareas As New GestorTarea(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim tarea As Tarea = gestorTareas.ObtenerTarea(CType(e.CommandArgument, Long))
                    gestorTareas.EliminarTarea(tarea)
                    Try
                        'Notificamos el cambio vía mail
                        Dim correo As New GestorCorreos()
                        Dim asunto = "Se ha eliminado tu tarea referente a [" & tarea.Asunto & "]"
                        Dim contenido = tarea.Recurso.Nombre & ",<br><br>" & _
                        "Se ha eliminado tu tarea con la siguiente información:<br><br>" & _
                        "<b>Proyecto: </b>" & tarea.Fase.ProyectoID & "<br>" & _
                        "<b>Fase: </b>" & tarea.Fase.Nombre & "<br>" & _
                        "<b>Prioridad: </b>" & tarea.Prioridad.Nombre & "<br>" & _
                        "<b>Estado: </b>" & tarea.Estado.Nombre & "<br>" & _
                        "<b>Fecha inicio: </b>" & tarea.FechaInicio & "<br>" & _
                        "<b>Fecha previsión fin: </b>" & tarea.FechaPrevisionFin & "<br>" & _
                        "<b>Fecha fin: </b>" & tarea.FechaFin & "<br>" & _
                        "<b>Progreso: </b>" & tarea.Progreso & "%<br><br>" & _
                        "<b>Asunto: </b>" & tarea.Asunto & "<br>" & _
                        "<b>Observaciones: </b>" & tarea.Observaciones & "<br><br>" & _
                        "Saludos!"
                        correo.Enviar(tarea.Recurso.Email, asunto, contenido)
                    Catch ex As Exception
                        'Silently fail
                    End Try
                    GridViewTareas.DataBind()

                Case "Activar"

                    'Modificar la tarea con BajaLogica=False 
                    'y refrescamos el grid para que se actualice la columna estado.
                    Dim gestorTareas As New GestorTarea(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim vTarea As Tarea = gestorTareas.ObtenerTarea(CType(e.CommandArgument, Long))
                    vTarea.IsBaja = False
                    gestorTareas.ModificarTarea(vTarea)
                    GridViewTareas.DataBind()

                Case "Desactivar"

                    'Modificar la tarea con BajaLogica=True
                    'y refrescamos el grid para que se actualice la columna estado.
                    Dim gestorTareas As New GestorTarea(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim vTarea As Tarea = gestorTareas.ObtenerTarea(CType(e.CommandArgument, Long))
                    vTarea.IsBaja = True
                    gestorTareas.ModificarTarea(vTarea)
                    GridViewTareas.DataBind()

            End Select

        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()

        End Try

    End Sub

End Class
