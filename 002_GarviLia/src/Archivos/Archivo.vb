' Holds one archive record in memory: its project, subcategory, name, notes, location,
' registration date and the IsBaja flag. GestorArchivos copies these values field by field to and
' from the tblArchivo entity when it inserts, updates or reads a row.
Namespace Archivos
Public Class Archivo

#Region "Propiedades"
    ''' <summary>
    ''' AñadirArchivo overwrites this after saving, so the caller ends up with the ID the database
    ''' gave the new row.
    ''' </summary>
    Private lArchivoID As Long
    Public Property ArchivoID() As Long
        Get
            Return lArchivoID
        End Get
        Set(ByVal value As Long)
            lArchivoID = value
        End Set
    End Property

    Private lProyectoID As Long
    ''' <summary>
    ''' Stored as Long. GestorArchivos uses Convert.ToInt64 on the entity values when it builds an
    ''' Archivo.
    ''' </summary>
    Public Property ProyectoID() As Long
        Get
            Return lProyectoID
        End Get
        Set(ByVal value As Long)
            lProyectoID = value
        End Set
    End Property

    Private lSubCategoriaID As Long
    Public Property SubCategoriaID() As Long
        Get
            Return lSubCategoriaID
        End Get
        Set(ByVal value As Long)
            lSubCategoriaID = value
        End Set
    End Property

    Private sNombre As String
    Public Property Nombre() As String
        Get
            Return sNombre
        End Get
        Set(ByVal value As String)
            sNombre = value
        End Set
    End Property

    Private sObservaciones As String
    Public Property Observaciones() As String
        Get
            Return sObservaciones
        End Get
        Set(ByVal value As String)
            sObservaciones = value
        End Set
    End Property

    Private sUbicacion As String
    Public Property Ubicacion() As String
        Get
            Return sUbicacion
        End Get
        Set(ByVal value As String)
            sUbicacion = value
        End Set
    End Property

    ''' <summary>
    ''' GestorArchivos writes this only in AñadirArchivo. ModificarArchivo leaves the stored date
    ''' unchanged, so editing it after the insert has no effect there.
    ''' </summary>
    Private dFechaAlta As Date
    Public Property FechaAlta() As Date
        Get
            Return dFechaAlta
        End Get
        Set(ByVal value As Date)
            dFechaAlta = value
        End Set
    End Property

    Private bBaja As Boolean
    ''' <summary>
    ''' This is the Baja argument of the full constructor. It maps to tblArchivo.IsBaja on insert
    ''' and on update.
    ''' </summary>
    Public Property IsBaja() As Boolean
        Get
            Return bBaja
        End Get
        Set(ByVal value As Boolean)
            bBaja = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Leaves every field at its type default: IDs 0, strings Nothing, FechaAlta Date.MinValue and
    ''' IsBaja False. The caller fills the properties before passing the object to AñadirArchivo.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Positional callers must follow this order, where Ubicacion comes before FechaAlta.
    ''' Observaciones is optional and defaults to "" rather than Nothing. ObtenerArchivo always
    ''' passes it explicitly.
    ''' </summary>
    Public Sub New(ByVal ArchivoID As Long, ByVal ProyectoID As Long, ByVal SubCategoriaID As Long, ByVal Nombre As String, ByVal Ubicacion As String, ByVal FechaAlta As Date, ByVal Baja As Boolean, Optional ByVal Observaciones As String = "")
        lArchivoID = ArchivoID
        lProyectoID = ProyectoID
        lSubCategoriaID = SubCategoriaID
        sNombre = Nombre
        sObservaciones = Observaciones
        sUbicacion = Ubicacion
        dFechaAlta = FechaAlta
        bBaja = Baja
    End Sub
End Class
End Namespace
