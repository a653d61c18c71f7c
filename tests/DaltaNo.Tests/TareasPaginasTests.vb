Imports System.Configuration
Imports System.IO
Imports System.Text.RegularExpressions
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Definiciones.Prioridades
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Recursos
Imports GarviLia.Tareas

' The tasks pages over HTTP on the started site (jobs 13 to 15). Clients, projects, phases, resources and
' tasks to start from are made through GarviLia on the site's database, the login accounts in its
' membership tables.
<Collection("Sitio")>
Public Class TareasPaginasTests

    Private Const Correos As String = "/var/lib/daltano/mail"
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        Environment.SetEnvironmentVariable("DALTANO_DATA", sitio.datos)
        conexion = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
    End Sub

    <Fact>
    Public Sub UnaTareaSeAñadeConCorreoAlRecursoSaleEnElCalendarioYSeModifica()
        Dim p = NuevoProyecto()
        Dim eva = NuevoUsuario("Eva", "Jefe de proyecto", p.Proyecto.ProyectoID)
        Dim asunto = "Instalar " & marca
        Dim inicio = Today.AddDays(3)
        Dim admin As New Navegador()
        admin.IniciarSesion("admin", "Admin.2026")
        admin.Abrir("/Pages/Tareas/AddTarea.aspx")
        admin.Evento("DropDownListClientes", "", "DropDownListClientes", p.Cliente.ClienteID)
        admin.Evento("DropDownListProyectos", "", "DropDownListProyectos", p.Proyecto.ProyectoID)
        admin.Pulsar("ButtonGuardar", "DropDownListFases", p.Fase.FaseID, "DropDownListRecursos", eva.RecursoID.ToString(), "TextBoxAsunto", asunto,
                     "DropDownListPrioridades", "3", "DropDownListEstados", "5", "TextBoxFechaInicio", inicio.ToString("dd/MM/yyyy"),
                     "TextBoxFechaPrevisionFin", inicio.AddDays(7).ToString("dd/MM/yyyy"))
        Assert.Equal("/Pages/Tareas/Default.aspx", admin.Url.AbsolutePath)
        Assert.NotNull(Correo(eva.Email, "Tiene una nueva tarea referente a [" & asunto & "]"))

        Dim nav = Entrar(eva)
        nav.Evento("ctl00$LeftContent$MenuLateral$CalendarioTareas", (inicio - #1/1/2000#).Days.ToString())
        Assert.Contains(">" & asunto & "<", Regex.Match(nav.Html, "<ul id=""ctl00_LeftContent_MenuLateral_BulletedListTareas"".*?</ul>", RegexOptions.Singleline).Value)

        Comando(nav, asunto, "LinkButtonModificar")
        Assert.Equal("/Pages/Tareas/AddTarea.aspx", nav.Url.AbsolutePath)
        Assert.Contains("value=""" & asunto & """", nav.Html)
        nav.Evento("DropDownListEstados", "", "DropDownListEstados", "7")
        Assert.Contains("value=""" & Today.ToString("dd/MM/yyyy") & """ name=""ctl00$MainContent$TextBoxFechaFin""", nav.Html)
        Assert.Contains("value=""100"" name=""ctl00$MainContent$TextBoxProgreso""", nav.Html)
        nav.Pulsar("ButtonModificar", "TextBoxObservaciones", "Hecho")
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>" & asunto & "</td><td>Alta</td><td>Finalizada</td><td>100%</td>", nav.Html)
        Assert.NotNull(Correo(eva.Email, "Se ha modificado su tarea referente a [" & asunto & "]"))
    End Sub

    <Fact>
    Public Sub MisTareasSeBuscanPorFechasPrioridadYEstadoYSeDesactivanActivanYEliminan()
        Dim p = NuevoProyecto()
        Dim luis = NuevoUsuario("Luis", "Empleado", p.Proyecto.ProyectoID)
        Dim buscada = NuevaTarea(p.Fase, luis, "Buscada", 3, 6, #3/10/2026#)
        NuevaTarea(p.Fase, luis, "Pendiente", 3, 5, #3/10/2026#)
        NuevaTarea(p.Fase, luis, "Normal", 2, 6, #3/10/2026#)
        NuevaTarea(p.Fase, luis, "Tardía", 3, 6, #5/1/2026#)
        Dim nav = Entrar(luis)
        nav.Pulsar("ButtonBuscar", "TextBoxFechaInicioHasta", "31/03/2026", "DropDownListPrioridad", "3", "DropDownListEstado", "6")
        Assert.Equal({"Buscada"}, Asuntos(nav.Html))

        Comando(nav, "Buscada", "LinkButtonDesactivar")
        Assert.Contains("checked=""checked""", Fila(nav.Html, "Buscada"))
        Assert.True(New GestorTarea(conexion).ObtenerTarea(buscada.TareaID).IsBaja)
        Comando(nav, "Buscada", "LinkButtonActivar")
        Assert.DoesNotContain("checked", Fila(nav.Html, "Buscada"))
        Assert.False(New GestorTarea(conexion).ObtenerTarea(buscada.TareaID).IsBaja)
        Comando(nav, "Buscada", "LinkButtonEliminar")
        Assert.Empty(Asuntos(nav.Html))
        Assert.ThrowsAny(Of Exception)(Function() New GestorTarea(conexion).ObtenerTarea(buscada.TareaID))
    End Sub

    <Fact>
    Public Sub LasTareasDelEquipoSeMuestranAlJefeDeProyectoYNoAUnEmpleado()
        Dim p = NuevoProyecto()
        Dim eva = NuevoUsuario("Eva", "Jefe de proyecto", p.Proyecto.ProyectoID)
        Dim luis = NuevoUsuario("Luis", "Empleado", p.Proyecto.ProyectoID)
        NuevaTarea(p.Fase, luis, "De Luis", 2, 5, #3/10/2026#)
        Dim jefe = Entrar(eva)
        jefe.Abrir("/Pages/Tareas/TareasEquipo.aspx")
        Assert.Contains(">" & p.Proyecto.Nombre & "</option>", jefe.Html)
        Assert.Contains("<td>Luis Prueba", Fila(jefe.Html, "De Luis"))
        Dim empleado = Entrar(luis)
        empleado.Abrir("/Pages/Tareas/TareasEquipo.aspx")
        Assert.Equal("/Pages/Tareas/Default.aspx", empleado.Url.AbsolutePath)
    End Sub

    Private Function NuevoProyecto() As (Cliente As Cliente, Proyecto As Proyecto, Fase As Fase)
        Dim cliente As New Cliente(0, "B35000000", "Cliente " & marca, False)
        Call New GestorCliente(conexion).AñadirCliente(cliente)
        Dim proyecto As New Proyecto(0, "Proyecto " & marca, New Estado(2, "En curso", "Proyecto"), cliente, #1/1/2026#, #12/31/2027#, 1000, Today, False)
        Call New GestorProyecto(conexion).AñadirProyecto(proyecto)
        Dim fases As New GestorFase(conexion)
        fases.AñadirFase(New Fase(0, proyecto.ProyectoID, "Análisis", 40, 1))
        Return (cliente, proyecto, fases.ListarFasesPorProyecto(proyecto.ProyectoID).Single())
    End Function

    ' A resource taking part in the project, with a login account (nombre & marca) in the role rol.
    Private Function NuevoUsuario(nombre As String, rol As String, proyectoID As Long) As Recurso
        Dim recurso As New Recurso(Guid.NewGuid(), "11111111H", nombre, "Prueba", "", nombre.ToLower() & marca & "@daltano.local", 20, "CC3333", False)
        Call New GestorRecurso(conexion).AñadirRecurso(recurso)
        Call New GestorProyecto(conexion).AsociarRecurso(proyectoID, recurso.RecursoID)
        NuevaCuenta(recurso, nombre & marca, rol)
        Return recurso
    End Function

    Private Function NuevaTarea(fase As Fase, recurso As Recurso, asunto As String, prioridadID As Long, estadoID As Long, inicio As Date) As Tarea
        Dim tarea As New Tarea(0, fase, recurso, asunto, New Prioridad(prioridadID, "", 0), New Estado(estadoID, "", "Tarea"), 0, inicio, inicio.AddDays(7), False, "", Nothing)
        Call New GestorTarea(conexion).AñadirTarea(tarea)
        Return tarea
    End Function

    ' Signs in and opens My tasks.
    Private Function Entrar(recurso As Recurso) As Navegador
        Dim nav As New Navegador()
        nav.IniciarSesion(recurso.Nombre & marca, Clave)
        nav.Abrir("/Pages/Tareas/Default.aspx")
        Return nav
    End Function

    ' The rows of the tasks grid, the one that shows asunto, and a click on one of its commands.
    Private Shared Function Filas(html As String) As IEnumerable(Of String)
        Dim grid = Regex.Match(html, "<table[^>]*id=""ctl00_MainContent_GridViewTareas"".*?</table>", RegexOptions.Singleline).Value
        Return Regex.Matches(grid, "<tr\b.*?</tr>", RegexOptions.Singleline).Cast(Of Match).Select(Function(m) m.Value)
    End Function

    Private Shared Function Asuntos(html As String) As String()
        Return Filas(html).Select(Function(f) Regex.Match(f, "<tr[^>]*>\s*<td>([^<]*)</td>\s*<td>").Groups(1).Value).Where(Function(a) a <> "").ToArray()
    End Function

    Private Shared Function Fila(html As String, asunto As String) As String
        Return Filas(html).Single(Function(f) f.Contains("<td>" & asunto & "</td>"))
    End Function

    Private Shared Sub Comando(nav As Navegador, asunto As String, boton As String)
        nav.Evento(Regex.Match(Fila(nav.Html, asunto), "__doPostBack\(&#39;([^&]+\$" & boton & ")&#39;").Groups(1).Value, "")
    End Sub

    ' The mail sent to para whose text holds texto.
    Private Shared Function Correo(para As String, texto As String) As String
        Return Directory.GetFiles(Correos, "*.eml").Select(AddressOf File.ReadAllText).SingleOrDefault(Function(t) t.Contains(para) AndAlso t.Contains(texto))
    End Function

End Class
