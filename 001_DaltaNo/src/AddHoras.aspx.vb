Imports GarviLia.Horas
Imports GarviLia.Recursos
Imports GarviLia.Tareas
Imports System.Configuration

''' <summary>
''' Page where the signed-in user records hours against a task. Opened with ?HoraID=N it loads that
''' entry for editing. After each save it reloads itself on the saved date, ready for the next
''' entry.
''' </summary>
Public Class AddHoras
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, postbacks included. With no CurrentUser in the session, CType yields
    ''' Nothing and reading RecursoID throws a NullReferenceException, which the Catch shows in the
    ''' popup.
    ''' </summary>
    Private Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init
        Try
            '/Creación de variable de sesión para el control de recurso a filtrar en los GridView de horas
            Session("RecursoID") = CType(Session("CurrentUser"), Recurso).RecursoID
        Catch ex As Exception
            ' Every handler here reports errors the same way. The exception type becomes the
            ' header and its message the text of the master page's MsgBoxExcepcion, and its modal
            ' popup is shown instead of an error page.
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub AddHoras_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Runs only on the first request. On postbacks the boxes and lists keep what the user
            ' posted, so re-filling them here would overwrite the user's input.
            If Not IsPostBack Then
                ' Without ?date= the form starts on today. With it, the value is shown as
                ' received, for example the date that ButtonGuardar_Click puts in its redirect.
                If IsNothing(Request.QueryString("date")) Then
                    TextBoxFecha.Text = Today
                Else
                    TextBoxFecha.Text = Request.QueryString("date")
                End If

                ' Edit mode: the entry's stored values replace the defaults, and the date from the
                ' query string gives way to the entry's own date.
                If Not IsNothing(Request.QueryString("HoraID")) Then
                    'Si la página se accede en modo modificación: cada lista se enlaza antes de fijar su valor
                    Dim GestorHoras As New GestorHora(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim GestorTareas As New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    ' A HoraID that is not a whole number makes CLng throw, and the Catch reports
                    ' it.
                    Dim Hora As Hora = GestorHoras.ObtenerHora(CLng(Request.QueryString("HoraID")))
                    TextBoxFecha.Text = Hora.Fecha
                    DropDownListClientes.DataBind()
                    ' The hour holds no client of its own. The client is found from the project of
                    ' the task's phase, so the lists are filled walking up and then back down that
                    ' chain.
                    DropDownListClientes.SelectedValue = GestorTareas.ClienteID(Hora.Tarea.Fase.ProyectoID)
                    ' Binding Proyectos also fires DropDownListProyectos_DataBound, which rebinds
                    ' Fases and, through it, Tareas. They are bound again below once their parent
                    ' value has been selected, so each list shows the children of the right
                    ' parent.
                    DropDownListProyectos.DataBind()
                    DropDownListProyectos.SelectedValue = Hora.Tarea.Fase.ProyectoID
                    DropDownListFases.DataBind()
                    DropDownListFases.SelectedValue = Hora.Tarea.Fase.FaseID
                    DropDownListTareas.DataBind()
                    DropDownListTareas.SelectedValue = Hora.Tarea.TareaID
                    TextBoxHoras.Text = Hora.Horas
                    TextBoxObservaciones.Text = Hora.Observaciones
                    ' Swapping the buttons makes the next click update this entry instead of
                    ' adding one. ButtonModificar_Click reads HoraID again from the query string,
                    ' which stays on the postback URL.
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

    Private Sub DropDownListProyectos_DataBound(sender As Object, e As System.EventArgs) Handles DropDownListProyectos.DataBound
        'Las fases (y con ellas las tareas) siguen al proyecto cada vez que se recargan los proyectos
        DropDownListFases.DataBind()
    End Sub

    Private Sub DropDownListFases_DataBound(sender As Object, e As System.EventArgs) Handles DropDownListFases.DataBound
        DropDownListTareas.DataBind()
    End Sub

    Private Sub ButtonGuardar_Click(sender As Object, e As System.EventArgs) Handles ButtonGuardar.Click
        Try
            Dim Gestor As New GestorHora(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            Dim GestorTareas As New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' The Hora is built with ID 0 and the session user as its resource. CDate and CDbl
            ' parse with the server culture, so a blank or malformed box throws before anything is
            ' saved.
            Dim Hora As New Hora(0, CDate(TextBoxFecha.Text), GestorTareas.ObtenerTarea(CLng(DropDownListTareas.SelectedValue)), CType(Session("CurrentUser"), Recurso), CDbl(TextBoxHoras.Text), TextBoxObservaciones.Text)
            Gestor.AñadirHora(Hora)
            ' Redirecting to the page with only ?date= empties the form but keeps the day, so
            ' several entries for one date can be typed in a row.
            Response.Redirect("~/Pages/HorasGastos/AddHoras.aspx?date=" & CStr(Hora.Fecha))
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonModificar_Click(sender As Object, e As System.EventArgs) Handles ButtonModificar.Click
        Try
            Dim Gestor As New GestorHora(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            Dim GestorTareas As New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' The stored Hora is reloaded and only date, task, hours and observations are replaced
            ' from the form; its resource stays as stored.
            Dim Hora As Hora = Gestor.ObtenerHora(CLng(Request.QueryString("HoraID")))
            Hora.Fecha = CDate(TextBoxFecha.Text)
            Hora.Tarea = GestorTareas.ObtenerTarea(CLng(DropDownListTareas.SelectedValue))
            Hora.Horas = CDbl(TextBoxHoras.Text)
            Hora.Observaciones = TextBoxObservaciones.Text
            Gestor.ModificarHora(Hora)
            Response.Redirect("~/Pages/HorasGastos/AddHoras.aspx?date=" & CStr(Hora.Fecha))
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonCancelar_Click(sender As Object, e As System.EventArgs) Handles ButtonCancelar.Click
        ' With no query string the page returns to new-entry mode dated today, discarding any edit
        ' in progress.
        Response.Redirect("~/Pages/HorasGastos/AddHoras.aspx")
    End Sub

    Private Sub GridViewHoras_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles GridViewHoras.RowCommand
        Try
            Select Case e.CommandName
                Case "Modificar"
                    ' CommandArgument carries the row's HoraID, and opening the page with it
                    ' switches the form to edit mode.
                    Response.Redirect("~/Pages/HorasGastos/AddHoras.aspx?HoraID=" & e.CommandArgument)
                Case "Eliminar"
                    Dim Gestor As New GestorHora(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    ' The entry is fetched by ID and then deleted. Rebinding the grid makes the
                    ' row disappear without leaving the page.
                    Gestor.EliminarHora(Gestor.ObtenerHora(CLng(e.CommandArgument)))
                    GridViewHoras.DataBind()
            End Select
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
End Class
