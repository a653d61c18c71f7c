Imports GarviLia.Archivos
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Proyectos.Gastos

''' <summary>
''' Calls the GarviLia managers directly on the BaseDeDatos fixture's database, which IClassFixture
''' shares among this class's tests, with no site or HTTP in between.
''' </summary>
Public Class ProyectosTests
    Implements IClassFixture(Of BaseDeDatos)

    Private ReadOnly conexion As String

    Public Sub New(bd As BaseDeDatos)
        conexion = bd.Conexion
    End Sub

    <Fact>
    Public Sub UnProyectoSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorProyecto(conexion)
        Dim proyecto = NuevoProyecto(conexion)
        proyecto.Nombre = "Intranet"
        proyecto.Estado = New Estado(2, "En curso", "Proyecto")
        proyecto.FechaCerrado = #3/1/2026#
        gestor.ModificarProyecto(proyecto)
        Dim leido = gestor.ObtenerProyecto(proyecto.ProyectoID)
        ' Fields the test never sets read back as 1000 and 2 January 2026, and the state's name is
        ' read from its ID 2.
        Assert.Equal(("Intranet", "En curso", proyecto.Cliente.Nombre, 1000.0, #1/2/2026#), (leido.Nombre, leido.Estado.Nombre, leido.Cliente.Nombre, leido.ImporteTotal, leido.FechaAlta))
        Assert.Equal(New Date?(#3/1/2026#), leido.FechaCerrado)
        gestor.EliminarProyecto(leido)
        ' Reading a deleted project throws rather than returning Nothing.
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerProyecto(proyecto.ProyectoID))
        ' Dados de alta a la vez, cada proyecto recibe su propio ID
        ALaVez(Sub(i) Assert.Equal("A la vez " & i, gestor.ObtenerProyecto(NuevoProyecto(conexion, "A la vez " & i, cliente:=proyecto.Cliente).ProyectoID).Nombre))
    End Sub

    <Fact>
    Public Sub UnRecursoSeAsociaUnaSolaVezYSeDesasocia()
        Dim gestor As New GestorProyecto(conexion)
        Dim id = NuevoProyecto(conexion).ProyectoID
        ' The lambda counts the project's rows in vProyectoRecursos anew on each call.
        Dim asociados = Function() Consultar(conexion, Function(db) db.vProyectoRecursos.Count(Function(v) v.ProyectoID = id))
        gestor.AsociarRecurso(id, Admin)
        Assert.Equal(1, asociados())
        ' A second association of the same account throws, with the message the projects page also
        ' shows.
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() gestor.AsociarRecurso(id, Admin))
        Assert.Equal("Este usuario ya está asociado al proyecto", ex.Message)
        gestor.DesasociarRecurso(id, Admin)
        Assert.Equal(0, asociados())
    End Sub

    <Fact>
    Public Sub LasFasesSeAñadenListanPorProyectoModificanYEliminan()
        Dim gestor As New GestorFase(conexion)
        Dim id = NuevoProyecto(conexion).ProyectoID
        ' The phase made in another project must not appear in this project's list.
        NuevaFase(conexion, NuevoProyecto(conexion))
        gestor.AñadirFase(New Fase(0, id, "Pruebas", 10, 2))
        gestor.AñadirFase(New Fase(0, id, "Diseño", 20, 1))
        Dim fases = gestor.ListarFasesPorProyecto(id)
        ' Phases are listed by OrdenPresentacion, not insertion order: Pruebas was added first
        ' with order 2.
        Assert.Equal({"Diseño", "Pruebas"}, fases.Select(Function(f) f.Nombre))
        ' fases(1) is Pruebas, the phase with order 2.
        fases(1).Nombre = "Pruebas de aceptación"
        fases(1).Horas = 12.5
        gestor.ModificarFase(fases(1))
        Dim leida = gestor.ObtenerFase(fases(1).FaseID)
        ' The hours keep their fraction (12.5), and the order stays 2 because it was not changed.
        Assert.Equal(("Pruebas de aceptación", 12.5, id, 2), (leida.Nombre, leida.Horas, leida.ProyectoID, leida.OrdenPresentacion))
        gestor.EliminarFase(leida)
        Assert.Equal({"Diseño"}, gestor.ListarFasesPorProyecto(id).Select(Function(f) f.Nombre))
    End Sub

    <Fact>
    Public Sub LosTiposDeGastoSeAñadenListanPorProyectoModificanYEliminan()
        Dim gestor As New GestorGasto(conexion)
        Dim id = NuevoProyecto(conexion).ProyectoID
        ' Material belongs to another project and must stay out of this project's list.
        gestor.AñadirGasto(New Gasto(0, NuevoProyecto(conexion).ProyectoID, "Material", 1))
        gestor.AñadirGasto(New Gasto(0, id, "Viajes", 2))
        gestor.AñadirGasto(New Gasto(0, id, "Dietas", 1))
        Dim tipos = gestor.ListarGastosPorProyecto(id)
        ' Types are listed by OrdenPresentacion, Dietas (1) before Viajes (2).
        Assert.Equal({"Dietas", "Viajes"}, tipos.Select(Function(g) g.Nombre))
        tipos(1).Nombre = "Desplazamientos"
        gestor.ModificarGasto(tipos(1))
        Dim leido = gestor.ObtenerGasto(tipos(1).GastoID)
        Assert.Equal(("Desplazamientos", id, 2), (leido.Nombre, leido.ProyectoID, leido.OrdenPresentacion))
        gestor.EliminarGasto(leido)
        Assert.Equal({"Dietas"}, gestor.ListarGastosPorProyecto(id).Select(Function(g) g.Nombre))
    End Sub

    <Fact>
    Public Sub UnArchivoSeAñadeModificaLeeYEliminaYSuSubcategoriaDaLaCategoria()
        Dim gestor As New GestorArchivos(conexion)
        ' The file starts in subcategory 4, active, with an observation.
        Dim archivo As New Archivo(0, NuevoProyecto(conexion).ProyectoID, 4, "Acta.pdf", "/archivos/acta.pdf", #2/1/2026#, False, "Primera reunión")
        gestor.AñadirArchivo(archivo)
        archivo.Nombre = "Acta 1.pdf"
        archivo.SubCategoriaID = 2
        archivo.IsBaja = True
        ' The name, subcategory and IsBaja change, while the location, observation and date read
        ' back as they were added.
        gestor.ModificarArchivo(archivo)
        Dim leido = gestor.ObtenerArchivo(archivo.ArchivoID)
        Assert.Equal(("Acta 1.pdf", 2L, True, "/archivos/acta.pdf", "Primera reunión", #2/1/2026#), (leido.Nombre, leido.SubCategoriaID, leido.IsBaja, leido.Ubicacion, leido.Observaciones, leido.FechaAlta))
        ' CategoriaID maps a subcategory to its category: 2 gives 1 and 4 gives 2.
        Assert.Equal({1L, 2L}, {gestor.CategoriaID(leido.SubCategoriaID), gestor.CategoriaID(4)})
        gestor.EliminarArchivo(leido)
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerArchivo(archivo.ArchivoID))
        ALaVez(Sub(i)
                   ' AñadirArchivo sets ArchivoID on the object it is given, so each concurrent
                   ' file is read back by its own new ID.
                   Dim otro As New Archivo(0, archivo.ProyectoID, 4, "A la vez " & i, "/archivos/" & i, #2/1/2026#, False)
                   gestor.AñadirArchivo(otro)
                   Assert.Equal("A la vez " & i, gestor.ObtenerArchivo(otro.ArchivoID).Nombre)
               End Sub)
    End Sub

End Class
