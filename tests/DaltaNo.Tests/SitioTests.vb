Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

' The master page and the side menu over HTTP on the started site (jobs 1 to 5). Users other than the
' administrator are made on its AddRecurso page, their tasks through GarviLia on the site's database.
<Collection("Sitio")>
Public Class SitioTests

    ''' <summary>
    ''' UniqueID of the side menu's calendar, the event target its day links post back to.
    ''' </summary>
    Private Const Calendario As String = "ctl00$LeftContent$MenuLateral$CalendarioTareas"
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        conexion = sitio.Conexion
    End Sub

    <Fact>
    Public Sub ElAdministradorEntraVeSuNombreYPerfilYSale()
        ' A wrong password keeps the browser on the login page.
        Dim nav = New Navegador().Entrar(clave:="Otra.2026")
        Assert.Equal("/Login.aspx", nav.Url.AbsolutePath)
        Dim interfaz = XDocument.Load(Path.Combine(SitioFixture.Raiz(), "001_DaltaNo", "src", "App_GlobalResources", "Interfaz.resx"))
        ' The expected error is read from the site's Interfaz.resx. The test therefore follows
        ' that text if it changes.
        Assert.Contains(interfaz.Root.Elements("data").Single(Function(d) d.Attribute("name").Value = "ErrorLogin").Element("value").Value, nav.Html)
        nav.Entrar()
        Assert.Equal("/Pages/Proyectos/Default.aspx", nav.Url.AbsolutePath)
        Assert.Matches("<span id=""ctl00_labelNombre""[^>]*>Administrador DaltaNo\s*</span>", nav.Html)
        Assert.Matches("<span id=""ctl00_labelPerfil""[^>]*>Administrador</span>", nav.Html)
        ' Posting the login status control's event with an empty argument signs the user out.
        nav.Evento("ctl00$HeadLoginStatus$ctl00", "")
        Assert.Equal("/Login.aspx", nav.Url.AbsolutePath)
        nav.Abrir("/Pages/Proyectos/Default.aspx")
        ' After sign-out, a protected page sends the browser back to the login page.
        Assert.Equal("/Login.aspx", nav.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub UnUsuarioCambiaSuContraseñaYUnaConfirmacionDistintaSeRechaza()
        Dim usuario = NuevoUsuario(conexion, "Ana", "Empleado").Email
        Dim nav = New Navegador().Entrar(usuario, Clave)
        ' When the new password and its confirmation differ, an alert is shown and the profile
        ' panel is left open (display:block).
        nav.Pulsar("ButtonGuardarPassword", "TextBoxPasswordAnterior", Clave, "TextBoxNuevoPassword", "Nueva.2026", "TextBoxConfirmarPassword", "Otra.2026")
        Assert.Contains("alert('La nueva contraseña y su confirmación no coinciden')", nav.Html)
        Assert.Matches("id=""ctl00_LeftContent_MenuLateral_PanelPerfil""[^>]*display:block", nav.Html)
        nav.Pulsar("ButtonGuardarPassword", "TextBoxPasswordAnterior", "Mala.2026", "TextBoxNuevoPassword", "Nueva.2026", "TextBoxConfirmarPassword", "Nueva.2026")
        ' A wrong previous password is also refused with an alert. The line after checks that the
        ' new password was not stored.
        Assert.Contains("alert('No se ha podido cambiar la contraseña: compruebe la contraseña anterior')", nav.Html)
        Assert.Equal("/Login.aspx", New Navegador().Entrar(usuario, "Nueva.2026").Url.AbsolutePath)
        nav.Pulsar("ButtonGuardarPassword", "TextBoxPasswordAnterior", Clave, "TextBoxNuevoPassword", "Nueva.2026", "TextBoxConfirmarPassword", "Nueva.2026")
        ' With the right previous password and a matching confirmation, no alert is emitted.
        Assert.DoesNotContain("alert(", nav.Html)
        Assert.Equal("/Login.aspx", New Navegador().Entrar(usuario, Clave).Url.AbsolutePath)
        ' Afterwards only the new password lets the user in.
        Assert.Equal("/Pages/Proyectos/Default.aspx", New Navegador().Entrar(usuario, "Nueva.2026").Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub ElCalendarioColoreaElDiaDeUnaTareaPendienteLaListaYLaAbre()
        Dim usuario = NuevoUsuario(conexion, "Ana", "Empleado")
        ' The day is the 1st of the current month, or the 2nd when today is the 1st. It always
        ' falls in the month the calendar shows, and never on today.
        Dim dia As New Date(Today.Year, Today.Month, If(Today.Day = 1, 2, 1))
        Dim tarea = NuevaTarea(conexion, NuevaFase(conexion, NuevoProyecto(conexion)), usuario.RecursoID, "Revisar " & marca, dia)
        Dim nav = New Navegador().Entrar(usuario.Email, Clave)
        ' The pattern finds each cell with the colour in the pattern whose link posts back to the
        ' calendar, and captures the day number in that postback.
        Dim celdas = Regex.Matches(nav.Html, "<td[^>]*background-color:#CC3333[^>]*><a[^>]*'" & Regex.Escape(Calendario) & "','(\d+)'")
        ' The calendar's postback argument is the count of days from the base date in the code.
        ' Exactly one cell, the task's day, must carry the colour.
        Assert.Equal({(dia - #1/1/2000#).Days.ToString()}, celdas.Cast(Of Match).Select(Function(m) m.Groups(1).Value))
        nav.Evento(Calendario, (dia - #1/1/2000#).Days.ToString())
        ' Selecting the day fills the side menu's bulleted list, which is cut out of the page
        ' here.
        Dim lista = Regex.Match(nav.Html, "<ul id=""ctl00_LeftContent_MenuLateral_BulletedListTareas"".*?</ul>", RegexOptions.Singleline).Value
        Assert.Contains(">" & tarea.Asunto & "<", lista)
        ' Clicking item 0 of the list opens that task's edit page.
        nav.Evento("BulletedListTareas", "0")
        Assert.Equal("/Pages/Tareas/AddTarea.aspx?TareaID=" & tarea.TareaID, nav.Url.PathAndQuery)
    End Sub

    <Fact>
    Public Sub ElMenuLateralMuestraLasSeccionesDelPerfilYLaRutaLaPaginaActual()
        Dim admin = New Navegador().Entrar()
        Assert.Contains("name=""ctl00$LeftContent$MenuLateral$LoginViewMenu$ButtonRecursos""", admin.Html)
        ' The administrator has a resources button in the menu. Pressing it leads to the resources
        ' list.
        admin.Pulsar("ButtonRecursos")
        Assert.Equal("/Pages/Recursos/Default.aspx", admin.Url.AbsolutePath)
        Assert.Equal("Inicio > Recursos", Ruta(admin.Html))
        Dim empleado = New Navegador().Entrar(NuevoUsuario(conexion, "Ana", "Empleado").Email, Clave)
        Assert.Contains("name=""ctl00$LeftContent$MenuLateral$LoginViewMenu$ButtonProyectos""", empleado.Html)
        Assert.DoesNotContain("ButtonRecursos", empleado.Html)
        ' An employee gets no resources button, and the path shows its own starting page.
        Assert.Equal("Inicio > Proyectos > Mis proyectos", Ruta(empleado.Html))
    End Sub

    <Fact>
    Public Sub UnErrorSeMuestraEnElDialogoYSuBotonLoCierra()
        ' "abc" is not a valid client ID, so the page raises an error, which the master page shows
        ' in its exception dialog.
        Dim nav = New Navegador().Entrar(ruta:="/Pages/Definiciones/Clientes/AddCliente.aspx?ClienteID=abc")
        Assert.Matches("id=""ctl00_MsgBoxExcepcion_PanelException""[^>]*display:block", nav.Html)
        Assert.Matches("<span id=""ctl00_MsgBoxExcepcion_LabelMensaje"">[^<]*abc[^<]*</span>", nav.Html)
        nav.Pulsar("ButtonCerrar")
        ' The close button hides the dialog again (display:none).
        Assert.Matches("id=""ctl00_MsgBoxExcepcion_PanelException""[^>]*display:none", nav.Html)
    End Sub

    ' The text of the SiteMapPath, as the browser shows it.
    Private Shared Function Ruta(html As String) As String
        ' The path's markup is taken between its span and the skip link. RegexOptions.Singleline
        ' lets the match cross line breaks.
        Dim texto = Regex.Match(html, "<span id=""ctl00_SiteMapPathMaster"">(.*?)<a id=""ctl00_SiteMapPathMaster_SkipLink""", RegexOptions.Singleline).Groups(1).Value
        ' Tags are stripped and entities decoded, so the HTML separators read as "Inicio >
        ' Recursos".
        Return Net.WebUtility.HtmlDecode(Regex.Replace(texto, "<[^>]*>", ""))
    End Function

End Class
