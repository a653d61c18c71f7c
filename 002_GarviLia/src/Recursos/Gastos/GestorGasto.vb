' Stores, changes, deletes and reads resource expense rows in tblGastoRecurso through the
' DaltaNoEntities context, mapping between those rows and Gasto objects. Each public method opens
' its own context on the connection string held in ConexionBBDD and disposes it before returning,
' so nothing tracked by one call carries into the next. A row is found by the triple GastoID,
' Fecha and RecursoID, read from gasto.Gasto, gasto.Fecha and gasto.Recurso. Modify and delete
' both go through the private lookup on that triple. Reading one row also loads the linked project
' expense and resource through their own manager classes.
Imports System.Data.SqlTypes
Imports TeldeTo

Namespace Recursos.Gastos
    Public Class GestorGasto

#Region "Propiedades"
        ''' <summary>
        ''' Connection string given to every DaltaNoEntities context this class creates; changing it
        ''' through ConexionBBDD affects only calls made afterwards.
        ''' </summary>
        Dim sConexionBBDD As String

        Public Property ConexionBBDD() As String
            Get
                Return sConexionBBDD
            End Get
            Set(ByVal value As String)
                sConexionBBDD = value
            End Set
        End Property

#End Region

#Region "Constructor"

        Public Sub New(ByVal Conexion As String)
            Me.sConexionBBDD = Conexion
        End Sub

#End Region

#Region "Métodos Públicos"

        ''' <summary>
        ''' Inserts one row; the expense and resource keys are read through the nested Gasto and
        ''' Recurso objects, so both must be set or the resulting NullReferenceException is
        ''' rewrapped by the Catch.
        ''' </summary>
        Public Sub AñadirGasto(ByVal gasto As Gasto)
            Using dbContext = New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim entity As New tblGastoRecurso

                    entity.GastoID = gasto.Gasto.GastoID
                    entity.Fecha = gasto.Fecha
                    entity.Importe = gasto.Importe
                    entity.Observaciones = gasto.Observaciones
                    entity.IsPersonal = gasto.IsPersonal
                    entity.RecursoID = gasto.Recurso.RecursoID
                    dbContext.tblGastoRecurso.AddObject(entity)
                    dbContext.SaveChanges()
                Catch ex As Exception
                    ' Any failure, including one raised by SaveChanges, reaches the caller as a
                    ' plain Exception carrying only the inner message text.
                    Throw New Exception("GestorGastosRecurso/AñadirGasto/Exception: " & ex.Message())
                End Try
            End Using

        End Sub

        ''' <summary>
        ''' The row is found by the same GastoID, Fecha and RecursoID that are then written back, so
        ''' only Importe, IsPersonal and Observaciones can really change; a Gasto whose key values
        ''' match no stored row makes the lookup throw.
        ''' </summary>
        Public Sub ModificarGasto(ByVal gasto As Gasto)
            Using dbContext = New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim entity As tblGastoRecurso

                    entity = ObtenerGastoRecurso(dbContext, gasto.Gasto.GastoID, gasto.Fecha, gasto.Recurso.RecursoID)
                    ' Detaching and re-adding, followed by ChangeObjectState to Modified, marks
                    ' every property as changed so SaveChanges issues an update of all columns;
                    ' after AddObject alone the entity would be in the Added state and SaveChanges
                    ' would try an insert.
                    dbContext.tblGastoRecurso.Detach(entity)
                    entity.Fecha = gasto.Fecha
                    entity.GastoID = gasto.Gasto.GastoID
                    entity.RecursoID = gasto.Recurso.RecursoID
                    entity.Importe = gasto.Importe
                    entity.IsPersonal = gasto.IsPersonal
                    entity.Observaciones = gasto.Observaciones
                    dbContext.tblGastoRecurso.AddObject(entity)
                    dbContext.ObjectStateManager.ChangeObjectState(entity, EntityState.Modified)
                    dbContext.SaveChanges()
                Catch ex As Exception
                    Throw New Exception("GestorGastosRecurso/ModificarGasto/Exception: " & ex.Message())
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Deletes the row matched by the key triple; a missing row, a failed conversion or a
        ''' refused delete all end in the same fixed message about related records.
        ''' </summary>
        Public Sub EliminarGasto(ByVal gasto As Gasto)
            Using dbContext = New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim entity As tblGastoRecurso

                    entity = ObtenerGastoRecurso(dbContext, gasto.Gasto.GastoID, gasto.Fecha, gasto.Recurso.RecursoID)
                    dbContext.tblGastoRecurso.DeleteObject(entity)
                    dbContext.SaveChanges()
                Catch ex As Exception
                    Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
                End Try
            End Using
        End Sub


        ''' <summary>
        ''' Shared lookup for modify and delete, returning an entity tracked by the caller's
        ''' context. First throws when no row matches, and RecursoID must hold a Guid for the CType
        ''' conversion.
        ''' </summary>
        Private Function ObtenerGastoRecurso(ByVal dbContext As DaltaNoEntities, ByVal GastoID As Long, ByVal Fecha As Date, ByVal RecursoID As Object) As tblGastoRecurso
            Try
                Return (From gr In dbContext.tblGastoRecurso
                        Where gr.GastoID = GastoID And gr.Fecha = Fecha And gr.RecursoID = CType(RecursoID, Guid)).First()
            Catch ex As Exception
                Throw New Exception("GestorGastosRecurso/ObtenerGastoRecurso/Exception: " & ex.Message())
            End Try

        End Function

        ''' <summary>
        ''' Reads one row and turns it into a Gasto whose nested expense and resource are loaded by
        ''' Proyectos.Gastos.GestorGasto and GestorRecurso, each built with the same connection
        ''' string; those loads run while this method's context is still open.
        ''' </summary>
        Public Function ObtenerGastoRecurso(ByVal GastoID As Long, ByVal Fecha As Date, ByVal RecursoID As Object) As Gasto
            Dim gestorRecursos As New GestorRecurso(sConexionBBDD)
            Dim gestorGastoProyecto As New Proyectos.Gastos.GestorGasto(sConexionBBDD)

            Using dbContext = New DaltaNoEntities(sConexionBBDD)
                Try

                    Dim entity As tblGastoRecurso = (From gr In dbContext.tblGastoRecurso
                                                  Where gr.GastoID = GastoID And gr.Fecha = Fecha And gr.RecursoID = CType(RecursoID, Guid)).First()

                    ' Arguments are positional: the loaded project expense, the loaded resource,
                    ' then Fecha, Importe, IsPersonal and Observaciones straight from the row.
                    Return New Gasto(gestorGastoProyecto.ObtenerGasto(entity.GastoID),
                                         gestorRecursos.ObtenerRecurso(entity.RecursoID),
                                         entity.Fecha,
                                         entity.Importe,
                                         entity.IsPersonal,
                                         entity.Observaciones)
                Catch ex As Exception
                    Throw New Exception("GestorHoras/ObtenerHora/Exception: " & ex.Message())
                End Try
            End Using
        End Function


#End Region

    End Class


End Namespace
