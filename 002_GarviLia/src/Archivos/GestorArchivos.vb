' Stores and reads Archivo records through the DaltaNoEntities context. Each public method opens
' its own context from the stored connection string and maps values between Archivo and
' tblArchivo. It then calls SaveChanges and disposes the context when the Using block ends. Errors
' are rethrown as a plain Exception that keeps only the original message, prefixed with the method
' name. One method also gives a subcategory's parent category.
Namespace Archivos
Public Class GestorArchivos

    ''' <summary>
    ''' Each method reads this when it opens a new context, so a change applies only to later calls.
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

    ''' <summary>
    ''' The Archivo passed in is changed: its ArchivoID is replaced after the save. Nothing reaches
    ''' the database until SaveChanges, and AddObject only marks the entity as Added.
    ''' </summary>
    Public Sub AñadirArchivo(ByRef archivo As Archivo)
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try
                Dim tblArchivo As New TeldeTo.tblArchivo
                tblArchivo.ArchivoID = archivo.ArchivoID
                tblArchivo.ProyectoID = archivo.ProyectoID
                tblArchivo.SubCategoriaID = archivo.SubCategoriaID
                tblArchivo.Nombre = archivo.Nombre
                tblArchivo.Observaciones = archivo.Observaciones
                tblArchivo.Ubicacion = archivo.Ubicacion
                tblArchivo.FechaAlta = archivo.FechaAlta
                tblArchivo.IsBaja = archivo.IsBaja
                dbContext.tblArchivo.AddObject(tblArchivo)

                dbContext.SaveChanges()

                ' After the save, the entity holds the ArchivoID the database gave the new row.
                archivo.ArchivoID = Convert.ToInt64(tblArchivo.ArchivoID)

            Catch ex As Exception
                ' The caller gets only the message text. The original exception type and inner
                ' details are lost.
                Throw New Exception("GestorArchivo/AñadirArchivo/Exception: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Loads the row first, so an unknown ArchivoID fails in ObtenerArchivo. ArchivoID and
    ''' FechaAlta are not copied, so the stored values stay as they are.
    ''' </summary>
    Public Sub ModificarArchivo(ByVal archivo As Archivo)
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try
                Dim tblArchivo As TeldeTo.tblArchivo = ObtenerArchivo(dbContext, archivo.ArchivoID)

                ' After Detach the context no longer tracks the entity. AddObject can then attach
                ' the edited copy again.
                dbContext.tblArchivo.Detach(tblArchivo)
                tblArchivo.ProyectoID = archivo.ProyectoID
                tblArchivo.SubCategoriaID = archivo.SubCategoriaID
                tblArchivo.Nombre = archivo.Nombre
                tblArchivo.Ubicacion = archivo.Ubicacion
                tblArchivo.Observaciones = archivo.Observaciones
                tblArchivo.IsBaja = archivo.IsBaja

                dbContext.tblArchivo.AddObject(tblArchivo)
                ' AddObject alone would leave the entity Added and SaveChanges would insert it.
                ' Setting Modified makes SaveChanges write an update of the existing row instead.
                dbContext.ObjectStateManager.ChangeObjectState(tblArchivo, Data.EntityState.Modified)
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorArchivo/ModificarArchivo/Exception: " & ex.Message)
            End Try
        End Using
    End Sub

    Public Sub EliminarArchivo(ByVal archivo As Archivo)
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try
                Dim tblArchivo As TeldeTo.tblArchivo = ObtenerArchivo(dbContext, archivo.ArchivoID)

                dbContext.tblArchivo.DeleteObject(tblArchivo)
                dbContext.SaveChanges()

            Catch ex As Exception
                ' This fixed message replaces every failure, including an ArchivoID that does not
                ' exist.
                Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Takes the caller's context so the returned entity is tracked by it, which Detach and
    ''' DeleteObject need. First throws when no row matches, and that error is rewrapped here.
    ''' </summary>
    Private Function ObtenerArchivo(ByVal dbContext As TeldeTo.DaltaNoEntities, ByVal ArchivoID As Long) As TeldeTo.tblArchivo
        Try
            Return dbContext.tblArchivo.Where(Function(a) a.ArchivoID = ArchivoID).First()
        Catch ex As Exception
            Throw New Exception("GestorArchivos/ObtenerArchivo/Exception: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Opens its own context and returns a new Archivo built from the entity's values. The result
    ''' is not tied to any context once the method returns.
    ''' </summary>
    Public Function ObtenerArchivo(ByVal ArchivoID As Long) As Archivo
        Using dbContext As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try
                Dim tblArchivo As TeldeTo.tblArchivo = dbContext.tblArchivo.Where(Function(a) a.ArchivoID = ArchivoID).First()
                Return New Archivo(Convert.ToInt64(tblArchivo.ArchivoID), Convert.ToInt64(tblArchivo.ProyectoID), Convert.ToInt64(tblArchivo.SubCategoriaID), tblArchivo.Nombre, tblArchivo.Ubicacion, tblArchivo.FechaAlta, tblArchivo.IsBaja, tblArchivo.Observaciones)
            Catch ex As Exception
                Throw New Exception("GestorArchivos/ObtenerArchivo/Exception: " & ex.Message)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Finds the subcategory row and returns its CategoriaID as a Long. An unknown SubCategoriaID
    ''' makes First throw, and that error is rewrapped.
    ''' </summary>
    Public Function CategoriaID(ByVal SubCategoriaID As Long) As Long
        Using context As New TeldeTo.DaltaNoEntities(sConexionBBDD)
            Try
                Dim entity As TeldeTo.tblArchivoSubCategoria = context.tblArchivoSubCategoria.Where(Function(sc) sc.SubCategoriaID = SubCategoriaID).First()
                Return Convert.ToInt64(entity.CategoriaID)
            Catch ex As Exception
                Throw New Exception("GestorArchivos/CategoriaID/Exception: " & ex.Message)
            End Try
        End Using
    End Function

End Class
End Namespace
