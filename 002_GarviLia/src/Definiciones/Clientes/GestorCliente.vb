Imports TeldeTo

Namespace Definiciones.Clientes

''' <summary>
''' Gestor de Clientes
''' </summary>
Public Class GestorCliente

#Region "Atributos "

    ''' <summary>
    ''' Each method opens its own context with this string and disposes it before returning. No
    ''' entity stays tracked between calls, and a changed ConexionBBDD applies from the next call.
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
    ''' Añade un nuevo Cliente a la Base de Datos
    ''' </summary>
    ''' <param name="cliente">Cliente a almacenar</param>
    Public Sub AñadirCliente(ByRef cliente As Cliente)
        ' The ClienteID already on cliente is ignored for the insert; the new ID is written back
        ' into the same object.
        Dim Entity As tblCliente
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                Entity = New tblCliente
                Entity.CIF = cliente.CIF
                Entity.Nombre = cliente.Nombre
                Entity.Direccion = cliente.Direccion
                Entity.Poblacion = cliente.Poblacion
                Entity.CodigoPostal = cliente.CodigoPostal
                Entity.PersonaContacto = cliente.PersonaContacto
                Entity.Telefono = cliente.Telefono
                Entity.Fax = cliente.Fax
                Entity.Email = cliente.Email
                Entity.IsBaja = cliente.IsBaja
                dbContext.tblCliente.AddObject(Entity)
                dbContext.SaveChanges()
                ' The saved entity holds the ClienteID the database gave the new row.
                cliente.ClienteID = CLng(Entity.ClienteID)

            Catch ex As Exception
                ' Only the message is kept; the original exception is not attached as
                ' InnerException.
                Throw New Exception("GestorCliente/AñadirCliente/Exception: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Modifica el cliente seleccionado
    ''' </summary>
    ''' <param name="cliente">Cliente a modificar</param>
    Public Sub ModificarCliente(ByVal cliente As Cliente)
        Dim Entity As tblCliente
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                ' Throws if no row has this ClienteID, so a missing client is never inserted here.
                Entity = ObtenerCliente(dbContext, cliente.ClienteID)
                ' Detach, AddObject and then ChangeObjectState must run in this order. AddObject
                ' alone would mark the entity Added and insert a second row, while switching it to
                ' Modified makes SaveChanges send an UPDATE of every mapped column.
                dbContext.tblCliente.Detach(Entity)
                Entity.CIF = cliente.CIF
                Entity.Nombre = cliente.Nombre
                Entity.Direccion = cliente.Direccion
                Entity.Poblacion = cliente.Poblacion
                Entity.CodigoPostal = cliente.CodigoPostal
                Entity.PersonaContacto = cliente.PersonaContacto
                Entity.Telefono = cliente.Telefono
                Entity.Fax = cliente.Fax
                Entity.Email = cliente.Email
                Entity.IsBaja = cliente.IsBaja
                dbContext.tblCliente.AddObject(Entity)
                dbContext.ObjectStateManager.ChangeObjectState(Entity, EntityState.Modified)
                dbContext.SaveChanges()

            Catch ex As Exception
                Throw New Exception("GestorCliente/ModificarCliente/Exception: " & ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Elimina el cliente seleccionado
    ''' </summary>
    ''' <param name="cliente">Cliente a eliminar</param>
    Public Sub EliminarCliente(ByVal cliente As Cliente)
        Dim Entity As tblCliente
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                Entity = ObtenerCliente(dbContext, cliente.ClienteID)
                dbContext.tblCliente.DeleteObject(Entity)
                dbContext.SaveChanges()

            Catch ex As Exception
                ' Every failure, including a missing ClienteID or a lost connection, ends in this
                ' same message, and the original error is dropped.
                Throw New Exception("El registro no se ha podido eliminar, revise que no existan elementos relacionados")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Returns an entity tracked by the caller's context, so it can be deleted or detached there.
    ''' First throws when nothing matches.
    ''' </summary>
    Private Function ObtenerCliente(ByVal dbContext As DaltaNoEntities, ByVal ClienteID As Long) As tblCliente
        Try
            ObtenerCliente = (From c In dbContext.tblCliente Where c.ClienteID = ClienteID).First
        Catch ex As Exception
            Throw New Exception("GestorCliente/ObtenerCliente/Exception: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Devuelve un Cliente de la Base de datos, a partir de su identificador
    ''' </summary>
    ''' <param name="ClienteID">Identificador del Cliente buscado</param>
    ''' <returns>Devuelve un objeto Cliente</returns>
    Public Function ObtenerCliente(ByVal ClienteID As Long) As Cliente
        ObtenerCliente = Nothing
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                Dim Entity As tblCliente = (From c In dbContext.tblCliente Where c.ClienteID = ClienteID).First
                ObtenerCliente = New Cliente(CLng(Entity.ClienteID), Entity.CIF, Entity.Nombre, Entity.IsBaja, Entity.Direccion, Entity.Poblacion, Entity.CodigoPostal, Entity.Telefono, Entity.Fax, Entity.Email, Entity.PersonaContacto)
            Catch ex As Exception
                Throw New Exception("GestorCliente/ObtenerCliente/Exception: " & ex.Message)
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Lista todos los clientes de la Base de datos
    ''' </summary>
    ''' <returns>Devuelve una lista (List) de objetos Cliente</returns>
    Public Function ListarClientes() As List(Of Cliente)
        Dim lCliente As New List(Of Cliente)
        Using dbContext As New DaltaNoEntities(sConexionBBDD)
            Try
                ' No ordering is applied, and clients with IsBaja True are included. An empty
                ' table gives an empty list.
                Dim ListaEntity = From c In dbContext.tblCliente Select c
                For Each Entity As tblCliente In ListaEntity
                    lCliente.Add(New Cliente(CLng(Entity.ClienteID), Entity.CIF, Entity.Nombre, Entity.IsBaja, Entity.Direccion, Entity.Poblacion, Entity.CodigoPostal, Entity.Telefono, Entity.Fax, Entity.Email, _
                                             Entity.PersonaContacto))
                Next
                Return lCliente
            Catch ex As Exception
                Throw New Exception("GestorCliente/ListarClientes/Exception: " & ex.Message)
            End Try
        End Using
    End Function
#End Region

End Class
End Namespace
