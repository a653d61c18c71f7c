Imports System.Configuration
Imports System.Net
Imports System.Text.RegularExpressions
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Proyectos.Gastos
Imports GarviLia.Recursos

' The projects pages over HTTP on the started site (jobs 10 to 12). The client, the projects to list and
' the login accounts to start from are made through GarviLia and the membership tables on the site's
' database; each test signs in with an account of its own, so its lists hold only its projects.
<Collection("Sitio")>
Public Class ProyectosPaginasTests

    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String
    Private ReadOnly cliente As Cliente

    Public Sub New(sitio As SitioFixture)
        Environment.SetEnvironmentVariable("DALTANO_DATA", sitio.datos)
        conexion = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
        cliente = New Cliente(0, "B35000000", "Cliente " & marca, False)
        Call New GestorCliente(conexion).AñadirCliente(cliente)
    End Sub

    <Fact>
    Public Sub UnProyectoSeAñadeConFasesRecursosYTiposDeGastoYSeModifica()
        Dim nav = Entrar(NuevoUsuario("Eva", "Jefe de proyecto"))
        nav.Abrir("/Pages/Proyectos/AddProyecto.aspx")
        nav.Pulsar("ButtonGuardar", "TextBoxNombre", "Alta " & marca, "TextBoxDescripcion", "Intranet", "DropDownListEstados", "1",
                   "DropDownListClientes", cliente.ClienteID, "TextBoxFechaInicio", "01/02/2026", "TextBoxFechaFin", "30/06/2026", "TextBoxImporte", "1500")
        Dim id = CLng(Regex.Match(nav.Url.Query, "^\?new=(\d+)$").Groups(1).Value)
        Assert.Matches("<tr style=""background-color:Green;"">\s*<td>" & cliente.Nombre & "</td><td>Alta " & marca & "</td><td>Pendiente</td><td>01/02/2026</td><td>30/06/2026</td>", nav.Html)

        Comando(nav, "GridViewProyectos", "Alta " & marca, "LinkButtonModificar")
        Assert.Equal("/Pages/Proyectos/AddProyecto.aspx?ProyectoID=" & id, nav.Url.PathAndQuery)
        Assert.Matches(">\s*Intranet</textarea>", nav.Html)
        nav.Pulsar("ButtonGuardarFase", "TextBoxFaseNombre", "Análisis", "TextBoxFaseHoras", "40", "TextBoxFaseOrden", "1")
        nav.Pulsar("ButtonGuardarFase", "TextBoxFaseNombre", "Pruebas", "TextBoxFaseHoras", "8", "TextBoxFaseOrden", "3")
        Comando(nav, "GridViewFases", "Análisis", "LinkButtonModificar")
        nav.Pulsar("ButtonGuardarFase", "TextBoxFaseNombre", "Diseño")
        Comando(nav, "GridViewFases", "Pruebas", "LinkButtonEliminar")
        Assert.Equal({"<td>Diseño</td><td>40</td><td>1</td>"}, Filas(nav.Html, "GridViewFases").Select(Function(f) Regex.Match(WebUtility.HtmlDecode(f), "<td>[^<]*</td><td>[^<]*</td><td>[^<]*</td>").Value))
        Assert.Equal({("Diseño", 40.0, 1)}, New GestorFase(conexion).ListarFasesPorProyecto(id).Select(Function(f) (f.Nombre, f.Horas, f.OrdenPresentacion)))
        nav.Pulsar("ButtonGuardarGasto", "TextBoxGastoNombre", "Dietas", "TextBoxGastoOrden", "1")
        Assert.Contains("<td>Dietas</td>", Fila(nav.Html, "GridViewGastos", "Dietas"))
        Assert.Equal({"Dietas"}, New GestorGasto(conexion).ListarGastosPorProyecto(id).Select(Function(g) g.Nombre))

        ' Eva, who made it, takes part in it; the administrator is added once, a second time is refused
        Assert.Equal({"Eva Prueba"}, Filas(nav.Html, "GridViewRecursos").Select(Function(f) Regex.Match(f, "<td>([^<]*)</td>").Groups(1).Value.Trim()))
        nav.Pulsar("ButtonAsociarRecurso", "DropDownListRecursos", Datos.Admin.ToString())
        Assert.Contains("<td>Administrador DaltaNo</td>", Fila(nav.Html, "GridViewRecursos", "Administrador DaltaNo"))
        nav.Pulsar("ButtonAsociarRecurso", "DropDownListRecursos", Datos.Admin.ToString())
        Assert.Contains("Este usuario ya está asociado al proyecto", nav.Html)
        Comando(nav, "GridViewRecursos", "Administrador DaltaNo", "LinkButtonDesasociar")
        Assert.Single(Filas(nav.Html, "GridViewRecursos"))

        nav.Pulsar("ButtonModificar", "TextBoxNombre", "Modificado " & marca, "DropDownListEstados", "2", "TextBoxImporte", "2500", "TextBoxFechaCerrado", "15/07/2026")
        Assert.Equal("/Pages/Proyectos/Default.aspx?upd=" & id, nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>[^<]*</td><td>Modificado " & marca & "</td><td>En curso</td>", nav.Html)
        Dim proyecto = New GestorProyecto(conexion).ObtenerProyecto(id)
        Assert.Equal(("Intranet", 2500.0, #7/15/2026#), (proyecto.Descripcion, proyecto.ImporteTotal, proyecto.FechaCerrado.Value))
    End Sub

    <Fact>
    Public Sub MisProyectosSeBuscanPorEstadoYFechasSePaginanOrdenanDesactivanActivanYSeEliminanSiNoTienenFilas()
        Dim luis = NuevoUsuario("Luis", "Empleado")
        ' P01 to P11, starting on March 1 to 11 of 2031 and ending in September, in the states 2, 3, 4, 1, 2...
        Dim ids = Enumerable.Range(1, 11).Select(Function(i) NuevoProyecto("P" & i.ToString("00"), 1 + i Mod 4, New Date(2031, 3, i), New Date(2031, 9, i), luis.RecursoID)).ToArray()
        Dim nav = Entrar(luis)
        ' Newest first, ten to a page
        Assert.Equal(Enumerable.Range(2, 10).Reverse().Select(Function(i) "P" & i.ToString("00")), Nombres(nav))
        nav.Evento("GridViewProyectos", "Page$2")
        Assert.Equal({"P01"}, Nombres(nav))
        ' Sorting goes back to the first page
        nav.Evento("GridViewProyectos", "Sort$Proyecto")
        Assert.Equal(Enumerable.Range(1, 10).Select(Function(i) "P" & i.ToString("00")), Nombres(nav))

        nav.Pulsar("ButtonBuscar", "TextBoxFechaInicioHasta", "10/03/2031", "TextBoxFechaFinDesde", "05/09/2031", "DropDownListEstado", "3")
        Assert.Equal({"P06", "P10"}, Nombres(nav))

        Comando(nav, "GridViewProyectos", "P06 " & marca, "LinkButtonDesactivar")
        Assert.Contains("checked=""checked""", Fila(nav.Html, "GridViewProyectos", "P06 " & marca))
        Assert.True(New GestorProyecto(conexion).ObtenerProyecto(ids(5)).IsBaja)
        Comando(nav, "GridViewProyectos", "P06 " & marca, "LinkButtonActivar")
        Assert.DoesNotContain("checked", Fila(nav.Html, "GridViewProyectos", "P06 " & marca))
        Assert.False(New GestorProyecto(conexion).ObtenerProyecto(ids(5)).IsBaja)

        ' P06 has a phase, so it is refused; P10 only has Luis's link, which goes with it
        Call New GestorFase(conexion).AñadirFase(New Fase(0, ids(5), "Análisis", 10, 1))
        Comando(nav, "GridViewProyectos", "P06 " & marca, "LinkButtonEliminar")
        Assert.Contains("El registro no se ha podido eliminar, revise que no existan elementos relacionados", nav.Html)
        Assert.Contains("P06", Nombres(nav))
        Comando(nav, "GridViewProyectos", "P10 " & marca, "LinkButtonEliminar")
        Assert.Equal({"P06"}, Nombres(nav))
    End Sub

    <Fact>
    Public Sub TodosLosProyectosSeMuestranAlAdministradorYNoAUnEmpleado()
        Dim sinFilas = NuevoProyecto("Sin filas", 1, #4/1/2032#, #5/1/2032#, Nothing)
        Dim conFase = NuevoProyecto("Con fase", 2, #4/2/2032#, #5/2/2032#, Nothing)
        Call New GestorFase(conexion).AñadirFase(New Fase(0, conFase, "Análisis", 10, 1))
        Dim admin As New Navegador()
        admin.IniciarSesion("admin", "Admin.2026")
        Assert.DoesNotContain("Sin filas " & marca, admin.Html)
        Assert.Contains("AllProyectos.aspx", admin.Html)
        admin.Abrir("/Pages/Proyectos/AllProyectos.aspx")
        Assert.Equal("/Pages/Proyectos/AllProyectos.aspx", admin.Url.AbsolutePath)
        admin.Pulsar("ButtonBuscar", "TextBoxFechaInicioDesde", "01/04/2032", "TextBoxFechaInicioHasta", "30/04/2032")
        Assert.Equal({"Con fase", "Sin filas"}, Nombres(admin))
        admin.Pulsar("ButtonBuscar", "TextBoxFechaFinHasta", "01/05/2032")
        Assert.Equal({"Sin filas"}, Nombres(admin))
        admin.Pulsar("ButtonBuscar", "TextBoxFechaFinHasta", "", "DropDownListEstado", "2")
        Assert.Equal({"Con fase"}, Nombres(admin))

        Comando(admin, "GridViewProyectos", "Con fase " & marca, "LinkButtonEliminar")
        Assert.Contains("El registro no se ha podido eliminar, revise que no existan elementos relacionados", admin.Html)
        admin.Pulsar("ButtonBuscar", "DropDownListEstado", "0")
        Comando(admin, "GridViewProyectos", "Sin filas " & marca, "LinkButtonEliminar")
        Assert.DoesNotContain("Sin filas " & marca, admin.Html)
        Assert.ThrowsAny(Of Exception)(Function() New GestorProyecto(conexion).ObtenerProyecto(sinFilas))

        Dim luis = Entrar(NuevoUsuario("Luis", "Empleado"))
        Assert.DoesNotContain("AllProyectos.aspx", luis.Html)
        luis.Abrir("/Pages/Proyectos/AllProyectos.aspx")
        Assert.Equal("/Pages/Proyectos/Default.aspx", luis.Url.AbsolutePath)
        Assert.DoesNotContain("Con fase " & marca, luis.Html)
    End Sub

    ' A project of the test's client (named nombre & marca) with the resource recursoID taking part, if any.
    Private Function NuevoProyecto(nombre As String, estadoID As Long, inicio As Date, fin As Date, recursoID As Guid?) As Long
        Dim gestor As New GestorProyecto(conexion)
        Dim proyecto As New Proyecto(0, nombre & " " & marca, New Estado(estadoID, "", "Proyecto"), cliente, inicio, fin, 100, Today, False)
        gestor.AñadirProyecto(proyecto)
        If recursoID.HasValue Then gestor.AsociarRecurso(proyecto.ProyectoID, recursoID.Value)
        Return proyecto.ProyectoID
    End Function

    ' A resource with a login account (nombre & marca) in the role rol.
    Private Function NuevoUsuario(nombre As String, rol As String) As Recurso
        Dim recurso As New Recurso(Guid.NewGuid(), "11111111H", nombre, "Prueba", "", nombre.ToLower() & marca & "@daltano.local", 20, "CC3333", False)
        Call New GestorRecurso(conexion).AñadirRecurso(recurso)
        NuevaCuenta(recurso, nombre & marca, rol)
        Return recurso
    End Function

    ' Signs in; the start page is My projects.
    Private Function Entrar(recurso As Recurso) As Navegador
        Dim nav As New Navegador()
        nav.IniciarSesion(recurso.Nombre & marca, Clave)
        Return nav
    End Function

    ' The data rows of a grid, the one that shows texto, and a click on one of its commands.
    Private Shared Function Filas(html As String, grid As String) As IEnumerable(Of String)
        Dim tabla = Regex.Match(html, "<table[^>]*id=""ctl00_MainContent_" & grid & """.*?</table>", RegexOptions.Singleline).Value
        Return Regex.Matches(tabla, "<tr\b[^>]*>\s*<td>.*?</tr>", RegexOptions.Singleline).Cast(Of Match).Select(Function(m) m.Value)
    End Function

    Private Shared Function Fila(html As String, grid As String, texto As String) As String
        Return Filas(html, grid).Single(Function(f) WebUtility.HtmlDecode(f).Contains("<td>" & texto & "</td>"))
    End Function

    Private Shared Sub Comando(nav As Navegador, grid As String, texto As String, boton As String)
        nav.Evento(Regex.Match(Fila(nav.Html, grid, texto), "__doPostBack\(&#39;([^&]+\$" & boton & ")&#39;").Groups(1).Value, "")
    End Sub

    ' The projects listed, without the test's mark.
    Private Function Nombres(nav As Navegador) As String()
        Return Filas(nav.Html, "GridViewProyectos").Select(Function(f) Regex.Match(f, "<td>[^<]*</td><td>([^<]*) " & marca & "</td>").Groups(1).Value).Where(Function(n) n <> "").ToArray()
    End Function

End Class
