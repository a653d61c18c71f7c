Imports GarviLia.Recursos
Imports GarviLia.Recursos.Gastos

''' <summary>
''' xUnit shares one BaseDeDatos with all tests of this class, through the constructor.
''' </summary>
Public Class RecursosTests
    Implements IClassFixture(Of BaseDeDatos)

    Private ReadOnly conexion As String

    Public Sub New(bd As BaseDeDatos)
        conexion = bd.Conexion
    End Sub

    <Fact>
    Public Sub UnRecursoSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorRecurso(conexion)
        ' The last four arguments give the second surname, address, town and postcode. The
        ' three-part constructor used elsewhere leaves them out.
        Dim recurso As New Recurso(Guid.NewGuid(), "22222222J", "Luis", "Pérez", "600000000", "luis@daltano.local", 25, "00AA00", False, "Gil", "Calle Mayor 1", "Telde", "35200")
        gestor.AñadirRecurso(recurso)
        recurso.DNI = "33333333P"
        recurso.Nombre = "Luis Miguel"
        recurso.SegundoApellido = "Santana"
        recurso.CosteHora = 30.5
        recurso.IsBaja = True
        gestor.ModificarRecurso(recurso)
        Dim leido = gestor.ObtenerRecurso(recurso.RecursoID)
        ' ToString joins name, first surname and second surname. So "Luis Miguel", "Pérez" and
        ' "Santana" read back as "Luis Miguel Pérez Santana".
        Assert.Equal(("33333333P", "Luis Miguel Pérez Santana", 30.5, True, "Telde", "00AA00"), (leido.DNI, leido.ToString(), leido.CosteHora, leido.IsBaja, leido.Poblacion, leido.ColorID))
        gestor.EliminarRecurso(leido)
        ' Once deleted, the lookup by ID must throw, whatever kind of exception it is.
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerRecurso(recurso.RecursoID))
    End Sub

    <Fact>
    Public Sub UnGastoDeRecursoSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorGasto(conexion)
        Dim tipos As New GarviLia.Proyectos.Gastos.GestorGasto(conexion)
        Dim id = NuevoProyecto(conexion).ProyectoID
        ' An expense type is created on the project first, because a resource expense is built on
        ' such a type.
        tipos.AñadirGasto(New GarviLia.Proyectos.Gastos.Gasto(0, id, "Dietas", 1))
        Dim tipo = tipos.ListarGastosPorProyecto(id).Single()
        ' The resource carries only its ID. The read below returns the name "Administrador", so
        ' ObtenerGastoRecurso loads the full resource.
        Dim gasto As New Gasto(tipo, New Recurso With {.RecursoID = Admin}, #3/3/2026#, 12.5, False, "Comida")
        gestor.AñadirGasto(gasto)
        gasto.Importe = 20.75
        gasto.IsPersonal = True
        gestor.ModificarGasto(gasto)
        ' A resource expense is found by its type's GastoID, its date and the resource, with no ID
        ' of its own.
        Dim leido = gestor.ObtenerGastoRecurso(tipo.GastoID, gasto.Fecha, Admin)
        Assert.Equal(("Dietas", "Administrador", 20.75, True, "Comida"), (leido.Gasto.Nombre, leido.Recurso.Nombre, leido.Importe, leido.IsPersonal, leido.Observaciones))
        gestor.EliminarGasto(leido)
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerGastoRecurso(tipo.GastoID, gasto.Fecha, Admin))
    End Sub

End Class
