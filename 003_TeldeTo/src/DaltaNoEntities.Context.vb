' Entity Framework ObjectContext over the "DaltaNoEntities" model container that gives typed query
' sets for each entity set and methods to queue new objects for insertion. Every constructor binds
' the context to that container name and turns on lazy loading, so related objects load when first
' touched. Each set property builds its ObjectSet on first read and caches it in a private field,
' so later reads on the same context reuse it. The AddTo methods register objects under the same
' set names the properties use. Nothing reaches the database until SaveChanges is called on the
' context.
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses

''' <summary>
''' Holds one unit of work: it tracks every entity it loads or adds, and the set properties and
''' AddTo methods all share that one ObjectStateManager.
''' </summary>
Public Class DaltaNoEntities
    Inherits ObjectContext
    ''' <summary>
    ''' The "name=DaltaNoEntities" form makes EntityClient look up a connection string of that name
    ''' in the application configuration file; if the entry is missing, construction throws. The
    ''' second argument sets the default container, which lets the bare set names used below resolve
    ''' without a container prefix.
    ''' </summary>
    Public Sub New()
        MyBase.New("name=DaltaNoEntities", "DaltaNoEntities")
        ' With lazy loading on, reading an unloaded navigation property sends a query through this
        ' context. The context must still be open at that moment, so entities kept after the
        ' context is disposed cannot load their relations.
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    ''' <summary>
    ''' The string must be a full entity connection string with metadata, provider and provider
    ''' connection parts, or the same "name=" form as above. A plain database connection string is
    ''' rejected.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "DaltaNoEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    ''' <summary>
    ''' The context uses the given EntityConnection rather than building its own, so the caller's
    ''' connection string and metadata decide which model and database are reached.
    ''' </summary>
    Public Sub New(ByVal connection As EntityConnection)
        MyBase.New(connection, "DaltaNoEntities")
        Me.ContextOptions.LazyLoadingEnabled = True
    End Sub

    ''' <summary>
    ''' Every set property follows the same pattern. On the first read it creates the ObjectSet,
    ''' stores it, and returns the stored instance on every later read of this context. A new
    ''' context starts with all fields at Nothing, so caching never crosses contexts.
    ''' </summary>
    Public ReadOnly Property tblArchivo() As ObjectSet(Of tblArchivo)
        Get
            If _tblArchivo Is Nothing Then
                ' The string must equal an entity set name in the container metadata, or
                ' CreateObjectSet throws. The AddTo method for the same set uses the identical
                ' literal.
                _tblArchivo = MyBase.CreateObjectSet(Of tblArchivo)("tblArchivo")
            End If
            Return _tblArchivo
        End Get
    End Property
    ''' <summary>
    ''' Stays Nothing until the property above is read. Code inside this class should go through the
    ''' property rather than the field.
    ''' </summary>
    Private _tblArchivo As ObjectSet(Of tblArchivo)

    ''' <summary>
    ''' Because queries from any set share the context's identity map, a row loaded twice through
    ''' tblArchivoCategoria with the same key comes back as the same object instance.
    ''' </summary>
    Public ReadOnly Property tblArchivoCategoria() As ObjectSet(Of tblArchivoCategoria)
        Get
            If _tblArchivoCategoria Is Nothing Then
                _tblArchivoCategoria = MyBase.CreateObjectSet(Of tblArchivoCategoria)("tblArchivoCategoria")
            End If
            Return _tblArchivoCategoria
        End Get
    End Property
    Private _tblArchivoCategoria As ObjectSet(Of tblArchivoCategoria)

    Public ReadOnly Property tblArchivoSubCategoria() As ObjectSet(Of tblArchivoSubCategoria)
        Get
            If _tblArchivoSubCategoria Is Nothing Then
                _tblArchivoSubCategoria = MyBase.CreateObjectSet(Of tblArchivoSubCategoria)("tblArchivoSubCategoria")
            End If
            Return _tblArchivoSubCategoria
        End Get
    End Property
    Private _tblArchivoSubCategoria As ObjectSet(Of tblArchivoSubCategoria)

    ''' <summary>
    ''' For example, the first read of tblCliente creates and stores the set, and a second read
    ''' returns that same object. So tblCliente.Where(...) and a later tblCliente.First() run
    ''' against one set and one tracker.
    ''' </summary>
    Public ReadOnly Property tblCliente() As ObjectSet(Of tblCliente)
        Get
            If _tblCliente Is Nothing Then
                _tblCliente = MyBase.CreateObjectSet(Of tblCliente)("tblCliente")
            End If
            Return _tblCliente
        End Get
    End Property
    Private _tblCliente As ObjectSet(Of tblCliente)

    Public ReadOnly Property tblEstado() As ObjectSet(Of tblEstado)
        Get
            If _tblEstado Is Nothing Then
                _tblEstado = MyBase.CreateObjectSet(Of tblEstado)("tblEstado")
            End If
            Return _tblEstado
        End Get
    End Property
    Private _tblEstado As ObjectSet(Of tblEstado)

    Public ReadOnly Property tblFase() As ObjectSet(Of tblFase)
        Get
            If _tblFase Is Nothing Then
                _tblFase = MyBase.CreateObjectSet(Of tblFase)("tblFase")
            End If
            Return _tblFase
        End Get
    End Property
    Private _tblFase As ObjectSet(Of tblFase)

    Public ReadOnly Property tblGasto() As ObjectSet(Of tblGasto)
        Get
            If _tblGasto Is Nothing Then
                _tblGasto = MyBase.CreateObjectSet(Of tblGasto)("tblGasto")
            End If
            Return _tblGasto
        End Get
    End Property
    Private _tblGasto As ObjectSet(Of tblGasto)

    Public ReadOnly Property tblGastoRecurso() As ObjectSet(Of tblGastoRecurso)
        Get
            If _tblGastoRecurso Is Nothing Then
                _tblGastoRecurso = MyBase.CreateObjectSet(Of tblGastoRecurso)("tblGastoRecurso")
            End If
            Return _tblGastoRecurso
        End Get
    End Property
    Private _tblGastoRecurso As ObjectSet(Of tblGastoRecurso)

    ''' <summary>
    ''' The creation step runs only when the field is Nothing. Clearing the field would just rebuild
    ''' an equivalent set against the same context.
    ''' </summary>
    Public ReadOnly Property tblHora() As ObjectSet(Of tblHora)
        Get
            If _tblHora Is Nothing Then
                _tblHora = MyBase.CreateObjectSet(Of tblHora)("tblHora")
            End If
            Return _tblHora
        End Get
    End Property
    Private _tblHora As ObjectSet(Of tblHora)

    Public ReadOnly Property tblPrioridad() As ObjectSet(Of tblPrioridad)
        Get
            If _tblPrioridad Is Nothing Then
                _tblPrioridad = MyBase.CreateObjectSet(Of tblPrioridad)("tblPrioridad")
            End If
            Return _tblPrioridad
        End Get
    End Property
    Private _tblPrioridad As ObjectSet(Of tblPrioridad)

    Public ReadOnly Property tblProyecto() As ObjectSet(Of tblProyecto)
        Get
            If _tblProyecto Is Nothing Then
                _tblProyecto = MyBase.CreateObjectSet(Of tblProyecto)("tblProyecto")
            End If
            Return _tblProyecto
        End Get
    End Property
    Private _tblProyecto As ObjectSet(Of tblProyecto)

    Public ReadOnly Property tblRecurso() As ObjectSet(Of tblRecurso)
        Get
            If _tblRecurso Is Nothing Then
                _tblRecurso = MyBase.CreateObjectSet(Of tblRecurso)("tblRecurso")
            End If
            Return _tblRecurso
        End Get
    End Property
    Private _tblRecurso As ObjectSet(Of tblRecurso)

    ''' <summary>
    ''' Queries written against the returned set are only composed here. They execute when
    ''' enumerated, and only while the context is not disposed.
    ''' </summary>
    Public ReadOnly Property tblTarea() As ObjectSet(Of tblTarea)
        Get
            If _tblTarea Is Nothing Then
                _tblTarea = MyBase.CreateObjectSet(Of tblTarea)("tblTarea")
            End If
            Return _tblTarea
        End Get
    End Property
    Private _tblTarea As ObjectSet(Of tblTarea)

    ''' <summary>
    ''' The sets whose names start with "v" follow the same caching pattern and need the same match
    ''' between the literal and the metadata.
    ''' </summary>
    Public ReadOnly Property vTareas() As ObjectSet(Of vTareas)
        Get
            If _vTareas Is Nothing Then
                _vTareas = MyBase.CreateObjectSet(Of vTareas)("vTareas")
            End If
            Return _vTareas
        End Get
    End Property
    Private _vTareas As ObjectSet(Of vTareas)

    Public ReadOnly Property vEstadosTareas() As ObjectSet(Of vEstadosTareas)
        Get
            If _vEstadosTareas Is Nothing Then
                _vEstadosTareas = MyBase.CreateObjectSet(Of vEstadosTareas)("vEstadosTareas")
            End If
            Return _vEstadosTareas
        End Get
    End Property
    Private _vEstadosTareas As ObjectSet(Of vEstadosTareas)

    ''' <summary>
    ''' A name mismatch in any of these literals surfaces only on the first read of that property,
    ''' not when the context is constructed.
    ''' </summary>
    Public ReadOnly Property vPrioridadesTareas() As ObjectSet(Of vPrioridadesTareas)
        Get
            If _vPrioridadesTareas Is Nothing Then
                _vPrioridadesTareas = MyBase.CreateObjectSet(Of vPrioridadesTareas)("vPrioridadesTareas")
            End If
            Return _vPrioridadesTareas
        End Get
    End Property
    Private _vPrioridadesTareas As ObjectSet(Of vPrioridadesTareas)

    Public ReadOnly Property vClientesTareas() As ObjectSet(Of vClientesTareas)
        Get
            If _vClientesTareas Is Nothing Then
                _vClientesTareas = MyBase.CreateObjectSet(Of vClientesTareas)("vClientesTareas")
            End If
            Return _vClientesTareas
        End Get
    End Property
    Private _vClientesTareas As ObjectSet(Of vClientesTareas)

    Public ReadOnly Property vProyectosTareas() As ObjectSet(Of vProyectosTareas)
        Get
            If _vProyectosTareas Is Nothing Then
                _vProyectosTareas = MyBase.CreateObjectSet(Of vProyectosTareas)("vProyectosTareas")
            End If
            Return _vProyectosTareas
        End Get
    End Property
    Private _vProyectosTareas As ObjectSet(Of vProyectosTareas)

    Public ReadOnly Property vRecursosTareas() As ObjectSet(Of vRecursosTareas)
        Get
            If _vRecursosTareas Is Nothing Then
                _vRecursosTareas = MyBase.CreateObjectSet(Of vRecursosTareas)("vRecursosTareas")
            End If
            Return _vRecursosTareas
        End Get
    End Property
    Private _vRecursosTareas As ObjectSet(Of vRecursosTareas)

    Public ReadOnly Property vTareasEquipo() As ObjectSet(Of vTareasEquipo)
        Get
            If _vTareasEquipo Is Nothing Then
                _vTareasEquipo = MyBase.CreateObjectSet(Of vTareasEquipo)("vTareasEquipo")
            End If
            Return _vTareasEquipo
        End Get
    End Property
    Private _vTareasEquipo As ObjectSet(Of vTareasEquipo)

    ''' <summary>
    ''' Objects read through this set are tracked by the context like any other set, so changes made
    ''' to them are included when SaveChanges runs.
    ''' </summary>
    Public ReadOnly Property vHoras() As ObjectSet(Of vHoras)
        Get
            If _vHoras Is Nothing Then
                _vHoras = MyBase.CreateObjectSet(Of vHoras)("vHoras")
            End If
            Return _vHoras
        End Get
    End Property
    Private _vHoras As ObjectSet(Of vHoras)

    Public ReadOnly Property vGastos() As ObjectSet(Of vGastos)
        Get
            If _vGastos Is Nothing Then
                _vGastos = MyBase.CreateObjectSet(Of vGastos)("vGastos")
            End If
            Return _vGastos
        End Get
    End Property
    Private _vGastos As ObjectSet(Of vGastos)

    Public ReadOnly Property vArchivos() As ObjectSet(Of vArchivos)
        Get
            If _vArchivos Is Nothing Then
                _vArchivos = MyBase.CreateObjectSet(Of vArchivos)("vArchivos")
            End If
            Return _vArchivos
        End Get
    End Property
    Private _vArchivos As ObjectSet(Of vArchivos)

    ''' <summary>
    ''' vProyectos and vProyectosAll are separate sets with separate cached fields. An object loaded
    ''' through one is not returned by queries on the other.
    ''' </summary>
    Public ReadOnly Property vProyectos() As ObjectSet(Of vProyectos)
        Get
            If _vProyectos Is Nothing Then
                _vProyectos = MyBase.CreateObjectSet(Of vProyectos)("vProyectos")
            End If
            Return _vProyectos
        End Get
    End Property
    Private _vProyectos As ObjectSet(Of vProyectos)

    Public ReadOnly Property vEstadosProyectos() As ObjectSet(Of vEstadosProyectos)
        Get
            If _vEstadosProyectos Is Nothing Then
                _vEstadosProyectos = MyBase.CreateObjectSet(Of vEstadosProyectos)("vEstadosProyectos")
            End If
            Return _vEstadosProyectos
        End Get
    End Property
    Private _vEstadosProyectos As ObjectSet(Of vEstadosProyectos)

    Public ReadOnly Property vProyectosAll() As ObjectSet(Of vProyectosAll)
        Get
            If _vProyectosAll Is Nothing Then
                _vProyectosAll = MyBase.CreateObjectSet(Of vProyectosAll)("vProyectosAll")
            End If
            Return _vProyectosAll
        End Get
    End Property
    Private _vProyectosAll As ObjectSet(Of vProyectosAll)

    ''' <summary>
    ''' This is the last set property. A new entity set needs both a property with its field and a
    ''' matching AddTo method using the same name literal.
    ''' </summary>
    Public ReadOnly Property vProyectoRecursos() As ObjectSet(Of vProyectoRecursos)
        Get
            If _vProyectoRecursos Is Nothing Then
                _vProyectoRecursos = MyBase.CreateObjectSet(Of vProyectoRecursos)("vProyectoRecursos")
            End If
            Return _vProyectoRecursos
        End Get
    End Property
    Private _vProyectoRecursos As ObjectSet(Of vProyectoRecursos)

    ''' <summary>
    ''' AddObject puts the object in the Added state under the named set. The insert runs at
    ''' SaveChanges, and related objects reachable from it are added as well. Passing an object
    ''' already attached to a different context throws.
    ''' </summary>
    Public Sub AddTotblArchivo(ByVal tblArchivo As tblArchivo)
        MyBase.AddObject("tblArchivo", tblArchivo)
    End Sub

    Public Sub AddTotblArchivoCategoria(ByVal tblArchivoCategoria As tblArchivoCategoria)
        MyBase.AddObject("tblArchivoCategoria", tblArchivoCategoria)
    End Sub

    ''' <summary>
    ''' This does the same as calling AddObject on the tblArchivoSubCategoria set property. Both
    ''' paths use one state manager, so an object added by either is tracked once.
    ''' </summary>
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

    ''' <summary>
    ''' Adding the same tblTarea instance twice to this context throws, because it is already
    ''' tracked in the Added state.
    ''' </summary>
    Public Sub AddTotblTarea(ByVal tblTarea As tblTarea)
        MyBase.AddObject("tblTarea", tblTarea)
    End Sub

    ''' <summary>
    ''' From here on, the AddTo methods for the "v" sets only mark objects as Added. Whether
    ''' SaveChanges can write them depends on how each set is mapped in the model.
    ''' </summary>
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

    ''' <summary>
    ''' The literal must match the one in the vTareasEquipo property, or AddObject cannot find the
    ''' set and throws.
    ''' </summary>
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

    ''' <summary>
    ''' Nothing is written on this call. If SaveChanges later fails, the object stays in the Added
    ''' state inside this context.
    ''' </summary>
    Public Sub AddTovProyectoRecursos(ByVal vProyectoRecursos As vProyectoRecursos)
        MyBase.AddObject("vProyectoRecursos", vProyectoRecursos)
    End Sub

End Class
