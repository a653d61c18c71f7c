Imports TeldeTo

Namespace Definiciones.Estados

''' <summary>
''' Gestor de Estados
''' </summary>
Public Class GestorEstado

#Region "Atributos "

    ''' <summary>
    ''' As in GestorCliente, each method opens and disposes its own context, so no entity stays
    ''' tracked between calls.
    ''' </summary>
    Private sConexionBBDD As String

#End Region

#Region "Propiedades "

    ''' <summary>
    ''' Conexion que se va a utilizar a la Base de datos
    ''' </summary>
    Public Property ConexionBBDD() As String
        Get
            Return sConexionBBDD
        End Get
        Set(ByVal value As String)
            sConexionBBDD = value
        End Set
    End Property

#End Region

#Region " Metodos "

    ''' <summary>
    ''' Constructor de la clase
    ''' </summary>
    ''' <param name="Conexion">Cadena de Conexion con la Base de datos</param>
    Public Sub New(ByVal Conexion As String)
        sConexionBBDD = Conexion
    End Sub

    ''' <summary>
    ''' Añade un nuevo Estado a la Base de Datos
    ''' </summary>
    ''' <param name="estado">Estado a añadir</param>
    Public Sub AñadirEstado(ByVal estado As Estado)
        ' The generated EstadoID is not copied back, so estado keeps whatever EstadoID the caller
        ' set.
        Dim Entity As tblEstado
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                Entity = New tblEstado
                Entity.Nombre = estado.Nombre
                Entity.Tipo = estado.Tipo
                dbContext.tblEstado.AddObject(Entity)
                dbContext.SaveChanges()
            Catch ex As Exception
                Throw New Exception("GestorEstado/AñadirEstado/Exception: " & ex.Message)

            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Modifica un estado seleccionado
    ''' </summary>
    ''' <param name="estado">Estado a modificar</param>
    Public Sub ModificarEstado(ByVal estado As Estado)
        Dim Entity As tblEstado
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                Entity = ObtenerEstado(dbContext, estado.EstadoID)
                ' The lookup throws first if EstadoID has no row. Detaching, re-adding and marking
                ' Modified makes SaveChanges write the existing row as an UPDATE instead of
                ' inserting a new one.
                dbContext.tblEstado.Detach(Entity)
                Entity.Nombre = estado.Nombre
                Entity.Tipo = estado.Tipo
                dbContext.tblEstado.AddObject(Entity)
                dbContext.ObjectStateManager.ChangeObjectState(Entity, EntityState.Modified)
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorEstado/ModificarEstado/Exception: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Elimina el estado seleccionado
    ''' </summary>
    ''' <param name="estado">Estado a eliminar</param>
    Public Sub EliminarEstado(ByVal estado As Estado)
        Dim Entity As tblEstado
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                Entity = ObtenerEstado(dbContext, estado.EstadoID)
                dbContext.tblEstado.DeleteObject(Entity)
                dbContext.SaveChanges()

            Catch ex As Exception
                ' Any failure, including a missing EstadoID, gives this fixed message and discards
                ' the original error.
                Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Works in the caller's context, so the entity can be deleted or detached there. First throws
    ''' when nothing matches.
    ''' </summary>
    Private Function ObtenerEstado(ByVal dbContext As DaltaNoEntities, ByVal EstadoID As Long) As tblEstado
        Try
            ObtenerEstado = (From e In dbContext.tblEstado Where e.EstadoID = EstadoID).First
        Catch ex As Exception
            Throw New Exception("GestorEstado/ObtenerEstado/Exception: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Devuelve un Estado de la Base de datos, a partir de su identificador
    ''' </summary>
    ''' <param name="EstadoID">Identificador del Estado buscado</param>
    ''' <returns>Devuelve un objeto Estado</returns>
    Public Function ObtenerEstado(ByVal EstadoID As Long) As Estado
        ' Returns a new Estado on success; a missing ID throws instead of returning Nothing.
        ObtenerEstado = Nothing
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                Dim Entity As tblEstado = (From e In dbContext.tblEstado Where e.EstadoID = EstadoID).First
                ObtenerEstado = New Estado(CLng(Entity.EstadoID), Entity.Nombre, Entity.Tipo)

            Catch ex As Exception
                Throw New Exception("GestorEstado/ObtenerEstado/Exception: " & ex.Message)
            End Try
        End Using
    End Function


#End Region


End Class
End Namespace
