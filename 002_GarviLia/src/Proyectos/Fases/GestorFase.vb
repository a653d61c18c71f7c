' Maps Fase objects to rows of the tblFase entity set and back. Each public method opens its own
' DaltaNoEntities context from the stored connection string and disposes it before returning.
' Updates and deletes load the row through the private ObtenerFase overload on that same context.
' Failures are rethrown as plain Exceptions whose text begins with class and method, except
' deletion, which replaces the message entirely.
Imports TeldeTo

Namespace Proyectos.Fases
Public Class GestorFase
    ''' <summary>
    ''' Read by each new context, so changing ConexionBBDD affects only later calls.
    ''' </summary>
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

    Public Sub AñadirFase(ByVal fase As Fase)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try
                Dim neFase As New tblFase
                neFase.Nombre = fase.Nombre
                ' FaseID is not copied, so any key set by the caller is not sent with the insert.
                neFase.ProyectoID = fase.ProyectoID
                neFase.Horas = fase.Horas
                neFase.OrdenPresentacion = fase.OrdenPresentacion

                dbContext.tblFase.AddObject(neFase)
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorFase/AñadirFase/Exception: " & ex.Message)
            End Try

        End Using

    End Sub

    Public Sub ModificarFase(ByVal fase As Fase)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try
                ' An unknown FaseID makes First throw, and the message arrives doubly prefixed:
                ' "GestorFase/ModificarFase/Exception: GestorFase/ObtenerFase/Exception: ...".
                Dim dbFase As tblFase = ObtenerFase(dbContext, fase.FaseID)

                'Desconectamos el objeto
                dbContext.tblFase.Detach(dbFase)

                'Actualiza
                dbFase.Nombre = fase.Nombre
                ' ProyectoID is not copied, so this method cannot move a phase to another project.
                dbFase.Horas = fase.Horas
                dbFase.OrdenPresentacion = fase.OrdenPresentacion

                'Lo reconectamos a la BBDD
                dbContext.tblFase.AddObject(dbFase)

                ' AddObject leaves the reattached entity marked Added, so without this change
                ' SaveChanges would attempt an INSERT instead of an UPDATE.
                dbContext.ObjectStateManager.ChangeObjectState(dbFase, EntityState.Modified)

                'Guardamos los cambios
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorFase/ModificarFase/Exception: " & ex.Message)
            End Try

        End Using

    End Sub

    Public Sub EliminarFase(ByVal fase As Fase)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try

                Dim dbFase As tblFase = ObtenerFase(dbContext, fase.FaseID)
                dbContext.tblFase.DeleteObject(dbFase)
                dbContext.SaveChanges()

            Catch ex As Exception
                ' Whatever the cause, including a missing FaseID, only this fixed message reaches
                ' the caller and the original exception is not kept.
                Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Returns the entity tracked by the caller's context, so update and delete can act on it
    ''' before that context is disposed.
    ''' </summary>
    Private Function ObtenerFase(ByVal dbContext As DaltaNoEntities, ByVal FaseID As Long) As TeldeTo.tblFase

        Try

            Return (From f As tblFase In dbContext.tblFase _
                    Where f.FaseID = FaseID).First

        Catch ex As Exception
            Throw New Exception("GestorFase/ObtenerFase/Exception: " & ex.Message)
        End Try

    End Function

    Public Function ObtenerFase(ByVal FaseID As Long) As Fase

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            'Obtenemos la fila correspondiente a la FaseID recibida y la convertimos en un objeto
            Try

                Dim dbFase As TeldeTo.tblFase = (From f As tblFase In dbContext.tblFase _
                                                            Where f.FaseID = FaseID).First()

                Return New Fase(dbFase.FaseID, dbFase.ProyectoID, dbFase.Nombre, dbFase.Horas, dbFase.OrdenPresentacion)

            Catch ex As Exception
                Throw New Exception("GestorFase/ObtenerFase/Exception: " & ex.Message)
            End Try

        End Using

    End Function

    Public Function ListarFasesPorProyecto(ByVal ProyectoID As Long) As List(Of Fase)

        Dim oList As New List(Of Fase)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try

                ' The query runs only when the loop enumerates it, which must happen inside the
                ' Using block. Rows come sorted by OrdenPresentacion, and a project with no phases
                ' yields an empty list.
                Dim iterFases As IQueryable(Of tblFase) = (From f As tblFase In dbContext.tblFase Where f.ProyectoID = ProyectoID Order By f.OrdenPresentacion Select f)

                Dim iterEach As tblFase

                For Each iterEach In iterFases

                    oList.Add(New Fase(iterEach.FaseID,
                                       iterEach.ProyectoID,
                                       iterEach.Nombre,
                                       iterEach.Horas,
                                       iterEach.OrdenPresentacion))

                Next

                Return oList

            Catch ex As Exception
                Throw New Exception("GestorFase/ListarFasesPorProyecto/Exception: " & ex.Message)
            End Try

        End Using

    End Function

End Class
End Namespace
