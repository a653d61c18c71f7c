' Creates or edits one client record through a single form. On the first request, a ClienteID in
' the query string makes Page_Load fetch that client through GestorCliente. It then fills the text
' boxes and check box, and shows Modificar in place of Guardar. Guardar builds a new Cliente from
' the form and adds it. Modificar reloads the client named by the same query string, overwrites
' its fields from the form and saves it. Both redirect to the client list with the id as new or
' upd, and every handler reports exceptions in the master page's modal message box.
Imports System.Configuration.ConfigurationManager

Public Class AddCliente
    Inherits System.Web.UI.Page

#Region "Carga Inicial de la Pagina"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' This runs only on the first request, because Load happens before the button Click
            ' handlers on a postback; refilling the form here would overwrite the user's edits
            ' before Guardar or Modificar read them.
            If Not IsPostBack Then
                ' Without ClienteID the form stays empty for a new client; a non-numeric value
                ' makes CLng throw, which lands in the Catch below.
                If Not IsNothing(Request.QueryString("ClienteID")) Then
                    Dim GestorClientes As New GarviLia.Definiciones.Clientes.GestorCliente(ConnectionStrings("DaltaNoEntities").ConnectionString)

                    Dim Cliente As GarviLia.Definiciones.Clientes.Cliente

                    Cliente = GestorClientes.ObtenerCliente(CLng(Request.QueryString("ClienteID")))

                    With Cliente
                        Me.TextBoxCIF.Text = .CIF
                        Me.TextBoxNombre.Text = .Nombre
                        Me.TextBoxDireccion.Text = .Direccion
                        Me.TextBoxPoblacion.Text = .Poblacion
                        Me.TextBoxCP.Text = .CodigoPostal
                        Me.TextBoxFax.Text = .Fax
                        Me.TextBoxContacto.Text = .PersonaContacto
                        Me.TextBoxTelefono.Text = .Telefono
                        Me.TextBoxEmail.Text = .Email
                        Me.CheckBoxBaja.Checked = .IsBaja
                    End With

                    ' In edit mode only Modificar can be clicked, so saving goes through
                    ' ModificarCliente and does not add a second record.
                    Me.ButtonModificar.Visible = True
                    Me.ButtonGuardar.Visible = False

                End If
            End If
        Catch ex As Exception
            ' The master page must contain a MsgBoxExcepcion control with a nested
            ' ModalPopupExtenderPanel; the exception's type name becomes the header and its
            ' message the body before the popup is shown.
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try
    End Sub

#End Region

#Region "Funcion GUARDAR"

    Private Sub ButtonGuardar_Click(sender As Object, e As EventArgs) Handles ButtonGuardar.Click

        Dim GestorClientes As New GarviLia.Definiciones.Clientes.GestorCliente(ConnectionStrings("DaltaNoEntities").ConnectionString)

        Dim Cliente As GarviLia.Definiciones.Clientes.Cliente

        ' Zero is handed to the constructor as the id of a client not yet stored; the redirect
        ' reads Cliente.ClienteID after AñadirCliente has run.
        Dim clienteId As Long = 0

        Try

            Cliente = New GarviLia.Definiciones.Clientes.Cliente(clienteId, Me.TextBoxCIF.Text, Me.TextBoxNombre.Text, _
                                                                         Me.CheckBoxBaja.Checked, Me.TextBoxDireccion.Text, Me.TextBoxPoblacion.Text, _
                                                                         Me.TextBoxCP.Text, Me.TextBoxTelefono.Text, Me.TextBoxFax.Text, _
                                                                         Me.TextBoxEmail.Text, Me.TextBoxContacto.Text)

            GestorClientes.AñadirCliente(Cliente)

            Response.Redirect("~/Pages/Definiciones/Clientes/Default.aspx?new=" & Cliente.ClienteID)

        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

#End Region

#Region "Funcion MODIFICAR"

    Private Sub ButtonModificar_Click(sender As Object, e As EventArgs) Handles ButtonModificar.Click

        Dim GestorClientes As New GarviLia.Definiciones.Clientes.GestorCliente(ConnectionStrings("DaltaNoEntities").ConnectionString)

        Dim Cliente As GarviLia.Definiciones.Clientes.Cliente

        Try

            ' The id is read from the query string again, which stays on the URL across the
            ' postback; the stored record is loaded first, so properties the form does not set,
            ' such as ClienteID, keep their saved values.
            Cliente = GestorClientes.ObtenerCliente(CLng(Request.QueryString("ClienteID")))

            Cliente.CIF = Me.TextBoxCIF.Text
            Cliente.Nombre = Me.TextBoxNombre.Text
            Cliente.Direccion = Me.TextBoxDireccion.Text
            Cliente.Poblacion = Me.TextBoxPoblacion.Text
            Cliente.CodigoPostal = Me.TextBoxCP.Text
            Cliente.PersonaContacto = Me.TextBoxContacto.Text
            Cliente.Telefono = Me.TextBoxTelefono.Text
            Cliente.Fax = Me.TextBoxFax.Text
            Cliente.Email = Me.TextBoxEmail.Text
            Cliente.IsBaja = Me.CheckBoxBaja.Checked

            GestorClientes.ModificarCliente(Cliente)

            ' The list page receives upd here, where Guardar passes new, together with the
            ' client's id.
            Response.Redirect("~/Pages/Definiciones/Clientes/Default.aspx?upd=" & Cliente.ClienteID)

        Catch ex As Exception
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            DirectCast(Master.FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(Master.FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

#End Region

End Class
