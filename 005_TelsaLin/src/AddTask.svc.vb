' Builds a task from identifiers and plain values sent by a service caller and stores it,
' reporting success as a Boolean. Phase, resource, priority and state are first looked up through
' their own managers. All five managers read the same named connection string from configuration.
' Any exception raised during lookup or storage becomes False.
Imports GarviLia
Imports System.Configuration

Public Class AddTaskService
    Implements IAddTask

    Public Function AddTask(ByVal FaseID As Long, _
                            ByVal RecursoID As System.Guid, _
                            ByVal Asunto As String, _
                            ByVal PrioridadID As Long, _
                            ByVal EstadoID As Long, _
                            ByVal Progreso As Long, _
                            ByVal FechaInicio As Date, _
                            ByVal FechaPrevisionFin As Date, _
                            Optional ByVal Observaciones As String = "", _
                            Optional ByVal FechaFin As Date? = Nothing) As Boolean Implements IAddTask.AddTask

        ' The managers are created before the Try, so an error here, such as a missing connection
        ' string entry, is thrown to the caller instead of returning False.
        Dim gt As New GarviLia.Tareas.GestorTarea(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gf As New GarviLia.Proyectos.Fases.GestorFase(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gr As New GarviLia.Recursos.GestorRecurso(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim ge As New GarviLia.Definiciones.Estados.GestorEstado(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)
        Dim gp As New GarviLia.Definiciones.Prioridades.GestorPrioridad(ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString)

        Try
            Dim t As New GarviLia.Tareas.Tarea

            t.Fase = gf.ObtenerFase(FaseID)
            t.Recurso = gr.ObtenerRecurso(RecursoID)
            t.Asunto = Asunto
            t.Prioridad = gp.ObtenerPrioridad(PrioridadID)
            t.Estado = ge.ObtenerEstado(EstadoID)
            ' CInt throws OverflowException outside the Int32 range, for example 3000000000, which
            ' the Catch turns into False.
            t.Progreso = CInt(Progreso)
            t.FechaInicio = FechaInicio
            t.FechaPrevisionFin = FechaPrevisionFin

            ' An empty or Nothing value leaves Observaciones unassigned on the task.
            If Not String.IsNullOrEmpty(Observaciones) Then t.Observaciones = Observaciones
            If FechaFin.HasValue Then t.FechaFin = FechaFin

            gt.AñadirTarea(t)
            Return True
        Catch ex As Exception
            ' The exception is discarded, so the caller cannot tell a failed lookup from a failed
            ' insert.
            Return False
        End Try

    End Function

End Class
