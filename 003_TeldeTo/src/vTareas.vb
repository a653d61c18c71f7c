' Two Entity Framework entity types, vTareas and vTareasEquipo, each mapped to the EDM namespace
' TeldeTo, hold one row's scalar values in private fields. The fields are exposed through
' properties whose setters report changes to the entity's change tracker. Each class has a shared
' factory that builds a new instance and fills every non-nullable property through those same
' setters, so the factory gets the same null checks and notifications as any later assignment.
' DataContract with IsReference:=True makes WCF serialization keep object identity, so an entity
' reached twice in one graph is written once and referenced afterwards.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

<Serializable()>
<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vTareas")>
<DataContractAttribute(IsReference:=True)>
Public Class vTareas
    Inherits EntityObject

    ''' <summary>
    ''' Backing fields are written only through the property setters below, never directly, so every
    ''' change passes through ReportPropertyChanging and ReportPropertyChanged and the tracker stays
    ''' in step with the stored values.
    ''' </summary>
    Private _Asunto As String
    Private _Prioridad As String
    Private _Estado As String
    Private _Progreso As Decimal
    Private _FechaInicio As DateTime
    ''' <summary>
    ''' FechaFin is the only Nullable field in this class, matching the IsNullable:=True flag on its
    ''' property; the factory does not set it, so a new entity starts with no end date.
    ''' </summary>
    Private _FechaFin As Nullable(Of DateTime)
    Private _TareaID As Decimal
    Private _IsBaja As Boolean
    ''' <summary>
    ''' Guid and Decimal fields default to Guid.Empty and 0 until the factory or a setter assigns
    ''' them.
    ''' </summary>
    Private _RecursoID As Guid
    Private _PrioridadID As Decimal
    Private _EstadoID As Decimal

    ''' <summary>
    ''' Takes one argument per property marked IsNullable:=False and assigns each through its
    ''' setter. A null asunto, prioridad or estado therefore fails here, because those setters pass
    ''' False to SetValidValue. FechaFin is left unset.
    ''' </summary>
    Public Shared Function CreatevTareas(ByVal asunto As String, ByVal prioridad As String, ByVal estado As String, ByVal progreso As Decimal, ByVal fechaInicio As DateTime, ByVal tareaID As Decimal, ByVal isBaja As Boolean, ByVal recursoID As Guid, ByVal prioridadID As Decimal, ByVal estadoID As Decimal) As vTareas
        Dim tarea As vTareas = New vTareas()
        tarea.Asunto = asunto
        tarea.Prioridad = prioridad
        tarea.Estado = estado
        tarea.Progreso = progreso
        tarea.FechaInicio = fechaInicio
        ' Assigning TareaID on a fresh instance whose key is still 0 raises notifications only
        ' when the new key is non-zero, because the setter skips equal values.
        tarea.TareaID = tareaID
        tarea.IsBaja = isBaja
        tarea.RecursoID = recursoID
        tarea.PrioridadID = prioridadID
        tarea.EstadoID = estadoID
        Return tarea
    End Function

    ''' <summary>
    ''' EntityKeyProperty:=False means Asunto is not part of the entity key, and IsNullable:=False
    ''' is enforced by the setter's SetValidValue call.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property Asunto() As String
        Get
            Return _Asunto
        End Get
        Set(ByVal value As String)
            ' Changing is reported before the field is overwritten so the tracker can still read
            ' the old value, and Changed after, so the order of these three lines must be kept.
            ReportPropertyChanging("Asunto")
            ' The False argument tells SetValidValue that null is not allowed, so a null value
            ' raises an exception before the field or the Changed notification is touched.
            _Asunto = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Asunto")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property Prioridad() As String
        Get
            Return _Prioridad
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Prioridad")
            _Prioridad = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Prioridad")
        End Set
    End Property

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property Estado() As String
        Get
            Return _Estado
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Estado")
            _Estado = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Estado")
        End Set
    End Property

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property Progreso() As Decimal
        Get
            Return _Progreso
        End Get
        Set(ByVal value As Decimal)
            ReportPropertyChanging("Progreso")
            ' Value types have no null to reject, so this SetValidValue overload simply returns
            ' the value it was given; any range for Progreso is not checked here.
            _Progreso = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Progreso")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property FechaInicio() As DateTime
        Get
            Return _FechaInicio
        End Get
        Set(ByVal value As DateTime)
            ReportPropertyChanging("FechaInicio")
            ' DateTime.MinValue or any other date passes through unchanged; no ordering between
            ' FechaInicio and FechaFin is enforced by this class.
            _FechaInicio = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("FechaInicio")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    Public Property FechaFin() As Nullable(Of DateTime)
        Get
            Return _FechaFin
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ReportPropertyChanging("FechaFin")
            ' The Nullable overload of SetValidValue accepts Nothing, which is how an open task
            ' with no end date is stored.
            _FechaFin = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("FechaFin")
        End Set
    End Property

    ''' <summary>
    ''' TareaID is the only property with EntityKeyProperty:=True, so it alone forms the entity key
    ''' of vTareas.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property TareaID() As Decimal
        Get
            Return _TareaID
        End Get
        Set(ByVal value As Decimal)
            ' Guarding on inequality means assigning the key its current value raises no
            ' notifications at all; only a real key change goes through the tracker.
            If _TareaID <> value Then
                ReportPropertyChanging("TareaID")
                _TareaID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("TareaID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsBaja is required and typed Boolean, so it always holds True or False and defaults to False
    ''' before assignment.
    ''' </summary>
    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property IsBaja() As Boolean
        Get
            Return _IsBaja
        End Get
        Set(ByVal value As Boolean)
            ReportPropertyChanging("IsBaja")
            _IsBaja = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("IsBaja")
        End Set
    End Property

    ''' <summary>
    ''' RecursoID appears only in vTareas; vTareasEquipo has no such property and carries
    ''' Responsable and ProyectoID instead.
    ''' </summary>
    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property RecursoID() As Guid
        Get
            Return _RecursoID
        End Get
        Set(ByVal value As Guid)
            ReportPropertyChanging("RecursoID")
            _RecursoID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("RecursoID")
        End Set
    End Property

    ''' <summary>
    ''' PrioridadID is stored alongside the Prioridad text, and the class does not check that the
    ''' two agree.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property PrioridadID() As Decimal
        Get
            Return _PrioridadID
        End Get
        Set(ByVal value As Decimal)
            ReportPropertyChanging("PrioridadID")
            _PrioridadID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("PrioridadID")
        End Set
    End Property

    ''' <summary>
    ''' Likewise, EstadoID and Estado are kept independently by this class, with no check between
    ''' them.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property EstadoID() As Decimal
        Get
            Return _EstadoID
        End Get
        Set(ByVal value As Decimal)
            ReportPropertyChanging("EstadoID")
            _EstadoID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("EstadoID")
        End Set
    End Property
End Class

''' <summary>
''' Same pattern as vTareas, with the same key and the same setter contract. The differences are
''' that it lacks RecursoID, adds a required ProyectoID, and adds a nullable string Responsable.
''' </summary>
<Serializable()>
<DataContractAttribute(IsReference:=True)>
<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vTareasEquipo")>
Public Class vTareasEquipo
    Inherits EntityObject

    Private _Asunto As String
    Private _Prioridad As String
    Private _Estado As String
    Private _Progreso As Decimal
    Private _FechaInicio As DateTime
    Private _FechaFin As Nullable(Of DateTime)
    Private _TareaID As Decimal
    Private _IsBaja As Boolean
    Private _PrioridadID As Decimal
    Private _EstadoID As Decimal
    ''' <summary>
    ''' Responsable is the one string field allowed to be null in either class, which is why the
    ''' factory below takes no argument for it.
    ''' </summary>
    Private _Responsable As String
    Private _ProyectoID As Decimal

    ''' <summary>
    ''' Mirrors CreatevTareas, with proyectoID in place of recursoID. Responsable and FechaFin stay
    ''' Nothing until set afterwards.
    ''' </summary>
    Public Shared Function CreatevTareasEquipo(ByVal asunto As String, ByVal prioridad As String, ByVal estado As String, ByVal progreso As Decimal, ByVal fechaInicio As DateTime, ByVal tareaID As Decimal, ByVal isBaja As Boolean, ByVal prioridadID As Decimal, ByVal estadoID As Decimal, ByVal proyectoID As Decimal) As vTareasEquipo
        Dim tareaEquipo As vTareasEquipo = New vTareasEquipo()
        tareaEquipo.Asunto = asunto
        tareaEquipo.Prioridad = prioridad
        tareaEquipo.Estado = estado
        tareaEquipo.Progreso = progreso
        tareaEquipo.FechaInicio = fechaInicio
        tareaEquipo.TareaID = tareaID
        tareaEquipo.IsBaja = isBaja
        tareaEquipo.PrioridadID = prioridadID
        tareaEquipo.EstadoID = estadoID
        ' ProyectoID is required in the mapping, but a Decimal cannot be null, so passing 0 is
        ' accepted here like any other value.
        tareaEquipo.ProyectoID = proyectoID
        Return tareaEquipo
    End Function

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property Asunto() As String
        Get
            Return _Asunto
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Asunto")
            ' As in vTareas, passing False makes a null Asunto throw before any state changes.
            _Asunto = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Asunto")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property Prioridad() As String
        Get
            Return _Prioridad
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Prioridad")
            _Prioridad = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Prioridad")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property Estado() As String
        Get
            Return _Estado
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Estado")
            _Estado = StructuralObject.SetValidValue(value, False)
            ReportPropertyChanged("Estado")
        End Set
    End Property

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property Progreso() As Decimal
        Get
            Return _Progreso
        End Get
        Set(ByVal value As Decimal)
            ReportPropertyChanging("Progreso")
            _Progreso = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("Progreso")
        End Set
    End Property

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    <DataMemberAttribute()>
    Public Property FechaInicio() As DateTime
        Get
            Return _FechaInicio
        End Get
        Set(ByVal value As DateTime)
            ReportPropertyChanging("FechaInicio")
            _FechaInicio = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("FechaInicio")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    Public Property FechaFin() As Nullable(Of DateTime)
        Get
            Return _FechaFin
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ReportPropertyChanging("FechaFin")
            _FechaFin = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("FechaFin")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False)>
    Public Property TareaID() As Decimal
        Get
            Return _TareaID
        End Get
        Set(ByVal value As Decimal)
            ' Same equality guard as the vTareas key. Setting TareaID to 7 when it already holds 7
            ' is silently ignored, while changing it to 8 reports both notifications.
            If _TareaID <> value Then
                ReportPropertyChanging("TareaID")
                _TareaID = StructuralObject.SetValidValue(value)
                ReportPropertyChanged("TareaID")
            End If
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property IsBaja() As Boolean
        Get
            Return _IsBaja
        End Get
        Set(ByVal value As Boolean)
            ReportPropertyChanging("IsBaja")
            _IsBaja = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("IsBaja")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property PrioridadID() As Decimal
        Get
            Return _PrioridadID
        End Get
        Set(ByVal value As Decimal)
            ReportPropertyChanging("PrioridadID")
            _PrioridadID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("PrioridadID")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property EstadoID() As Decimal
        Get
            Return _EstadoID
        End Get
        Set(ByVal value As Decimal)
            ReportPropertyChanging("EstadoID")
            _EstadoID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("EstadoID")
        End Set
    End Property

    ''' <summary>
    ''' IsNullable:=True in the mapping is matched by the True argument passed to SetValidValue in
    ''' the setter below.
    ''' </summary>
    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True)>
    Public Property Responsable() As String
        Get
            Return _Responsable
        End Get
        Set(ByVal value As String)
            ReportPropertyChanging("Responsable")
            ' With True, SetValidValue lets Nothing through, so clearing Responsable is a valid
            ' assignment that still raises both change notifications.
            _Responsable = StructuralObject.SetValidValue(value, True)
            ReportPropertyChanged("Responsable")
        End Set
    End Property

    <DataMemberAttribute()>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False)>
    Public Property ProyectoID() As Decimal
        Get
            Return _ProyectoID
        End Get
        Set(ByVal value As Decimal)
            ReportPropertyChanging("ProyectoID")
            ' The last property follows the same three-step setter, so any new property added to
            ' either class should keep the Changing, assign, Changed sequence.
            _ProyectoID = StructuralObject.SetValidValue(value)
            ReportPropertyChanged("ProyectoID")
        End Set
    End Property
End Class
