' A WCF service contract with one operation, which takes task fields and returns whether the task
' was stored. AddTaskService implements it.
Imports System.ServiceModel

<ServiceContract()> _
Public Interface IAddTask

    ''' <summary>
    ''' The implementing signature in AddTaskService must match this one, because its Implements
    ''' clause binds to it.
    ''' </summary>
    <OperationContract()> _
    Function AddTask(ByVal FaseID As Long, _
                      ByVal RecursoID As System.Guid, _
                      ByVal Asunto As String, _
                      ByVal PrioridadID As Long, _
                      ByVal EstadoID As Long, _
                      ByVal Progreso As Long, _
                      ByVal FechaInicio As Date, _
                      ByVal FechaPrevisionFin As Date, _
                      Optional ByVal Observaciones As String = "", _
                      Optional ByVal FechaFin As Date? = Nothing) As Boolean

End Interface
