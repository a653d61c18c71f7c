' Lets the signed-in user pick task filters and opens a report viewer in a new window with those
' filters passed on the query string. At page init the current user's resource ID is copied from
' the session user into its own session entry, which the filter button later reads as the required
' Responsable value. A checkbox switches between all projects and one project by enabling or
' disabling the client and project lists. Every handler catches exceptions and shows the type and
' message in a modal dialog from the master page.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class ListaTareas1
    Inherits System.Web.UI.Page


    Private Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init
        Try

            ' If no CurrentUser is in session, the cast yields Nothing, reading RecursoID throws,
            ' and the error goes to the dialog below.
            Session.Item("RecursoID") = CType(Session.Item("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID

        Catch ex As Exception
            ' The master page must contain a MsgBoxExcepcion control holding a
            ' ModalPopupExtenderPanel, or the lookups here fail inside the Catch.
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a key=value string joined by "&amp;", adding each optional filter only when it has a
    ''' value, then opens the viewer with it.
    ''' </summary>
    Private Sub ButtonFiltrar_Click(sender As Object, e As System.EventArgs) Handles ButtonFiltrar.Click
        Dim cParametros As String = ""
        Try
            ' When all projects is checked, ProyectoID is left out, so the report is not limited
            ' to one project.
            If CheckBoxProyectosTodos.Checked = False Then
                cParametros = cParametros + "ProyectoID=" + DropDownListProyectos.SelectedValue + "&"
            End If

            ' Always sent, and it depends on Page_Init having stored RecursoID; if that entry is
            ' missing, ToString throws.
            cParametros = cParametros + "Responsable=" + Session("RecursoID").ToString & "&"

            If Not String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text) Then
                cParametros = cParametros + "FechaInicioDesde=" + TextBoxFechaInicioDesde.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text) Then
                cParametros = cParametros + "FechaInicioHasta=" + TextBoxFechaInicioHasta.Text & "&"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaFinDesde.Text) Then
                cParametros = cParametros + "FechaFinDesde=" + TextBoxFechaFinDesde.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaFinHasta.Text) Then
                cParametros = cParametros + "FechaFinHasta=" + TextBoxFechaFinHasta.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaPrevisionFinDesde.Text) Then
                cParametros = cParametros + "FechaPrevisionDesde=" + TextBoxFechaPrevisionFinDesde.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaPrevisionFinHasta.Text) Then
                cParametros = cParametros + "FechaPrevisionHasta=" + TextBoxFechaPrevisionFinHasta.Text & "&"
            End If

            If Not String.IsNullOrEmpty(DropDownListEstado.SelectedValue) Then
                cParametros = cParametros + "EstadoID=" + DropDownListEstado.SelectedValue & "&"
            End If

            If Not String.IsNullOrEmpty(DropDownListPrioridades.SelectedValue) Then
                ' Only this last pair has no trailing "&". Example: project 5, user 12, status 3,
                ' no priority gives "ProyectoID=5&Responsable=12&EstadoID=3&".
                cParametros = cParametros + "PrioridadID=" + DropDownListPrioridades.SelectedValue
            End If

            ' JavaScriptStringEncode escapes the values so they fit inside the single-quoted
            ' script literal. The "Visor" key sets the registered script's key.
            ScriptManager.RegisterStartupScript(sender, sender.GetType, "Visor", "window.open('../Reporting/Visor/Visor.aspx?List=ListaTareas&" + System.Web.HttpUtility.JavaScriptStringEncode(cParametros) + "',null,'width=800px,height=500px,center=yes,resizable=no,status=false');", True)

        Catch ex As Exception
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Disables both lists while all projects is checked, which matches the filter button skipping
    ''' ProyectoID in that case.
    ''' </summary>
    Private Sub CheckBoxProyectosTodos_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxProyectosTodos.CheckedChanged
        Try
            If CheckBoxProyectosTodos.Checked Then
                DropDownListClientes.Enabled = False
                DropDownListProyectos.Enabled = False
            Else
                DropDownListClientes.Enabled = True
                DropDownListProyectos.Enabled = True
            End If
        Catch ex As Exception
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
End Class
