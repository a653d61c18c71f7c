Option Strict On
Option Explicit On

Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization

''' <summary>
''' There are no comments for vTareas in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vTareas")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Partial Public Class vTareas
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new vTareas object.
    ''' </summary>
    ''' <param name="asunto">Initial value of the Asunto property.</param>
    ''' <param name="prioridad">Initial value of the Prioridad property.</param>
    ''' <param name="estado">Initial value of the Estado property.</param>
    ''' <param name="progreso">Initial value of the Progreso property.</param>
    ''' <param name="fechaInicio">Initial value of the FechaInicio property.</param>
    ''' <param name="tareaID">Initial value of the TareaID property.</param>
    ''' <param name="isBaja">Initial value of the IsBaja property.</param>
    ''' <param name="recursoID">Initial value of the RecursoID property.</param>
    ''' <param name="prioridadID">Initial value of the PrioridadID property.</param>
    ''' <param name="estadoID">Initial value of the EstadoID property.</param>
    Public Shared Function CreatevTareas(ByVal asunto As String, ByVal prioridad As String, ByVal estado As String, ByVal progreso As Decimal, ByVal fechaInicio As Date, ByVal tareaID As Decimal, ByVal isBaja As Boolean, ByVal recursoID As System.Guid, ByVal prioridadID As Decimal, ByVal estadoID As Decimal) As vTareas
        Dim vTareas As New vTareas
        vTareas.Asunto = asunto
        vTareas.Prioridad = prioridad
        vTareas.Estado = estado
        vTareas.Progreso = progreso
        vTareas.FechaInicio = fechaInicio
        vTareas.TareaID = tareaID
        vTareas.IsBaja = isBaja
        vTareas.RecursoID = recursoID
        vTareas.PrioridadID = prioridadID
        vTareas.EstadoID = estadoID
        Return vTareas
    End Function
    #End Region
    #Region "Simple Properties"
    
    ''' <summary>
    ''' There are no comments for Asunto in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Asunto() As String
        Get
            Return Me._Asunto
        End Get
        Set
            Me.OnAsuntoChanging(value)
            Me.ReportPropertyChanging("Asunto")
            Me._Asunto = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Asunto")
            Me.OnAsuntoChanged
        End Set
    End Property
    Private _Asunto As String
    Partial Private Sub OnAsuntoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnAsuntoChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for Prioridad in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Prioridad() As String
        Get
            Return Me._Prioridad
        End Get
        Set
            Me.OnPrioridadChanging(value)
            Me.ReportPropertyChanging("Prioridad")
            Me._Prioridad = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Prioridad")
            Me.OnPrioridadChanged
        End Set
    End Property
    Private _Prioridad As String
    Partial Private Sub OnPrioridadChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPrioridadChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for Estado in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Estado() As String
        Get
            Return Me._Estado
        End Get
        Set
            Me.OnEstadoChanging(value)
            Me.ReportPropertyChanging("Estado")
            Me._Estado = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Estado")
            Me.OnEstadoChanged
        End Set
    End Property
    Private _Estado As String
    Partial Private Sub OnEstadoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnEstadoChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for Progreso in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Progreso() As Decimal
        Get
            Return Me._Progreso
        End Get
        Set
            Me.OnProgresoChanging(value)
            Me.ReportPropertyChanging("Progreso")
            Me._Progreso = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Progreso")
            Me.OnProgresoChanged
        End Set
    End Property
    Private _Progreso As Decimal
    Partial Private Sub OnProgresoChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnProgresoChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for FechaInicio in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property FechaInicio() As Date
        Get
            Return Me._FechaInicio
        End Get
        Set
            Me.OnFechaInicioChanging(value)
            Me.ReportPropertyChanging("FechaInicio")
            Me._FechaInicio = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaInicio")
            Me.OnFechaInicioChanged
        End Set
    End Property
    Private _FechaInicio As Date
    Partial Private Sub OnFechaInicioChanging(ByVal value As Date)
    End Sub
    Partial Private Sub OnFechaInicioChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for FechaFin in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property FechaFin() As Nullable(Of Date)
        Get
            Return Me._FechaFin
        End Get
        Set
            Me.OnFechaFinChanging(value)
            Me.ReportPropertyChanging("FechaFin")
            Me._FechaFin = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaFin")
            Me.OnFechaFinChanged
        End Set
    End Property
    Private _FechaFin As Nullable(Of Date)
    Partial Private Sub OnFechaFinChanging(ByVal value As Nullable(Of Date))
    End Sub
    Partial Private Sub OnFechaFinChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for TareaID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property TareaID() As Decimal
        Get
            Return Me._TareaID
        End Get
        Set
            If (Me._TareaID <> value) Then
                Me.OnTareaIDChanging(value)
                Me.ReportPropertyChanging("TareaID")
                Me._TareaID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("TareaID")
                Me.OnTareaIDChanged
            End If
        End Set
    End Property
    Private _TareaID As Decimal
    Partial Private Sub OnTareaIDChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnTareaIDChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for IsBaja in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property IsBaja() As Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.OnIsBajaChanging(value)
            Me.ReportPropertyChanging("IsBaja")
            Me._IsBaja = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
            Me.OnIsBajaChanged
        End Set
    End Property
    Private _IsBaja As Boolean
    Partial Private Sub OnIsBajaChanging(ByVal value As Boolean)
    End Sub
    Partial Private Sub OnIsBajaChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for RecursoID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property RecursoID() As System.Guid
        Get
            Return Me._RecursoID
        End Get
        Set
            Me.OnRecursoIDChanging(value)
            Me.ReportPropertyChanging("RecursoID")
            Me._RecursoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("RecursoID")
            Me.OnRecursoIDChanged
        End Set
    End Property
    Private _RecursoID As System.Guid
    Partial Private Sub OnRecursoIDChanging(ByVal value As System.Guid)
    End Sub
    Partial Private Sub OnRecursoIDChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for PrioridadID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property PrioridadID() As Decimal
        Get
            Return Me._PrioridadID
        End Get
        Set
            Me.OnPrioridadIDChanging(value)
            Me.ReportPropertyChanging("PrioridadID")
            Me._PrioridadID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("PrioridadID")
            Me.OnPrioridadIDChanged
        End Set
    End Property
    Private _PrioridadID As Decimal
    Partial Private Sub OnPrioridadIDChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnPrioridadIDChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for EstadoID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property EstadoID() As Decimal
        Get
            Return Me._EstadoID
        End Get
        Set
            Me.OnEstadoIDChanging(value)
            Me.ReportPropertyChanging("EstadoID")
            Me._EstadoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EstadoID")
            Me.OnEstadoIDChanged
        End Set
    End Property
    Private _EstadoID As Decimal
    Partial Private Sub OnEstadoIDChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnEstadoIDChanged()
    End Sub
    
    #End Region
    
End Class

''' <summary>
''' There are no comments for vTareasEquipo in the schema.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="vTareasEquipo")> _
<Serializable()> _
<DataContractAttribute(IsReference:=True)> _
Partial Public Class vTareasEquipo
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new vTareasEquipo object.
    ''' </summary>
    ''' <param name="asunto">Initial value of the Asunto property.</param>
    ''' <param name="prioridad">Initial value of the Prioridad property.</param>
    ''' <param name="estado">Initial value of the Estado property.</param>
    ''' <param name="progreso">Initial value of the Progreso property.</param>
    ''' <param name="fechaInicio">Initial value of the FechaInicio property.</param>
    ''' <param name="tareaID">Initial value of the TareaID property.</param>
    ''' <param name="isBaja">Initial value of the IsBaja property.</param>
    ''' <param name="prioridadID">Initial value of the PrioridadID property.</param>
    ''' <param name="estadoID">Initial value of the EstadoID property.</param>
    ''' <param name="proyectoID">Initial value of the ProyectoID property.</param>
    Public Shared Function CreatevTareasEquipo(ByVal asunto As String, ByVal prioridad As String, ByVal estado As String, ByVal progreso As Decimal, ByVal fechaInicio As Date, ByVal tareaID As Decimal, ByVal isBaja As Boolean, ByVal prioridadID As Decimal, ByVal estadoID As Decimal, ByVal proyectoID As Decimal) As vTareasEquipo
        Dim vTareasEquipo As New vTareasEquipo
        vTareasEquipo.Asunto = asunto
        vTareasEquipo.Prioridad = prioridad
        vTareasEquipo.Estado = estado
        vTareasEquipo.Progreso = progreso
        vTareasEquipo.FechaInicio = fechaInicio
        vTareasEquipo.TareaID = tareaID
        vTareasEquipo.IsBaja = isBaja
        vTareasEquipo.PrioridadID = prioridadID
        vTareasEquipo.EstadoID = estadoID
        vTareasEquipo.ProyectoID = proyectoID
        Return vTareasEquipo
    End Function
    #End Region
    #Region "Simple Properties"
    
    ''' <summary>
    ''' There are no comments for Asunto in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Asunto() As String
        Get
            Return Me._Asunto
        End Get
        Set
            Me.OnAsuntoChanging(value)
            Me.ReportPropertyChanging("Asunto")
            Me._Asunto = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Asunto")
            Me.OnAsuntoChanged
        End Set
    End Property
    Private _Asunto As String
    Partial Private Sub OnAsuntoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnAsuntoChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for Prioridad in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Prioridad() As String
        Get
            Return Me._Prioridad
        End Get
        Set
            Me.OnPrioridadChanging(value)
            Me.ReportPropertyChanging("Prioridad")
            Me._Prioridad = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Prioridad")
            Me.OnPrioridadChanged
        End Set
    End Property
    Private _Prioridad As String
    Partial Private Sub OnPrioridadChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnPrioridadChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for Estado in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Estado() As String
        Get
            Return Me._Estado
        End Get
        Set
            Me.OnEstadoChanging(value)
            Me.ReportPropertyChanging("Estado")
            Me._Estado = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Estado")
            Me.OnEstadoChanged
        End Set
    End Property
    Private _Estado As String
    Partial Private Sub OnEstadoChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnEstadoChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for Progreso in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property Progreso() As Decimal
        Get
            Return Me._Progreso
        End Get
        Set
            Me.OnProgresoChanging(value)
            Me.ReportPropertyChanging("Progreso")
            Me._Progreso = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Progreso")
            Me.OnProgresoChanged
        End Set
    End Property
    Private _Progreso As Decimal
    Partial Private Sub OnProgresoChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnProgresoChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for FechaInicio in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property FechaInicio() As Date
        Get
            Return Me._FechaInicio
        End Get
        Set
            Me.OnFechaInicioChanging(value)
            Me.ReportPropertyChanging("FechaInicio")
            Me._FechaInicio = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaInicio")
            Me.OnFechaInicioChanged
        End Set
    End Property
    Private _FechaInicio As Date
    Partial Private Sub OnFechaInicioChanging(ByVal value As Date)
    End Sub
    Partial Private Sub OnFechaInicioChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for FechaFin in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property FechaFin() As Nullable(Of Date)
        Get
            Return Me._FechaFin
        End Get
        Set
            Me.OnFechaFinChanging(value)
            Me.ReportPropertyChanging("FechaFin")
            Me._FechaFin = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaFin")
            Me.OnFechaFinChanged
        End Set
    End Property
    Private _FechaFin As Nullable(Of Date)
    Partial Private Sub OnFechaFinChanging(ByVal value As Nullable(Of Date))
    End Sub
    Partial Private Sub OnFechaFinChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for TareaID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property TareaID() As Decimal
        Get
            Return Me._TareaID
        End Get
        Set
            If (Me._TareaID <> value) Then
                Me.OnTareaIDChanging(value)
                Me.ReportPropertyChanging("TareaID")
                Me._TareaID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("TareaID")
                Me.OnTareaIDChanged
            End If
        End Set
    End Property
    Private _TareaID As Decimal
    Partial Private Sub OnTareaIDChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnTareaIDChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for IsBaja in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property IsBaja() As Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.OnIsBajaChanging(value)
            Me.ReportPropertyChanging("IsBaja")
            Me._IsBaja = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
            Me.OnIsBajaChanged
        End Set
    End Property
    Private _IsBaja As Boolean
    Partial Private Sub OnIsBajaChanging(ByVal value As Boolean)
    End Sub
    Partial Private Sub OnIsBajaChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for PrioridadID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property PrioridadID() As Decimal
        Get
            Return Me._PrioridadID
        End Get
        Set
            Me.OnPrioridadIDChanging(value)
            Me.ReportPropertyChanging("PrioridadID")
            Me._PrioridadID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("PrioridadID")
            Me.OnPrioridadIDChanged
        End Set
    End Property
    Private _PrioridadID As Decimal
    Partial Private Sub OnPrioridadIDChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnPrioridadIDChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for EstadoID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property EstadoID() As Decimal
        Get
            Return Me._EstadoID
        End Get
        Set
            Me.OnEstadoIDChanging(value)
            Me.ReportPropertyChanging("EstadoID")
            Me._EstadoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("EstadoID")
            Me.OnEstadoIDChanged
        End Set
    End Property
    Private _EstadoID As Decimal
    Partial Private Sub OnEstadoIDChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnEstadoIDChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for Responsable in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true)> _
    <DataMemberAttribute()> _
    Public Property Responsable() As String
        Get
            Return Me._Responsable
        End Get
        Set
            Me.OnResponsableChanging(value)
            Me.ReportPropertyChanging("Responsable")
            Me._Responsable = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Responsable")
            Me.OnResponsableChanged
        End Set
    End Property
    Private _Responsable As String
    Partial Private Sub OnResponsableChanging(ByVal value As String)
    End Sub
    Partial Private Sub OnResponsableChanged()
    End Sub
    
    ''' <summary>
    ''' There are no comments for ProyectoID in the schema.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property ProyectoID() As Decimal
        Get
            Return Me._ProyectoID
        End Get
        Set
            Me.OnProyectoIDChanging(value)
            Me.ReportPropertyChanging("ProyectoID")
            Me._ProyectoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ProyectoID")
            Me.OnProyectoIDChanged
        End Set
    End Property
    Private _ProyectoID As Decimal
    Partial Private Sub OnProyectoIDChanging(ByVal value As Decimal)
    End Sub
    Partial Private Sub OnProyectoIDChanged()
    End Sub
    
    #End Region
    
End Class
