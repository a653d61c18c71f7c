Imports System.Net
Imports System.Text.RegularExpressions
Imports GarviLia.Archivos
Imports GarviLia.Horas
Imports GarviLia.Tareas

' The reports over HTTP on the started site (jobs 16 and 20): each filter page opens the viewer with its
' report, which lists the rows its filters select. Clients, projects, tasks, hours and files of the
' administrator's projects are made through GarviLia on the site's database; a report's rows are those
' that carry this test's mark.
<Collection("Sitio")>
Public Class InformesTests

    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        conexion = sitio.Conexion
    End Sub

    <Fact>
    Public Sub LaListaDeTareasDelMenuDeTareasMuestraLasDelUsuarioEnElEstadoElegido()
        Dim alfa = NuevoProyecto(conexion, "Alfa " & marca, 1, #1/1/2026#, #6/30/2026#, recursoID:=Admin)
        Dim fase = NuevaFase(conexion, alfa)
        Dim eva = NuevoUsuario(conexion, "Eva", "Empleado", alfa.ProyectoID)
        NuevaTarea(conexion, fase, Admin, "Pendiente", #3/2/2026#, 5)
        NuevaTarea(conexion, fase, Admin, "En curso", #3/2/2026#, 6)
        NuevaTarea(conexion, fase, eva.RecursoID, "De Eva en curso", #3/2/2026#, 6)
        Dim nav = New Navegador().Entrar(ruta:="/Pages/Tareas/ListaTareas.aspx")
        Assert.Equal({"En curso"}, Informe(nav, "CheckBoxProyectosTodos", "on", "DropDownListEstado", "6").Select(Function(f) f(3)))
    End Sub

    <Fact>
    Public Sub CadaInformeMuestraLasFilasQueSeleccionanSusFiltros()
        Dim alfa = NuevoProyecto(conexion, "Alfa " & marca, 1, #1/1/2026#, #6/30/2026#, recursoID:=Admin)
        Dim beta = NuevoProyecto(conexion, "Beta " & marca, 2, #4/1/2026#, #12/31/2026#, alfa.Cliente, Admin)
        Dim fase = NuevaFase(conexion, alfa)
        Dim eva = NuevoUsuario(conexion, "Eva", "Empleado", alfa.ProyectoID)
        Call New GestorHora(conexion).AñadirHora(New Hora(0, #3/3/2026#, NuevaTarea(conexion, fase, eva.RecursoID, "De Eva", #3/2/2026#), eva, 3))
        Dim hecha = NuevaTarea(conexion, fase, Admin, "Hecha", #3/2/2026#, 7)
        hecha.Progreso = 100
        Call New GestorTarea(conexion).ModificarTarea(hecha)
        NuevaTarea(conexion, NuevaFase(conexion, beta), Admin, "De Beta", #4/2/2026#)
        For Each p In {alfa, beta}
            Call New GestorArchivos(conexion).AñadirArchivo(New Archivo(0, p.ProyectoID, 1, "Acta " & p.Nombre, "/acta.pdf", #3/1/2026#, False))
        Next
        Dim nav = New Navegador().Entrar()

        ' Project sheet, project documents, compliance and deviations of the project chosen on its page
        Dim deAlfa = Function(pagina As String)
                         nav.Abrir("/Pages/Reporting/" & pagina)
                         nav.Evento("DropDownListClientes", "", "DropDownListClientes", alfa.Cliente.ClienteID)
                         Return Informe(nav, "DropDownListProyectos", alfa.ProyectoID)
                     End Function
        Assert.Equal({("Alfa " & marca, alfa.Cliente.Nombre, "Pendiente", "01/01/2026", "1000", "2")},
                     deAlfa("Default.aspx").Select(Function(f) (f(0), f(1), f(2), f(4), f(7), f(9))))
        Assert.Equal({"Acta Alfa " & marca}, deAlfa("ListaDocumentosProyecto.aspx").Select(Function(f) f(3)))
        Assert.Equal({"Análisis|40|3|2|1|50"}, deAlfa("GraficoCumplimiento.aspx").Select(Function(f) String.Join("|", f.Skip(1))))
        Assert.Equal({"Alfa " & marca & "|1000|40|3|-37|60|0|940"}, deAlfa("ListaDesviaciones.aspx").Select(Function(f) String.Join("|", f.Skip(1).Where(Function(c, i) i <> 1))))

        ' Project list by dates, task list by responsible
        nav.Abrir("/Pages/Reporting/ListaProyectos.aspx")
        Assert.Equal({"Beta " & marca}, Informe(nav, "CheckBoxTodos", "on", "TextBoxFechaInicioDesde", "01/03/2026").Select(Function(f) f(1)))
        nav.Abrir("/Pages/Reporting/ListaProyectos.aspx")
        Assert.Equal({"Alfa " & marca}, Informe(nav, "CheckBoxTodos", "on", "TextBoxFechaFinHasta", "30/06/2026").Select(Function(f) f(1)))
        ' A date typed with a stray quote stays inside the viewer's address
        nav.Abrir("/Pages/Reporting/ListaProyectos.aspx")
        nav.Pulsar("ButtonFiltrar", "CheckBoxTodos", "on", "TextBoxFechaInicioDesde", "01/03/2026'")
        Assert.Contains("FechaInicioDesde=01/03/2026'&", Regex.Unescape(Regex.Match(nav.Html, "window\.open\('([^']+)',null").Groups(1).Value))
        nav.Abrir("/Pages/Reporting/ListaTareas.aspx")
        Assert.Equal({"De Eva"}, Informe(nav, "CheckBoxProyectosTodos", "on", "DropDownListRecursos", eva.RecursoID.ToString()).Select(Function(f) f(3)))
    End Sub

    ' A viewer's address opened before signing in: after the sign-in page it shows the missing user in its dialog
    <Fact>
    Public Sub ElVisorAbiertoDesdeLaPaginaDeEntradaMuestraElErrorEnSuDialogo()
        Dim nav As New Navegador()
        nav.Abrir("/Pages/Reporting/Visor/Visor.aspx?List=ListaProyectos")
        nav.Pulsar("LoginButton", "UserName", "admin", "Password", "Admin.2026")
        Assert.Equal(("/Pages/Reporting/Visor/Visor.aspx", HttpStatusCode.OK), (nav.Url.AbsolutePath, nav.Estado))
        Assert.Contains("System.NullReferenceException", nav.Html)
    End Sub

    ' Clicks Filtrar with the given fields, opens the viewer the page asks for and returns the rows of its
    ' report (cell texts) that carry this test's mark.
    Private Function Informe(nav As Navegador, ParamArray campos() As String) As String()()
        nav.Pulsar("ButtonFiltrar", campos)
        nav.Abrir(Regex.Unescape(Regex.Match(nav.Html, "window\.open\('([^']+)'").Groups(1).Value))
        Assert.Equal("/Pages/Reporting/Visor/Visor.aspx", nav.Url.AbsolutePath)
        Dim tabla = Regex.Match(nav.Html, "<table class=""informe"">.*?</table>", RegexOptions.Singleline).Value
        Return Regex.Matches(tabla, "<tr>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match).
            Select(Function(f) Regex.Matches(f.Value, "<td>(.*?)</td>").Cast(Of Match).Select(Function(c) WebUtility.HtmlDecode(c.Groups(1).Value)).ToArray()).
            Where(Function(f) f.Any(Function(c) c.Contains(marca)) OrElse Regex.IsMatch(tabla, "<th>Proyecto</th><th>Fase") AndAlso f.Length > 0).ToArray()
    End Function

End Class
