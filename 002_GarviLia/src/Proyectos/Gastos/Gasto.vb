' Defines Gasto, a plain holder for one expense of a project, and GestorGasto, which copies
' between it and the tblGasto entity set. GestorGasto opens a new DaltaNoEntities context for each
' public call and inserts and deletes rows directly. It updates a row by loading it through the
' private ObtenerGasto overload, detaching it, copying the editable fields and reattaching it as
' modified. Listing returns a project's expenses sorted by OrdenPresentacion. Failures are
' rethrown as plain Exceptions whose text begins with class and method, except deletion, which
' uses a fixed message.
Imports TeldeTo

Namespace Proyectos.Gastos
''' <summary>
''' Holds no database state; GastoID is the key GestorGasto uses to find the row in ObtenerGasto,
''' ModificarGasto and EliminarGasto.
''' </summary>
Public Class Gasto
    Private lGastoID As Long
    Private lProyectoID As Long
    Private sNombre As String
    Private iOrdenPresentacion As Integer

    Public Property GastoID() As Long
        Get
            Return lGastoID
        End Get
        Set(ByVal value As Long)
            lGastoID = value
        End Set
    End Property

    Public Property ProyectoID() As Long
        Get
            Return lProyectoID
        End Get
        Set(ByVal value As Long)
            lProyectoID = value
        End Set
    End Property

    Public Property Nombre() As String
        Get
            Return sNombre
        End Get
        Set(ByVal value As String)
            sNombre = value
        End Set
    End Property

    Public Property OrdenPresentacion() As Integer
        Get
            Return iOrdenPresentacion
        End Get
        Set(ByVal value As Integer)
            iOrdenPresentacion = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves every field at its default, 0 or Nothing, so the properties can be set one by one
    ''' afterwards.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Used by GestorGasto to build an object directly from a tblGasto row.
    ''' </summary>
    Public Sub New(ByVal GastoID As Long, ByVal ProyectoID As Long, ByVal Nombre As String, ByVal OrdenPresentacion As Integer)

        lGastoID = GastoID
        lProyectoID = ProyectoID
        sNombre = Nombre
        iOrdenPresentacion = OrdenPresentacion

    End Sub

End Class


Public Class GestorGasto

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

    Public Sub AñadirGasto(ByVal gasto As Gasto)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try
                Dim neGasto As New tblGasto
                neGasto.Nombre = gasto.Nombre
                neGasto.ProyectoID = gasto.ProyectoID
                ' GastoID is not copied, so any key set by the caller is not sent with the insert.
                neGasto.OrdenPresentacion = gasto.OrdenPresentacion

                dbContext.tblGasto.AddObject(neGasto)
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorGasto/AñadirGasto/Exception: " & ex.Message)
            End Try

        End Using

    End Sub

    Public Sub ModificarGasto(ByVal gasto As Gasto)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try
                ' This uses the same context as the save below, so the loaded row is the one that
                ' context tracks. An unknown GastoID makes First throw, and the message arrives as
                ' "GestorGasto/ModificarGasto/Exception: GestorGasto/ObtenerGasto/Exception: ...".
                Dim dbGasto As tblGasto = ObtenerGasto(dbContext, gasto.GastoID)

                'Desconectamos el objeto
                dbContext.tblGasto.Detach(dbGasto)

                'Actualiza
                dbGasto.Nombre = gasto.Nombre
                ' ProyectoID is not copied, so an expense always stays in its original project.
                dbGasto.OrdenPresentacion = gasto.OrdenPresentacion

                'Lo reconectamos a la BBDD
                dbContext.tblGasto.AddObject(dbGasto)

                ' Reattaching with AddObject leaves the entity marked Added; switching it to
                ' Modified makes SaveChanges issue an UPDATE rather than an INSERT.
                dbContext.ObjectStateManager.ChangeObjectState(dbGasto, EntityState.Modified)

                'Guardamos los cambios
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorGasto/ModificarGasto/Exception: " & ex.Message)
            End Try

        End Using

    End Sub

    Public Sub EliminarGasto(ByVal gasto As Gasto)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try

                Dim dbGasto As tblGasto = ObtenerGasto(dbContext, gasto.GastoID)
                dbContext.tblGasto.DeleteObject(dbGasto)
                dbContext.SaveChanges()

            Catch ex As Exception
                ' Any cause, including a missing GastoID, ends in this fixed message, and the
                ' original exception is not kept.
                Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Needs the caller's open context and returns the entity that context tracks, so the caller
    ''' can modify or delete it.
    ''' </summary>
    Private Function ObtenerGasto(ByVal dbContext As DaltaNoEntities, ByVal GastoID As Long) As TeldeTo.tblGasto

        Try

            Return (From g As tblGasto In dbContext.tblGasto _
                    Where g.GastoID = GastoID).First

        Catch ex As Exception
            Throw New Exception("GestorGasto/ObtenerGasto/Exception: " & ex.Message)
        End Try

    End Function

    Public Function ObtenerGasto(ByVal GastoID As Long) As Gasto

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            'Obtenemos la fila correspondiente a la GastoID recibida y la convertimos en un objeto
            Try

                Dim dbGasto As TeldeTo.tblGasto = (From g As tblGasto In dbContext.tblGasto _
                                                            Where g.GastoID = GastoID).First()

                Return New Gasto(dbGasto.GastoID, dbGasto.ProyectoID, dbGasto.Nombre, dbGasto.OrdenPresentacion)

            Catch ex As Exception
                Throw New Exception("GestorGasto/ObtenerGasto/Exception: " & ex.Message)
            End Try

        End Using

    End Function

    Public Function ListarGastosPorProyecto(ByVal ProyectoID As Long) As List(Of Gasto)

        Dim oList As New List(Of Gasto)

        Using dbContext As New DaltaNoEntities(sConexionBBDD)

            Try

                ' The loop enumerates the query inside the Using block, before the context is
                ' disposed. A project with no matching rows gives an empty list rather than an
                ' error.
                Dim iterGastos As IQueryable(Of tblGasto) = (From g As tblGasto In dbContext.tblGasto Where g.ProyectoID = ProyectoID Order By g.OrdenPresentacion Select g)

                Dim iterEach As tblGasto
                For Each iterEach In iterGastos

                    oList.Add(New Gasto(iterEach.GastoID,
                                        iterEach.ProyectoID,
                                        iterEach.Nombre,
                                        iterEach.OrdenPresentacion))

                Next

                Return oList

            Catch ex As Exception
                Throw New Exception("GestorGasto/ListarGastosPorProyecto/Exception: " & ex.Message)
            End Try

        End Using

    End Function

End Class
End Namespace
