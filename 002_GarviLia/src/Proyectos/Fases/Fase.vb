' Holds one phase of a project: its key, the owning project's key, a name, a Double of hours and
' an integer display order, set through properties or the five-argument constructor.
Namespace Proyectos.Fases
Public Class Fase
    Private lFaseID As Long
    ''' <summary>
    ''' Links to the project by key only, unlike Hora, which holds whole Tarea and Recurso objects.
    ''' </summary>
    Private lProyectoID As Long
    Private sNombre As String
    Private dbHoras As Double
    ''' <summary>
    ''' Nothing in this class checks the range or uniqueness of this value, so two phases of one
    ''' project can hold the same order.
    ''' </summary>
    Private iOrdenPresentacion As Integer

    Public Property FaseID() As Long
        Get
            Return lFaseID
        End Get
        Set(ByVal value As Long)
            lFaseID = value
        End Set
    End Property

    Public Property ProyectoID() As Long
        Get
            Return lProyectoID
        End Get
        Set(ByVal value As Long)
            lProyectoID = value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return sNombre
        End Get
        Set(ByVal value As String)
            sNombre = value
        End Set
    End Property

    Public Property Horas() As Double
        Get
            Return dbHoras
        End Get
        Set(ByVal value As Double)
            dbHoras = value
        End Set
    End Property

    Public Property OrdenPresentacion() As Integer
        Get
            Return iOrdenPresentacion
        End Get
        Set(ByVal value As Integer)
            iOrdenPresentacion = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every number at zero and Nombre at Nothing.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal FaseID As Long, _
                   ByVal ProyectoID As Long, _
                   ByVal Nombre As String, _
                   ByVal Horas As Double, _
                   ByVal OrdenPresentacion As Integer)
        lFaseID = FaseID
        lProyectoID = ProyectoID
        sNombre = Nombre
        dbHoras = Horas
        iOrdenPresentacion = OrdenPresentacion
    End Sub
End Class
End Namespace
