' Holds one expense entry: its expense type, the resource that incurred it, its date, its amount,
' notes and whether it is personal. The type only stores values and has no logic or persistence of
' its own. The parameterless constructor leaves every field at its default, while the full
' constructor fills them all and defaults the notes to an empty string.
Namespace Recursos.Gastos
Public Class Gasto

#Region "Definición de atributos de la clase"
    ''' <summary>
    ''' Campo de la Clase Gasto
    ''' </summary>
    Private cGasto As Proyectos.Gastos.Gasto
    ''' <summary>
    ''' Recurso here is resolved within the Recursos.Gastos namespace or its enclosing namespaces.
    ''' </summary>
    Private cRecurso As Recurso
    Private dFecha As Date
    ''' <summary>
    ''' The amount is a Double, so it carries binary floating-point rounding, not exact decimal
    ''' values.
    ''' </summary>
    Private dbImporte As Double
    Private sObservaciones As String
    Private bPersonal As Boolean

    Public Property Gasto() As Proyectos.Gastos.Gasto
        Get
            Return cGasto
        End Get
        Set(ByVal Value As Proyectos.Gastos.Gasto)
            cGasto = Value
        End Set
    End Property

    Public Property Recurso() As Recurso
        Get
            Return cRecurso
        End Get
        Set(ByVal Value As Recurso)
            cRecurso = Value
        End Set
    End Property

    Public Property Fecha() As Date
        Get
            Return dFecha
        End Get
        Set(ByVal Value As Date)
            dFecha = Value
        End Set
    End Property

    Public Property Importe() As Double
        Get
            Return dbImporte
        End Get
        Set(ByVal Value As Double)
            dbImporte = Value
        End Set
    End Property

    Public Property Observaciones() As String
        Get
            Return sObservaciones
        End Get
        Set(ByVal Value As String)
            sObservaciones = Value
        End Set
    End Property

    Public Property IsPersonal() As Boolean
        Get
            Return bPersonal
        End Get
        Set(ByVal Value As Boolean)
            bPersonal = Value
        End Set
    End Property

#End Region

#Region "Constructores"

    ''' <summary>
    ''' Leaves Gasto, Recurso and Observaciones as Nothing, Fecha as Date.MinValue, Importe at 0 and
    ''' IsPersonal False.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Constructor de la clase Gasto
    ''' </summary>
    ''' <param name="Gasto">Tipo de gasto</param>
    ''' <param name="Recurso">Recurso asociado al gasto</param>
    ''' <param name="Fecha">Fecha del gasto</param>
    ''' <param name="Importe">Importe del gasto</param>
    ''' <param name="Personal">Si el gasto es personal o de vehículo</param>
    ''' <param name="Observaciones">Observaciones del gasto</param>
    Public Sub New(ByVal Gasto As Proyectos.Gastos.Gasto, _
                   ByVal Recurso As Recurso, _
                   ByVal Fecha As Date, _
                   ByVal Importe As Double, _
                   ByVal Personal As Boolean, _
                   Optional ByVal Observaciones As String = "")
        cGasto = Gasto
        cRecurso = Recurso
        dFecha = Fecha
        dbImporte = Importe
        ' Stored exactly as given, so omitting the argument gives "" rather than Nothing, and
        ' whitespace is kept.
        sObservaciones = Observaciones
        bPersonal = Personal
    End Sub

#End Region

End Class
End Namespace
