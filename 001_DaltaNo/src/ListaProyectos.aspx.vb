Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Code-behind for a project list filter page: it collects the filter controls into a query string
''' and opens the report viewer with them in a pop-up window.
''' </summary>
Public Class ListaProyectos
    Inherits System.Web.UI.Page

    Private Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        Try

            ' Requires Session("CurrentUser") to hold a Recurso. If it is missing, reading
            ' RecursoID throws and the message box below shows the error instead.
            Session("RecursoID") = DirectCast(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID

        Catch ex As Exception
            ' Relies on the master page holding MsgBoxExcepcion with a ModalPopupExtenderPanel
            ' inside it. Without them this handler throws itself.
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filter query string in a fixed order: project, start dates, end dates, closing
    ''' dates, then status. Each filter is added only when it has a value, as a name=value pair
    ''' followed by "&amp;", except status.
    ''' </summary>
    Private Sub ButtonFiltrar_Click(sender As Object, e As EventArgs) Handles ButtonFiltrar.Click
        ' Starts empty, so with no filters at all the viewer URL ends with "List=ListaProyectos&"
        ' and carries no filter pairs.
        Dim url As String = ""
        Try

            ' When CheckBoxTodos is checked, no ProyectoID is sent at all. Whatever is still
            ' selected in DropDownListProyectos is then ignored.
            If Not CheckBoxTodos.Checked Then
                url &= "ProyectoID=" & DropDownListProyectos.SelectedValue & "&"
            End If
            ' Each date box is sent only when non-empty, and its text is passed through as typed
            ' without parsing or validation. An empty "desde" or "hasta" box leaves that end of
            ' the range open.
            If Not String.IsNullOrEmpty(TextBoxFechaInicioDesde.Text) Then
                url &= "FechaInicioDesde=" & TextBoxFechaInicioDesde.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaInicioHasta.Text) Then
                url &= "FechaInicioHasta=" & TextBoxFechaInicioHasta.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaFinDesde.Text) Then
                url &= "FechaFinDesde=" & TextBoxFechaFinDesde.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaFinHasta.Text) Then
                url &= "FechaFinHasta=" & TextBoxFechaFinHasta.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaCierreDesde.Text) Then
                url &= "FechaCerradoDesde=" & TextBoxFechaCierreDesde.Text & "&"
            End If
            If Not String.IsNullOrEmpty(TextBoxFechaCierreHasta.Text) Then
                url &= "FechaCerradoHasta=" & TextBoxFechaCierreHasta.Text & "&"
            End If
            ' An empty status value sends no status filter.
            If Not String.IsNullOrEmpty(DropDownListEstado.SelectedValue) Then
                ' Status is the only pair with no trailing "&". If status is empty but a date was
                ' given, for example only FechaFinHasta, the string ends in "&".
                url &= "EstadoID=" & DropDownListEstado.SelectedValue
            End If

            ' The ScriptManager overload lets the pop-up open after an asynchronous postback too.
            ' Example: List=ListaProyectos&ProyectoID=7&EstadoID=2.
            ScriptManager.RegisterStartupScript(sender, sender.GetType(), "Visor", "window.open('Visor/Visor.aspx?List=ListaProyectos&" & System.Web.HttpUtility.JavaScriptStringEncode(url) & "',null,'width=800px,height=500px,center=yes,resizable=no,status=false');", True)

        Catch ex As Exception
            ' Same reporting as in Page_Init: any failure building the URL shows the exception in
            ' the master page's modal box, and no pop-up is opened.
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub CheckBoxTodos_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTodos.CheckedChanged
        Try
            If CheckBoxTodos.Checked Then
                DropDownListClientes.Enabled = False
                DropDownListProyectos.Enabled = False
            Else
                DropDownListClientes.Enabled = True
                DropDownListProyectos.Enabled = True
            End If

        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType().ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

End Class
