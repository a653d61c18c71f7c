Imports System.IO
Imports System.Text.RegularExpressions
Imports GarviLia.Tareas

' The tasks pages over HTTP on the started site (jobs 13 to 15). Clients, projects, phases and tasks to start
' from are made through GarviLia on the site's database, the resources with their login accounts on its
' AddRecurso page.
<Collection("Sitio")>
Public Class TareasPaginasTests

    ''' <summary>
    ''' Folder where the site leaves each mail it sends as an .eml file.
    ''' </summary>
    Private Const Correos As String = "/var/lib/daltano/mail"
    Private Const MisTareas As String = "/Pages/Tareas/Default.aspx"
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        conexion = sitio.Conexion
    End Sub

    <Fact>
    Public Sub UnaTareaSeAñadeConCorreoAlRecursoSaleEnElCalendarioYSeModifica()
        Dim proyecto = NuevoProyecto(conexion, "Proyecto " & marca)
        Dim fase = NuevaFase(conexion, proyecto)
        ' Eva is a project manager associated with the project. She must be among the resources
        ' offered for its tasks.
        Dim eva = NuevoUsuario(conexion, "Eva", "Jefe de proyecto", proyecto.ProyectoID)
        Dim asunto = "Instalar " & marca
        Dim inicio = Today.AddDays(3)
        Dim admin = New Navegador().Entrar(ruta:="/Pages/Tareas/AddTarea.aspx")
        ' The lists are chained: the client is posted back first, then the project. Only after
        ' that is the form saved with phase and resource.
        admin.Evento("DropDownListClientes", "", "DropDownListClientes", proyecto.Cliente.ClienteID)
        admin.Evento("DropDownListProyectos", "", "DropDownListProyectos", proyecto.ProyectoID)
        ' Priority 3 and state 5 are form values. The grid later shows priority 3 as "Alta".
        admin.Pulsar("ButtonGuardar", "DropDownListFases", fase.FaseID, "DropDownListRecursos", eva.RecursoID.ToString(), "TextBoxAsunto", asunto,
                     "DropDownListPrioridades", "3", "DropDownListEstados", "5", "TextBoxFechaInicio", inicio.ToString("dd/MM/yyyy"),
                     "TextBoxFechaPrevisionFin", inicio.AddDays(7).ToString("dd/MM/yyyy"))
        Assert.Equal("/Pages/Tareas/Default.aspx", admin.Url.AbsolutePath)
        ' Adding the task mails the resource. Correo returns Nothing when no mail holds both the
        ' address and the text.
        Assert.NotNull(Correo(eva.Email, "Tiene una nueva tarea referente a [" & asunto & "]"))

        Dim nav = New Navegador().Entrar(eva.Email, Clave, MisTareas)
        ' Choosing the task's start day in the calendar must list it in the side menu.
        nav.Evento("ctl00$LeftContent$MenuLateral$CalendarioTareas", (inicio - #1/1/2000#).Days.ToString())
        Assert.Contains(">" & asunto & "<", Regex.Match(nav.Html, "<ul id=""ctl00_LeftContent_MenuLateral_BulletedListTareas"".*?</ul>", RegexOptions.Singleline).Value)

        nav.Comando("GridViewTareas", asunto, "LinkButtonModificar")
        Assert.Equal("/Pages/Tareas/AddTarea.aspx", nav.Url.AbsolutePath)
        Assert.Contains("value=""" & asunto & """", nav.Html)
        ' Changing the state to 7 posts back and fills in today as the end date and 100 as the
        ' progress before saving.
        nav.Evento("DropDownListEstados", "", "DropDownListEstados", "7")
        Assert.Contains("value=""" & Today.ToString("dd/MM/yyyy") & """ name=""ctl00$MainContent$TextBoxFechaFin""", nav.Html)
        Assert.Contains("value=""100"" name=""ctl00$MainContent$TextBoxProgreso""", nav.Html)
        nav.Pulsar("ButtonModificar", "TextBoxObservaciones", "Hecho")
        ' The modified row is orange and shows state 7 as "Finalizada" with 100%.
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>" & asunto & "</td><td>Alta</td><td>Finalizada</td><td>100%</td>", nav.Html)
        ' Modifying the task sends a second mail to the resource.
        Assert.NotNull(Correo(eva.Email, "Se ha modificado su tarea referente a [" & asunto & "]"))
    End Sub

    <Fact>
    Public Sub MisTareasSeBuscanPorFechasPrioridadYEstadoYSeDesactivanActivanYEliminan()
        Dim proyecto = NuevoProyecto(conexion, "Proyecto " & marca)
        Dim fase = NuevaFase(conexion, proyecto)
        Dim luis = NuevoUsuario(conexion, "Luis", "Empleado", proyecto.ProyectoID)
        ' Each other task differs from Buscada in one way only. Pendiente has a different first
        ' number, Normal a different second number, and Tardía a later start date.
        Dim buscada = NuevaTarea(conexion, fase, luis.RecursoID, "Buscada", #3/10/2026#, 6, 3)
        NuevaTarea(conexion, fase, luis.RecursoID, "Pendiente", #3/10/2026#, 5, 3)
        NuevaTarea(conexion, fase, luis.RecursoID, "Normal", #3/10/2026#, 6, 2)
        NuevaTarea(conexion, fase, luis.RecursoID, "Tardía", #5/1/2026#, 6, 3)
        Dim nav = New Navegador().Entrar(luis.Email, Clave, MisTareas)
        ' The search keeps tasks starting up to the end of March with priority 3 and state 6,
        ' which leaves Buscada alone.
        nav.Pulsar("ButtonBuscar", "TextBoxFechaInicioHasta", "31/03/2026", "DropDownListPrioridad", "3", "DropDownListEstado", "6")
        Assert.Equal({"Buscada"}, Asuntos(nav))

        nav.Comando("GridViewTareas", "Buscada", "LinkButtonDesactivar")
        ' A deactivated task stays listed, with its checkbox checked, and the stored record has
        ' IsBaja set.
        Assert.Contains("checked=""checked""", nav.Fila("GridViewTareas", "Buscada"))
        Assert.True(New GestorTarea(conexion).ObtenerTarea(buscada.TareaID).IsBaja)
        nav.Comando("GridViewTareas", "Buscada", "LinkButtonActivar")
        Assert.DoesNotContain("checked", nav.Fila("GridViewTareas", "Buscada"))
        Assert.False(New GestorTarea(conexion).ObtenerTarea(buscada.TareaID).IsBaja)
        nav.Comando("GridViewTareas", "Buscada", "LinkButtonEliminar")
        ' After deletion no task subject remains in the grid, and the record is gone from the
        ' database.
        Assert.Empty(Asuntos(nav))
        Assert.ThrowsAny(Of Exception)(Function() New GestorTarea(conexion).ObtenerTarea(buscada.TareaID))
    End Sub

    <Fact>
    Public Sub LasTareasDelEquipoSeMuestranAlJefeDeProyectoYNoAUnEmpleado()
        Dim proyecto = NuevoProyecto(conexion, "Proyecto " & marca)
        Dim eva = NuevoUsuario(conexion, "Eva", "Jefe de proyecto", proyecto.ProyectoID)
        Dim luis = NuevoUsuario(conexion, "Luis", "Empleado", proyecto.ProyectoID)
        NuevaTarea(conexion, NuevaFase(conexion, proyecto), luis.RecursoID, "De Luis", #3/10/2026#)
        Dim jefe = New Navegador().Entrar(eva.Email, Clave, "/Pages/Tareas/TareasEquipo.aspx")
        ' The project manager's page offers the project in its list and shows Luis's task with his
        ' name.
        Assert.Contains(">" & proyecto.Nombre & "</option>", jefe.Html)
        Assert.Contains("<td>Luis Prueba", jefe.Fila("GridViewTareas", "De Luis"))
        Dim empleado = New Navegador().Entrar(luis.Email, Clave, "/Pages/Tareas/TareasEquipo.aspx")
        ' An employee opening the team page is sent back to their own tasks.
        Assert.Equal("/Pages/Tareas/Default.aspx", empleado.Url.AbsolutePath)
    End Sub

    ' The subjects of the tasks listed.
    Private Shared Function Asuntos(nav As Navegador) As String()
        ' Each row's first cell is taken as the subject. Rows with an empty or non-plain first
        ' cell give "" and are dropped.
        Return nav.Filas("GridViewTareas").Select(Function(f) Regex.Match(f, "<tr[^>]*>\s*<td>([^<]*)</td>\s*<td>").Groups(1).Value).Where(Function(a) a <> "").ToArray()
    End Function

    ' The mail sent to para whose text holds texto.
    Private Shared Function Correo(para As String, texto As String) As String
        ' SingleOrDefault returns Nothing when no mail matches, and throws if more than one does.
        Return Directory.GetFiles(Correos, "*.eml").Select(AddressOf File.ReadAllText).SingleOrDefault(Function(t) t.Contains(para) AndAlso t.Contains(texto))
    End Function

End Class
