Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Proyectos.Gastos

''' <summary>
''' Alta de un proyecto, o su modificación con ?ProyectoID=N; al modificar se mantienen también sus
''' fases, sus recursos y sus tipos de gasto.
''' </summary>
Public Class AddProyecto
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' On the first request this fills the form for a new project or, with ?ProyectoID=N, for an
    ''' existing one. Postbacks rely on view state for the form and the grids.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not IsPostBack Then
                ' Both lists are bound before anything is selected. The SelectedValue assignments
                ' below then find their items, and a stored EstadoID or ClienteID missing from a
                ' list throws ArgumentOutOfRangeException, which the popup reports.
                DropDownListEstados.DataBind()
                DropDownListClientes.DataBind()
                ' This is the start date for a new project. In edit mode the stored date
                ' overwrites it a few lines below.
                TextBoxFechaInicio.Text = Today.ToShortDateString

                If Not IsNothing(Request.QueryString("ProyectoID")) Then
                    Dim gestor As New GestorProyecto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim proyecto As Proyecto = gestor.ObtenerProyecto(CLng(Request.QueryString("ProyectoID")))

                    With proyecto
                        TextBoxNombre.Text = .Nombre
                        TextBoxDescripcion.Text = .Descripcion
                        DropDownListEstados.SelectedValue = .Estado.EstadoID
                        DropDownListClientes.SelectedValue = .Cliente.ClienteID
                        TextBoxFechaInicio.Text = .FechaInicio.ToShortDateString
                        TextBoxFechaFin.Text = .FechaFin.ToShortDateString
                        TextBoxImporte.Text = .ImporteTotal
                        ' FechaCerrado is nullable. The box stays empty for a project that is not
                        ' closed, and LeerProyecto reads an empty box back as Nothing, so the
                        ' round trip keeps it unset.
                        If .FechaCerrado.HasValue Then TextBoxFechaCerrado.Text = .FechaCerrado.Value.ToShortDateString
                        CheckBoxBaja.Checked = .IsBaja
                    End With

                    ButtonModificar.Visible = True
                    ButtonGuardar.Visible = False
                    ' Phases, resources and expense types all hang off an existing ProyectoID from
                    ' the query string. For that reason their panel and grids appear only in edit
                    ' mode.
                    PanelDetalle.Visible = True
                    ' These two grids get their DataSource assigned here and again only after
                    ' their own changes. Between those rebinds, view state keeps their rows across
                    ' postbacks.
                    CargarFases()
                    CargarGastos()
                End If
            End If
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonGuardar_Click(sender As Object, e As EventArgs) Handles ButtonGuardar.Click
        Try
            Dim gestor As New GestorProyecto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' FechaAlta is set only on creation. LeerProyecto never touches it, so editing keeps
            ' the stored date.
            Dim proyecto As New Proyecto With {.FechaAlta = Today}
            LeerProyecto(proyecto)
            ' The association and the redirect below both read proyecto.ProyectoID from this same
            ' object after the insert.
            gestor.AñadirProyecto(proyecto)

            ' Quien lo crea queda asociado al proyecto, que así aparece en Mis proyectos
            gestor.AsociarRecurso(proyecto.ProyectoID, CType(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID)

            ' The new project's ID travels to the list page as ?new=.
            Response.Redirect("~/Pages/Proyectos/Default.aspx?new=" & proyecto.ProyectoID)
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonModificar_Click(sender As Object, e As EventArgs) Handles ButtonModificar.Click
        Try
            Dim gestor As New GestorProyecto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' Editing starts from the stored project, so values the form does not hold, such as
            ' ProyectoID and FechaAlta, are saved unchanged.
            Dim proyecto As Proyecto = gestor.ObtenerProyecto(CLng(Request.QueryString("ProyectoID")))
            LeerProyecto(proyecto)
            gestor.ModificarProyecto(proyecto)

            Response.Redirect("~/Pages/Proyectos/Default.aspx?upd=" & proyecto.ProyectoID)
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Copies every form field onto the given project, so creation and editing read the form
    ''' identically. State and client are fetched as full objects by the IDs selected in the lists.
    ''' A blank or malformed date or amount throws here, before any save call, so nothing is
    ''' written.
    ''' </summary>
    Private Sub LeerProyecto(ByVal proyecto As Proyecto)
        Dim gestorEstado As New GarviLia.Definiciones.Estados.GestorEstado(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gestorCliente As New GarviLia.Definiciones.Clientes.GestorCliente(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)

        proyecto.Nombre = TextBoxNombre.Text
        proyecto.Descripcion = TextBoxDescripcion.Text
        proyecto.Estado = gestorEstado.ObtenerEstado(CLng(DropDownListEstados.SelectedValue))
        proyecto.Cliente = gestorCliente.ObtenerCliente(CLng(DropDownListClientes.SelectedValue))
        proyecto.FechaInicio = CDate(TextBoxFechaInicio.Text)
        proyecto.FechaFin = CDate(TextBoxFechaFin.Text)
        proyecto.ImporteTotal = CDbl(TextBoxImporte.Text)
        ' The field is reset first so that clearing the box on an edit removes the date. For
        ' example, a closed project whose box is emptied is saved with FechaCerrado = Nothing.
        proyecto.FechaCerrado = Nothing
        If TextBoxFechaCerrado.Text <> "" Then proyecto.FechaCerrado = CDate(TextBoxFechaCerrado.Text)
        proyecto.IsBaja = CheckBoxBaja.Checked
    End Sub

#Region "Fases"

    Private Sub CargarFases()
        Dim gestor As New GestorFase(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        ' The project is always taken from the query string, so this is only meaningful in edit
        ' mode, which is the only place it is called.
        GridViewFases.DataSource = gestor.ListarFasesPorProyecto(CLng(Request.QueryString("ProyectoID")))
        GridViewFases.DataBind()
    End Sub

    ''' <summary>Añade la fase, o modifica la que se eligió con Modificar en la lista.</summary>
    Private Sub ButtonGuardarFase_Click(sender As Object, e As EventArgs) Handles ButtonGuardarFase.Click
        Try
            Dim gestor As New GestorFase(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' ViewState("FaseID") stays Nothing until Modificar picks a row, and CLng(Nothing) is
            ' 0, so 0 means add and any other ID means update. For example, after Modificar on
            ' phase 12 the save updates phase 12. Val turns a blank Orden into 0 and "3a" into 3
            ' rather than throwing, while a blank Horas makes CDbl throw.
            Dim fase As New Fase(CLng(ViewState("FaseID")), CLng(Request.QueryString("ProyectoID")), TextBoxFaseNombre.Text, CDbl(TextBoxFaseHoras.Text), CInt(Val(TextBoxFaseOrden.Text)))
            If fase.FaseID = 0 Then gestor.AñadirFase(fase) Else gestor.ModificarFase(fase)

            ' Clearing the stored ID returns the form to add mode. Without this, the next save
            ' would overwrite the same phase again.
            ViewState("FaseID") = Nothing
            TextBoxFaseNombre.Text = ""
            TextBoxFaseHoras.Text = ""
            TextBoxFaseOrden.Text = ""
            CargarFases()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewFases_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles GridViewFases.RowCommand
        Try
            Dim gestor As New GestorFase(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' The phase is fetched before the command is looked at, so an ID with no row fails for
            ' either command and is reported in the popup.
            Dim fase As Fase = gestor.ObtenerFase(CLng(e.CommandArgument))
            Select Case e.CommandName
                Case "Modificar"
                    ' The ID is kept in view state because the edit spans a postback:
                    ' ButtonGuardarFase_Click reads it on the next click.
                    ViewState("FaseID") = fase.FaseID
                    TextBoxFaseNombre.Text = fase.Nombre
                    TextBoxFaseHoras.Text = fase.Horas
                    TextBoxFaseOrden.Text = fase.OrdenPresentacion
                Case "Eliminar"
                    gestor.EliminarFase(fase)
                    CargarFases()
            End Select
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

#End Region

#Region "Recursos"

    Private Sub ButtonAsociarRecurso_Click(sender As Object, e As EventArgs) Handles ButtonAsociarRecurso.Click
        Try
            Dim gestor As New GestorProyecto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' The list's selected value must be Guid text; anything else makes New Guid throw a
            ' FormatException.
            gestor.AsociarRecurso(CLng(Request.QueryString("ProyectoID")), New Guid(DropDownListRecursos.SelectedValue))
            ' Rebinding shows the new association at once. No DataSource is assigned to this grid
            ' in this code, unlike the phase and expense grids.
            GridViewRecursos.DataBind()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewRecursos_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles GridViewRecursos.RowCommand
        Try
            ' Only Desasociar is acted on; any other command from this grid does nothing.
            If e.CommandName = "Desasociar" Then
                Dim gestor As New GestorProyecto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                ' CommandArgument holds the resource's Guid as text, and it is removed from the
                ' project taken from the query string.
                gestor.DesasociarRecurso(CLng(Request.QueryString("ProyectoID")), New Guid(CStr(e.CommandArgument)))
                GridViewRecursos.DataBind()
            End If
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

#End Region

#Region "Tipos de gasto"

    Private Sub CargarGastos()
        Dim gestor As New GestorGasto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        ' This follows the same pattern as CargarFases, listing the expense types of the
        ' query-string project for the grid.
        GridViewGastos.DataSource = gestor.ListarGastosPorProyecto(CLng(Request.QueryString("ProyectoID")))
        GridViewGastos.DataBind()
    End Sub

    ''' <summary>Añade el tipo de gasto, o modifica el que se eligió con Modificar en la lista.</summary>
    Private Sub ButtonGuardarGasto_Click(sender As Object, e As EventArgs) Handles ButtonGuardarGasto.Click
        Try
            Dim gestor As New GestorGasto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' The same rule as for phases applies: a missing ViewState("GastoID") becomes 0 and
            ' means add. Val makes a blank or non-numeric Orden 0 instead of failing.
            Dim gasto As New Gasto(CLng(ViewState("GastoID")), CLng(Request.QueryString("ProyectoID")), TextBoxGastoNombre.Text, CInt(Val(TextBoxGastoOrden.Text)))
            If gasto.GastoID = 0 Then gestor.AñadirGasto(gasto) Else gestor.ModificarGasto(gasto)

            ' Resetting the ID and the boxes returns the form to adding, so the next save creates
            ' a new expense type.
            ViewState("GastoID") = Nothing
            TextBoxGastoNombre.Text = ""
            TextBoxGastoOrden.Text = ""
            CargarGastos()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewGastos_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles GridViewGastos.RowCommand
        Try
            Dim gestor As New GestorGasto(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
            ' As with phases, the expense type is loaded before branching, so a CommandArgument
            ' with no row is reported for either command.
            Dim gasto As Gasto = gestor.ObtenerGasto(CLng(e.CommandArgument))
            Select Case e.CommandName
                Case "Modificar"
                    ' The chosen ID waits in view state until ButtonGuardarGasto_Click turns the
                    ' save into an update.
                    ViewState("GastoID") = gasto.GastoID
                    TextBoxGastoNombre.Text = gasto.Nombre
                    TextBoxGastoOrden.Text = gasto.OrdenPresentacion
                Case "Eliminar"
                    gestor.EliminarGasto(gasto)
                    CargarGastos()
            End Select
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

#End Region

End Class
