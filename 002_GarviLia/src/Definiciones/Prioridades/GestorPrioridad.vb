' Creates, updates, deletes and reads priority rows through an Entity Framework object context,
' mapping between Prioridad and the TeldeTo.tblPrioridad entity. Each public method opens its own
' context from the stored connection string and disposes it in Finally, so no entity or context
' outlives a call. Update, delete and read all find the row through the private ObtenerPrioridad
' overload. Failures surface as a plain Exception that carries only a text message.
Namespace Definiciones.Prioridades
Public Class GestorPrioridad
    ''' <summary>
    ''' Every public method reads this when it opens a context, so a new value set through
    ''' ConexionBBDD applies from the next call on.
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

#Region "Métodos públicos"
    Public Sub AñadirPrioridad(ByVal prioridad As Prioridad)
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objPrioridad = New TeldeTo.tblPrioridad()

            ' PrioridadID is not copied, so the new row's key never comes from the argument.
            objPrioridad.Nombre = prioridad.Nombre
            objPrioridad.DiasPrevision = prioridad.DiasPrevision
            dbContext.tblPrioridad.AddObject(objPrioridad)
            dbContext.SaveChanges()
        Catch ex As Exception
            Throw New Exception("GestorPrioridad/AñadirPrioridad/Exception: " & ex.Message)
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Sub

    Public Sub ModificarPrioridad(ByVal prioridad As Prioridad)
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objPrioridad = ObtenerPrioridad(dbContext, prioridad.PrioridadID)

            dbContext.tblPrioridad.Detach(objPrioridad)
            objPrioridad.Nombre = prioridad.Nombre
            objPrioridad.DiasPrevision = prioridad.DiasPrevision
            dbContext.tblPrioridad.AddObject(objPrioridad)
            ' AddObject on the previous line marks the entity Added; switching it to Modified
            ' makes SaveChanges update the existing row, writing every property, instead of
            ' inserting a copy.
            dbContext.ObjectStateManager.ChangeObjectState(objPrioridad, EntityState.Modified)
            dbContext.SaveChanges()
        Catch ex As Exception
            Throw New Exception("GestorPrioridad/ModificarPrioridad/Exception: " & ex.Message)
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Sub

    Public Sub EliminarPrioridad(ByVal prioridad As Prioridad)
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objPrioridad = ObtenerPrioridad(dbContext, prioridad.PrioridadID)

            dbContext.tblPrioridad.DeleteObject(objPrioridad)
            dbContext.SaveChanges()
        Catch ex As Exception
            ' Every failure ends with this same message, including a PrioridadID that has no row,
            ' and the original exception text is dropped.
            Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Sub

    Public Function ObtenerPrioridad(ByVal PrioridadID As Long) As Prioridad
        Dim dbContext = New TeldeTo.DaltaNoEntities(sConexionBBDD)
        Try
            Dim objPrioridad = ObtenerPrioridad(dbContext, PrioridadID)

            ' Copies the three fields into a new Prioridad, so the caller gets no entity tied to
            ' the context disposed below.
            ObtenerPrioridad = New Prioridad(objPrioridad.PrioridadID, objPrioridad.Nombre, objPrioridad.DiasPrevision)
        Catch ex As Exception
            Throw New Exception("GestorPrioridad/ObtenerPrioridad/Exception: " & ex.Message)
        Finally
            If dbContext IsNot Nothing Then
                dbContext.Dispose()
            End If
        End Try
    End Function
#End Region

#Region "Métodos privados"
    Private Function ObtenerPrioridad(ByVal dbContext As TeldeTo.DaltaNoEntities, ByVal PrioridadID As Long) As TeldeTo.tblPrioridad
        Try
            ' First throws when no row matches. This overload wraps the error, and the public one
            ' wraps it again, so the caller sees GestorPrioridad/ObtenerPrioridad/Exception: twice
            ' before the original message.
            ObtenerPrioridad = (From p In dbContext.tblPrioridad
                                Where p.PrioridadID = PrioridadID).First
        Catch ex As Exception
            Throw New Exception("GestorPrioridad/ObtenerPrioridad/Exception: " & ex.Message)
        End Try
    End Function
#End Region
End Class
End Namespace
