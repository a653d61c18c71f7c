Namespace Definiciones.Estados
Public Class Estado

#Region "Variables y propiedades "

    ''' <summary>
    ''' Plain data holder copied to and from tblEstado by GestorEstado. Tipo is a free string; no
    ''' set of allowed values is enforced here.
    ''' </summary>
    Private lEstadoID As Long
    Private sNombre As String
    Private sTipo As String


    ''' <summary>
    ''' Identificador del Estado
    ''' </summary>
    Public Property EstadoID() As Long
        Get
            Return lEstadoID
        End Get
        Set(ByVal value As Long)
            lEstadoID = value
        End Set
    End Property
    ''' <summary>
    ''' Nombre del estado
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
    ''' Tipo de estado
    ''' </summary>
    Public Property Tipo As String
        Get
            Return sTipo
        End Get
        Set(ByVal value As String)
            sTipo = value
        End Set
    End Property

#End Region

#Region "Metodos "


    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Constructor con datos
    ''' </summary>
    ''' <param name="EstadoID">Identificador del estado</param>
    ''' <param name="Nombre">Nombre del estado</param>
    ''' <param name="Tipo">Tipo de estado</param>
    Public Sub New(ByVal EstadoID As Long, _
                   ByVal Nombre As String, _
                   ByVal Tipo As String)

        ' All three values are required and stored as given. The parameterless constructor instead
        ' leaves Nombre and Tipo as Nothing.
        lEstadoID = EstadoID
        sNombre = Nombre
        sTipo = Tipo

    End Sub

#End Region


End Class
End Namespace
