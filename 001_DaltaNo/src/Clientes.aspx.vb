' Lists clients in a grid bound to an EntityDataSource and lets the user filter it by exact CIF
' and by partial name. The search button builds an Entity SQL Where clause and its parameter
' values, and keeps all three in ViewState. AplicarFiltroClientes copies them onto the data
' source, and paging and sorting call it again so each postback queries with the last search. Row
' commands redirect to the edit page, or load a client through GestorCliente to delete it or
' toggle IsBaja, then rebind. Each handler sends any exception to the master page's popup.
Imports GarviLia.Definiciones.Clientes
Imports System.Configuration
Imports System.Linq.Expressions

Partial Public Class _Default2
    Inherits System.Web.UI.Page

    Private Sub ButtonBuscar_Click(sender As Object, e As EventArgs) Handles ButtonBuscar.Click

        ' Starts empty so that, with both boxes blank, the stored Where is "" and the grid shows
        ' every client.
        Dim strWhere As String = ""

        Try
            'En función de los datos meto parámetros en el where.

            'Busco por CIF

            Dim strCIF As String = Nothing
            Dim strNombre As String = Nothing

            ' strCIF stays Nothing exactly when the CIF clause is left out, so the Where text and
            ' the parameter set always agree.
            If Not String.IsNullOrEmpty(TextBoxCIF.Text) Then
                strWhere = strWhere & "it.CIF = @CIF"
                strCIF = TextBoxCIF.Text
            End If

            'Búsqueda por nombre

            If Not String.IsNullOrEmpty(TextBoxNombre.Text) Then
                ' Adds " AND " only if a CIF clause came first, e.g. CIF "B1" and name "ana" give
                ' "it.CIF = @CIF AND it.Nombre like @Nombre".
                strWhere = strWhere & IIf(String.IsNullOrEmpty(strWhere), "", " AND ")
                strWhere = strWhere & "it.Nombre like @Nombre"
                ' The wildcards on both sides turn the LIKE into a "contains" match: "ana" becomes
                ' "%ana%".
                strNombre = "%" & TextBoxNombre.Text & "%"
            End If

            'Guardo los últimos parámetros de búsqueda, para que funcionen sin problema junto con los botones
            'del Grid
            ViewState("ClientesWhere") = strWhere
            ' A Nothing stored here later makes EstablecerParametroWhere drop that parameter
            ' rather than add it.
            ViewState("ClientesCIF") = strCIF
            ViewState("ClientesNombre") = strNombre
            AplicarFiltroClientes()
            EntityDataSourceClientes.DataBind()

        Catch ex As Exception
            ' The exception's type name becomes the popup header and its message the body; every
            ' handler below uses the same three steps.
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    ''' <summary>
    ''' Must run before the grid queries on any postback that does not come from the search button,
    ''' since it re-applies the Where and parameters saved there.
    ''' </summary>
    Private Sub AplicarFiltroClientes()
        EntityDataSourceClientes.Where = CStr(ViewState("ClientesWhere"))
        EstablecerParametroWhere("CIF", CStr(ViewState("ClientesCIF")))
        EstablecerParametroWhere("Nombre", CStr(ViewState("ClientesNombre")))
    End Sub

    ''' <summary>
    ''' Replaces the named Where parameter instead of adding a second one with the same name, so
    ''' repeated searches never pile up duplicates.
    ''' </summary>
    Private Sub EstablecerParametroWhere(nombre As String, valor As String)
        Dim p As Parameter = EntityDataSourceClientes.WhereParameters(nombre)
        If p IsNot Nothing Then
            EntityDataSourceClientes.WhereParameters.Remove(p)
        End If
        ' With no value the parameter stays removed, which matches a Where clause that no longer
        ' mentions it.
        If valor IsNot Nothing Then
            EntityDataSourceClientes.WhereParameters.Add(New Parameter(nombre, TypeCode.String, valor))
        End If
    End Sub

    ''' <summary>
    ''' Only the text boxes are cleared; the filter in ViewState stays in force until the search
    ''' button is pressed again with the empty boxes.
    ''' </summary>
    Private Sub ButtonResetear_Click(sender As Object, e As EventArgs) Handles ButtonResetear.Click
        Try

            'Vacío los campos de la búsqueda, para que el grid se quede sin filtro

            TextBoxCIF.Text = ""
            TextBoxNombre.Text = ""

            ModalPopupExtenderSearchPanel.Show()

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

#Region "Manejo del Grid"
    Private Sub GridViewClientes_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewClientes.PageIndexChanging

        Try

            ' Restores the last filter so the requested page comes from the filtered result, not
            ' from the whole table.
            AplicarFiltroClientes()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    Private Sub GridViewClientes_Sorting(sender As Object, e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles GridViewClientes.Sorting
        'No tenemos que poner la página en la 0, porque se queda en la que estaba

        Try

            ' Same reason as paging: the sort is applied to the filtered rows.
            AplicarFiltroClientes()
        Catch ex As Exception

            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    Private Sub GridViewClientes_RowCreated(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles GridViewClientes.RowCreated
        'Marcamos la línea que hemos creado 
        'o que hemos modificado.
        'Esto nos da completado el ciclo de usuario en una lista.

        Try
            ' DataItem is only set while rows are created during data binding, so rows rebuilt
            ' from view state are skipped.
            If e.Row.RowType = DataControlRowType.DataRow And Not IsNothing(e.Row.DataItem) Then
                ' When "new" is present it wins and "upd" is never checked; a value that is not
                ' numeric makes CLng throw and shows the error popup.
                If Not IsNothing(Request.QueryString("new")) Then

                    ' ClienteID equal to the query string value, e.g. new=15 and ClienteID 15,
                    ' colours that row green.
                    If DataBinder.Eval(e.Row.DataItem, "ClienteID") = CLng(Request.QueryString("new")) Then

                        e.Row.BackColor = System.Drawing.Color.Green

                    End If
                Else
                    If Not IsNothing(Request.QueryString("upd")) Then

                        If DataBinder.Eval(e.Row.DataItem, "ClienteID") = CLng(Request.QueryString("upd")) Then

                            e.Row.BackColor = System.Drawing.Color.Orange

                        End If
                    End If


                End If
            End If
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    Private Sub GridViewClientes_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles GridViewClientes.RowCommand

        Try

            Select Case e.CommandName
                Case "Modificar"
                    ' The edit page gets the client ID and sends it back as "new" or "upd" so the
                    ' row is highlighted.
                    Response.Redirect("~/Pages/Definiciones/Clientes/AddCliente.aspx?ClienteID=" & e.CommandArgument)
                Case "Eliminar"
                    ' Each command builds its own GestorCliente from the "DaltaNoEntities"
                    ' connection string.
                    Dim gestor As New GestorCliente(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim cliente As Cliente
                    ' The client is loaded by the ID carried in CommandArgument before the delete,
                    ' and the grid is then rebound so the row disappears.
                    cliente = gestor.ObtenerCliente(CType(e.CommandArgument, Long))
                    gestor.EliminarCliente(cliente)
                    GridViewClientes.DataBind()

                Case "Activar"
                    Dim gestor As New GestorCliente(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim cliente As Cliente
                    cliente = gestor.ObtenerCliente(CType(e.CommandArgument, Long))
                    ' Clearing IsBaja reactivates the client; the row stays in the table and only
                    ' the flag changes.
                    cliente.IsBaja = False
                    gestor.ModificarCliente(cliente)
                    GridViewClientes.DataBind()
                    'Hacemos Borrado Lógico, de esta forma no tenemos problema con las relaciones

                Case "Desactivar"
                    Dim gestor As New GestorCliente(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim cliente As Cliente
                    cliente = gestor.ObtenerCliente(CType(e.CommandArgument, Long))
                    ' Setting IsBaja marks the client inactive without deleting it, then the
                    ' rebind shows the new state.
                    cliente.IsBaja = True
                    gestor.ModificarCliente(cliente)
                    'Hacemos Borrado Lógico, de esta forma no tenemos problema con las relaciones
                    GridViewClientes.DataBind()

            End Select
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub
#End Region

End Class
