Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports GarviLia.Archivos
Imports GarviLia.Tareas

''' <summary>
''' Page for adding and editing stored files. Each save writes the upload into a folder tree built
''' from the selected lists, then passes the resulting path to GestorArchivos, and the grid commands
''' act on records by their ArchivoID.
''' </summary>
Public Class AddArchivos
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' Runs only on the first request, because rebinding on a postback would reset the
            ' selections the user made before clicking a button.
            If Not (IsPostBack) Then
                ' ClienteID arrives from the redirect after a save or a modification, so the page
                ' reopens with the same client already chosen.
                If Not (IsNothing(Request.QueryString("ClienteID"))) Then
                    'Se coloca aquí para que aunque elija el mismo proyecto, recargue el dropdownlist Proyectos
                    DropDownListClientes.SelectedValue = Request.QueryString("ClienteID")
                End If

                'Llamada a los Datasources de los DropDownList
                DropDownListClientes.DataSource = CType(LoginViewClientes.FindControl("EntityDataSourceCliente"), EntityDataSource)
                DropDownListClientes.DataBind()
                ' Projects are bound after the client list has its value, because the project list
                ' is meant to depend on the selected client.
                DropDownListProyectos.DataSource = CType(LoginViewProyectos.FindControl("EntityDataSourceProyecto"), EntityDataSource)
                DropDownListProyectos.DataBind()

                'Si se ha pasado el ArchivoID desde el GridView, rellenar los campos del formulario
                If Not (IsNothing(Request.QueryString("ArchivoID"))) Then
                    ' Both managers read the DaltaNoEntities connection string. If that entry is
                    ' missing, reading ConnectionString throws a NullReferenceException, which
                    ' ends in the Catch popup.
                    Dim bllArchivo As New GestorArchivos(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim bllTarea As New GestorTarea(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    ' CLng throws on a non-numeric ArchivoID, and that error is also reported
                    ' through the Catch below.
                    Dim Archivo As Archivo = bllArchivo.ObtenerArchivo(CLng(Request.QueryString("ArchivoID")))
                    ' A record only knows its project, so the client is looked up from the project
                    ' through GestorTarea.
                    DropDownListClientes.SelectedValue = CStr(bllTarea.ClienteID(Archivo.ProyectoID))
                    ' Called directly so the project list is rebound for this client before the
                    ' project is selected on the next line; the handler never reads its two
                    ' arguments.
                    DropDownListClientes_SelectedIndexChanged(Nothing, Nothing)
                    DropDownListProyectos.SelectedValue = CStr(Archivo.ProyectoID)
                    ' The category is derived from the record's subcategory, and the list is bound
                    ' before the subcategory value is set.
                    DropDownListCategoria.SelectedValue = CStr(bllArchivo.CategoriaID(Archivo.SubCategoriaID))
                    DropDownListCategoria.DataBind()
                    DropDownListSubCategoria.SelectedValue = CStr(Archivo.SubCategoriaID)
                    TextBoxNombre.Text = Archivo.Nombre
                    TextBoxObservaciones.Text = Archivo.Observaciones
                    ' Swapping the buttons makes the next postback go to ButtonModificar_Click,
                    ' which reads ArchivoID from the query string again.
                    ButtonModificar.Visible = True
                    ButtonGuardar.Visible = False
                End If

            End If
        Catch ex As Exception
            ' Every handler reports errors the same way: the popup header shows the exception type
            ' and the body shows the message. Nothing is rethrown.
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the projects whenever the client changes, and Page_Load also calls it when an
    ''' existing record is loaded.
    ''' </summary>
    Private Sub DropDownListClientes_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles DropDownListClientes.SelectedIndexChanged
        Try
            'Recargar Proyectos en funcion del cliente seleccionado
            DropDownListProyectos.DataSource = CType(LoginViewProyectos.FindControl("EntityDataSourceProyecto"), EntityDataSource)
            DropDownListProyectos.DataBind()
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
    ''' <summary>
    ''' Stores a new file at UbicacionArchivos\client\project\category\subcategory\name. The client
    ''' and project levels use list values, while the category and subcategory levels use the
    ''' displayed text. For example, base D:\Files\, client 3, project 12, Planos, Obra and a.pdf
    ''' give D:\Files\3\12\Planos\Obra\a.pdf.
    ''' </summary>
    Private Sub ButtonGuardar_Click(sender As Object, e As System.EventArgs) Handles ButtonGuardar.Click
        Dim bllArchivo As New GestorArchivos(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        ' Stays empty when nothing was uploaded, and the check below relies on that.
        Dim ubicacion As String = ""
        Try
            If (AsyncFileUploadArchivo.HasFile) Then
                'Crear Path del Archivo y llevarlo a ServerUploads
                ubicacion = My.Settings.UbicacionArchivos
                ' The client value is appended without a separator, so UbicacionArchivos must end
                ' with a backslash.
                ubicacion += DropDownListClientes.SelectedValue
                If Not (IO.Directory.Exists(ubicacion)) Then
                    IO.Directory.CreateDirectory(ubicacion)
                End If
                ubicacion += "\" & DropDownListProyectos.SelectedValue
                If Not (IO.Directory.Exists(ubicacion)) Then
                    IO.Directory.CreateDirectory(ubicacion)
                End If
                ubicacion += "\" & DropDownListCategoria.SelectedItem.Text
                If Not (IO.Directory.Exists(ubicacion)) Then
                    IO.Directory.CreateDirectory(ubicacion)
                End If
                ubicacion += "\" & DropDownListSubCategoria.SelectedItem.Text
                If Not (IO.Directory.Exists(ubicacion)) Then
                    IO.Directory.CreateDirectory(ubicacion)
                End If
                ' GetFileName keeps only the name of the upload and drops any directory part sent
                ' with it.
                ubicacion += "\" & IO.Path.GetFileName(AsyncFileUploadArchivo.FileName)
                AsyncFileUploadArchivo.SaveAs(ubicacion)
            End If
            ' Without an upload no record is created; the ArchivoRequired resource text is shown
            ' in the popup instead.
            If String.IsNullOrEmpty(ubicacion) Then
                Throw New Exception(Resources.Interfaz.ArchivoRequired)
            End If
            ' The full physical path built above is stored with the record, and later deletes,
            ' moves and downloads all start from it.
            Dim ArchivoActual As New Archivo(0, CLng(DropDownListProyectos.SelectedValue), CLng(DropDownListSubCategoria.SelectedValue), TextBoxNombre.Text, ubicacion, Now, False, TextBoxObservaciones.Text)
            bllArchivo.AñadirArchivo(ArchivoActual)
            ' Clears the upload that AsyncFileUpload keeps between requests, so it is not picked
            ' up again by a later save.
            AsyncFileUploadArchivo.ClearFileFromPersistedStore()
            ' Passing ClienteID keeps the client selected when the page reloads in add mode.
            Response.Redirect("~/Pages/Archivos/AddArchivos.aspx?ClienteID=" + DropDownListClientes.SelectedValue)
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the target folder from the current selections in the same way as
    ''' ButtonGuardar_Click, then either stores the new upload or moves the existing file there.
    ''' </summary>
    Private Sub ButtonModificar_Click(sender As Object, e As System.EventArgs) Handles ButtonModificar.Click
        Dim bllArchivo As New GestorArchivos(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim ubicacion As String = ""
        Try
            'Crear Path del Archivo y llevarlo a ServerUploads
            ubicacion = My.Settings.UbicacionArchivos
            ubicacion += DropDownListClientes.SelectedValue
            If Not (IO.Directory.Exists(ubicacion)) Then
                IO.Directory.CreateDirectory(ubicacion)
            End If
            ubicacion += "\" & DropDownListProyectos.SelectedValue
            If Not (IO.Directory.Exists(ubicacion)) Then
                IO.Directory.CreateDirectory(ubicacion)
            End If
            ubicacion += "\" & DropDownListCategoria.SelectedItem.Text
            If Not (IO.Directory.Exists(ubicacion)) Then
                IO.Directory.CreateDirectory(ubicacion)
            End If
            ubicacion += "\" & DropDownListSubCategoria.SelectedItem.Text
            If Not (IO.Directory.Exists(ubicacion)) Then
                IO.Directory.CreateDirectory(ubicacion)
            End If

            ' The record is found through the ArchivoID that stayed in the query string since
            ' Page_Load filled the form.
            Dim ArchivoActual As Archivo = bllArchivo.ObtenerArchivo(CLng(Request.QueryString("ArchivoID")))
            If (AsyncFileUploadArchivo.HasFile) Then
                ubicacion += "\" & IO.Path.GetFileName(AsyncFileUploadArchivo.FileName)
                AsyncFileUploadArchivo.SaveAs(ubicacion)
                'Borrar Archivo Fisico anterior, si no es el que se acaba de guardar
                If Not ArchivoActual.Ubicacion.Equals(ubicacion) Then System.IO.File.Delete(ArchivoActual.Ubicacion)
            Else
                'Si no se adjunta archivo para modificar y se realiza algún cambio en la ruta
                Dim ubicacionUltimoArchivo() As String = ArchivoActual.Ubicacion.Split("\"c)
                ' Keeps the old file name by taking the last segment after the backslash. From
                ' D:\Files\3\12\Planos\Obra\a.pdf that is a.pdf, and the file is moved only if the
                ' client, project, category or subcategory changed the folder.
                ubicacion += "\" & ubicacionUltimoArchivo(ubicacionUltimoArchivo.Count - 1)
                If Not ArchivoActual.Ubicacion.Equals(ubicacion) Then
                    IO.File.Move(ArchivoActual.Ubicacion, ubicacion)
                End If
            End If

            ' The record gets the form values and the final path only after the file is in place.
            ArchivoActual.ProyectoID = CLng(DropDownListProyectos.SelectedValue)
            ArchivoActual.SubCategoriaID = CLng(DropDownListSubCategoria.SelectedValue)
            ArchivoActual.Nombre = TextBoxNombre.Text
            ArchivoActual.Observaciones = TextBoxObservaciones.Text
            ArchivoActual.Ubicacion = ubicacion
            bllArchivo.ModificarArchivo(ArchivoActual)
            AsyncFileUploadArchivo.ClearFileFromPersistedStore()
            Response.Redirect("~/Pages/Archivos/AddArchivos.aspx?ClienteID=" + DropDownListClientes.SelectedValue)

        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
    Private Sub ButtonCancelar_Click(sender As Object, e As System.EventArgs) Handles ButtonCancelar.Click
        ' Drops any pending upload and reloads without a query string, which returns the page to
        ' add mode.
        AsyncFileUploadArchivo.ClearFileFromPersistedStore()
        Response.Redirect("~/Pages/Archivos/AddArchivos.aspx")
    End Sub
    ''' <summary>
    ''' CommandArgument carries the ArchivoID for every command.
    ''' </summary>
    Private Sub GridViewArchivos_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles GridViewArchivos.RowCommand
        Try
            Select Case e.CommandName
                Case "Modificar"
                    ' Reopens this page with the ID, and Page_Load then fills the form for
                    ' editing.
                    Response.Redirect("~/Pages/Archivos/AddArchivos.aspx?ArchivoID=" & e.CommandArgument)
                Case "Eliminar"
                    'Borrar Archivo de la BBDD y el físico
                    Dim bllArchivo As New GestorArchivos(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim Archivo As Archivo = bllArchivo.ObtenerArchivo(CType(e.CommandArgument, Long))
                    ' The record is removed first and the physical file second, then the grid is
                    ' rebound so the row disappears.
                    bllArchivo.EliminarArchivo(Archivo)
                    System.IO.File.Delete(Archivo.Ubicacion)
                    GridViewArchivos.DataBind()
                Case "Activar"
                    Dim bllArchivo As New GestorArchivos(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim Archivo As Archivo = bllArchivo.ObtenerArchivo(CType(e.CommandArgument, Long))
                    ' Activar and Desactivar only change IsBaja and save the record; the file
                    ' stays on disk.
                    Archivo.IsBaja = False
                    bllArchivo.ModificarArchivo(Archivo)
                    GridViewArchivos.DataBind()
                Case "Desactivar"
                    Dim bllArchivo As New GestorArchivos(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim Archivo As Archivo = bllArchivo.ObtenerArchivo(CType(e.CommandArgument, Long))
                    Archivo.IsBaja = True
                    bllArchivo.ModificarArchivo(Archivo)
                    GridViewArchivos.DataBind()
                Case "Descargar"
                    Dim bllArchivo As New GestorArchivos(System.Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim Archivo As Archivo = bllArchivo.ObtenerArchivo(CType(e.CommandArgument, Long))

                    ' Turns the physical path into a URL by replacing the physical base with
                    ' UbicacionArchivosVirtual and backslashes with slashes. For example,
                    ' D:\Files\3\12\Planos\Obra\a.pdf with the virtual base /Uploads/ becomes
                    ' /Uploads/3/12/Planos/Obra/a.pdf.
                    Dim ubicacion As String = Archivo.Ubicacion.Replace(My.Settings.UbicacionArchivos, My.Settings.UbicacionArchivosVirtual)
                    ubicacion = ubicacion.Replace("\", "/")
                    ' The window.open script is registered through ScriptManager so it runs after
                    ' the partial postback. The URL is JavaScript-encoded because it sits inside a
                    ' quoted script string.
                    ScriptManager.RegisterStartupScript(sender, sender.GetType(), "Download", "window.open('" & System.Web.HttpUtility.JavaScriptStringEncode(ubicacion) & "')", True)
            End Select
        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            DirectCast(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

End Class
