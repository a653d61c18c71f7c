Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<Assembly: EdmSchemaAttribute()>

#Region "Contexts"

Public Class DaltaNoEntities
    Inherits ObjectContext

    #Region "Constructors"

    '''<summary>
    '''Initializes a new DaltaNoEntities object using the connection string found in the 'DaltaNoEntities' section of the application configuration file.
    '''</summary>
    Public Sub New()
        MyBase.New("name=DaltaNoEntities", "DaltaNoEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
    End Sub

    '''<summary>
    '''Initialize a new DaltaNoEntities object.
    '''</summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "DaltaNoEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
    End Sub

    '''<summary>
    '''Initialize a new DaltaNoEntities object.
    '''</summary>
    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "DaltaNoEntities")
        MyBase.ContextOptions.LazyLoadingEnabled = True
    End Sub

    #End Region

    #Region "ObjectSet Properties"

    Public ReadOnly Property tblArchivo() As ObjectSet(Of tblArchivo)
        Get
            If (_tblArchivo Is Nothing) Then
                _tblArchivo = MyBase.CreateObjectSet(Of tblArchivo)("tblArchivo")
            End If
            Return _tblArchivo
        End Get
    End Property
    Private _tblArchivo As ObjectSet(Of tblArchivo)

    Public ReadOnly Property tblArchivoCategoria() As ObjectSet(Of tblArchivoCategoria)
        Get
            If (_tblArchivoCategoria Is Nothing) Then
                _tblArchivoCategoria = MyBase.CreateObjectSet(Of tblArchivoCategoria)("tblArchivoCategoria")
            End If
            Return _tblArchivoCategoria
        End Get
    End Property
    Private _tblArchivoCategoria As ObjectSet(Of tblArchivoCategoria)

    Public ReadOnly Property tblArchivoSubCategoria() As ObjectSet(Of tblArchivoSubCategoria)
        Get
            If (_tblArchivoSubCategoria Is Nothing) Then
                _tblArchivoSubCategoria = MyBase.CreateObjectSet(Of tblArchivoSubCategoria)("tblArchivoSubCategoria")
            End If
            Return _tblArchivoSubCategoria
        End Get
    End Property
    Private _tblArchivoSubCategoria As ObjectSet(Of tblArchivoSubCategoria)

    Public ReadOnly Property tblCliente() As ObjectSet(Of tblCliente)
        Get
            If (_tblCliente Is Nothing) Then
                _tblCliente = MyBase.CreateObjectSet(Of tblCliente)("tblCliente")
            End If
            Return _tblCliente
        End Get
    End Property
    Private _tblCliente As ObjectSet(Of tblCliente)

    Public ReadOnly Property tblEstado() As ObjectSet(Of tblEstado)
        Get
            If (_tblEstado Is Nothing) Then
                _tblEstado = MyBase.CreateObjectSet(Of tblEstado)("tblEstado")
            End If
            Return _tblEstado
        End Get
    End Property
    Private _tblEstado As ObjectSet(Of tblEstado)

    Public ReadOnly Property tblFase() As ObjectSet(Of tblFase)
        Get
            If (_tblFase Is Nothing) Then
                _tblFase = MyBase.CreateObjectSet(Of tblFase)("tblFase")
            End If
            Return _tblFase
        End Get
    End Property
    Private _tblFase As ObjectSet(Of tblFase)

    Public ReadOnly Property tblGasto() As ObjectSet(Of tblGasto)
        Get
            If (_tblGasto Is Nothing) Then
                _tblGasto = MyBase.CreateObjectSet(Of tblGasto)("tblGasto")
            End If
            Return _tblGasto
        End Get
    End Property
    Private _tblGasto As ObjectSet(Of tblGasto)

    Public ReadOnly Property tblGastoRecurso() As ObjectSet(Of tblGastoRecurso)
        Get
            If (_tblGastoRecurso Is Nothing) Then
                _tblGastoRecurso = MyBase.CreateObjectSet(Of tblGastoRecurso)("tblGastoRecurso")
            End If
            Return _tblGastoRecurso
        End Get
    End Property
    Private _tblGastoRecurso As ObjectSet(Of tblGastoRecurso)

    Public ReadOnly Property tblHora() As ObjectSet(Of tblHora)
        Get
            If (_tblHora Is Nothing) Then
                _tblHora = MyBase.CreateObjectSet(Of tblHora)("tblHora")
            End If
            Return _tblHora
        End Get
    End Property
    Private _tblHora As ObjectSet(Of tblHora)

    Public ReadOnly Property tblPrioridad() As ObjectSet(Of tblPrioridad)
        Get
            If (_tblPrioridad Is Nothing) Then
                _tblPrioridad = MyBase.CreateObjectSet(Of tblPrioridad)("tblPrioridad")
            End If
            Return _tblPrioridad
        End Get
    End Property
    Private _tblPrioridad As ObjectSet(Of tblPrioridad)

    Public ReadOnly Property tblProyecto() As ObjectSet(Of tblProyecto)
        Get
            If (_tblProyecto Is Nothing) Then
                _tblProyecto = MyBase.CreateObjectSet(Of tblProyecto)("tblProyecto")
            End If
            Return _tblProyecto
        End Get
    End Property
    Private _tblProyecto As ObjectSet(Of tblProyecto)

    Public ReadOnly Property tblRecurso() As ObjectSet(Of tblRecurso)
        Get
            If (_tblRecurso Is Nothing) Then
                _tblRecurso = MyBase.CreateObjectSet(Of tblRecurso)("tblRecurso")
            End If
            Return _tblRecurso
        End Get
    End Property
    Private _tblRecurso As ObjectSet(Of tblRecurso)

    Public ReadOnly Property tblTarea() As ObjectSet(Of tblTarea)
        Get
            If (_tblTarea Is Nothing) Then
                _tblTarea = MyBase.CreateObjectSet(Of tblTarea)("tblTarea")
            End If
            Return _tblTarea
        End Get
    End Property
    Private _tblTarea As ObjectSet(Of tblTarea)

    Public ReadOnly Property vTareas() As ObjectSet(Of vTareas)
        Get
            If (_vTareas Is Nothing) Then
                _vTareas = MyBase.CreateObjectSet(Of vTareas)("vTareas")
            End If
            Return _vTareas
        End Get
    End Property
    Private _vTareas As ObjectSet(Of vTareas)

    Public ReadOnly Property vEstadosTareas() As ObjectSet(Of vEstadosTareas)
        Get
            If (_vEstadosTareas Is Nothing) Then
                _vEstadosTareas = MyBase.CreateObjectSet(Of vEstadosTareas)("vEstadosTareas")
            End If
            Return _vEstadosTareas
        End Get
    End Property
    Private _vEstadosTareas As ObjectSet(Of vEstadosTareas)

    Public ReadOnly Property vPrioridadesTareas() As ObjectSet(Of vPrioridadesTareas)
        Get
            If (_vPrioridadesTareas Is Nothing) Then
                _vPrioridadesTareas = MyBase.CreateObjectSet(Of vPrioridadesTareas)("vPrioridadesTareas")
            End If
            Return _vPrioridadesTareas
        End Get
    End Property
    Private _vPrioridadesTareas As ObjectSet(Of vPrioridadesTareas)

    Public ReadOnly Property vClientesTareas() As ObjectSet(Of vClientesTareas)
        Get
            If (_vClientesTareas Is Nothing) Then
                _vClientesTareas = MyBase.CreateObjectSet(Of vClientesTareas)("vClientesTareas")
            End If
            Return _vClientesTareas
        End Get
    End Property
    Private _vClientesTareas As ObjectSet(Of vClientesTareas)

    Public ReadOnly Property vProyectosTareas() As ObjectSet(Of vProyectosTareas)
        Get
            If (_vProyectosTareas Is Nothing) Then
                _vProyectosTareas = MyBase.CreateObjectSet(Of vProyectosTareas)("vProyectosTareas")
            End If
            Return _vProyectosTareas
        End Get
    End Property
    Private _vProyectosTareas As ObjectSet(Of vProyectosTareas)

    Public ReadOnly Property vRecursosTareas() As ObjectSet(Of vRecursosTareas)
        Get
            If (_vRecursosTareas Is Nothing) Then
                _vRecursosTareas = MyBase.CreateObjectSet(Of vRecursosTareas)("vRecursosTareas")
            End If
            Return _vRecursosTareas
        End Get
    End Property
    Private _vRecursosTareas As ObjectSet(Of vRecursosTareas)

    Public ReadOnly Property vTareasEquipo() As ObjectSet(Of vTareasEquipo)
        Get
            If (_vTareasEquipo Is Nothing) Then
                _vTareasEquipo = MyBase.CreateObjectSet(Of vTareasEquipo)("vTareasEquipo")
            End If
            Return _vTareasEquipo
        End Get
    End Property
    Private _vTareasEquipo As ObjectSet(Of vTareasEquipo)

    Public ReadOnly Property vHoras() As ObjectSet(Of vHoras)
        Get
            If (_vHoras Is Nothing) Then
                _vHoras = MyBase.CreateObjectSet(Of vHoras)("vHoras")
            End If
            Return _vHoras
        End Get
    End Property
    Private _vHoras As ObjectSet(Of vHoras)

    Public ReadOnly Property vGastos() As ObjectSet(Of vGastos)
        Get
            If (_vGastos Is Nothing) Then
                _vGastos = MyBase.CreateObjectSet(Of vGastos)("vGastos")
            End If
            Return _vGastos
        End Get
    End Property
    Private _vGastos As ObjectSet(Of vGastos)

    Public ReadOnly Property vArchivos() As ObjectSet(Of vArchivos)
        Get
            If (_vArchivos Is Nothing) Then
                _vArchivos = MyBase.CreateObjectSet(Of vArchivos)("vArchivos")
            End If
            Return _vArchivos
        End Get
    End Property
    Private _vArchivos As ObjectSet(Of vArchivos)

    Public ReadOnly Property vProyectos() As ObjectSet(Of vProyectos)
        Get
            If (_vProyectos Is Nothing) Then
                _vProyectos = MyBase.CreateObjectSet(Of vProyectos)("vProyectos")
            End If
            Return _vProyectos
        End Get
    End Property
    Private _vProyectos As ObjectSet(Of vProyectos)

    Public ReadOnly Property vEstadosProyectos() As ObjectSet(Of vEstadosProyectos)
        Get
            If (_vEstadosProyectos Is Nothing) Then
                _vEstadosProyectos = MyBase.CreateObjectSet(Of vEstadosProyectos)("vEstadosProyectos")
            End If
            Return _vEstadosProyectos
        End Get
    End Property
    Private _vEstadosProyectos As ObjectSet(Of vEstadosProyectos)

    Public ReadOnly Property vProyectosAll() As ObjectSet(Of vProyectosAll)
        Get
            If (_vProyectosAll Is Nothing) Then
                _vProyectosAll = MyBase.CreateObjectSet(Of vProyectosAll)("vProyectosAll")
            End If
            Return _vProyectosAll
        End Get
    End Property
    Private _vProyectosAll As ObjectSet(Of vProyectosAll)

    Public ReadOnly Property vProyectoRecursos() As ObjectSet(Of vProyectoRecursos)
        Get
            If (_vProyectoRecursos Is Nothing) Then
                _vProyectoRecursos = MyBase.CreateObjectSet(Of vProyectoRecursos)("vProyectoRecursos")
            End If
            Return _vProyectoRecursos
        End Get
    End Property
    Private _vProyectoRecursos As ObjectSet(Of vProyectoRecursos)

    #End Region

    #Region "AddTo Methods"

    Public Sub AddTotblArchivo(ByVal tblArchivo As tblArchivo)
        MyBase.AddObject("tblArchivo", tblArchivo)
    End Sub

    Public Sub AddTotblArchivoCategoria(ByVal tblArchivoCategoria As tblArchivoCategoria)
        MyBase.AddObject("tblArchivoCategoria", tblArchivoCategoria)
    End Sub

    Public Sub AddTotblArchivoSubCategoria(ByVal tblArchivoSubCategoria As tblArchivoSubCategoria)
        MyBase.AddObject("tblArchivoSubCategoria", tblArchivoSubCategoria)
    End Sub

    Public Sub AddTotblCliente(ByVal tblCliente As tblCliente)
        MyBase.AddObject("tblCliente", tblCliente)
    End Sub

    Public Sub AddTotblEstado(ByVal tblEstado As tblEstado)
        MyBase.AddObject("tblEstado", tblEstado)
    End Sub

    Public Sub AddTotblFase(ByVal tblFase As tblFase)
        MyBase.AddObject("tblFase", tblFase)
    End Sub

    Public Sub AddTotblGasto(ByVal tblGasto As tblGasto)
        MyBase.AddObject("tblGasto", tblGasto)
    End Sub

    Public Sub AddTotblGastoRecurso(ByVal tblGastoRecurso As tblGastoRecurso)
        MyBase.AddObject("tblGastoRecurso", tblGastoRecurso)
    End Sub

    Public Sub AddTotblHora(ByVal tblHora As tblHora)
        MyBase.AddObject("tblHora", tblHora)
    End Sub

    Public Sub AddTotblPrioridad(ByVal tblPrioridad As tblPrioridad)
        MyBase.AddObject("tblPrioridad", tblPrioridad)
    End Sub

    Public Sub AddTotblProyecto(ByVal tblProyecto As tblProyecto)
        MyBase.AddObject("tblProyecto", tblProyecto)
    End Sub

    Public Sub AddTotblRecurso(ByVal tblRecurso As tblRecurso)
        MyBase.AddObject("tblRecurso", tblRecurso)
    End Sub

    Public Sub AddTotblTarea(ByVal tblTarea As tblTarea)
        MyBase.AddObject("tblTarea", tblTarea)
    End Sub

    Public Sub AddTovTareas(ByVal vTareas As vTareas)
        MyBase.AddObject("vTareas", vTareas)
    End Sub

    Public Sub AddTovEstadosTareas(ByVal vEstadosTareas As vEstadosTareas)
        MyBase.AddObject("vEstadosTareas", vEstadosTareas)
    End Sub

    Public Sub AddTovPrioridadesTareas(ByVal vPrioridadesTareas As vPrioridadesTareas)
        MyBase.AddObject("vPrioridadesTareas", vPrioridadesTareas)
    End Sub

    Public Sub AddTovClientesTareas(ByVal vClientesTareas As vClientesTareas)
        MyBase.AddObject("vClientesTareas", vClientesTareas)
    End Sub

    Public Sub AddTovProyectosTareas(ByVal vProyectosTareas As vProyectosTareas)
        MyBase.AddObject("vProyectosTareas", vProyectosTareas)
    End Sub

    Public Sub AddTovRecursosTareas(ByVal vRecursosTareas As vRecursosTareas)
        MyBase.AddObject("vRecursosTareas", vRecursosTareas)
    End Sub

    Public Sub AddTovTareasEquipo(ByVal vTareasEquipo As vTareasEquipo)
        MyBase.AddObject("vTareasEquipo", vTareasEquipo)
    End Sub

    Public Sub AddTovHoras(ByVal vHoras As vHoras)
        MyBase.AddObject("vHoras", vHoras)
    End Sub

    Public Sub AddTovGastos(ByVal vGastos As vGastos)
        MyBase.AddObject("vGastos", vGastos)
    End Sub

    Public Sub AddTovArchivos(ByVal vArchivos As vArchivos)
        MyBase.AddObject("vArchivos", vArchivos)
    End Sub

    Public Sub AddTovProyectos(ByVal vProyectos As vProyectos)
        MyBase.AddObject("vProyectos", vProyectos)
    End Sub

    Public Sub AddTovEstadosProyectos(ByVal vEstadosProyectos As vEstadosProyectos)
        MyBase.AddObject("vEstadosProyectos", vEstadosProyectos)
    End Sub

    Public Sub AddTovProyectosAll(ByVal vProyectosAll As vProyectosAll)
        MyBase.AddObject("vProyectosAll", vProyectosAll)
    End Sub

    Public Sub AddTovProyectoRecursos(ByVal vProyectoRecursos As vProyectoRecursos)
        MyBase.AddObject("vProyectoRecursos", vProyectoRecursos)
    End Sub

    #End Region

End Class

#End Region

#Region "Entities"

<EdmEntityTypeAttribute(NamespaceName:="TeldeTo", Name:="tblArchivo"),  _
 Serializable(),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class tblArchivo
    Inherits EntityObject

    #Region "Factory Method"

    '''<summary>
    '''Create a new tblArchivo object.
    '''</summary>
    '''<param name="archivoID">Initial value of the ArchivoID property.</param>
    '''<param name="proyectoID">Initial value of the ProyectoID property.</param>
    '''<param name="subCategoriaID">Initial value of the SubCategoriaID property.</param>
    '''<param name="nombre">Initial value of the Nombre property.</param>
    '''<param name="ubicacion">Initial value of the Ubicacion property.</param>
    '''<param name="fechaAlta">Initial value of the FechaAlta property.</param>
    '''<param name="isBaja">Initial value of the IsBaja property.</param>
    Public Shared Function CreatetblArchivo(ByVal archivoID As Decimal, ByVal proyectoID As Decimal, ByVal subCategoriaID As Decimal, ByVal nombre As String, ByVal ubicacion As String, ByVal fechaAlta As Date, ByVal isBaja As Boolean) As tblArchivo
        Dim tblArchivo As New tblArchivo()
        tblArchivo.ArchivoID = archivoID
        tblArchivo.ProyectoID = proyectoID
        tblArchivo.SubCategoriaID = subCategoriaID
        tblArchivo.Nombre = nombre
        tblArchivo.Ubicacion = ubicacion
        tblArchivo.FechaAlta = fechaAlta
        tblArchivo.IsBaja = isBaja
        Return tblArchivo
    End Function

    #End Region

    #Region "Primitive Properties"

    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ArchivoID() As Decimal
        Get
            Return Me._ArchivoID
        End Get
        Set
            If (Me._ArchivoID <> value) Then
                Me.ReportPropertyChanging("ArchivoID")
                Me._ArchivoID = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("ArchivoID")
            End If
        End Set
    End Property
    Private _ArchivoID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property ProyectoID() As Decimal
        Get
            Return Me._ProyectoID
        End Get
        Set
            Me.ReportPropertyChanging("ProyectoID")
            Me._ProyectoID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ProyectoID")
        End Set
    End Property
    Private _ProyectoID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property SubCategoriaID() As Decimal
        Get
            Return Me._SubCategoriaID
        End Get
        Set
            Me.ReportPropertyChanging("SubCategoriaID")
            Me._SubCategoriaID = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("SubCategoriaID")
        End Set
    End Property
    Private _SubCategoriaID As Decimal

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     DataMemberAttribute()>  _
    Public Property Observaciones() As String
        Get
            Return Me._Observaciones
        End Get
        Set
            Me.ReportPropertyChanging("Observaciones")
            Me._Observaciones = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Observaciones")
        End Set
    End Property
    Private _Observaciones As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property Ubicacion() As String
        Get
            Return Me._Ubicacion
        End Get
        Set
            Me.ReportPropertyChanging("Ubicacion")
            Me._Ubicacion = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Ubicacion")
        End Set
    End Property
    Private _Ubicacion As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property FechaAlta() As Date
        Get
            Return Me._FechaAlta
        End Get
        Set
            Me.ReportPropertyChanging("FechaAlta")
            Me._FechaAlta = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("FechaAlta")
        End Set
    End Property
    Private _FechaAlta As Date

    <EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property IsBaja() As Boolean
        Get
            Return Me._IsBaja
        End Get
        Set
            Me.ReportPropertyChanging("IsBaja")
            Me._IsBaja = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("IsBaja")
        End Set
    End Property
    Private _IsBaja As Boolean

    #End Region

    #Region "Navigation Properties"

    <EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tblArchivoSubCategoria() As tblArchivoSubCategoria
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblArchivoSubCategoriaReference() As EntityReference(Of tblArchivoSubCategoria)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblArchivoSubCategoria)("TeldeTo.FK_tblArchivo_tblArchivoSubCategoria", "tblArchivoSubCategoria", value)
            End If
        End Set
    End Property

    <EdmRelationshipNavigationPropertyAttribute("TeldeTo", "FK_tblArchivo_tblProyecto", "tblProyecto"),  _
     XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute()>  _
    Public Property tblProyecto() As tblProyecto
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto").Value = value
        End Set
    End Property

    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property tblProyectoReference() As EntityReference(Of tblProyecto)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of tblProyecto)("TeldeTo.FK_tblArchivo_tblProyecto", "tblProyecto", value)
            End If
        End Set
    End Property

    #End Region

End Class

#End Region
