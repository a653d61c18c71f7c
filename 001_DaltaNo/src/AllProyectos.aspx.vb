' Shows administrators a grid of projects backed by an EntityDataSource, with a search panel that
' builds an Entity SQL Where clause from date ranges and a status. Page_Init redirects anyone
' whose first role is not "Administrador", and it copies the current user's RecursoID into
' session. The search button saves its filter in ViewState under "ProyectosWhere", and the paging
' and sorting handlers put that filter back on the data source so the chosen filter stays in
' force. Row commands edit, delete, activate or deactivate a project through GestorProyecto and
' then rebind the grid. Every handler reports exceptions through the master page's MsgBoxExcepcion
' popup.
Imports GarviLia.Proyectos
Imports System.Configuration
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class AllProyectos
    Inherits System.Web.UI.Page

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        Dim bAdministrador As Boolean = False
        Try
            Dim aRoles As String() = Roles.GetRolesForUser(Me.Page.User.Identity.Name)
            ' Only the first role returned is compared, so a user whose "Administrador" role is
            ' listed after another role counts as a non-administrator.
            bAdministrador = Not IsNothing(aRoles) AndAlso aRoles.Length > 0 AndAlso aRoles(0).Equals("Administrador")
            ' This runs after the flag is set, so a missing CurrentUser session entry (which
            ' throws here) does not change the access decision.
            Session.Item("RecursoID") = CType(Session.Item("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
        If Not bAdministrador Then
            Response.Redirect("~/Pages/Proyectos/Default.aspx")
        End If
    End Sub

    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' The clause starts with an always-true condition, so sWhere is never empty and every
        ' later condition gets " AND ". For example, selecting only status 3 gives
        ' "it.ProyectoID<>0 AND it.EstadoID = 3".
        Dim sWhere As String = "it.ProyectoID<>0"

        Try
            'Establecemos el Where
            If Not String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text) Then
                sWhere &= IIf(String.IsNullOrEmpty(sWhere), "", " AND ")
                ' CDate parses the text with the current culture; an invalid date throws, the
                ' Catch shows the popup, and neither the Where nor ViewState is updated. This
                ' assumes a parameter with this name is declared on the data source.
                EntityDataSourceProyectos.WhereParameters("FechaInicioDesde").DefaultValue = CDate(TextBoxFechaInicioDesde.Text)
                sWhere &= "it.FechaInicio >= @FechaInicioDesde"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text) Then
                sWhere &= IIf(String.IsNullOrEmpty(sWhere), "", " AND ")
                EntityDataSourceProyectos.WhereParameters("FechaInicioHasta").DefaultValue = CDate(TextBoxFechaInicioHasta.Text)
                sWhere &= "it.FechaInicio <= @FechaInicioHasta"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaFinDesde.Text) Then
                sWhere &= IIf(String.IsNullOrEmpty(sWhere), "", " AND ")
                EntityDataSourceProyectos.WhereParameters("FechaFinDesde").DefaultValue = CDate(TextBoxFechaFinDesde.Text)
                sWhere &= "it.FechaFin >= @FechaFinDesde"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaFinHasta.Text) Then
                sWhere &= IIf(String.IsNullOrEmpty(sWhere), "", " AND ")
                EntityDataSourceProyectos.WhereParameters("FechaFinHasta").DefaultValue = CDate(TextBoxFechaFinHasta.Text)
                sWhere &= "it.FechaFin <= @FechaFinHasta"
            End If

            ' The string SelectedValue is compared numerically with 0, which means no status
            ' filter. The value is added to the clause through CLng, so a non-numeric value throws
            ' instead of reaching the query.
            If DropDownListEstado.SelectedValue <> 0 Then
                sWhere &= IIf(String.IsNullOrEmpty(sWhere), "", " AND ")
                sWhere &= "it.EstadoID = " & CLng(DropDownListEstado.SelectedValue)
            End If

            ' Paging and sorting postbacks read this value back to reapply the same filter.
            Me.ViewState("ProyectosWhere") = sWhere

            EntityDataSourceProyectos.Where = sWhere
            EntityDataSourceProyectos.DataBind()
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub ButtonResetear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResetear.Click
        Try
            'Reseteamos el filtro
            TextBoxFechaInicioDesde.Text = ""
            TextBoxFechaInicioHasta.Text = ""
            TextBoxFechaFinDesde.Text = ""
            TextBoxFechaFinHasta.Text = ""

            ' Resets the status list to its first item.
            DropDownListEstado.SelectedIndex = 0

            ' Reopens the search panel for new criteria. The grid's current filter and the
            ' ViewState copy stay as they are until Buscar is pressed again.
            ModalPopupExtenderSearchPanel.Show()
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewProyectos.PageIndexChanging
        Try
            ' Before any search has run, this falls back to the same always-true base condition
            ' that ButtonBuscar starts from.
            If IsNothing(Me.ViewState("ProyectosWhere")) Then
                Me.ViewState("ProyectosWhere") = "it.ProyectoID <> 0"
            End If
            ' Reapplies the saved clause before the grid rebinds for the new page.
            EntityDataSourceProyectos.Where = Me.ViewState("ProyectosWhere")
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_Sorting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles GridViewProyectos.Sorting
        Try
            If IsNothing(Me.ViewState("ProyectosWhere")) Then
                Me.ViewState("ProyectosWhere") = "it.ProyectoID <> 0"
            End If
            ' Does the same as the paging handler, so sorting keeps the active filter.
            EntityDataSourceProyectos.Where = Me.ViewState("ProyectosWhere")
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_RowCreated(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles GridViewProyectos.RowCreated
        Try
            ' DataItem is Nothing when rows are rebuilt from ViewState on postback, so
            ' highlighting only happens on a real data bind.
            If e.Row.RowType = DataControlRowType.DataRow And Not IsNothing(e.Row.DataItem) Then
                'Marcamos el último Proyecto agregado o modificado
                If Not IsNothing(Request.QueryString("new")) Then
                    ' CLng throws on a non-numeric query value; the exception is caught per row
                    ' and shown in the popup.
                    If DataBinder.Eval(e.Row.DataItem, "ProyectoID") = CLng(Request.QueryString("new")) Then
                        e.Row.BackColor = Drawing.Color.Green
                    End If
                ElseIf Not IsNothing(Request.QueryString("upd")) Then
                    If DataBinder.Eval(e.Row.DataItem, "ProyectoID") = CLng(Request.QueryString("upd")) Then
                        e.Row.BackColor = Drawing.Color.Orange
                    End If
                End If
            End If
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub GridViewProyectos_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles GridViewProyectos.RowCommand
        Try
            Select Case e.CommandName
                Case "Modificar"
                    ' The edit page receives the project id that was passed as the row's
                    ' CommandArgument.
                    Response.Redirect("~/Pages/Proyectos/AddProyecto.aspx?ProyectoID=" & e.CommandArgument)
                Case "Eliminar"
                    ' Each command creates its own GestorProyecto with the DaltaNoEntities
                    ' connection string and loads the project by the id in CommandArgument before
                    ' acting on it.
                    Dim gpObj As New GestorProyecto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim ProyectoObj As Proyecto = gpObj.ObtenerProyecto(CLng(e.CommandArgument))
                    gpObj.EliminarProyecto(ProyectoObj)
                    ' Rebinding makes the grid show the change straight away.
                    GridViewProyectos.DataBind()
                Case "Activar"
                    Dim gpObj As New GestorProyecto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim ProyectoObj As Proyecto = gpObj.ObtenerProyecto(CLng(e.CommandArgument))
                    ' Activate and deactivate only flip IsBaja and save; the project record itself
                    ' is kept.
                    ProyectoObj.IsBaja = False
                    gpObj.ModificarProyecto(ProyectoObj)
                    GridViewProyectos.DataBind()
                Case "Desactivar"
                    Dim gpObj As New GestorProyecto(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim ProyectoObj As Proyecto = gpObj.ObtenerProyecto(CLng(e.CommandArgument))
                    ProyectoObj.IsBaja = True
                    gpObj.ModificarProyecto(ProyectoObj)
                    GridViewProyectos.DataBind()
            End Select
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

End Class
