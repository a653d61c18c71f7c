Imports System.Configuration
Imports System.Text.RegularExpressions
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Definiciones.Prioridades
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Recursos
Imports GarviLia.Tareas

' The master page and the side menu over HTTP on the started site (jobs 1 to 5). Users other than the
' administrator, and their tasks, are made through GarviLia and the membership tables of the site's database.
<Collection("Sitio")>
Public Class SitioTests

    Private Const Calendario As String = "ctl00$LeftContent$MenuLateral$CalendarioTareas"
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        Environment.SetEnvironmentVariable("DALTANO_DATA", sitio.datos)
        conexion = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
    End Sub

    <Fact>
    Public Sub ElAdministradorEntraVeSuNombreYPerfilYSale()
        Dim nav As New Navegador()
        nav.IniciarSesion("admin", "Otra.2026")
        Assert.Equal("/Login.aspx", nav.Url.AbsolutePath)
        Assert.Contains("El usuario o la contraseña no son correctos.", nav.Html)
        nav.IniciarSesion("admin", "Admin.2026")
        Assert.Equal("/Pages/Proyectos/Default.aspx", nav.Url.AbsolutePath)
        Assert.Matches("<span id=""ctl00_labelNombre""[^>]*>Administrador DaltaNo\s*</span>", nav.Html)
        Assert.Matches("<span id=""ctl00_labelPerfil""[^>]*>Administrador</span>", nav.Html)
        nav.Evento("ctl00$HeadLoginStatus$ctl00", "")
        Assert.Equal("/Login.aspx", nav.Url.AbsolutePath)
        nav.Abrir("/Pages/Proyectos/Default.aspx")
        Assert.Equal("/Login.aspx", nav.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub UnUsuarioCambiaSuContraseñaYUnaConfirmacionDistintaSeRechaza()
        Dim usuario = NuevoUsuario("Empleado")
        Dim nav = Entrar(usuario, Clave)
        nav.Pulsar("ButtonGuardarPassword", "TextBoxPasswordAnterior", Clave, "TextBoxNuevoPassword", "Nueva.2026", "TextBoxConfirmarPassword", "Otra.2026")
        Assert.Contains("alert('La nueva contraseña y su confirmación no coinciden')", nav.Html)
        Assert.Matches("id=""ctl00_LeftContent_MenuLateral_PanelPerfil""[^>]*display:block", nav.Html)
        nav.Pulsar("ButtonGuardarPassword", "TextBoxPasswordAnterior", "Mala.2026", "TextBoxNuevoPassword", "Nueva.2026", "TextBoxConfirmarPassword", "Nueva.2026")
        Assert.Contains("alert('No se ha podido cambiar la contraseña: compruebe la contraseña anterior')", nav.Html)
        Assert.Equal("/Login.aspx", Entrar(usuario, "Nueva.2026").Url.AbsolutePath)
        nav.Pulsar("ButtonGuardarPassword", "TextBoxPasswordAnterior", Clave, "TextBoxNuevoPassword", "Nueva.2026", "TextBoxConfirmarPassword", "Nueva.2026")
        Assert.DoesNotContain("alert(", nav.Html)
        Assert.Equal("/Login.aspx", Entrar(usuario, Clave).Url.AbsolutePath)
        Assert.Equal("/Pages/Proyectos/Default.aspx", Entrar(usuario, "Nueva.2026").Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub ElCalendarioColoreaElDiaDeUnaTareaPendienteLaListaYLaAbre()
        Dim usuario = NuevoUsuario("Empleado")
        Dim dia As New Date(Today.Year, Today.Month, If(Today.Day = 1, 2, 1))
        Dim tarea = NuevaTarea(usuario, "Revisar " & marca, dia)
        Dim nav = Entrar(usuario, Clave)
        Dim celdas = Regex.Matches(nav.Html, "<td[^>]*background-color:#CC3333[^>]*><a[^>]*'" & Regex.Escape(Calendario) & "','(\d+)'")
        Assert.Equal({(dia - #1/1/2000#).Days.ToString()}, celdas.Cast(Of Match).Select(Function(m) m.Groups(1).Value))
        nav.Evento(Calendario, (dia - #1/1/2000#).Days.ToString())
        Dim lista = Regex.Match(nav.Html, "<ul id=""ctl00_LeftContent_MenuLateral_BulletedListTareas"".*?</ul>", RegexOptions.Singleline).Value
        Assert.Contains(">" & tarea.Asunto & "<", lista)
        nav.Evento("BulletedListTareas", "0")
        Assert.Equal("/Pages/Tareas/AddTarea.aspx?TareaID=" & tarea.TareaID, nav.Url.PathAndQuery)
    End Sub

    <Fact>
    Public Sub ElMenuLateralMuestraLasSeccionesDelPerfilYLaRutaLaPaginaActual()
        Dim admin = Entrar(New Recurso With {.Nombre = "admin"}, "Admin.2026")
        Assert.Contains("name=""ctl00$LeftContent$MenuLateral$LoginViewMenu$ButtonRecursos""", admin.Html)
        admin.Pulsar("ButtonRecursos")
        Assert.Equal("/Pages/Recursos/Default.aspx", admin.Url.AbsolutePath)
        Assert.Equal("Inicio > Recursos", Ruta(admin.Html))
        Dim empleado = Entrar(NuevoUsuario("Empleado"), Clave)
        Assert.Contains("name=""ctl00$LeftContent$MenuLateral$LoginViewMenu$ButtonProyectos""", empleado.Html)
        Assert.DoesNotContain("ButtonRecursos", empleado.Html)
        Assert.Equal("Inicio > Proyectos > Mis proyectos", Ruta(empleado.Html))
    End Sub

    <Fact>
    Public Sub UnErrorSeMuestraEnElDialogoYSuBotonLoCierra()
        Dim nav = Entrar(New Recurso With {.Nombre = "admin"}, "Admin.2026")
        nav.Abrir("/Pages/Definiciones/Clientes/AddCliente.aspx?ClienteID=abc")
        Assert.Matches("id=""ctl00_MsgBoxExcepcion_PanelException""[^>]*display:block", nav.Html)
        Assert.Matches("<span id=""ctl00_MsgBoxExcepcion_LabelMensaje"">[^<]*abc[^<]*</span>", nav.Html)
        nav.Pulsar("ButtonCerrar")
        Assert.Matches("id=""ctl00_MsgBoxExcepcion_PanelException""[^>]*display:none", nav.Html)
    End Sub

    ' Signs in as the user named by recurso.Nombre (its login name) and lands on the default page.
    Private Shared Function Entrar(recurso As Recurso, contraseña As String) As Navegador
        Dim nav As New Navegador()
        nav.IniciarSesion(recurso.Nombre, contraseña)
        Return nav
    End Function

    ' The text of the SiteMapPath, as the browser shows it.
    Private Shared Function Ruta(html As String) As String
        Dim texto = Regex.Match(html, "<span id=""ctl00_SiteMapPathMaster"">(.*?)<a id=""ctl00_SiteMapPathMaster_SkipLink""", RegexOptions.Singleline).Groups(1).Value
        Return Net.WebUtility.HtmlDecode(Regex.Replace(texto, "<[^>]*>", ""))
    End Function

    ' A resource whose Nombre is also its login name, with the password Clave and the role rol.
    Private Function NuevoUsuario(rol As String) As Recurso
        Dim nombre = "Usuario" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim recurso As New Recurso(Guid.NewGuid(), "11111111H", nombre, "Prueba", "", nombre & "@daltano.local", 20, "CC3333", False)
        Call New GestorRecurso(conexion).AñadirRecurso(recurso)
        NuevaCuenta(recurso, nombre, rol)
        Return recurso
    End Function

    ' A pending task of recurso starting on inicio, in a new project of a new client.
    Private Function NuevaTarea(recurso As Recurso, asunto As String, inicio As Date) As Tarea
        Dim cliente As New Cliente(0, "B35000000", "Cliente " & marca, False)
        Call New GestorCliente(conexion).AñadirCliente(cliente)
        Dim proyecto As New Proyecto(0, "Proyecto " & marca, New Estado(2, "En curso", "Proyecto"), cliente, #1/1/2026#, #12/31/2027#, 1000, Today, False)
        Call New GestorProyecto(conexion).AñadirProyecto(proyecto)
        Dim fases As New GestorFase(conexion)
        fases.AñadirFase(New Fase(0, proyecto.ProyectoID, "Análisis", 40, 1))
        Dim tarea As New Tarea(0, fases.ListarFasesPorProyecto(proyecto.ProyectoID).Single(), recurso, asunto, New Prioridad(2, "", 0),
                               New Estado(5, "Pendiente", "Tarea"), 0, inicio, inicio.AddDays(7), False, "", Nothing)
        Call New GestorTarea(conexion).AñadirTarea(tarea)
        Return tarea
    End Function

End Class
