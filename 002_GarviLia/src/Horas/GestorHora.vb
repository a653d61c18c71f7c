' Creates, updates, deletes and reads hour entries through an Entity Framework object context,
' mapping between Hora and the TeldeTo.tblHora entity. Writes store only the IDs of the entry's
' Tarea and Recurso. The public read rebuilds both objects through a GestorTarea and a
' GestorRecurso built with the same connection string. Each public method opens and disposes its
' own context, finds existing rows through the private ObtenerHora overload, and reports failures
' as a plain Exception with a text message.
Namespace Horas
Public Class GestorHora
    Private sConexionBBDD As String

    Public Property ConexionBBDD() As String
        Get
            Return sConexionBBDD
        End Get
        Set(ByVal value As String)
            sConexionBBDD = value
        End Set
    End Property

    Public Sub New(ByVal Conexion As String)
        sConexionBBDD = Conexion
    End Sub

#Region "Métodos públicos"
    Public Sub AñadirHora(ByVal hora As Hora)
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objHora = New TeldeTo.tblHora()

            objHora.Fecha = hora.Fecha
            ' Tarea and Recurso must be set on the argument; if either is Nothing, the
            ' NullReferenceException is rewrapped below and nothing is saved.
            objHora.TareaID = hora.Tarea.TareaID
            objHora.RecursoID = hora.Recurso.RecursoID
            objHora.Horas = hora.Horas
            objHora.Observaciones = hora.Observaciones
            dbContext.tblHora.AddObject(objHora)
            dbContext.SaveChanges()
        Catch ex As Exception
            Throw New Exception("GestorHora/AñadirHora/Exception: " & ex.Message)
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Sub

    Public Sub ModificarHora(ByVal hora As Hora)
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objHora = ObtenerHora(dbContext, hora.HoraID)

            dbContext.tblHora.Detach(objHora)
            objHora.Fecha = hora.Fecha
            objHora.TareaID = hora.Tarea.TareaID
            objHora.RecursoID = hora.Recurso.RecursoID
            objHora.Horas = hora.Horas
            objHora.Observaciones = hora.Observaciones
            dbContext.tblHora.AddObject(objHora)
            ' AddObject marks the re-attached entity Added; setting Modified makes SaveChanges
            ' update the existing row, writing every property, rather than insert a new one.
            dbContext.ObjectStateManager.ChangeObjectState(objHora, EntityState.Modified)
            dbContext.SaveChanges()
        Catch ex As Exception
            Throw New Exception("GestorHora/ModificarHora/Exception: " & ex.Message)
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Sub

    Public Sub EliminarHora(ByVal hora As Hora)
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objHora = ObtenerHora(dbContext, hora.HoraID)

            dbContext.tblHora.DeleteObject(objHora)
            dbContext.SaveChanges()
        Catch ex As Exception
            ' Any failure here yields this fixed message, not only a conflict with related rows.
            Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Sub

    Public Function ObtenerHora(ByVal HoraID As Long) As Hora
        ' Both managers get this manager's connection string; their failures are caught below and
        ' wrapped once more.
        Dim gestorRecurso As New Recursos.GestorRecurso(sConexionBBDD)
        Dim gestorTarea As New Tareas.GestorTarea(sConexionBBDD)
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objHora = ObtenerHora(dbContext, HoraID)

            ObtenerHora = New Hora(objHora.HoraID, _
                                   objHora.Fecha, _
                                   gestorTarea.ObtenerTarea(objHora.TareaID), _
                                   gestorRecurso.ObtenerRecurso(objHora.RecursoID), _
                                   objHora.Horas, _
                                   objHora.Observaciones)
        Catch ex As Exception
            ' The prefix here is GestorHoras rather than the class name, so a missing HoraID
            ' reaches the caller with that prefix twice.
            Throw New Exception("GestorHoras/ObtenerHora/Exception: " & ex.Message)
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Function
#End Region

#Region "Métodos privados"
    Private Function ObtenerHora(ByVal dbContext As TeldeTo.DaltaNoEntities, ByVal HoraID As Long) As TeldeTo.tblHora
        Try
            ' First throws when no HoraID matches, so callers never receive Nothing from this
            ' overload.
            ObtenerHora = (From h In dbContext.tblHora
                           Where h.HoraID = HoraID).First
        Catch ex As Exception
            Throw New Exception("GestorHoras/ObtenerHora/Exception: " & ex.Message)
        End Try
    End Function
#End Region
End Class
End Namespace
