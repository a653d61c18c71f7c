' Carries one priority between callers and GestorPrioridad: its key, a name and a DiasPrevision
' count, set through properties or the three-argument constructor.
Namespace Definiciones.Prioridades
Public Class Prioridad
    Private lPrioridadID As Long
    Private sNombre As String
    Private iDiasPrevision As Integer

    Public Property PrioridadID() As Long
        Get
            Return lPrioridadID
        End Get
        Set(ByVal value As Long)
            lPrioridadID = value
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

    Public Property DiasPrevision() As Integer
        Get
            Return iDiasPrevision
        End Get
        Set(ByVal value As Integer)
            iDiasPrevision = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves PrioridadID and DiasPrevision at zero and Nombre at Nothing until properties are set;
    ''' AñadirPrioridad never reads PrioridadID.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal PrioridadID As Long, ByVal Nombre As String, ByVal DiasPrevision As Integer)
        lPrioridadID = PrioridadID
        sNombre = Nombre
        iDiasPrevision = DiasPrevision
    End Sub
End Class
End Namespace
