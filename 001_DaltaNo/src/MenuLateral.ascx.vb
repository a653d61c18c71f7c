' Shows a side menu with a calendar of the signed-in user's pending tasks, a list of the tasks
' starting on the selected day, navigation buttons and a password-change form. The calendar's
' PreRender handler loads the tasks into a shared field before rendering, so the DayRender handler
' can then color each matching day. The selection handler reloads tasks and binds the day's list,
' and Page_Load calls it once on the first request. Both handlers need a Recurso stored under the
' session key "CurrentUser".
Imports GarviLia.Tareas
Imports System.Drawing
Imports System.Web.Security
Imports System.Configuration

Public Class MenuLateral
    Inherits System.Web.UI.UserControl

    Dim gTarea As GestorTarea
    Dim listaTareas As List(Of GarviLia.Tareas.Tarea)


    ''' <summary>
    ''' Runs once for each rendered day, after PreRender has filled listaTareas. Equals compares the
    ''' full value, so a task colors a day only when its start exactly equals that day's date. The
    ''' color is the user's ColorID with "#" in front, read as an HTML color.
    ''' </summary>
    Private Sub CalendarioTareas_DayRender(sender As Object, e As DayRenderEventArgs) Handles CalendarioTareas.DayRender
        Try
            For Each tarea As GarviLia.Tareas.Tarea In listaTareas
                If e.Day.Date.Equals(tarea.FechaInicio) Then
                    e.Cell.BackColor = ColorTranslator.FromHtml("#" & CType(Session.Item("CurrentUser"), GarviLia.Recursos.Recurso).ColorID)
                End If
            Next
        Catch ex As Exception
            ' Rethrowing a new Exception keeps only the message and drops the original type and
            ' stack trace.
            Throw New Exception(ex.Message)
        End Try
    End Sub

    Private Sub CalendarioTareas_PreRender(sender As Object, e As EventArgs) Handles CalendarioTareas.PreRender
        Try
            ' The list is loaded again on each render, so the highlighted days match the data as
            ' it stands at that moment.
            gTarea = New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            listaTareas = gTarea.ListarTareasPendientesPorRecurso(CType(Session.Item("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID)
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds ListItems with the task subject as Text and TareaID as Value, keeping only tasks
    ''' whose start equals the selected date. With no matches, the list binds empty.
    ''' </summary>
    Private Sub CalendarioTareas_SelectionChanged(sender As Object, e As EventArgs) Handles CalendarioTareas.SelectionChanged
        Dim listaItems As New List(Of ListItem)
        Try
            gTarea = New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            listaTareas = gTarea.ListarTareasPendientesPorRecurso(CType(Session.Item("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID)
            For Each tarea As GarviLia.Tareas.Tarea In listaTareas
                If tarea.FechaInicio.Equals(CalendarioTareas.SelectedDate) Then
                    listaItems.Add(New ListItem(tarea.Asunto, tarea.TareaID))
                End If
            Next
            labelFechaTareas.Text = ": " & CalendarioTareas.SelectedDate
            BulletedListTareas.DataSource = listaItems
            ' These names bind to ListItem's Text and Value properties, matched without regard to
            ' case.
            BulletedListTareas.DataTextField = "text"
            BulletedListTareas.DataValueField = "value"
            BulletedListTareas.DataBind()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    Private Sub BulletedListTareas_Click(sender As Object, e As BulletedListEventArgs) Handles BulletedListTareas.Click
        ' e.Index points into Items, so Value is the TareaID bound in the selection handler. This
        ' overload ends the response at once.
        Response.Redirect("~/Pages/Tareas/AddTarea.aspx?TareaID=" & BulletedListTareas.Items(e.Index).Value)
    End Sub

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If IsPostBack = False Then
                CalendarioTareas.SelectedDate = Today
                ' The handler ignores its arguments, so passing Nothing is enough to show today's
                ' tasks on first load.
                CalendarioTareas_SelectionChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    Public Sub ButtonRecursos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Passing False lets the rest of the page lifecycle run after the redirect is set.
        Response.Redirect("~/Pages/Recursos/Default.aspx", False)
    End Sub

    Public Sub ButtonDefiniciones_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("~/Pages/Definiciones/Clientes/Default.aspx", False)
    End Sub

    Public Sub ButtonProyectos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("~/Pages/Proyectos/Default.aspx", False)
    End Sub

    Public Sub ButtonTareas_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("~/Pages/Tareas/Default.aspx", False)
    End Sub

    Public Sub ButtonHorasGastos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("~/Pages/HorasGastos/AddHoras.aspx", False)
    End Sub

    Public Sub ButtonArchivos_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("~/Pages/Archivos/AddArchivos.aspx", False)
    End Sub

    Public Sub ButtonReporting_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Response.Redirect("~/Pages/Reporting/Default.aspx", False)
    End Sub


    Private Sub ButtonGuardarPassword_Click(sender As Object, e As EventArgs) Handles ButtonGuardarPassword.Click
        Try
            Dim currentMember As MembershipUser = Membership.GetUser(Me.Page.User.Identity.Name)
            ' The confirmed text is the one saved, and it equals the new password here. A failed
            ' change throws, and the catch below shows the message encoded for JavaScript and
            ' reopens the dialog.
            If TextBoxNuevoPassword.Text.Equals(TextBoxConfirmarPassword.Text) Then
                If currentMember.ChangePassword(TextBoxPasswordAnterior.Text, TextBoxConfirmarPassword.Text) = False Then
                    Throw New Exception(Resources.Interfaz.ErrorCambioPasswords)
                End If
            Else
                ScriptManager.RegisterStartupScript(sender, sender.GetType(), "Error", "alert('" & Resources.Interfaz.ErrorConfirmarPasswords & "')", True)
                ModalPopupExtenderPerfilPanel.Show()
            End If
        Catch ex As Exception
            ScriptManager.RegisterStartupScript(sender, sender.GetType(), "Error", "alert('" & System.Web.HttpUtility.JavaScriptStringEncode(ex.Message) & "')", True)
            ModalPopupExtenderPerfilPanel.Show()
        End Try

    End Sub
End Class
