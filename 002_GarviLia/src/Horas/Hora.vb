' Carries one hour entry: its key, a date, the whole Tarea and Recurso it belongs to, a Double
' number of hours and free-text observations. GestorHora reduces the two objects to their IDs when
' writing and rebuilds them when reading.
Namespace Horas
Public Class Hora
    Private lHoraID As Long
    Private dFecha As Date
    Private cTarea As Tareas.Tarea
    Private cRecurso As Recursos.Recurso
    ''' <summary>
    ''' This is a Double, so fractional values such as 1.5 are kept as given; nothing here checks
    ''' the range.
    ''' </summary>
    Private dbHoras As Double
    Private sObservaciones As String

    Public Property HoraID() As Long
        Get
            Return lHoraID
        End Get
        Set(ByVal value As Long)
            lHoraID = value
        End Set
    End Property

    Public Property Fecha() As Date
        Get
            Return dFecha
        End Get
        Set(ByVal value As Date)
            dFecha = value
        End Set
    End Property

    Public Property Tarea() As Tareas.Tarea
        Get
            Return cTarea
        End Get
        Set(ByVal value As Tareas.Tarea)
            cTarea = value
        End Set
    End Property

    Public Property Recurso() As Recursos.Recurso
        Get
            Return cRecurso
        End Get
        Set(ByVal value As Recursos.Recurso)
            cRecurso = value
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

    Public Property Observaciones() As String
        Get
            Return sObservaciones
        End Get
        Set(ByVal value As String)
            sObservaciones = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves Tarea and Recurso as Nothing, and AñadirHora and ModificarHora dereference both, so
    ''' they must be set before saving.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal HoraID As Long, _
                   ByVal Fecha As Date, _
                   ByVal Tarea As Tareas.Tarea, _
                   ByVal Recurso As Recursos.Recurso, _
                   ByVal Horas As Double, _
                   Optional ByVal Observaciones As String = "")
        lHoraID = HoraID
        dFecha = Fecha
        cTarea = Tarea
        cRecurso = Recurso
        dbHoras = Horas
        ' When the caller omits Observaciones the optional default is stored, whereas the
        ' parameterless constructor leaves this field Nothing.
        sObservaciones = Observaciones
    End Sub
End Class
End Namespace
