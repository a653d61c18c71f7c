' Reads and writes task records and maps them to and from the Tarea class, which closes the file
' as a plain data holder. Each public method of GestorTarea opens its own DaltaNoEntities context
' from the stored connection string and disposes it on return, so no tracked entity outlives a
' call. Writes copy Tarea fields into a tblTarea row. Reads rebuild the related Fase, Recurso,
' Prioridad and Estado through separate managers that are given the same connection string.
' Failures are rethrown as a new Exception carrying a method prefix and the original message text.
Imports GarviLia.Recursos
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports TeldeTo

Namespace Tareas
    ''' <summary>
    ''' Holds only the connection string between calls, so one instance can serve many calls in any
    ''' order without sharing database state.
    ''' </summary>
    Public Class GestorTarea
        Private sConexionBBDD As String

        ''' <summary>
        ''' Every method reads the field when it opens its context, so a new value set here applies
        ''' from the next call onward.
        ''' </summary>
        Public Property ConexionBBDD As String
            Get
                Return sConexionBBDD
            End Get
            Set(value As String)
                sConexionBBDD = value
            End Set
        End Property

        Public Sub New(Conexion As String)
            sConexionBBDD = Conexion
        End Sub

        ''' <summary>
        ''' Fase, Recurso, Prioridad and Estado must all be set, because their IDs are read
        ''' directly. A Nothing among them raises an error that the Catch rewraps.
        ''' </summary>
        Public Sub AñadirTarea(tarea As Tarea)
            Using Db As New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim newTarea As New tblTarea
                    newTarea.FaseID = tarea.Fase.FaseID
                    newTarea.RecursoID = tarea.Recurso.RecursoID
                    newTarea.Asunto = tarea.Asunto
                    newTarea.Observaciones = tarea.Observaciones
                    newTarea.PrioridadID = tarea.Prioridad.PrioridadID
                    newTarea.EstadoID = tarea.Estado.EstadoID
                    newTarea.Progreso = tarea.Progreso
                    newTarea.FechaInicio = tarea.FechaInicio
                    newTarea.FechaPrevisionFin = tarea.FechaPrevisionFin
                    newTarea.FechaFin = tarea.FechaFin
                    newTarea.IsBaja = tarea.IsBaja
                    Db.tblTarea.AddObject(newTarea)
                    Db.SaveChanges()
                    ' Copies the key that newTarea holds after SaveChanges back into the caller's
                    ' object, so a later ModificarTarea or EliminarTarea on the same object finds
                    ' the inserted row.
                    tarea.TareaID = newTarea.TareaID
                Catch ex As Exception
                    Throw New Exception("GestorTarea/AñadirTarea/Exception: " & ex.Message)
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Loads the row by TareaID and overwrites every mapped column from the Tarea, not just the
        ''' changed ones. A missing TareaID fails inside the private ObtenerTarea and is wrapped
        ''' twice.
        ''' </summary>
        Public Sub ModificarTarea(tarea As Tarea)
            Using Db As New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim oTarea As tblTarea = ObtenerTarea(Db, tarea.TareaID)
                    ' The loaded entity is already tracked by Db. It is detached so that the
                    ' AddObject below can attach it again without a duplicate-key tracking error.
                    Db.tblTarea.Detach(oTarea)
                    oTarea.FaseID = tarea.Fase.FaseID
                    oTarea.RecursoID = tarea.Recurso.RecursoID
                    oTarea.Asunto = tarea.Asunto
                    oTarea.Observaciones = tarea.Observaciones
                    oTarea.PrioridadID = tarea.Prioridad.PrioridadID
                    oTarea.EstadoID = tarea.Estado.EstadoID
                    oTarea.Progreso = tarea.Progreso
                    oTarea.FechaInicio = tarea.FechaInicio
                    oTarea.FechaPrevisionFin = tarea.FechaPrevisionFin
                    oTarea.FechaFin = tarea.FechaFin
                    oTarea.IsBaja = tarea.IsBaja
                    ' AddObject alone would leave the entity in the Added state and SaveChanges
                    ' would insert a new row. Switching it to Modified on the next line makes
                    ' SaveChanges issue an update of the existing row instead.
                    Db.tblTarea.AddObject(oTarea)
                    Db.ObjectStateManager.ChangeObjectState(oTarea, EntityState.Modified)
                    Db.SaveChanges()
                Catch ex As Exception
                    Throw New Exception("GestorTarea/ModificarTarea/Exception: " & ex.Message)
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Any failure, including a TareaID with no row, is reported with the same fixed message
        ''' about related records. The original exception text is not passed on.
        ''' </summary>
        Public Sub EliminarTarea(tarea As Tarea)
            Using Db As New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim oTarea As tblTarea = ObtenerTarea(Db, tarea.TareaID)
                    Db.tblTarea.DeleteObject(oTarea)
                    Db.SaveChanges()
                Catch ex As Exception
                    Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Takes the caller's context so the returned entity is tracked by that context and can be
        ''' deleted or detached there. First throws when no row has the given TareaID, and that
        ''' error is rewrapped here.
        ''' </summary>
        Private Function ObtenerTarea(ByVal dbContext As DaltaNoEntities, ByVal TareaID As Long) As tblTarea
            Try
                Return (From t In dbContext.tblTarea
                        Where t.TareaID = TareaID
                        ).First
            Catch ex As Exception
                Throw New Exception("GestorTarea/ObtenerTarea/Exception: " & ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Pending means FechaFin has no value and IsBaja is False. Results are ordered by
        ''' FechaInicio descending, so a task that starts later comes before one that starts
        ''' earlier. If nothing matches, the list is returned empty. Each row costs four further
        ''' lookups, one each through the phase, resource, priority and state managers.
        ''' </summary>
        Public Function ListarTareasPendientesPorRecurso(RecursoID As Object) As List(Of Tarea)
            Dim lTareas As New List(Of Tarea)
            Dim gestorFase As New GestorFase(sConexionBBDD)
            Dim gestorPrioridad As New Definiciones.Prioridades.GestorPrioridad(sConexionBBDD)
            Dim gestorEstado As New Definiciones.Estados.GestorEstado(sConexionBBDD)
            Dim gestorRecurso As New Recursos.GestorRecurso(sConexionBBDD)
            Using Db As New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim cTareas = From t In Db.tblTarea
                                        Where t.RecursoID = RecursoID And t.FechaFin.HasValue = False And t.IsBaja = False
                                        Order By t.FechaInicio Descending
                                        Select t
                    ' The query runs when this loop starts, and the four lookups for each row are
                    ' made while the results are being read.
                    For Each oTarea As tblTarea In cTareas
                        lTareas.Add(New Tarea(oTarea.TareaID, gestorFase.ObtenerFase(oTarea.FaseID), gestorRecurso.ObtenerRecurso(oTarea.RecursoID),
                                oTarea.Asunto, gestorPrioridad.ObtenerPrioridad(oTarea.PrioridadID), gestorEstado.ObtenerEstado(oTarea.EstadoID),
                                oTarea.Progreso, oTarea.FechaInicio, oTarea.FechaPrevisionFin, oTarea.IsBaja, oTarea.Observaciones, oTarea.FechaFin))
                    Next
                    Return lTareas
                Catch ex As Exception
                    Throw New Exception("GestorTarea/ListarTareasPorRecurso/Exception: " & ex.Message)
                End Try
            End Using
        End Function

        ''' <summary>
        ''' Builds a complete Tarea with its related objects resolved. A TareaID with no row makes
        ''' First throw, and the Catch rewraps that error.
        ''' </summary>
        Public Function ObtenerTarea(TareaID As Long) As Tarea
            Dim gestorFase As New GestorFase(sConexionBBDD)
            Dim gestorPrioridad As New Definiciones.Prioridades.GestorPrioridad(sConexionBBDD)
            Dim gestorEstado As New Definiciones.Estados.GestorEstado(sConexionBBDD)
            Dim gestorRecurso As New Recursos.GestorRecurso(sConexionBBDD)
            Using Db As New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim oTarea As tblTarea = (From t In Db.tblTarea
                                                Where t.TareaID = TareaID
                                                Select t).First
                    Return New Tarea(oTarea.TareaID, gestorFase.ObtenerFase(oTarea.FaseID), gestorRecurso.ObtenerRecurso(oTarea.RecursoID), oTarea.Asunto,
                                             gestorPrioridad.ObtenerPrioridad(oTarea.PrioridadID), gestorEstado.ObtenerEstado(oTarea.EstadoID), oTarea.Progreso,
                                             oTarea.FechaInicio, oTarea.FechaPrevisionFin, oTarea.IsBaja, oTarea.Observaciones, oTarea.FechaFin)
                Catch ex As Exception
                    Throw New Exception("GestorRecurso/ObtenerRecurso/Exception: " & ex.Message)
                End Try

            End Using
        End Function

        ''' <summary>
        ''' Reads ClienteID from the first vProyectosTareas row whose ProyectoID matches. The query
        ''' has no ordering. No match makes First throw, and the Catch rewraps that error.
        ''' </summary>
        Public Function ClienteID(ProyectoID As Long) As Long
            Using Db As New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim oProyecto As vProyectosTareas = (From p In Db.vProyectosTareas
                                                        Where p.ProyectoID = ProyectoID).First
                    Return oProyecto.ClienteID
                Catch ex As Exception
                    Throw New Exception("GestorRecurso/ObtenerRecurso/Exception: " & ex.Message)
                End Try

            End Using
        End Function
    End Class

    ''' <summary>
    ''' Carries one task's values between the UI and GestorTarea. Related entities are held as whole
    ''' objects, while the table stores only their IDs.
    ''' </summary>
    Public Class Tarea
        Dim lTareaID As Long
        Dim cFase As Proyectos.Fases.Fase
        Dim cRecurso As Recursos.Recurso
        Dim sAsunto As String
        Dim sObservaciones As String
        Dim cPrioridad As Definiciones.Prioridades.Prioridad
        Dim cEstado As Definiciones.Estados.Estado
        ''' <summary>
        ''' No range is enforced here, so any Integer passes through to the Progreso column
        ''' unchanged.
        ''' </summary>
        Dim iProgreso As Integer
        Dim dFechaInicio As Date
        Dim dFechaPrevisionFin As Date
        ''' <summary>
        ''' Nothing means the task is unfinished, which is the condition
        ''' ListarTareasPendientesPorRecurso filters on.
        ''' </summary>
        Dim dFechaFin As Nullable(Of Date)
        Dim bBaja As Boolean

        Public Property TareaID As Long
            Get
                Return lTareaID
            End Get
            Set(ByVal value As Long)
                lTareaID = value
            End Set
        End Property

        Public Property Fase As Proyectos.Fases.Fase
            Get
                Return cFase
            End Get
            Set(ByVal value As Proyectos.Fases.Fase)
                cFase = value
            End Set
        End Property

        Public Property Recurso As Recursos.Recurso
            Get
                Return cRecurso
            End Get
            Set(ByVal value As Recursos.Recurso)
                cRecurso = value
            End Set
        End Property

        Public Property Asunto As String
            Get
                Return sAsunto
            End Get
            Set(ByVal value As String)
                sAsunto = value
            End Set
        End Property

        Public Property Observaciones As String
            Get
                Return sObservaciones
            End Get
            Set(ByVal value As String)
                sObservaciones = value
            End Set
        End Property

        Public Property Prioridad As Definiciones.Prioridades.Prioridad
            Get
                Return cPrioridad
            End Get
            Set(ByVal value As Definiciones.Prioridades.Prioridad)
                cPrioridad = value
            End Set
        End Property

        Public Property Estado As Definiciones.Estados.Estado
            Get
                Return cEstado
            End Get
            Set(ByVal value As Definiciones.Estados.Estado)
                cEstado = value
            End Set
        End Property

        Public Property Progreso As Integer
            Get
                Return iProgreso
            End Get
            Set(ByVal value As Integer)
                iProgreso = value
            End Set
        End Property

        Public Property FechaInicio As Date
            Get
                Return dFechaInicio
            End Get
            Set(ByVal value As Date)
                dFechaInicio = value
            End Set
        End Property

        Public Property FechaPrevisionFin As Date
            Get
                Return dFechaPrevisionFin
            End Get
            Set(ByVal value As Date)
                dFechaPrevisionFin = value
            End Set
        End Property

        Public Property FechaFin As Nullable(Of Date)
            Get
                Return dFechaFin
            End Get
            Set(ByVal value As Nullable(Of Date))
                dFechaFin = value
            End Set
        End Property

        Public Property IsBaja As Boolean
            Get
                Return bBaja
            End Get
            Set(ByVal value As Boolean)
                bBaja = value
            End Set
        End Property

        ''' <summary>
        ''' Leaves TareaID at 0, the related objects and strings at Nothing, and both required dates
        ''' at Date.MinValue until properties are set.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Observaciones and FechaFin are optional, so callers with an unfinished task without
        ''' notes can omit them.
        ''' </summary>
        Sub New(TareaID As Long, Fase As Proyectos.Fases.Fase, Recurso As Recursos.Recurso, Asunto As String, Prioridad As Definiciones.Prioridades.Prioridad,
                Estado As Definiciones.Estados.Estado, Progreso As Integer, FechaInicio As Date, FechaPrevisionFin As Date, Baja As Boolean, Optional Observaciones As String = "",
                Optional FechaFin As Nullable(Of Date) = Nothing)
            lTareaID = TareaID
            cFase = Fase
            cRecurso = Recurso
            sAsunto = Asunto
            cPrioridad = Prioridad
            cEstado = Estado
            iProgreso = Progreso
            dFechaInicio = FechaInicio
            dFechaPrevisionFin = FechaPrevisionFin
            bBaja = Baja
            ' Blank or whitespace-only notes are not stored: for example, "  " leaves
            ' sObservaciones as Nothing, not the spaces.
            If Not String.IsNullOrWhiteSpace(Observaciones) Then
                sObservaciones = Observaciones
            End If
            ' A FechaFin with no value leaves the field Nothing, keeping the task unfinished.
            If FechaFin.HasValue Then
                dFechaFin = FechaFin
            Else
                dFechaFin = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Returns the subject so that controls listing Tarea objects show it. The result is
        ''' Nothing when Asunto was never set.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Asunto
        End Function

    End Class
End Namespace
