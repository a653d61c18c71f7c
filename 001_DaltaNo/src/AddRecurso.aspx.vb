' Adds or edits a resource record tied to an ASP.NET membership login with one role, sharing one
' identifier: the resource is created with the login's ProviderUserKey. Page_Load picks the mode
' from the RecursoID query string and stores that identifier in Key, which ButtonModificar_Click
' later reads, so Page_Load must run on the postback first. ButtonGuardar_Click creates the login,
' then its role, then the resource. ButtonModificar_Click updates the resource, then the role,
' then the login. Every handler shows any exception in the master page's MsgBoxExcepcion popup.
Imports System.Web.Security

Imports GarviLia.Recursos


Partial Public Class AddRecurso
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Page fields do not survive between requests, so Page_Load sets this again on every request,
    ''' postbacks included, before ButtonModificar_Click reads it.
    ''' </summary>
    Dim Key As Guid

    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not IsPostBack Then
                ' The roles are bound only on the first load; on a postback the list keeps its
                ' items from view state, so the chosen role reaches the click handlers.
                DropDownListPerfiles.DataSource = Roles.GetAllRoles()
                DropDownListPerfiles.DataBind()
            End If

            ' Con RecursoID en la query string la pagina modifica ese recurso
            If Not IsNothing(Request.QueryString("RecursoID")) Then
                ' A RecursoID that is not a valid GUID makes this constructor throw; the Catch
                ' below shows that error in the popup.
                Key = New Guid(Request.QueryString("RecursoID"))
                ' El usuario y su contraseña no se cambian al modificar
                RequiredFieldUserName.Enabled = False
                ' These validators are turned off on every request in edit mode, not just the
                ' first, so the Modificar postback is not blocked by the empty username and
                ' password boxes.
                RequiredFieldPassword.Enabled = False
                RequiredFieldConfirmPassword.Enabled = False

                ' The fields are filled only on the first load, so on a postback the user's edits
                ' are not overwritten with stored values before the click handler reads them.
                If Not IsPostBack Then
                    Dim Recurso As Recurso = New GestorRecurso(Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString).ObtenerRecurso(Key)
                    With Recurso
                        TextBoxDNI.Text = .DNI
                        TextBoxNombre.Text = .Nombre
                        TextBoxApellido1.Text = .PrimerApellido
                        TextBoxApellido2.Text = .SegundoApellido
                        TextBoxDireccion.Text = .Direccion
                        TextBoxPoblacion.Text = .Poblacion
                        TextBoxCP.Text = .CodigoPostal
                        TextBoxTelefono.Text = .Telefono
                        TextBoxEmail.Text = .Email
                        TextBoxCosteHora.Text = .CosteHora
                        TextBoxColorID.Text = .ColorID
                        CheckBoxBaja.Checked = .IsBaja
                    End With

                    ' Key works for the login lookup as well because a new resource is stored with
                    ' its login's ProviderUserKey as its identifier.
                    Dim Usuario As MembershipUser = Membership.GetUser(Key)
                    TextBoxUserName.Text = Usuario.UserName
                    TextBoxUserName.Enabled = False
                    ' Only the first role is shown. A user with no roles makes this index throw,
                    ' and a role missing from the list makes the assignment throw; either error
                    ' appears in the popup.
                    DropDownListPerfiles.SelectedValue = Roles.GetRolesForUser(Usuario.UserName)(0)

                    ' Swapping the buttons sends the edit form to ButtonModificar_Click rather
                    ' than creating another login.
                    ButtonModificar.Visible = True
                    ButtonGuardar.Visible = False
                End If
            End If
        Catch ex As Exception
            ' The popup shows the exception's type name as its header and the exception's message
            ' as its body, then opens through the modal extender inside the MsgBoxExcepcion
            ' control.
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub


    Private Sub ButtonGuardar_Click(sender As Object, e As System.EventArgs) Handles ButtonGuardar.Click
        Dim RecursosManager As GestorRecurso
        Dim MemberShipRecurso As MembershipUser
        Dim MemberShipStatus As MembershipCreateStatus
        Dim Activo As Boolean
        Dim Recurso As Recurso

        RecursosManager = New GestorRecurso(Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Try

            'Creamos el Usuario
            Activo = Not CheckBoxBaja.Checked

            ' Activo becomes IsApproved, so a resource created as baja gets a login that cannot
            ' sign in. On failure CreateUser returns Nothing and reports the reason in
            ' MemberShipStatus.
            MemberShipRecurso = Membership.CreateUser(TextBoxUserName.Text, TextBoxPassword.Text, _
                                                       TextBoxEmail.Text, Nothing, Nothing, Activo, MemberShipStatus)


            ' The login and its role are created before the resource is stored. If the resource
            ' can't be stored, the account and its role are deleted again.
            If Not IsNothing(MemberShipRecurso) Then
                Try
                    'Asignamos el rol sobre el usuario
                    Roles.AddUserToRole(MemberShipRecurso.UserName, DropDownListPerfiles.SelectedValue)

                    'creamos la clase recurso y asignamos los valores oportunos
                    Recurso = New Recurso(MemberShipRecurso.ProviderUserKey, TextBoxDNI.Text, _
                                          TextBoxNombre.Text, TextBoxApellido1.Text, TextBoxTelefono.Text, _
                                          TextBoxEmail.Text, TextBoxCosteHora.Text, TextBoxColorID.Text, _
                                          CheckBoxBaja.Checked, TextBoxApellido2.Text, TextBoxDireccion.Text, _
                                          TextBoxPoblacion.Text, TextBoxCP.Text)

                    'Creamos el Recurso y se almacenam
                    RecursosManager.AñadirRecurso(Recurso)
                Catch
                    ' Passing True also deletes the user's related data, including the role just
                    ' given. Throw then sends the original error to the outer Catch for display.
                    Membership.DeleteUser(MemberShipRecurso.UserName, True)
                    Throw
                End Try
                ' The new identifier goes to the list page in the "new" query value.
                Response.Redirect("~/Pages/Recursos/Default.aspx?new=" + MemberShipRecurso.ProviderUserKey.ToString)
            Else
                ' The status name becomes the message, so a taken username appears in the popup as
                ' DuplicateUserName.
                Throw New Exception(MemberShipStatus.ToString)
            End If

        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    Private Sub ButtonModificar_Click(sender As Object, e As System.EventArgs) Handles ButtonModificar.Click
        Dim RecursosManager As GestorRecurso
        Dim MemberShipRecurso As MembershipUser
        Dim Activo As Boolean
        Dim Recurso As Recurso

        RecursosManager = New GestorRecurso(Configuration.ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        
        Try

            ' The resource row is saved before the membership changes. A failure further down
            ' leaves the row updated and the login unchanged, or without its role when adding
            ' the new role fails.
            Recurso = RecursosManager.ObtenerRecurso(Key)
            Recurso.DNI = TextBoxDNI.Text
            Recurso.Nombre = TextBoxNombre.Text
            Recurso.PrimerApellido = TextBoxApellido1.Text
            Recurso.SegundoApellido = TextBoxApellido2.Text
            Recurso.Direccion = TextBoxDireccion.Text
            Recurso.Poblacion = TextBoxPoblacion.Text
            Recurso.CodigoPostal = TextBoxCP.Text
            Recurso.Telefono = TextBoxTelefono.Text
            Recurso.Email = TextBoxEmail.Text
            Recurso.CosteHora = TextBoxCosteHora.Text
            Recurso.ColorID = TextBoxColorID.Text
            Recurso.IsBaja = CheckBoxBaja.Checked

            'Actualizamos el recurso
            RecursosManager.ModificarRecurso(Recurso)

            MemberShipRecurso = Membership.GetUser(Key)

            'Actualizamos el Roll
            Roles.RemoveUserFromRoles(MemberShipRecurso.UserName, Roles.GetRolesForUser(MemberShipRecurso.UserName))
            ' All current roles are removed first, so the login ends up with only the role chosen
            ' in the list.
            Roles.AddUserToRole(MemberShipRecurso.UserName, DropDownListPerfiles.SelectedValue)

            'Actualizamos el MemberShip
            Activo = Not CheckBoxBaja.Checked
            ' The login's IsApproved follows the baja checkbox, and its email follows the
            ' resource's email.
            MemberShipRecurso.IsApproved = Activo
            MemberShipRecurso.Email = TextBoxEmail.Text
            ' Setting properties on MembershipUser does not save them; UpdateUser writes them to
            ' the membership store.
            Membership.UpdateUser(MemberShipRecurso)

            
            ' The updated identifier goes to the list page in the "upd" query value.
            Response.Redirect("~/Pages/Recursos/Default.aspx?upd=" + MemberShipRecurso.ProviderUserKey.ToString)
            
        Catch ex As Exception
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

End Class
