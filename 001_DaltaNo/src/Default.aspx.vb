' Code-behind for a page that lists the current user's projects in a grid bound to an entity data
' source and lets the user filter, page, sort, edit, delete and toggle active state. Page_Init
' copies the logged-in resource's ID into session before the event handlers run. The search button
' builds a Where clause and keeps it in ViewState, and the paging and sorting handlers read it
' back so later postbacks keep the same filter. Every handler catches exceptions and shows the
' type and message in a modal popup found on the master page.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports GarviLia.Proyectos

Public Class _Default4
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        Try
            ' Runs on every request, before the click and grid handlers. If there is no
            ' CurrentUser in session, CType yields Nothing and reading RecursoID throws, which
            ' lands in the popup below.
            Session("RecursoID") = CType(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID
        Catch ex As Exception
            ' The control is looked up by ID on the master page. The same three-line error display
            ' is repeated in each handler.
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString()
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click
        ' The filter always starts with the resource restriction, so cWhere is never empty. Each
        ' filter added below is therefore joined with " AND ".
        Dim cWhere As String = "it.RecursoID=@RecursoID"

        Try
            If (Not String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text)) Then
                cWhere &= IIf(String.IsNullOrEmpty(cWhere), "", " AND ")
                ' CDate parses with the current culture. Text that is not a date throws here, and
                ' the Where clause on the data source stays as it was.
                EntityDataSourceProyectos.WhereParameters("FechaInicioDesde").DefaultValue = CDate(TextBoxFechaInicioDesde.Text)
                cWhere &= "it.FechaInicio >= @FechaInicioDesde"
            End If

            If (Not String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text)) Then
                cWhere &= IIf(String.IsNullOrEmpty(cWhere), "", " AND ")
                EntityDataSourceProyectos.WhereParameters("FechaInicioHasta").DefaultValue = CDate(TextBoxFechaInicioHasta.Text)
                cWhere &= "it.FechaInicio <= @FechaInicioHasta"
            End If

            If (Not String.IsNullOrEmpty(TextBoxFechaFinDesde.Text)) Then
                cWhere &= IIf(String.IsNullOrEmpty(cWhere), "", " AND ")
                EntityDataSourceProyectos.WhereParameters("FechaFinDesde").DefaultValue = CDate(TextBoxFechaFinDesde.Text)
                cWhere &= "it.FechaFin >= @FechaFinDesde"
            End If

            If (Not String.IsNullOrEmpty(TextBoxFechaFinHasta.Text)) Then
                cWhere &= IIf(String.IsNullOrEmpty(cWhere), "", " AND ")
                EntityDataSourceProyectos.WhereParameters("FechaFinHasta").DefaultValue = CDate(TextBoxFechaFinHasta.Text)
                cWhere &= "it.FechaFin <= @FechaFinHasta"
            End If

            ' A selected value of 0 means no status filter. The string is converted for the
            ' comparison, so a non-numeric value throws and is caught.
            If (DropDownListEstado.SelectedValue <> 0) Then
                cWhere &= IIf(String.IsNullOrEmpty(cWhere), "", " AND ")


                ' The status is put into the clause as a literal after CLng, not as a parameter.
                ' For example, with only FechaFinDesde filled and status 3, the clause is
                ' "it.RecursoID=@RecursoID AND it.FechaFin >= @FechaFinDesde AND it.EstadoID = 3".
                cWhere &= "it.EstadoID = " & CLng(DropDownListEstado.SelectedValue)
            End If

            ' Kept in ViewState so the paging and sorting handlers can set the same clause on
            ' later postbacks.
            Me.ViewState("ProyectosWhere") = cWhere
            EntityDataSourceProyectos.Where = cWhere
            EntityDataSourceProyectos.DataBind()

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString()
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the criteria and reopens the search popup so new values can be entered. It does not
    ''' rebind the grid or clear the stored ViewState filter.
    ''' </summary>
    Private Sub ButtonResetear_Click(sender As Object, e As EventArgs) Handles ButtonResetear.Click
        Try
            TextBoxFechaInicioDesde.Text = ""
            TextBoxFechaInicioHasta.Text = ""
            TextBoxFechaFinDesde.Text = ""
            TextBoxFechaFinHasta.Text = ""
            DropDownListEstado.SelectedIndex = 0

            ModalPopupExtenderSearchPanel.Show()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString()
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles GridViewProyectos.PageIndexChanging
        Try
            ' Falls back to the resource-only clause when no search has run yet. The grid then
            ' pages over the same rows the user currently sees.
            If (IsNothing(Me.ViewState("ProyectosWhere"))) Then Me.ViewState("ProyectosWhere") = "it.RecursoID=@RecursoID"
            EntityDataSourceProyectos.Where = Me.ViewState("ProyectosWhere")
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString()
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_Sorting(sender As Object, e As GridViewSortEventArgs) Handles GridViewProyectos.Sorting
        Try
            ' Same fallback as in paging, so a sort does not drop the active filter.
            If (IsNothing(Me.ViewState("ProyectosWhere"))) Then Me.ViewState("ProyectosWhere") = "it.RecursoID=@RecursoID"
            EntityDataSourceProyectos.Where = Me.ViewState("ProyectosWhere")
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString()
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_RowCreated(sender As Object, e As GridViewRowEventArgs) Handles GridViewProyectos.RowCreated
        Try
            ' DataItem is only set while the grid is data-bound. Rows rebuilt from ViewState on a
            ' postback are skipped.
            If ((e.Row.RowType = DataControlRowType.DataRow) And (Not IsNothing(e.Row.DataItem))) Then
                ' When both query keys are present, "new" wins and "upd" is ignored. A matching
                ' new project is shown green and an updated one orange. A non-numeric value throws
                ' on conversion and is caught.
                If (Not IsNothing(Request.QueryString("new"))) Then
                    If (DataBinder.Eval(e.Row.DataItem, "ProyectoID") = CType(Request.QueryString("new"), Long)) Then e.Row.BackColor = Drawing.Color.Green
                ElseIf (Not IsNothing(Request.QueryString("upd"))) Then
                    If (DataBinder.Eval(e.Row.DataItem, "ProyectoID") = CType(Request.QueryString("upd"), Long)) Then e.Row.BackColor = Drawing.Color.Orange
                End If
            End If

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString()
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles GridViewProyectos.RowCommand
        Dim oGestor As GestorProyecto
        Dim oProyecto As Proyecto

        Try
            ' CommandArgument carries the project ID for every command handled here.
            Select Case e.CommandName

                Case "Modificar"
                    Response.Redirect("~/Pages/Proyectos/AddProyecto.aspx?ProyectoID=" & e.CommandArgument)

                Case "Eliminar"
                    ' Each command creates its own manager from the named connection string, loads
                    ' the project by ID and then acts on it.
                    oGestor = New GestorProyecto(Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    oProyecto = oGestor.ObtenerProyecto(e.CommandArgument)
                    oGestor.EliminarProyecto(oProyecto)

                    ' Rebinding refreshes the grid so the deleted or changed row shows its new
                    ' state right away.
                    GridViewProyectos.DataBind()

                Case "Activar"
                    oGestor = New GestorProyecto(Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    oProyecto = oGestor.ObtenerProyecto(e.CommandArgument)

                    ' Activating and deactivating only flip IsBaja and save it: False makes the
                    ' project active, and True in the next case deactivates it.
                    oProyecto.IsBaja = False
                    oGestor.ModificarProyecto(oProyecto)

                    GridViewProyectos.DataBind()

                Case "Desactivar"
                    oGestor = New GestorProyecto(Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    oProyecto = oGestor.ObtenerProyecto(e.CommandArgument)

                    oProyecto.IsBaja = True
                    oGestor.ModificarProyecto(oProyecto)

                    GridViewProyectos.DataBind()
            End Select


        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString()
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
End Class
