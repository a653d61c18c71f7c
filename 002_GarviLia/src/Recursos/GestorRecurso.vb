' Maps Recurso objects to and from rows of tblRecurso, covering insert, full update, delete and
' single-row read. Each public method creates a DaltaNoEntities context from ConexionBBDD and
' disposes it at the end of the call. Rows are looked up by RecursoID, which Recurso holds as
' Object and each query converts to Guid. Update and delete go through a private overload of
' ObtenerRecurso that returns the context's tracked entity. The public overload instead builds a
' new Recurso object from the row.
Imports System.Data.SqlTypes
Imports TeldeTo

Namespace Recursos
    Public Class GestorRecurso

#Region "Propiedades"
        ''' <summary>
        ''' Connection string for every context opened here; GestorGasto passes in its own string
        ''' when it builds the resource of a Gasto.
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
        ''' RecursoID is copied from the caller rather than produced here, so the caller supplies
        ''' the key value that later lookups convert to Guid.
        ''' </summary>
        Public Sub AñadirRecurso(ByVal recurso As Recurso)
            Using dbContext = New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim entity As New tblRecurso

                    entity.RecursoID = recurso.RecursoID
                    entity.DNI = recurso.DNI
                    entity.Nombre = recurso.Nombre
                    entity.PrimerApellido = recurso.PrimerApellido
                    entity.SegundoApellido = recurso.SegundoApellido
                    entity.Direccion = recurso.Direccion
                    entity.Poblacion = recurso.Poblacion
                    entity.CodigoPostal = recurso.CodigoPostal
                    entity.Telefono = recurso.Telefono
                    entity.Email = recurso.Email
                    entity.CosteHora = recurso.CosteHora
                    entity.ColorID = recurso.ColorID
                    entity.IsBaja = recurso.IsBaja

                    dbContext.tblRecurso.AddObject(entity)
                    dbContext.SaveChanges()
                Catch ex As Exception
                    ' Errors keep only their message text under a fixed prefix; the original
                    ' exception type is not passed on.
                    Throw New Exception("GestorRecurso/AñadirRecurso/Exception: " & ex.Message())
                End Try
            End Using

        End Sub

        ''' <summary>
        ''' Looks the row up by RecursoID and overwrites every column except RecursoID, so this
        ''' method never changes that one.
        ''' </summary>
        Public Sub ModificarRecurso(ByVal recurso As Recurso)
            Using dbContext = New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim entity As tblRecurso

                    entity = ObtenerRecurso(dbContext, recurso.RecursoID)
                    ' Detach, re-add and a change to the Modified state make SaveChanges send one
                    ' update listing every column assigned below, unchanged ones included; without
                    ' the state change the re-added entity would be inserted.
                    dbContext.tblRecurso.Detach(entity)

                    entity.DNI = recurso.DNI
                    entity.Nombre = recurso.Nombre
                    entity.PrimerApellido = recurso.PrimerApellido
                    entity.SegundoApellido = recurso.SegundoApellido
                    entity.Direccion = recurso.Direccion
                    entity.Poblacion = recurso.Poblacion
                    entity.CodigoPostal = recurso.CodigoPostal
                    entity.Telefono = recurso.Telefono
                    entity.Email = recurso.Email
                    entity.CosteHora = recurso.CosteHora
                    entity.ColorID = recurso.ColorID
                    entity.IsBaja = recurso.IsBaja

                    dbContext.tblRecurso.AddObject(entity)
                    dbContext.ObjectStateManager.ChangeObjectState(entity, EntityState.Modified)
                    dbContext.SaveChanges()
                Catch ex As Exception
                    Throw New Exception("GestorRecurso/ModificarRecurso/Exception: " & ex.Message())
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Deletes by RecursoID alone; whatever fails, whether a missing row, a non-Guid key or a
        ''' refusal from the database, the caller sees only the fixed message about related records.
        ''' </summary>
        Public Sub EliminarRecurso(ByVal recurso As Recurso)
            Using dbContext = New DaltaNoEntities(sConexionBBDD)
                Try
                    Dim entity As tblRecurso

                    entity = ObtenerRecurso(dbContext, recurso.RecursoID)
                    dbContext.tblRecurso.DeleteObject(entity)
                    dbContext.SaveChanges()
                Catch ex As Exception
                    Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
                End Try
            End Using
        End Sub

        ''' <summary>
        ''' Takes the caller's context so the returned entity is tracked there and can be detached
        ''' or deleted in that same context. First throws when nothing matches, and RecursoID must
        ''' hold a Guid.
        ''' </summary>
        Private Function ObtenerRecurso(ByVal dbContext As DaltaNoEntities, ByVal RecursoID As Object) As tblRecurso

            Try
                Return (From r In dbContext.tblRecurso
                        Where r.RecursoID = CType(RecursoID, Guid)).First()
            Catch ex As Exception
                Throw New Exception("GestorRecurso/ObtenerRecurso/Exception: " & ex.Message())
            End Try
        End Function

        ''' <summary>
        ''' Uses a context of its own, independent of any the caller has open; GestorGasto calls it
        ''' while building a Gasto.
        ''' </summary>
        Public Function ObtenerRecurso(ByVal RecursoID As Object) As Recurso

            Using dbContext = New DaltaNoEntities(Me.sConexionBBDD)
                Try

                    Dim entity As tblRecurso = (From r In dbContext.tblRecurso
                                                  Where r.RecursoID = CType(RecursoID, Guid)).First()


                    ' Recurso's constructor takes Telefono and Email before CosteHora and the four
                    ' address strings last as optionals; all are passed here so they come from the
                    ' row and not from the empty-string defaults, and since most are String a
                    ' swapped position would still compile.
                    Return New Recurso(entity.RecursoID, entity.DNI, entity.Nombre, entity.PrimerApellido, entity.Telefono, entity.Email,
                                       entity.CosteHora, entity.ColorID, entity.IsBaja, entity.SegundoApellido, entity.Direccion, entity.Poblacion, entity.CodigoPostal)
                Catch ex As Exception
                    ' A missing row surfaces with the same message prefix as the private overload,
                    ' so the text alone does not show which overload failed.
                    Throw New Exception("GestorRecurso/ObtenerRecurso/Exception: " & ex.Message())
                End Try
            End Using
        End Function

#End Region

    End Class


End Namespace
