Imports System.Net
Imports System.Text.RegularExpressions
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Proyectos.Gastos

' The projects pages over HTTP on the started site (jobs 10 to 12). The clients and projects to list are made
' through GarviLia on the site's database, the login accounts to start from on its AddRecurso page; each test
' signs in with an account of its own, so its lists hold only its projects.
<Collection("Sitio")>
Public Class ProyectosPaginasTests

    ''' <summary>
    ''' A mark unique to this instance; Nombres strips it from the project names it returns.
    ''' </summary>
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        conexion = sitio.Conexion
    End Sub

    <Fact>
    Public Sub UnProyectoSeAñadeConFasesRecursosYTiposDeGastoYSeModifica()
        Dim cliente = NuevoCliente(conexion)
        ' Eva is made as a project manager and signs in straight onto the add page. The project
        ' she saves is later listed with her as its only resource, though she was never added.
        Dim nav = New Navegador().Entrar(NuevoUsuario(conexion, "Eva", "Jefe de proyecto").Email, Clave, "/Pages/Proyectos/AddProyecto.aspx")
        ' Dates are typed day first, and state 1 is what the list shows next as Pendiente.
        nav.Pulsar("ButtonGuardar", "TextBoxNombre", "Alta " & marca, "TextBoxDescripcion", "Intranet", "DropDownListEstados", "1",
                   "DropDownListClientes", cliente.ClienteID, "TextBoxFechaInicio", "01/02/2026", "TextBoxFechaFin", "30/06/2026", "TextBoxImporte", "1500")
        ' Saving redirects with ?new=ID. The regex must match the whole query, or the empty group
        ' makes CLng throw.
        Dim id = CLng(Regex.Match(nav.Url.Query, "^\?new=(\d+)$").Groups(1).Value)
        ' The newly added row is painted green and shows client, name, state name and both dates
        ' in that order.
        Assert.Matches("<tr style=""background-color:Green;"">\s*<td>" & cliente.Nombre & "</td><td>Alta " & marca & "</td><td>Pendiente</td><td>01/02/2026</td><td>30/06/2026</td>", nav.Html)

        nav.Comando("GridViewProyectos", "Alta " & marca, "LinkButtonModificar")
        Assert.Equal("/Pages/Proyectos/AddProyecto.aspx?ProyectoID=" & id, nav.Url.PathAndQuery)
        ' The textarea may open with whitespace before its text; Navegador strips leading CR and
        ' LF when it posts the form back.
        Assert.Matches(">\s*Intranet</textarea>", nav.Html)
        ' Two phases are added with orders 1 and 3. The first is then renamed and the second
        ' deleted, leaving one phase to check.
        nav.Pulsar("ButtonGuardarFase", "TextBoxFaseNombre", "Análisis", "TextBoxFaseHoras", "40", "TextBoxFaseOrden", "1")
        nav.Pulsar("ButtonGuardarFase", "TextBoxFaseNombre", "Pruebas", "TextBoxFaseHoras", "8", "TextBoxFaseOrden", "3")
        nav.Comando("GridViewFases", "Análisis", "LinkButtonModificar")
        ' Only the name is posted. Hours and order come from the form as Modificar filled it, so
        ' 40 and 1 must survive.
        nav.Pulsar("ButtonGuardarFase", "TextBoxFaseNombre", "Diseño")
        nav.Comando("GridViewFases", "Pruebas", "LinkButtonEliminar")
        ' Rows are decoded so "Diseño" matches, and only their first three cells (name, hours,
        ' order) are compared.
        Assert.Equal({"<td>Diseño</td><td>40</td><td>1</td>"}, nav.Filas("GridViewFases").Select(Function(f) Regex.Match(WebUtility.HtmlDecode(f), "<td>[^<]*</td><td>[^<]*</td><td>[^<]*</td>").Value))
        Assert.Equal({("Diseño", 40.0, 1)}, New GestorFase(conexion).ListarFasesPorProyecto(id).Select(Function(f) (f.Nombre, f.Horas, f.OrdenPresentacion)))
        nav.Pulsar("ButtonGuardarGasto", "TextBoxGastoNombre", "Dietas", "TextBoxGastoOrden", "1")
        Assert.Contains("<td>Dietas</td>", nav.Fila("GridViewGastos", "Dietas"))
        Assert.Equal({"Dietas"}, New GestorGasto(conexion).ListarGastosPorProyecto(id).Select(Function(g) g.Nombre))

        ' Eva, who made it, takes part in it; the administrator is added once, a second time is refused
        Assert.Equal({"Eva Prueba"}, nav.Filas("GridViewRecursos").Select(Function(f) Regex.Match(f, "<td>([^<]*)</td>").Groups(1).Value.Trim()))
        ' The value posted is Admin as a string, matching the option value in the resources list.
        nav.Pulsar("ButtonAsociarRecurso", "DropDownListRecursos", Admin.ToString())
        Assert.Contains("<td>Administrador DaltaNo</td>", nav.Fila("GridViewRecursos", "Administrador DaltaNo"))
        ' Adding the same account again is refused with a message on the page and leaves one Admin
        ' row.
        nav.Pulsar("ButtonAsociarRecurso", "DropDownListRecursos", Admin.ToString())
        Assert.Contains("Este usuario ya está asociado al proyecto", nav.Html)
        ' Unlinking Admin leaves only Eva's row.
        nav.Comando("GridViewRecursos", "Administrador DaltaNo", "LinkButtonDesasociar")
        Assert.Single(nav.Filas("GridViewRecursos"))

        ' The description is not posted, so the form's stored "Intranet" goes back unchanged.
        ' 15/07/2026 is read day first and becomes 15 July.
        nav.Pulsar("ButtonModificar", "TextBoxNombre", "Modificado " & marca, "DropDownListEstados", "2", "TextBoxImporte", "2500", "TextBoxFechaCerrado", "15/07/2026")
        ' Saving a change redirects to the list with ?upd=ID, where the changed row is painted
        ' orange.
        Assert.Equal("/Pages/Proyectos/Default.aspx?upd=" & id, nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>[^<]*</td><td>Modificado " & marca & "</td><td>En curso</td>", nav.Html)
        Dim proyecto = New GestorProyecto(conexion).ObtenerProyecto(id)
        Assert.Equal(("Intranet", 2500.0, #7/15/2026#), (proyecto.Descripcion, proyecto.ImporteTotal, proyecto.FechaCerrado.Value))
    End Sub

    <Fact>
    Public Sub MisProyectosSeBuscanPorEstadoYFechasSePaginanOrdenanDesactivanActivanYSeEliminanSiNoTienenFilas()
        Dim luis = NuevoUsuario(conexion, "Luis", "Empleado")
        ' P01 to P11, starting on March 1 to 11 of 2031 and ending in September, in the states 2, 3, 4, 1, 2...
        Dim proyectos = Enumerable.Range(1, 11).Select(Function(i) NuevoProyecto(conexion, "P" & i.ToString("00") & " " & marca, 1 + i Mod 4, New Date(2031, 3, i), New Date(2031, 9, i), recursoID:=luis.RecursoID)).ToArray()
        ' Luis signs in and lands on his list, which holds only the eleven projects linked to him.
        Dim nav = New Navegador().Entrar(luis.Email, Clave)
        ' Newest first, ten to a page
        Assert.Equal(Enumerable.Range(2, 10).Reverse().Select(Function(i) "P" & i.ToString("00")), Nombres(nav))
        ' Page 1 held P11 down to P02, so page 2 holds only P01.
        nav.Evento("GridViewProyectos", "Page$2")
        Assert.Equal({"P01"}, Nombres(nav))
        ' Sorting goes back to the first page
        nav.Evento("GridViewProyectos", "Sort$Proyecto")
        ' Sorting by Proyecto is ascending and shows page 1, so P01 to P10.
        Assert.Equal(Enumerable.Range(1, 10).Select(Function(i) "P" & i.ToString("00")), Nombres(nav))

        ' State 3 falls on i Mod 4 = 2, which is P02, P06 and P10. Starting by 10 March keeps i ≤
        ' 10, and ending from 5 September keeps i ≥ 5, leaving P06 and P10.
        nav.Pulsar("ButtonBuscar", "TextBoxFechaInicioHasta", "10/03/2031", "TextBoxFechaFinDesde", "05/09/2031", "DropDownListEstado", "3")
        Assert.Equal({"P06", "P10"}, Nombres(nav))

        ' proyectos(5) is P06, as the array is zero-based.
        nav.Comando("GridViewProyectos", "P06 " & marca, "LinkButtonDesactivar")
        Assert.Contains("checked=""checked""", nav.Fila("GridViewProyectos", "P06 " & marca))
        Assert.True(New GestorProyecto(conexion).ObtenerProyecto(proyectos(5).ProyectoID).IsBaja)
        nav.Comando("GridViewProyectos", "P06 " & marca, "LinkButtonActivar")
        ' Activar clears both the checkbox and IsBaja.
        Assert.DoesNotContain("checked", nav.Fila("GridViewProyectos", "P06 " & marca))
        Assert.False(New GestorProyecto(conexion).ObtenerProyecto(proyectos(5).ProyectoID).IsBaja)

        ' P06 has a phase, so it is refused; P10 only has Luis's link, which goes with it
        NuevaFase(conexion, proyectos(5))
        nav.Comando("GridViewProyectos", "P06 " & marca, "LinkButtonEliminar")
        Assert.Contains("El registro no se ha podido eliminar, revise que no existan elementos relacionados", nav.Html)
        Assert.Contains("P06", Nombres(nav))
        ' Only P06 is listed afterwards, so the search filters stay in force across the grid
        ' commands.
        nav.Comando("GridViewProyectos", "P10 " & marca, "LinkButtonEliminar")
        Assert.Equal({"P06"}, Nombres(nav))
    End Sub

    <Fact>
    Public Sub TodosLosProyectosSeMuestranAlAdministradorYNoAUnEmpleado()
        ' Both projects are made without a recursoID argument, in April 2032, with states 1 and 2.
        Dim sinFilas = NuevoProyecto(conexion, "Sin filas " & marca, 1, #4/1/2032#, #5/1/2032#)
        NuevaFase(conexion, NuevoProyecto(conexion, "Con fase " & marca, 2, #4/2/2032#, #5/2/2032#))
        Dim admin = New Navegador().Entrar()
        ' Admin's own list is the page after sign-in and does not hold the project; its menu links
        ' to AllProyectos.aspx.
        Assert.DoesNotContain("Sin filas " & marca, admin.Html)
        Assert.Contains("AllProyectos.aspx", admin.Html)
        admin.Abrir("/Pages/Proyectos/AllProyectos.aspx")
        Assert.Equal("/Pages/Proyectos/AllProyectos.aspx", admin.Url.AbsolutePath)
        ' Both projects start between 1 and 30 April 2032, so both are listed, sorted by name.
        admin.Pulsar("ButtonBuscar", "TextBoxFechaInicioDesde", "01/04/2032", "TextBoxFechaInicioHasta", "30/04/2032")
        Assert.Equal({"Con fase", "Sin filas"}, Nombres(admin))
        ' The start dates stay in the reposted form. Ending by 1 May keeps Sin filas and drops Con
        ' fase, which ends on 2 May.
        admin.Pulsar("ButtonBuscar", "TextBoxFechaFinHasta", "01/05/2032")
        Assert.Equal({"Sin filas"}, Nombres(admin))
        ' Posting an empty end date clears that filter, and state 2 keeps only Con fase.
        admin.Pulsar("ButtonBuscar", "TextBoxFechaFinHasta", "", "DropDownListEstado", "2")
        Assert.Equal({"Con fase"}, Nombres(admin))

        ' Con fase has a phase, so deleting it is refused.
        admin.Comando("GridViewProyectos", "Con fase " & marca, "LinkButtonEliminar")
        Assert.Contains("El registro no se ha podido eliminar, revise que no existan elementos relacionados", admin.Html)
        ' The state filter is set to 0 so that Sin filas, in state 1, is listed again and can be
        ' deleted.
        admin.Pulsar("ButtonBuscar", "DropDownListEstado", "0")
        admin.Comando("GridViewProyectos", "Sin filas " & marca, "LinkButtonEliminar")
        Assert.DoesNotContain("Sin filas " & marca, admin.Html)
        Assert.ThrowsAny(Of Exception)(Function() New GestorProyecto(conexion).ObtenerProyecto(sinFilas.ProyectoID))

        ' An employee has no menu link to AllProyectos.aspx, and opening it by address lands on
        ' Default.aspx.
        Dim luis = New Navegador().Entrar(NuevoUsuario(conexion, "Luis", "Empleado").Email, Clave)
        Assert.DoesNotContain("AllProyectos.aspx", luis.Html)
        luis.Abrir("/Pages/Proyectos/AllProyectos.aspx")
        Assert.Equal("/Pages/Proyectos/Default.aspx", luis.Url.AbsolutePath)
        Assert.DoesNotContain("Con fase " & marca, luis.Html)
    End Sub

    ' The projects listed, without the test's mark.
    Private Function Nombres(nav As Navegador) As String()
        ' The second cell must end with " " and this test's mark. Rows of other projects give an
        ' empty match and are dropped.
        Return nav.Filas("GridViewProyectos").Select(Function(f) Regex.Match(f, "<td>[^<]*</td><td>([^<]*) " & marca & "</td>").Groups(1).Value).Where(Function(n) n <> "").ToArray()
    End Function

End Class
