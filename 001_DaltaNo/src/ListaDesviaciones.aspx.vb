' Collects filter values from a page of deviation-list controls and opens a popup viewer with them
' passed as query-string parameters. On init, the page copies the logged-in user's RecursoID into
' session. The filter button turns each filled-in control into a URL-encoded key/value pair and
' registers a startup script that opens Visor/Visor.aspx. The "all projects" checkbox switches the
' client and project dropdowns on and off. Each handler shows any exception in a modal popup on
' the master page.
Imports System.Web
Imports System.Web.UI
Imports GarviLia
Imports GarviLia.Recursos
Imports GarviLia.Proyectos

Public Class ListaDesviaciones
    Inherits System.Web.UI.Page

#Region "Page Events"
    ''' <summary>
    ''' Page Init
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Page_Init(sender As Object, e As System.EventArgs) Handles Me.Init
        Try

            ' If Session("CurrentUser") is missing, CType yields Nothing and reading RecursoID
            ' throws a NullReferenceException, which the catch block shows in the modal.
            Session("RecursoID") = CType(Session("CurrentUser"), Recurso).RecursoID

        Catch ex As Exception
            ' Needs a MsgBoxExcepcion control on the master page with a nested
            ' ModalPopupExtenderPanel; if either is absent, this block throws from inside the
            ' catch. The header shows the exception type name and the body shows its message.
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub


#Region "Filtro Events"

    ''' <summary>
    ''' Boton de filtro
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButtonFiltrar_Click(sender As Object, e As EventArgs) Handles ButtonFiltrar.Click
        Dim cParametros As String = ""

        Try

            ' When all projects is checked, no ProyectoID is sent, so the viewer gets no project
            ' restriction.
            If Not Me.CheckBoxTodos.Checked Then
                ' Every pair except EstadoID ends with "&" so the next one can be appended
                ' directly.
                cParametros &= "ProyectoID=" & HttpUtility.UrlEncode(Me.DropDownListProyectos.SelectedValue) & "&"
            End If

            ' Empty date boxes are left out entirely rather than sent as empty values.
            If Not String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text) Then
                cParametros &= "FechaInicioDesde=" & HttpUtility.UrlEncode(Me.TextBoxFechaInicioDesde.Text) & "&"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text) Then
                cParametros &= "FechaInicioHasta=" & HttpUtility.UrlEncode(Me.TextBoxFechaInicioHasta.Text) & "&"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaFinDesde.Text) Then
                cParametros &= "FechaFinDesde=" & HttpUtility.UrlEncode(Me.TextBoxFechaFinDesde.Text) & "&"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaFinHasta.Text) Then
                cParametros &= "FechaFinHasta=" & HttpUtility.UrlEncode(Me.TextBoxFechaFinHasta.Text) & "&"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaCierreDesde.Text) Then
                cParametros &= "FechaCerradoDesde=" & HttpUtility.UrlEncode(Me.TextBoxFechaCierreDesde.Text) & "&"
            End If

            If Not String.IsNullOrEmpty(TextBoxFechaCierreHasta.Text) Then
                cParametros &= "FechaCerradoHasta=" & HttpUtility.UrlEncode(Me.TextBoxFechaCierreHasta.Text) & "&"
            End If

            If Not String.IsNullOrEmpty(DropDownListEstado.SelectedValue) Then
                ' EstadoID is added last with no trailing "&". For example, project 7 and state 2
                ' give "ProyectoID=7&EstadoID=2". With no state selected, the string ends in "&".
                cParametros &= "EstadoID=" & HttpUtility.UrlEncode(Me.DropDownListEstado.SelectedValue)
            End If

            ' JavaScriptStringEncode keeps the URL valid inside the single-quoted JavaScript
            ' literal. Registering through ScriptManager also lets the popup open after a partial
            ' postback. Example URL:
            ' Visor/Visor.aspx?List=ListaDesviaciones&ProyectoID=7&EstadoID=2.
            ScriptManager.RegisterStartupScript(sender, sender.GetType, "Visor", "window.open('" & HttpUtility.JavaScriptStringEncode("Visor/Visor.aspx?List=ListaDesviaciones&" & cParametros) & "',null,'width=800px,height=500px,center=yes,resizable=no,status=false');", True)

        Catch ex As Exception
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' CheckBox para seleccionar todos los proyectos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CheckBoxTodos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTodos.CheckedChanged

        Try

            ' The client dropdown is disabled along with the project one, although only the
            ' project value is read when filtering.
            If Me.CheckBoxTodos.Checked Then
                Me.DropDownListClientes.Enabled = False
                Me.DropDownListProyectos.Enabled = False
            Else
                Me.DropDownListClientes.Enabled = True
                Me.DropDownListProyectos.Enabled = True
            End If

        Catch ex As Exception
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Me.Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Me.Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

#End Region

#End Region


End Class
