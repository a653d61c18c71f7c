Namespace Definiciones.Clientes
''' <summary>
''' Clase Cliente
''' </summary>
Public Class Cliente
#Region "Atributos y propiedades"
    ''' <summary>
    ''' Plain data holder for one client; GestorCliente copies every field to and from the
    ''' tblCliente entity. With the parameterless constructor all strings start as Nothing,
    ''' ClienteID as 0 and IsBaja as False.
    ''' </summary>
    Private lClienteID As Long
    ''' <summary>
    ''' No format or length check is made on CIF or any other field; values are stored as given.
    ''' </summary>
    Private sCIF As String
    Private sNombre As String
    Private sDireccion As String
    Private sPoblacion As String
    Private sCodigoPostal As String
    Private sPersonaContacto As String
    Private sTelefono As String
    Private sFax As String
    Private sEmail As String
    ''' <summary>
    ''' True marks the client as dado de baja. The record is still kept, and ListarClientes still
    ''' returns it.
    ''' </summary>
    Private bBaja As Boolean

    ''' <summary>
    ''' Identificador del Cliente
    ''' </summary>
    Public Property ClienteID As Long
        Get
            Return lClienteID
        End Get
        Set(ByVal value As Long)
            lClienteID = value
        End Set
    End Property

    ''' <summary>
    ''' CIF del cliente
    ''' </summary>
    Public Property CIF As String
        Get
            Return sCIF
        End Get
        Set(ByVal value As String)
            sCIF = value
        End Set
    End Property
    ''' <summary>
    ''' Nombre del cliente
    ''' </summary>
    Public Property Nombre As String
        Get
            Return sNombre
        End Get
        Set(ByVal value As String)
            sNombre = value
        End Set
    End Property
    ''' <summary>
    ''' Dirección postal del cliente
    ''' </summary>
    Public Property Direccion As String
        Get
            Return sDireccion
        End Get
        Set(ByVal value As String)
            sDireccion = value
        End Set
    End Property
    ''' <summary>
    ''' Poblacion del cliente
    ''' </summary>
    Public Property Poblacion As String
        Get
            Return sPoblacion
        End Get
        Set(ByVal value As String)
            sPoblacion = value
        End Set
    End Property
    ''' <summary>
    ''' Código Postal del cliente
    ''' </summary>
    Public Property CodigoPostal As String
        Get
            Return sCodigoPostal
        End Get
        Set(ByVal value As String)
            sCodigoPostal = value
        End Set
    End Property
    ''' <summary>
    ''' Persona con la que se puede contactar en el cliente
    ''' </summary>
    Public Property PersonaContacto As String
        Get
            Return sPersonaContacto
        End Get
        Set(ByVal value As String)
            sPersonaContacto = value
        End Set
    End Property
    ''' <summary>
    ''' Telefono del cliente
    ''' </summary>
    Public Property Telefono As String
        Get
            Return sTelefono
        End Get
        Set(ByVal value As String)
            sTelefono = value
        End Set
    End Property
    ''' <summary>
    ''' Número de Fax del cliente
    ''' </summary>
    Public Property Fax As String
        Get
            Return sFax
        End Get
        Set(ByVal value As String)
            sFax = value
        End Set
    End Property
    ''' <summary>
    ''' Correo electrónico del cliente
    ''' </summary>
    Public Property Email As String
        Get
            Return sEmail
        End Get
        Set(ByVal value As String)
            sEmail = value
        End Set
    End Property
    ''' <summary>
    ''' Informa de si el cliente está dado de baja en la empresa
    ''' </summary>
    Public Property IsBaja As Boolean
        Get
            Return bBaja
        End Get
        Set(ByVal value As Boolean)
            bBaja = value
        End Set
    End Property
#End Region

#Region " Metodos"

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructor con datos
    ''' </summary>
    ''' <param name="ClienteID">Identificador del cliente</param>
    ''' <param name="CIF">CIF del cliente</param>
    ''' <param name="Nombre">Nombre del cliente</param>
    ''' <param name="Baja">Estado de alta/baja del cliente</param>
    ''' <param name="Direccion">Dirección postal del cliente</param>
    ''' <param name="Poblacion">Poblacion en la que se ubica el cliente</param>
    ''' <param name="CodigoPostal">Código postal de la ubicación del cliente</param>
    ''' <param name="Telefono">Número de teléfono del cliente</param>
    ''' <param name="Fax">Número de Fax del cliente</param>
    ''' <param name="Email">Correo electrónico del cliente</param>
    ''' <param name="Contacto">Persona con la que se puede contactar en el cliente</param>
    Public Sub New(ByVal ClienteID As Long, _
                   ByVal CIF As String, _
                   ByVal Nombre As String, _
                   ByVal Baja As Boolean, _
                   Optional ByVal Direccion As String = "", _
                   Optional ByVal Poblacion As String = "", _
                   Optional ByVal CodigoPostal As String = "", _
                   Optional ByVal Telefono As String = "", _
                   Optional ByVal Fax As String = "", _
                   Optional ByVal Email As String = "", _
                   Optional ByVal Contacto As String = "")

        ' Argument order differs from property order. Baja is the required fourth argument and
        ' Contacto comes last after Email, so positional callers such as GestorCliente must follow
        ' this list. Every omitted optional field becomes an empty string, not Nothing.
        lClienteID = ClienteID
        sCIF = CIF
        sNombre = Nombre
        sDireccion = Direccion
        sPoblacion = Poblacion
        sCodigoPostal = CodigoPostal
        ' The Contacto argument fills PersonaContacto; the parameter and property names differ.
        sPersonaContacto = Contacto
        sTelefono = Telefono
        sFax = Fax
        sEmail = Email
        bBaja = Baja

    End Sub

#End Region

End Class
End Namespace
