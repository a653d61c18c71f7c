Imports System.Configuration
Imports System.Net
Imports System.Text.RegularExpressions
Imports GarviLia.Archivos
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Definiciones.Prioridades
Imports GarviLia.Horas
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Recursos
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
        Environment.SetEnvironmentVariable("DALTANO_DATA", sitio.datos)
        conexion = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
    End Sub

    <Fact>
    Public Sub LaListaDeTareasDelMenuDeTareasMuestraLasDelUsuarioEnElEstadoElegido()
        Dim fase = NuevoProyecto("Alfa", #1/1/2026#, #6/30/2026#, 1).Fase
        Dim eva = NuevoRecurso(fase.ProyectoID)
        NuevaTarea(fase, Datos.Admin, "Pendiente", 5, #3/2/2026#)
        NuevaTarea(fase, Datos.Admin, "En curso", 6, #3/2/2026#)
        NuevaTarea(fase, eva.RecursoID, "De Eva en curso", 6, #3/2/2026#)
        Dim nav As New Navegador()
        nav.IniciarSesion("admin", "Admin.2026")
        nav.Abrir("/Pages/Tareas/ListaTareas.aspx")
        Assert.Equal({"En curso"}, Informe(nav, "CheckBoxProyectosTodos", "on", "DropDownListEstado", "6").Select(Function(f) f(3)))
    End Sub

    <Fact>
    Public Sub CadaInformeMuestraLasFilasQueSeleccionanSusFiltros()
        Dim alfa = NuevoProyecto("Alfa", #1/1/2026#, #6/30/2026#, 1)
        Dim beta = NuevoProyecto("Beta", #4/1/2026#, #12/31/2026#, 2, alfa.Cliente)
        Dim eva = NuevoRecurso(alfa.Proyecto.ProyectoID)
        Call New GestorHora(conexion).AñadirHora(New Hora(0, #3/3/2026#, NuevaTarea(alfa.Fase, eva.RecursoID, "De Eva", 5, #3/2/2026#), eva, 3))
        Dim hecha = NuevaTarea(alfa.Fase, Datos.Admin, "Hecha", 7, #3/2/2026#)
        hecha.Progreso = 100
        Call New GestorTarea(conexion).ModificarTarea(hecha)
        NuevaTarea(beta.Fase, Datos.Admin, "De Beta", 5, #4/2/2026#)
        For Each p In {alfa, beta}
            Call New GestorArchivos(conexion).AñadirArchivo(New Archivo(0, p.Proyecto.ProyectoID, 1, "Acta " & p.Proyecto.Nombre, "/acta.pdf", #3/1/2026#, False))
        Next
        Dim nav As New Navegador()
        nav.IniciarSesion("admin", "Admin.2026")

        ' Project sheet, project documents, compliance and deviations of the project chosen on its page
        Dim deAlfa = Function(pagina As String)
                         nav.Abrir("/Pages/Reporting/" & pagina)
                         nav.Evento("DropDownListClientes", "", "DropDownListClientes", alfa.Cliente.ClienteID)
                         Return Informe(nav, "DropDownListProyectos", alfa.Proyecto.ProyectoID)
                     End Function
        Assert.Equal({("Alfa " & marca, "Cliente " & marca, "Pendiente", "01/01/2026", "1000", "2")},
                     deAlfa("Default.aspx").Select(Function(f) (f(0), f(1), f(2), f(4), f(7), f(9))))
        Assert.Equal({"Acta Alfa " & marca}, deAlfa("ListaDocumentosProyecto.aspx").Select(Function(f) f(3)))
        Assert.Equal({"Análisis|40|3|2|1|50"}, deAlfa("GraficoCumplimiento.aspx").Select(Function(f) String.Join("|", f.Skip(1))))
        Assert.Equal({"Alfa " & marca & "|1000|40|3|-37|60|0|940"}, deAlfa("ListaDesviaciones.aspx").Select(Function(f) String.Join("|", f.Skip(1).Where(Function(c, i) i <> 1))))

        ' Project list by dates, task list by responsible
        nav.Abrir("/Pages/Reporting/ListaProyectos.aspx")
        Assert.Equal({"Beta " & marca}, Informe(nav, "CheckBoxTodos", "on", "TextBoxFechaInicioDesde", "01/03/2026").Select(Function(f) f(1)))
        nav.Abrir("/Pages/Reporting/ListaProyectos.aspx")
        Assert.Equal({"Alfa " & marca}, Informe(nav, "CheckBoxTodos", "on", "TextBoxFechaFinHasta", "30/06/2026").Select(Function(f) f(1)))
        nav.Abrir("/Pages/Reporting/ListaTareas.aspx")
        Assert.Equal({"De Eva"}, Informe(nav, "CheckBoxProyectosTodos", "on", "DropDownListRecursos", eva.RecursoID.ToString()).Select(Function(f) f(3)))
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

    ' A project of the administrator (of a new client unless one is given) with one phase of 40 hours.
    Private Function NuevoProyecto(nombre As String, inicio As Date, fin As Date, estadoID As Long, Optional cliente As Cliente = Nothing) As (Cliente As Cliente, Proyecto As Proyecto, Fase As Fase)
        If cliente Is Nothing Then
            cliente = New Cliente(0, "B35000000", "Cliente " & marca, False)
            Call New GestorCliente(conexion).AñadirCliente(cliente)
        End If
        Dim proyecto As New Proyecto(0, nombre & " " & marca, New Estado(estadoID, "", "Proyecto"), cliente, inicio, fin, 1000, Today, False)
        Call New GestorProyecto(conexion).AñadirProyecto(proyecto)
        Call New GestorProyecto(conexion).AsociarRecurso(proyecto.ProyectoID, Datos.Admin)
        Dim fases As New GestorFase(conexion)
        fases.AñadirFase(New Fase(0, proyecto.ProyectoID, "Análisis", 40, 1))
        Return (cliente, proyecto, fases.ListarFasesPorProyecto(proyecto.ProyectoID).Single())
    End Function

    ' A resource taking part in the project, with a cost of 20 an hour.
    Private Function NuevoRecurso(proyectoID As Long) As Recurso
        Dim recurso As New Recurso(Guid.NewGuid(), "11111111H", "Eva", "Prueba " & marca, "", "eva" & marca & "@daltano.local", 20, "CC3333", False)
        Call New GestorRecurso(conexion).AñadirRecurso(recurso)
        Call New GestorProyecto(conexion).AsociarRecurso(proyectoID, recurso.RecursoID)
        Return recurso
    End Function

    Private Function NuevaTarea(fase As Fase, recursoID As Guid, asunto As String, estadoID As Long, inicio As Date) As Tarea
        Dim tarea As New Tarea(0, fase, New Recurso With {.RecursoID = recursoID}, asunto, New Prioridad(2, "", 0), New Estado(estadoID, "", "Tarea"), 0, inicio, inicio.AddDays(7), False, "", Nothing)
        Call New GestorTarea(conexion).AñadirTarea(tarea)
        Return tarea
    End Function

End Class
