Namespace Definiciones.Archivos.Categorias
''' <summary>
''' Clase SubCategoria
''' </summary>
Public Class SubCategoria
#Region "Atributos y propiedades"

    ''' <summary>
    ''' The parent category is kept only as its ID in lCategoriaID, with no reference to a Categoria
    ''' object, so the parent is found by matching IDs. The parameterless constructor leaves both
    ''' IDs at 0.
    ''' </summary>
    Private lSubCategoriaID As Long
    Private lCategoriaID As Long
    Private sNombre As String
    Private sIcono As String
    Private iOrdenPresentacion As Integer

    ''' <summary>
    ''' Identificador de SubCategoria
    ''' </summary>
    Public Property SubCategoriaID As Long
        Get
            Return lSubCategoriaID
        End Get
        Set(ByVal value As Long)
            lSubCategoriaID = value
        End Set
    End Property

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
    ''' Nombre de la SubCategoría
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
    ''' <param name="SubcategoriaID">Identificador de Subcategoria</param>
    ''' <param name="CategoriaID">Identificador de categoria padre</param>
    ''' <param name="Nombre">Nombre</param>
    ''' <param name="OrdenPresentacion">Orden de presentación</param>
    ''' <param name="Icono">Icono identificativo</param>
    Public Sub New(ByVal SubcategoriaID As Long, _
                      ByVal CategoriaID As Long, _
                      ByVal Nombre As String, _
                      ByVal OrdenPresentacion As Integer, _
                      Optional ByVal Icono As String = "")

        ' SubcategoriaID and CategoriaID are adjacent Long arguments, so passing them swapped
        ' compiles and stores the wrong parent without error. An omitted Icono is stored as an
        ' empty string.
        lSubCategoriaID = SubcategoriaID
        lCategoriaID = CategoriaID
        sNombre = Nombre
        sIcono = Icono
        iOrdenPresentacion = OrdenPresentacion

    End Sub

#End Region

End Class
End Namespace
