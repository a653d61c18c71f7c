Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Definiciones.Prioridades

''' <summary>
''' IClassFixture gives every test here one BaseDeDatos, created before the first test and disposed
''' after the last. The tests therefore share one database and look rows up by their own IDs.
''' </summary>
Public Class DefinicionesTests
    Implements IClassFixture(Of BaseDeDatos)

    Private ReadOnly conexion As String

    Public Sub New(bd As BaseDeDatos)
        conexion = bd.Conexion
    End Sub

    <Fact>
    Public Sub UnClienteSeAñadeModificaLeeListaYElimina()
        Dim gestor As New GestorCliente(conexion)
        Dim cliente As New Cliente(0, "B35000001", "Sistemas Telde", False, "Calle León 2", "Telde", "35200", "928000000", "928000001", "info@telde.local", "Ana")
        ' Relies on AñadirCliente filling in cliente.ClienteID, which the later calls use.
        gestor.AñadirCliente(cliente)
        cliente.Nombre = "Sistemas Telde SL"
        cliente.PersonaContacto = "Eva"
        cliente.IsBaja = True
        gestor.ModificarCliente(cliente)
        Dim leido = gestor.ObtenerCliente(cliente.ClienteID)
        ' Fax and Email were never changed, so they show that the update keeps the fields it was
        ' not given.
        Assert.Equal(("Sistemas Telde SL", "Eva", True, "928000001", "info@telde.local"), (leido.Nombre, leido.PersonaContacto, leido.IsBaja, leido.Fax, leido.Email))
        Assert.Contains(gestor.ListarClientes(), Function(c) c.ClienteID = cliente.ClienteID AndAlso c.Nombre = "Sistemas Telde SL" AndAlso c.PersonaContacto = "Eva")
        gestor.EliminarCliente(leido)
        Assert.DoesNotContain(gestor.ListarClientes(), Function(c) c.ClienteID = cliente.ClienteID)
        ' Dados de alta a la vez, cada cliente recibe su propio ID
        ALaVez(Sub(i)
                   Dim otro As New Cliente(0, "B35000002", "A la vez " & i, False)
                   gestor.AñadirCliente(otro)
                   Assert.Equal("A la vez " & i, gestor.ObtenerCliente(otro.ClienteID).Nombre)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnClienteConProyectosNoSeElimina()
        Dim gestor As New GestorCliente(conexion)
        ' NuevoProyecto creates a new client for its project, so this client has exactly one
        ' related row.
        Dim cliente = NuevoProyecto(conexion).Cliente
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() gestor.EliminarCliente(cliente))
        ' The test checks the exact message that GestorCliente gives when a related row blocks the
        ' delete.
        Assert.Equal("El registro no se ha podido eliminar, revise que no existan elementos relacionados", ex.Message)
        ' The failed delete leaves the client in place.
        Assert.Equal(cliente.Nombre, gestor.ObtenerCliente(cliente.ClienteID).Nombre)
    End Sub

    <Fact>
    Public Sub UnEstadoSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorEstado(conexion)
        gestor.AñadirEstado(New Estado(0, "En revisión", "Tarea"))
        ' AñadirEstado does not return the new ID, so the highest EstadoID is taken as the state
        ' just added; xUnit runs a class's tests one at a time, so no other test here adds a state
        ' meanwhile.
        Dim estado = gestor.ObtenerEstado(Consultar(conexion, Function(db) db.tblEstado.Max(Function(e) e.EstadoID)))
        estado.Nombre = "Revisada"
        gestor.ModificarEstado(estado)
        Dim leido = gestor.ObtenerEstado(estado.EstadoID)
        Assert.Equal(("Revisada", "Tarea"), (leido.Nombre, leido.Tipo))
        gestor.EliminarEstado(leido)
        ' Once the state is deleted, ObtenerEstado throws instead of returning Nothing.
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerEstado(estado.EstadoID))
    End Sub

    <Fact>
    Public Sub UnaPrioridadSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorPrioridad(conexion)
        gestor.AñadirPrioridad(New Prioridad(0, "Inmediata", 2))
        ' Same approach as with states: the highest PrioridadID is taken as the priority just
        ' added.
        Dim prioridad = gestor.ObtenerPrioridad(Consultar(conexion, Function(db) db.tblPrioridad.Max(Function(p) p.PrioridadID)))
        prioridad.Nombre = "Crítica"
        gestor.ModificarPrioridad(prioridad)
        Dim leida = gestor.ObtenerPrioridad(prioridad.PrioridadID)
        Assert.Equal(("Crítica", 2), (leida.Nombre, leida.DiasPrevision))
        gestor.EliminarPrioridad(leida)
        ' A deleted priority can no longer be read, so ObtenerPrioridad throws.
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerPrioridad(prioridad.PrioridadID))
    End Sub

End Class
