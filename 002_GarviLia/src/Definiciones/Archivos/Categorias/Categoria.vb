Namespace Definiciones.Archivos.Categorias
''' <summary>
''' Clase Categoria
''' </summary>
Public Class Categoria
#Region "Atributos y propiedades"

    ''' <summary>
    ''' Plain data holder; nothing here touches the database. The parameterless constructor leaves
    ''' CategoriaID and OrdenPresentacion at 0 and Nombre and Icono at Nothing.
    ''' </summary>
    Private lCategoriaID As Long
    Private sNombre As String
    Private sIcono As String
    Private iOrdenPresentacion As Integer

    ''' <summary>
    ''' Identificador de Categoría
    ''' </summary>
    Public Property CategoriaID As Long
        Get
            Return lCategoriaID
        End Get
        Set(ByVal value As Long)
            lCategoriaID = value
        End Set
    End Property

    ''' <summary>
    ''' Nombre de la Categoría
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
    ''' Icono identificativo
    ''' </summary>
    Public Property Icono As String
        Get
            Return sIcono
        End Get
        Set(ByVal value As String)
            sIcono = value
        End Set
    End Property

    ''' <summary>
    ''' Posición que ocupa en el árbol de categorías
    ''' </summary>
    Public Property OrdenPresentacion As Integer
        Get
            Return iOrdenPresentacion
        End Get
        Set(ByVal value As Integer)
            iOrdenPresentacion = value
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
    ''' <param name="CategoriaID">Identificador categoria</param>
    ''' <param name="Nombre">Nombre</param>
    ''' <param name="OrdenPresentacion">Orden de Presentación</param>
    ''' <param name="Icono">Icono</param>
    Public Sub New(ByVal CategoriaID As Long, _
                      ByVal Nombre As String, _
                      ByVal OrdenPresentacion As Integer, _
                      Optional ByVal Icono As String = "")

        ' OrdenPresentacion comes before the optional Icono in the argument list. An omitted Icono
        ' is stored as an empty string rather than Nothing.
        lCategoriaID = CategoriaID
        sNombre = Nombre
        sIcono = Icono
        ' No check is made that CategoriaID or OrdenPresentacion is positive or unique; values are
        ' stored as given.
        iOrdenPresentacion = OrdenPresentacion

    End Sub

#End Region

End Class
End Namespace
