' Saves, changes, deletes and reads project records through an Entity Framework object context,
' copying fields between the Proyecto data object and the tblProyecto entity. Each public method
' opens its own context from the stored connection string inside a Using block, so no entity or
' context outlives a single call. The private lookups take that open context as an argument, so
' the entities they return stay tracked by it and later changes reach SaveChanges. Reading a
' project rebuilds its state and client through their own managers, which get the same connection
' string. Every failure is rethrown as a new Exception carrying either a method-path prefix plus
' the inner message, or a fixed user-facing message.
Imports System.Data.Objects

Namespace Proyectos

''' <summary>
''' The only state kept between calls is the connection string; every operation opens and disposes
''' its own context.
''' </summary>
Public Class GestorProyecto

#Region "Definición de atributos de la clase"

    ''' <summary>
    ''' Conexión a la base de datos
    ''' </summary>
    Private sConexionBBDD As String

    ''' <summary>
    ''' Every method reads sConexionBBDD when it opens its context, so changing this value affects
    ''' only later calls.
    ''' </summary>
    Public Property ConexionBBDD() As String
        Get
            Return sConexionBBDD
        End Get
        Set(ByVal Value As String)
            sConexionBBDD = Value
        End Set
    End Property

#End Region

#Region "Constructores"

    ''' <summary>
    ''' Constructor del gestor 
    ''' </summary>
    ''' <param name="Conexion">Conexión a la BBDD</param>
    Public Sub New(ByVal Conexion As String)
        sConexionBBDD = Conexion
    End Sub

#End Region

#Region "Mantenimiento de proyecto"

    ''' <summary>
    ''' Añade un Proyecto al sistema
    ''' </summary>
    ''' <param name="proyecto">Proyecto a añadir; recibe el identificador de proyecto generado</param>
    Public Sub AñadirProyecto(ByRef proyecto As Proyecto)
        ' A new context per call means nothing is cached between calls; the entity is created,
        ' saved and dropped here.
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try

                ' The new entity has no ProyectoID yet; the database assigns it during
                ' SaveChanges.
                Dim tblProyecto As New TeldeTo.tblProyecto

                tblProyecto.Nombre = proyecto.Nombre
                tblProyecto.Descripcion = proyecto.Descripcion
                ' proyecto.Estado and proyecto.Cliente must be set; a Nothing value raises a
                ' NullReferenceException here, which the Catch below rewraps.
                tblProyecto.EstadoID = proyecto.Estado.EstadoID
                tblProyecto.ClienteID = proyecto.Cliente.ClienteID
                tblProyecto.FechaInicio = proyecto.FechaInicio
                tblProyecto.FechaFin = proyecto.FechaFin
                tblProyecto.ImporteTotal = proyecto.ImporteTotal
                tblProyecto.FechaCerrado = proyecto.FechaCerrado
                tblProyecto.FechaAlta = proyecto.FechaAlta
                tblProyecto.IsBaja = proyecto.IsBaja

                ' AddObject marks the entity as Added, so SaveChanges issues an INSERT.
                dbContext.tblProyecto.AddObject(tblProyecto)
                dbContext.SaveChanges()

                ' The saved entity holds the ProyectoID the database generated. The caller sees it
                ' through the ProyectoID property of the object passed in.
                proyecto.ProyectoID = Convert.ToInt64(tblProyecto.ProyectoID)

            Catch ex As Exception
                ' The inner exception object is not kept; only its message is carried in the new
                ' one.
                Throw New Exception("GestorProyecto/AñadirProyecto/Exception: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Modifica un proyecto existente
    ''' </summary>
    ''' <param name="proyecto">Proyecto a modificar con los cambios realizados</param>
    Public Sub ModificarProyecto(ByVal proyecto As Proyecto)
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try

                ' Loads the existing row into this context; if no row has that ID, First throws
                ' and the Catch rewraps it.
                Dim tblProyecto As TeldeTo.tblProyecto = ObtenerProyecto(dbContext, proyecto.ProyectoID)

                ' After Detach the context no longer tracks the entity, so the assignments below
                ' record no changes by themselves.
                dbContext.tblProyecto.Detach(tblProyecto)

                tblProyecto.Nombre = proyecto.Nombre
                tblProyecto.Descripcion = proyecto.Descripcion
                tblProyecto.EstadoID = proyecto.Estado.EstadoID
                tblProyecto.ClienteID = proyecto.Cliente.ClienteID
                tblProyecto.FechaInicio = proyecto.FechaInicio
                tblProyecto.FechaFin = proyecto.FechaFin
                tblProyecto.ImporteTotal = proyecto.ImporteTotal
                tblProyecto.FechaCerrado = proyecto.FechaCerrado
                tblProyecto.FechaAlta = proyecto.FechaAlta
                tblProyecto.IsBaja = proyecto.IsBaja

                ' Re-attaching with AddObject marks the entity as Added; without the state change
                ' on the next line, SaveChanges would try to insert it.
                dbContext.tblProyecto.AddObject(tblProyecto)
                ' Setting the state to Modified marks every property as changed, so SaveChanges
                ' writes an UPDATE of all copied columns for this ProyectoID.
                dbContext.ObjectStateManager.ChangeObjectState(tblProyecto, EntityState.Modified)
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorProyecto/ModificarProyecto/Exception: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Elimina un proyecto existente
    ''' </summary>
    ''' <param name="proyecto">Proyecto a eliminar</param>
    Public Sub EliminarProyecto(ByVal proyecto As Proyecto)
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try

                ' A missing ID makes the lookup throw, and that error ends up under the fixed
                ' message below.
                Dim tblProyecto As TeldeTo.tblProyecto = ObtenerProyecto(dbContext, proyecto.ProyectoID)

                dbContext.tblProyecto.DeleteObject(tblProyecto)
                dbContext.SaveChanges()

            Catch ex As Exception
                ' Every failure gives this same message, including a missing project, and the
                ' inner message is dropped.
                Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Asocia un recurso a un proyecto
    ''' </summary>
    ''' <param name="ProyectoID">Identificador del proyecto</param>
    ''' <param name="RecursoID">Identificador del recurso</param>
    Public Sub AsociarRecurso(ByVal ProyectoID As Int64, ByVal RecursoID As Object)
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try

                ' The project and the resource are loaded into the same context, so the link made
                ' below is between two tracked entities.
                Dim tblProyecto As TeldeTo.tblProyecto = ObtenerProyecto(dbContext, ProyectoID)

                Dim tblRecurso As TeldeTo.tblRecurso = ObtenerRecurso(dbContext, RecursoID)

                ' Adding to the navigation collection records the relationship, and SaveChanges
                ' persists it.
                tblProyecto.tblRecurso.Add(tblRecurso)
                dbContext.SaveChanges()

            Catch ex As Exception
                ' Any failure, including a missing project or resource, is reported with this
                ' fixed message.
                Throw New Exception("Este usuario ya está asociado al proyecto")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Desasocia un recurso de un proyecto
    ''' </summary>
    ''' <param name="ProyectoID">Identificador del proyecto</param>
    ''' <param name="RecursoID">Identificador del recurso</param>
    Public Sub DesasociarRecurso(ByVal ProyectoID As Int64, ByVal RecursoID As Object)
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try

                Dim tblProyecto As TeldeTo.tblProyecto = ObtenerProyecto(dbContext, ProyectoID)

                Dim tblRecurso As TeldeTo.tblRecurso = ObtenerRecurso(dbContext, RecursoID)

                ' Removing the resource from the navigation collection ends the relationship, and
                ' SaveChanges persists that change.
                tblProyecto.tblRecurso.Remove(tblRecurso)
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorProyecto/EliminarProyecto/Exception: " & ex.Message)
            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Takes the caller's open context, so the returned entity stays tracked by it and can be
    ''' changed, deleted or linked there.
    ''' </summary>
    Private Function ObtenerProyecto(ByVal dbContext As TeldeTo.DaltaNoEntities, ByVal ProyectoID As Int64) As TeldeTo.tblProyecto
        Try

            ' First throws InvalidOperationException when no row matches; the Catch rewraps it
            ' with this method's prefix.
            Return dbContext.tblProyecto.Where(Function(p) p.ProyectoID = ProyectoID).First

        Catch ex As Exception
            Throw New Exception("GestorProyecto/ObtenerProyecto/Exception: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Obtiene un proyecto a partir de su identificador
    ''' </summary>
    ''' <param name="ProyectoID">Identificador único del proyecto</param>
    ''' <returns>Proyecto asociado al Identificador único</returns>
    Public Function ObtenerProyecto(ByVal ProyectoID As Int64) As Proyecto
        ' Returns a detached Proyecto built from the row rather than the entity, so changes to it
        ' reach the database only through ModificarProyecto.
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try

                ' The state and client are not read from this context; they are fetched by the IDs
                ' stored on the row through these managers.
                Dim gestorEstado As New GarviLia.Definiciones.Estados.GestorEstado(sConexionBBDD)
                Dim gestorCliente As New GarviLia.Definiciones.Clientes.GestorCliente(sConexionBBDD)

                Dim tblProyecto As TeldeTo.tblProyecto = dbContext.tblProyecto.Where(Function(p) p.ProyectoID = ProyectoID).First
                ' Descripcion and FechaCerrado go in as the constructor's optional trailing
                ' arguments; a blank description becomes Nothing there.
                Return New Proyecto(tblProyecto.ProyectoID, _
                                    tblProyecto.Nombre, _
                                    gestorEstado.ObtenerEstado(tblProyecto.EstadoID), _
                                    gestorCliente.ObtenerCliente(tblProyecto.ClienteID), _
                                    tblProyecto.FechaInicio, _
                                    tblProyecto.FechaFin, _
                                    tblProyecto.ImporteTotal, _
                                    tblProyecto.FechaAlta, _
                                    tblProyecto.IsBaja, _
                                    tblProyecto.Descripcion, _
                                    tblProyecto.FechaCerrado)

            Catch ex As Exception
                Throw New Exception("GestorProyecto/ObtenerProyecto/Exception: " & ex.Message)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' The ID is typed Object and compared directly in the query lambda against r.RecursoID.
    ''' </summary>
    Private Function ObtenerRecurso(ByVal dbContext As TeldeTo.DaltaNoEntities, ByVal RecursoID As Object) As TeldeTo.tblRecurso
        Try

            Return dbContext.tblRecurso.Where(Function(r) r.RecursoID = RecursoID).First

        Catch ex As Exception
            Throw New Exception("GestorRecurso/ObtenerRecurso/Exception: " & ex.Message)
        End Try
    End Function

#End Region

End Class


''' <summary>
''' Holds one project's data, with state and client as whole objects rather than IDs; GestorProyecto
''' reads EstadoID and ClienteID from them when saving.
''' </summary>
Public Class Proyecto

#Region "Definición de atributos de la clase"
    ''' <summary>
    ''' Campos de la Clase Proyecto
    ''' </summary>
    Private lProyectoID As Int64
    Private sNombre As String
    Private sDescripcion As String
    Private cEstado As GarviLia.Definiciones.Estados.Estado
    Private cCliente As GarviLia.Definiciones.Clientes.Cliente
    Private dFechaInicio As Date
    Private dFechaFin As Date
    Private dbImporteTotal As Double
    ''' <summary>
    ''' The only nullable date, so a project can have no close date.
    ''' </summary>
    Private dFechaCerrado As Nullable(Of Date)
    Private dFechaAlta As Date
    Private bBaja As Boolean

    ''' <summary>
    ''' Zero on a new object until AñadirProyecto writes back the generated ID; AñadirProyecto does
    ''' not read this value.
    ''' </summary>
    Public Property ProyectoID() As Int64
        Get
            Return lProyectoID
        End Get
        Set(ByVal Value As Int64)
            lProyectoID = Value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return sNombre
        End Get
        Set(ByVal Value As String)
            sNombre = Value
        End Set
    End Property

    Public Property Descripcion() As String
        Get
            Return sDescripcion
        End Get
        Set(ByVal Value As String)
            sDescripcion = Value
        End Set
    End Property

    Public Property Estado() As GarviLia.Definiciones.Estados.Estado
        Get
            Return cEstado
        End Get
        Set(ByVal Value As GarviLia.Definiciones.Estados.Estado)
            cEstado = Value
        End Set
    End Property

    Public Property Cliente() As GarviLia.Definiciones.Clientes.Cliente
        Get
            Return cCliente
        End Get
        Set(ByVal Value As GarviLia.Definiciones.Clientes.Cliente)
            cCliente = Value
        End Set
    End Property

    Public Property FechaInicio() As Date
        Get
            Return dFechaInicio
        End Get
        Set(ByVal Value As Date)
            dFechaInicio = Value
        End Set
    End Property

    Public Property FechaFin() As Date
        Get
            Return dFechaFin
        End Get
        Set(ByVal Value As Date)
            dFechaFin = Value
        End Set
    End Property

    Public Property ImporteTotal() As Double
        Get
            Return dbImporteTotal
        End Get
        Set(ByVal Value As Double)
            dbImporteTotal = Value
        End Set
    End Property

    Public Property FechaCerrado() As Nullable(Of Date)
        Get
            Return dFechaCerrado
        End Get
        Set(ByVal Value As Nullable(Of Date))
            dFechaCerrado = Value
        End Set
    End Property

    Public Property FechaAlta() As Date
        Get
            Return dFechaAlta
        End Get
        Set(ByVal Value As Date)
            dFechaAlta = Value
        End Set
    End Property

    Public Property IsBaja() As Boolean
        Get
            Return bBaja
        End Get
        Set(ByVal Value As Boolean)
            bBaja = Value
        End Set
    End Property

#End Region

#Region "Constructores"

    ''' <summary>
    ''' Leaves every field at its default: strings, Estado and Cliente are Nothing, dates are
    ''' Date.MinValue and FechaCerrado has no value, so Estado and Cliente must be set before
    ''' saving.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Constructor de la clase
    ''' </summary>
    ''' <param name="ProyectoID">Identificador del Proyecto</param>
    ''' <param name="Nombre">Nombre del Proyecto</param>
    ''' <param name="Estado">Estado del Proyecto</param>
    ''' <param name="Cliente">Cliente del Proyecto</param>
    ''' <param name="FechaInicio">Fecha de inicio del Proyecto</param>
    ''' <param name="FechaFin">Fecha de fin del Proyecto</param>
    ''' <param name="ImporteTotal">Importe total del Proyecto</param>
    ''' <param name="FechaAlta">Fecha de alta del proyecto</param>
    ''' <param name="Baja">Indica si el proyecto está de baja</param>
    ''' <param name="Descripcion">Descripción del proyecto</param>
    ''' <param name="FechaCerrado">Fecha de cerrado del proyecto</param>
    Public Sub New(ByVal ProyectoID As Int64, _
                   ByVal Nombre As String, _
                   ByVal Estado As GarviLia.Definiciones.Estados.Estado, _
                   ByVal Cliente As GarviLia.Definiciones.Clientes.Cliente, _
                   ByVal FechaInicio As Date, _
                   ByVal FechaFin As Date, _
                   ByVal ImporteTotal As Double, _
                   ByVal FechaAlta As Date, _
                   ByVal Baja As Boolean, _
                   Optional ByVal Descripcion As String = "", _
                   Optional ByVal FechaCerrado As Nullable(Of Date) = Nothing)

        lProyectoID = ProyectoID
        sNombre = Nombre
        ' Nothing, "" or whitespace such as "   " all leave sDescripcion as Nothing, so a blank
        ' description never keeps spaces.
        If Not String.IsNullOrWhiteSpace(Descripcion) Then
            sDescripcion = Descripcion
        End If
        cEstado = Estado
        cCliente = Cliente
        dFechaInicio = FechaInicio
        dFechaFin = FechaFin
        dbImporteTotal = ImporteTotal
        ' Both branches give the same result: a value is copied, and no value leaves an empty
        ' Nullable.
        If FechaCerrado.HasValue Then
            dFechaCerrado = FechaCerrado
        Else
            dFechaCerrado = Nothing
        End If
        dFechaAlta = FechaAlta
        bBaja = Baja

    End Sub

#End Region

End Class

End Namespace
