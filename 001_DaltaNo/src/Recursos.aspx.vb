' The page lets a user filter a grid of resources by DNI, first name and two surnames, and act on
' single rows to edit, delete, activate or deactivate them. The search button saves the criteria
' in ViewState, and AplicarFiltroRecursos rebuilds the data source's Where clause from that saved
' state, so paging and sorting postbacks keep the same filter. Row commands work through
' GestorRecurso and the ASP.NET Membership API, keeping the record's IsBaja flag and the account's
' IsApproved flag in step. Every event handler sends any exception to a modal message box on the
' master page.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing
Imports System.Web.Security
Imports GarviLia
Imports GarviLia.Recursos
Imports DaltaNo.Resources.Interfaz
Imports System.Configuration

Public Class _Default1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The criteria are copied into ViewState rather than read straight from the text boxes later.
    ''' Paging and sorting then reuse the last submitted search even if the boxes were edited
    ''' without pressing search.
    ''' </summary>
    Private Sub ButtonBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuscar.Click
        ' LLama al DataSource para realizar la consulta

        Try

            ' Ahora añadimos los datos de la busqueda
            ViewState("RecursosDNI") = Me.TextBoxDNI.Text
            ViewState("RecursosNombre") = Me.TextBoxNombre.Text
            ViewState("RecursosApellido1") = Me.TextBoxApellido1.Text
            ViewState("RecursosApellido2") = Me.TextBoxApellido2.Text

            ' The filter must be applied before DataBind, or the data source would query with the
            ' previous Where clause.
            AplicarFiltroRecursos()
            Me.EntityDataSourceRecursos.DataBind()
        Catch ex As Exception
            ' The header shows the exception's type name and the body shows its message, then the
            ' master page's popup is opened.
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    Private Sub AplicarFiltroRecursos()
        ' Before the first search the ViewState keys are absent, so these values are Nothing, and
        ' IsNullOrEmpty treats them like empty strings.
        Dim vDNI As String = CStr(ViewState("RecursosDNI"))
        Dim vNombre As String = CStr(ViewState("RecursosNombre"))
        Dim vApellido1 As String = CStr(ViewState("RecursosApellido1"))
        Dim vApellido2 As String = CStr(ViewState("RecursosApellido2"))
        Dim vWhere As String = ""

        ' The method runs again on every paging and sorting postback, so the parameters must be
        ' cleared first or the same names would be added twice.
        Me.EntityDataSourceRecursos.WhereParameters.Clear()
        If Not String.IsNullOrEmpty(vDNI) Then
            vWhere &= "it.DNI=@DNI"
            Me.EntityDataSourceRecursos.WhereParameters.Add("DNI", TypeCode.String, vDNI)
        End If
        If Not String.IsNullOrEmpty(vNombre) Then
            ' " AND " is only placed before a condition when an earlier condition already exists,
            ' so the clause never starts with a connector.
            vWhere &= (IIf(String.IsNullOrEmpty(vWhere), "", " AND "))
            vWhere &= "it.Nombre like @Nombre"
            Me.EntityDataSourceRecursos.WhereParameters.Add("Nombre", TypeCode.String, "%" & vNombre & "%")
        End If
        If Not String.IsNullOrEmpty(vApellido1) Then
            vWhere &= (IIf(String.IsNullOrEmpty(vWhere), "", " AND "))
            vWhere &= "it.PrimerApellido like @PrimerApellido"
            Me.EntityDataSourceRecursos.WhereParameters.Add("PrimerApellido", TypeCode.String, "%" & vApellido1 & "%")
        End If
        If Not String.IsNullOrEmpty(vApellido2) Then
            vWhere &= (IIf(String.IsNullOrEmpty(vWhere), "", " AND "))
            vWhere &= "it.SegundoApellido like @SegundoApellido"
            Me.EntityDataSourceRecursos.WhereParameters.Add("SegundoApellido", TypeCode.String, "%" & vApellido2 & "%")
        End If

        ' The clause is set after all parameters are added, so every @name in it has a matching
        ' parameter.
        Me.EntityDataSourceRecursos.Where = vWhere
    End Sub

    ''' <summary>
    ''' Only the text boxes are cleared. The ViewState criteria stay, so the grid keeps its current
    ''' filter until the next search, and the search popup is reopened for new input.
    ''' </summary>
    Private Sub ButtonResetear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResetear.Click
        Try
            TextBoxDNI.Text = ""
            TextBoxNombre.Text = ""
            TextBoxApellido1.Text = ""
            TextBoxApellido2.Text = ""

            ModalPopupExtenderSearchPanel.Show()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the saved filter so the new page is taken from the same filtered result.
    ''' </summary>
    Private Sub GridViewRecursos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles GridViewRecursos.PageIndexChanging
        Try
            AplicarFiltroRecursos()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the saved filter so the sort is done on the same filtered result.
    ''' </summary>
    Private Sub GridViewRecursos_Sorting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles GridViewRecursos.Sorting
        Try
            AplicarFiltroRecursos()
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' Colours the row whose RecursoID matches the Guid in the "new" query value green, or matches
    ''' the "upd" value orange. When both are present, "new" wins. DataItem is only set while rows
    ''' are created during data binding, so rows rebuilt from view state are skipped. A query value
    ''' that is not a valid Guid makes New Guid throw, and the error is shown in the message box.
    ''' </summary>
    Private Sub GridViewRecursos_RowCreated(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles GridViewRecursos.RowCreated
        Try

            If e.Row.RowType = DataControlRowType.DataRow And Not IsNothing(e.Row.DataItem) Then
                ' Pintamos los registros que indique la query

                ' Si tiene query string NEW o UPD
                If Not (IsNothing(Request.QueryString("new"))) Then
                    ' Equals compares the boxed Guid from the data item by value.
                    If DataBinder.Eval(e.Row.DataItem, "RecursoID").Equals(New Guid(Request.QueryString("new"))) Then
                        e.Row.BackColor = System.Drawing.Color.Green
                    End If
                ElseIf Not (IsNothing(Request.QueryString("upd"))) Then
                    If DataBinder.Eval(e.Row.DataItem, "RecursoID").Equals(New Guid(Request.QueryString("upd"))) Then
                        e.Row.BackColor = System.Drawing.Color.Orange
                    End If
                End If


            End If
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

    ''' <summary>
    ''' CommandArgument is expected to be the row's resource Guid. Every branch except Modificar
    ''' rebinds the grid after it changes data.
    ''' </summary>
    Private Sub GridViewRecursos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles GridViewRecursos.RowCommand
        Try
            Select Case e.CommandName
                Case "Modificar"
                    ' Redirect ends the current response, so no rebind follows.
                    Response.Redirect("~/Pages/Recursos/AddRecurso.aspx?RecursoID=" & e.CommandArgument)

                Case "Eliminar"
                    ' Eliminamos el elemento
                    ' Si el recurso no es el actual, lo eliminamos.
                    Dim recursoID As Guid = New Guid(e.CommandArgument.ToString())

                    ' Each command opens its own GestorRecurso with the DaltaNoEntities connection
                    ' string.
                    Dim objGestor As GestorRecurso = New GestorRecurso(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim objRecurso As Recurso = objGestor.ObtenerRecurso(recursoID)

                    ' The user in Session("CurrentUser") cannot be deleted. For any other user,
                    ' the resource record is removed first, then the membership user found by the
                    ' same Guid used as provider key. If the membership step fails, the resource
                    ' record is already gone.
                    If objRecurso.RecursoID <> CType(Session("CurrentUser"), Recurso).RecursoID Then
                        ' Eliminamos el usuario de los recursos
                        objGestor.EliminarRecurso(objRecurso)

                        ' Eliminado el usuario de la tabla de roles
                        System.Web.Security.Membership.DeleteUser(System.Web.Security.Membership.GetUser(recursoID, False).UserName)
                    Else
                        ' Alerta: Se está intentando eliminar al usuario conectado al sistema.
                        Throw New Exception(ErrorEliminarUsuarioConectado)
                    End If

                    ' Realizamos bind del grid
                    Me.GridViewRecursos.DataBind()
                ' Activar, unlike Eliminar and Desactivar, does not compare the row with the
                ' current user.
                Case "Activar"
                    ' Activamos el elemento
                    Dim recursoID As Guid = New Guid(e.CommandArgument.ToString())

                    ' Activa/desactiva el elemento y a continuación hace el desbind del grid
                    Dim objGestor As GestorRecurso = New GestorRecurso(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim objRecurso As Recurso = objGestor.ObtenerRecurso(recursoID)
                    ' IsBaja False marks the record as active again, matching IsApproved True on
                    ' the account below.
                    objRecurso.IsBaja = False
                    objGestor.ModificarRecurso(objRecurso)

                    ' Activa/desactiva el elemento y a continuación hace el desbind del grid
                    Dim objMembershipUser As MembershipUser = Membership.GetUser(recursoID)
                    ' IsApproved controls whether Membership lets the account log in. UpdateUser
                    ' saves the change.
                    objMembershipUser.IsApproved = True
                    Membership.UpdateUser(objMembershipUser)

                    ' Realizamos bind del grid
                    Me.GridViewRecursos.DataBind()
                ' Deactivation keeps the record and sets IsBaja and IsApproved so the account can
                ' no longer log in.
                Case "Desactivar"
                    ' Desactivamos el elemento
                    Dim recursoID As Guid = New Guid(e.CommandArgument.ToString())
                    ' Activa/desactiva el elemento y a continuación hace el desbind del grid
                    Dim objGestor As GestorRecurso = New GestorRecurso(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
                    Dim objRecurso As Recurso = objGestor.ObtenerRecurso(recursoID)

                    ' Same guard as delete. Throwing here skips the changes, and the message box
                    ' shows the error text from the resources.
                    If objRecurso.RecursoID <> CType(Session("CurrentUser"), Recurso).RecursoID Then
                        ' El recurso no es el actual
                        objRecurso.IsBaja = True
                        objGestor.ModificarRecurso(objRecurso)

                        ' También lo desactivamos del Membership
                        Dim objMembershipUser As MembershipUser = Membership.GetUser(recursoID)
                        ' The account is blocked from logging in, but the membership user is not
                        ' deleted.
                        objMembershipUser.IsApproved = False
                        Membership.UpdateUser(objMembershipUser)
                    Else
                        ' Alerta: Se está intentando desactivar al usuario conectado al sistema.
                        Throw New Exception(ErrorDesactivarUsuarioConectado)
                    End If

                    ' Realizamos bind del grid
                    Me.GridViewRecursos.DataBind()
            End Select
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub
End Class
