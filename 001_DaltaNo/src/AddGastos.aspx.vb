' Lets the signed-in user record, edit and delete their own expense entries, each keyed by an
' expense ID plus the expense date. Page_Init stores the user's RecursoID in session before the
' other handlers read it. Page_Load fills the form for a new entry, or, when the query string
' carries GastoID and FechaGasto, reloads that entry and switches the page to edit mode. The
' grid's Modificar command redirects here with those two values, and its Eliminar command deletes
' the entry in place. Saving or modifying redirects back with only the date, which returns the
' form to new-entry mode on that day.
Imports GarviLia.Recursos.Gastos
Imports GarviLia.Recursos
Imports GarviLia.Tareas
Imports System.Configuration

Public Class AddGastos
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, postbacks included, so RecursoID is refreshed before Load, the click
    ''' handlers and the grid commands read it. If CurrentUser is missing from session, reading
    ''' RecursoID throws, and the exception is shown in the popup.
    ''' </summary>
    Private Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init
        Try
            '/Creación de variable de sesión para el control de recurso a filtrar en el GridView de gastos
            Session("RecursoID") = CType(Session("CurrentUser"), Recurso).RecursoID
        Catch ex As Exception
            ' Every handler reports failures this way: it finds the MsgBoxException control on the
            ' master page, puts the exception type name in the header and the message in the body,
            ' then opens its modal popup.
            Dim MsgBoxExcepcion As MsgBoxException = CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException)
            MsgBoxExcepcion.cTextoCabecera = ex.GetType().ToString
            MsgBoxExcepcion.cTextoExcepcion = ex.Message
            CType(MsgBoxExcepcion.FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub AddGastos_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' Only the first request fills the controls; on postbacks, view state keeps whatever
            ' the user has typed.
            If Not IsPostBack Then
                ' The date parameter comes from the redirects after saving or modifying, so the
                ' form reopens on the same day.
                If IsNothing(Request.QueryString("date")) Then
                    TextBoxFecha.Text = Today
                Else
                    TextBoxFecha.Text = Request.QueryString("date")
                End If

                If Not IsNothing(Request.QueryString("GastoID")) Then
                    'Si la página se accede en modo modificación
                    Dim GestorGastos As New GestorGasto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim GestorTareas As New GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim Gasto As Gasto = GestorGastos.ObtenerGastoRecurso(CLng(Request.QueryString("GastoID")), CDate(Request.QueryString("FechaGasto")), Session("RecursoID"))

                    TextBoxFecha.Text = Gasto.Fecha
                    ' Each list is bound before its SelectedValue is set, so the stored value is
                    ' already among its items. The order is client, then project, then expense
                    ' type. A value missing from a list raises an exception, which ends in the
                    ' popup.
                    DropDownListClientes.DataBind()
                    DropDownListClientes.SelectedValue = GestorTareas.ClienteID(Gasto.Gasto.ProyectoID)
                    DropDownListProyectos.DataBind()
                    DropDownListProyectos.SelectedValue = Gasto.Gasto.ProyectoID
                    DropDownListGastos.DataBind()
                    DropDownListGastos.SelectedValue = Gasto.Gasto.GastoID
                    CheckBoxPersonal.Checked = Gasto.IsPersonal
                    ' With the es-ES culture 12.3 becomes "012,30". Values of 1000 or more keep
                    ' all their digits, so 1234.5 becomes "1234,50".
                    TextBoxImporte.Text = Gasto.Importe.ToString("000.00")
                    TextBoxObservaciones.Text = Gasto.Observaciones

                    ' Edit mode swaps Guardar for Modificar and locks the date.
                    ' ButtonModificar_Click reloads the record with FechaGasto from the query
                    ' string, so a changed date would never be saved.
                    ButtonModificar.Visible = True
                    TextBoxFecha.Enabled = False
                    CalendarExtenderFecha.Enabled = False
                    ButtonGuardar.Visible = False
                End If
            End If
        Catch ex As Exception
            Dim MsgBoxExcepcion As MsgBoxException = CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException)
            MsgBoxExcepcion.cTextoCabecera = ex.GetType().ToString
            MsgBoxExcepcion.cTextoExcepcion = ex.Message
            CType(MsgBoxExcepcion.FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the expense-type list each time the project list is bound, so it is refreshed after
    ''' every project binding.
    ''' </summary>
    Private Sub DropDownListProyectos_DataBound(sender As Object, e As System.EventArgs) Handles DropDownListProyectos.DataBound
        Try
            DropDownListGastos.DataBind()
        Catch ex As Exception
            Dim MsgBoxExcepcion As MsgBoxException = CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException)
            MsgBoxExcepcion.cTextoCabecera = ex.GetType().ToString
            MsgBoxExcepcion.cTextoExcepcion = ex.Message
            CType(MsgBoxExcepcion.FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub


    Private Sub ButtonGuardar_Click(sender As Object, e As System.EventArgs) Handles ButtonGuardar.Click
        Dim GestorGastos As New GestorGasto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim GestorProyectoGasto As New GarviLia.Proyectos.Gastos.GestorGasto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Try
            ' Two different GestorGasto classes are used here. The project one supplies the
            ' expense type chosen in the list, and the imported one stores the user's entry. CDbl
            ' uses the current culture, so "012,30" written by Load parses back to 12.3 under
            ' es-ES.
            Dim Gasto As New Gasto(GestorProyectoGasto.ObtenerGasto(CLng(DropDownListGastos.SelectedValue)), CType(Session("CurrentUser"), Recurso), CDate(TextBoxFecha.Text), CDbl(TextBoxImporte.Text), CheckBoxPersonal.Checked, TextBoxObservaciones.Text)
            GestorGastos.AñadirGasto(Gasto)
            Response.Redirect("~/Pages/HorasGastos/AddGastos.aspx?date=" & CStr(Gasto.Fecha))
        Catch ex As Exception
            Dim MsgBoxExcepcion As MsgBoxException = CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException)
            MsgBoxExcepcion.cTextoCabecera = ex.GetType().ToString
            MsgBoxExcepcion.cTextoExcepcion = ex.Message
            CType(MsgBoxExcepcion.FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonModificar_Click(sender As Object, e As System.EventArgs) Handles ButtonModificar.Click
        Dim GestorGastos As New GestorGasto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim GestorProyectoGasto As New GarviLia.Proyectos.Gastos.GestorGasto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Try
            ' The record is reloaded from the query-string key rather than held between requests.
            ' Only the type, amount, personal flag and notes are replaced; the user and date stay
            ' as stored.
            Dim Gasto As Gasto = GestorGastos.ObtenerGastoRecurso(CLng(Request.QueryString("GastoID")), CDate(Request.QueryString("FechaGasto")), Session("RecursoID"))
            Gasto.Gasto.GastoID = CLng(DropDownListGastos.SelectedValue)
            Gasto.Importe = CDbl(TextBoxImporte.Text)
            Gasto.IsPersonal = CheckBoxPersonal.Checked
            Gasto.Observaciones = TextBoxObservaciones.Text
            GestorGastos.ModificarGasto(Gasto)
            Response.Redirect("~/Pages/HorasGastos/AddGastos.aspx?date=" & CStr(Gasto.Fecha))
        Catch ex As Exception
            Dim MsgBoxExcepcion As MsgBoxException = CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException)
            MsgBoxExcepcion.cTextoCabecera = ex.GetType().ToString
            MsgBoxExcepcion.cTextoExcepcion = ex.Message
            CType(MsgBoxExcepcion.FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonCancelar_Click(sender As Object, e As System.EventArgs) Handles ButtonCancelar.Click
        ' A bare URL drops GastoID and the date, so the page reopens in new-entry mode dated
        ' today.
        Response.Redirect("~/Pages/HorasGastos/AddGastos.aspx")
    End Sub

    Private Sub GridViewHoras_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles GridViewHoras.RowCommand
        Try
            Select Case e.CommandName
                Case "Modificar"
                    Dim MultiArg() As String
                    ' CommandArgument holds the ID and date separated by a semicolon. MultiArg(0)
                    ' is the expense ID and MultiArg(1) the date text, which CDate parses in the
                    ' delete branch.
                    MultiArg = e.CommandArgument.ToString.Split(";")
                    Response.Redirect("~/Pages/HorasGastos/AddGastos.aspx?GastoID=" & MultiArg(0) & "&FechaGasto=" & MultiArg(1))
                Case "Eliminar"
                    Dim MultiArg() As String
                    MultiArg = e.CommandArgument.ToString.Split(";")
                    Dim GestorGastos As New GestorGasto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim Gasto As Gasto = GestorGastos.ObtenerGastoRecurso(CLng(MultiArg(0)), CDate(MultiArg(1)), Session("RecursoID"))
                    GestorGastos.EliminarGasto(Gasto)
                    ' Rebinding instead of redirecting refreshes the grid on the same postback, so
                    ' the deleted row disappears while the form keeps its current values.
                    GridViewHoras.DataBind()
            End Select
        Catch ex As Exception
            Dim MsgBoxExcepcion As MsgBoxException = CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException)
            MsgBoxExcepcion.cTextoCabecera = ex.GetType().ToString
            MsgBoxExcepcion.cTextoExcepcion = ex.Message
            CType(MsgBoxExcepcion.FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
End Class
