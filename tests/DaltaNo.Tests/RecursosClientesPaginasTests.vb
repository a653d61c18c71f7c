Imports System.Configuration
Imports System.Text.RegularExpressions
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Proyectos
Imports GarviLia.Recursos

' The resources and clients pages over HTTP on the started site (jobs 6 to 9), as the administrator. Rows
' to search, page and delete are made through GarviLia in the site's database.
<Collection("Sitio")>
Public Class RecursosClientesPaginasTests

    Private Const Recursos As String = "/Pages/Recursos/Default.aspx"
    Private Const Clientes As String = "/Pages/Definiciones/Clientes/Default.aspx"
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        Environment.SetEnvironmentVariable("DALTANO_DATA", sitio.datos)
        conexion = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
    End Sub

    <Fact>
    Public Sub LosRecursosSeBuscanPorApellidoSePaginanYOrdenanYElUsuarioConectadoNoSeEliminaNiDesactiva()
        Dim gestor As New GestorRecurso(conexion)
        For i As Integer = 1 To 12
            gestor.AñadirRecurso(New Recurso(Guid.NewGuid(), marca & i.ToString("00"), "Nombre" & i.ToString("00"), "Apellido" & marca, "", "r@daltano.local", 20, "00AA00", False))
        Next
        Dim nav = Entrar(Recursos)
        nav.Pulsar("ButtonBuscar", "TextBoxApellido1", marca)
        Assert.Equal(Enumerable.Range(1, 10).Select(Function(i) marca & i.ToString("00")), Columna(nav.Html, marca))
        nav.Evento("GridViewRecursos", "Sort$DNI")
        nav.Evento("GridViewRecursos", "Sort$DNI")
        Assert.Equal(Enumerable.Range(3, 10).Reverse().Select(Function(i) marca & i.ToString("00")), Columna(nav.Html, marca))
        nav.Evento("GridViewRecursos", "Page$2")
        Assert.Equal({marca & "02", marca & "01"}, Columna(nav.Html, marca))
        nav.Pulsar("ButtonBuscar", "TextBoxApellido1", "DaltaNo")
        nav.Evento(Orden(nav.Html, "00000000T", "LinkButtonEliminar"), "")
        Assert.Contains("No puede eliminar el usuario con el que ha iniciado sesión", nav.Html)
        nav.Evento(Orden(nav.Html, "00000000T", "LinkButtonDesactivar"), "")
        Assert.Contains("No puede desactivar el usuario con el que ha iniciado sesión", nav.Html)
        Assert.False(gestor.ObtenerRecurso(Admin).IsBaja)
    End Sub

    <Fact>
    Public Sub UnRecursoSeAñadeConSuCuentaYPerfilSeModificaYDesactivadoYaNoEntra()
        Dim usuario = "u" & marca
        Dim nav = Entrar("/Pages/Recursos/AddRecurso.aspx")
        nav.Pulsar("ButtonGuardar", "TextBoxDNI", "D" & marca, "TextBoxNombre", "Ana", "TextBoxApellido1", "Abad" & marca, "TextBoxEmail", usuario & "@daltano.local",
                   "TextBoxCosteHora", "25", "TextBoxColorID", "00AA00", "TextBoxUserName", usuario, "DropDownListPerfiles", "Empleado",
                   "TextBoxPassword", "Clave.2026", "TextBoxConfirmPassword", "Clave.2026")
        Dim id = nav.Url.Query.Substring("?new=".Length)
        Assert.Equal(Recursos & "?new=" & New Guid(id).ToString(), nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Green;"">\s*<td>D" & marca & "</td><td>Ana</td>", nav.Html)
        Dim propio As New Navegador()
        propio.IniciarSesion(usuario, "Clave.2026")
        Assert.Matches("<span id=""ctl00_labelNombre""[^>]*>Ana Abad" & marca & "\s*</span>\s*<span id=""ctl00_labelPerfil""[^>]*>Empleado<", propio.Html)
        nav.Evento(Orden(nav.Html, "D" & marca, "LinkButtonModificar"), "")
        Assert.Equal("/Pages/Recursos/AddRecurso.aspx?RecursoID=" & id, nav.Url.PathAndQuery)
        nav.Pulsar("ButtonModificar", "TextBoxNombre", "Eva", "DropDownListPerfiles", "Jefe de proyecto")
        Assert.Equal(Recursos & "?upd=" & id, nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>D" & marca & "</td><td>Eva</td>", nav.Html)
        propio.IniciarSesion(usuario, "Clave.2026")
        Assert.Matches("<span id=""ctl00_labelNombre""[^>]*>Eva Abad" & marca & "\s*</span>\s*<span id=""ctl00_labelPerfil""[^>]*>Jefe de proyecto<", propio.Html)
        nav.Evento(Orden(nav.Html, "D" & marca, "LinkButtonDesactivar"), "")
        Assert.True(New GestorRecurso(conexion).ObtenerRecurso(New Guid(id)).IsBaja)
        propio.IniciarSesion(usuario, "Clave.2026")
        Assert.Equal("/Login.aspx", propio.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub LosClientesSeBuscanPorNombreSeDesactivanYSoloSeEliminaElQueNoTieneProyectos()
        Dim gestor As New GestorCliente(conexion)
        Dim conProyecto As New Cliente(0, "B1" & marca, "Con proyecto " & marca, False)
        Dim sinProyecto As New Cliente(0, "B2" & marca, "Sin proyecto " & marca, False)
        gestor.AñadirCliente(conProyecto)
        gestor.AñadirCliente(sinProyecto)
        Call New GestorProyecto(conexion).AñadirProyecto(New Proyecto(0, "Proyecto " & marca, New Estado(1, "Pendiente", "Proyecto"), conProyecto, #1/1/2026#, #6/30/2026#, 1000, Today, False))
        Dim nav = Entrar(Clientes)
        nav.Pulsar("ButtonBuscar", "TextBoxNombre", "proyecto " & marca)
        Assert.Equal({"B1" & marca, "B2" & marca}, Columna(nav.Html, "B\d" & marca))
        nav.Evento(Orden(nav.Html, "B1" & marca, "LinkButtonEliminar"), "")
        Assert.Contains("El registro no se ha podido eliminar, revise que no existan elementos relacionados", nav.Html)
        nav.Evento(Orden(nav.Html, "B2" & marca, "LinkButtonDesactivar"), "")
        Assert.True(gestor.ObtenerCliente(sinProyecto.ClienteID).IsBaja)
        nav.Evento(Orden(nav.Html, "B2" & marca, "LinkButtonEliminar"), "")
        Assert.Equal({"B1" & marca}, Columna(nav.Html, "B\d" & marca))
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerCliente(sinProyecto.ClienteID))
    End Sub

    <Fact>
    Public Sub UnClienteSeAñadeYSeModificaYLaListaResaltaSuFila()
        Dim nav = Entrar("/Pages/Definiciones/Clientes/AddCliente.aspx")
        nav.Pulsar("ButtonGuardar", "TextBoxCIF", "B3" & marca, "TextBoxNombre", "Aceros " & marca, "TextBoxEmail", "aceros@daltano.local")
        Dim id = CLng(nav.Url.Query.Substring("?new=".Length))
        Assert.Equal(Clientes & "?new=" & id, nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Green;"">\s*<td>B3" & marca & "</td><td>Aceros " & marca & "</td>", nav.Html)
        nav.Evento(Orden(nav.Html, "B3" & marca, "LinkButtonModificar"), "")
        Assert.Equal("/Pages/Definiciones/Clientes/AddCliente.aspx?ClienteID=" & id, nav.Url.PathAndQuery)
        nav.Pulsar("ButtonModificar", "TextBoxNombre", "Aceros del Sur " & marca, "TextBoxContacto", "Luis")
        Assert.Equal(Clientes & "?upd=" & id, nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>B3" & marca & "</td><td>Aceros del Sur " & marca & "</td>", nav.Html)
        Dim leido = New GestorCliente(conexion).ObtenerCliente(id)
        Assert.Equal(("Luis", "aceros@daltano.local", False), (leido.PersonaContacto, leido.Email, leido.IsBaja))
    End Sub

    ' The administrator's browser on the page ruta.
    Private Shared Function Entrar(ruta As String) As Navegador
        Dim nav As New Navegador()
        nav.IniciarSesion("admin", "Admin.2026")
        nav.Abrir(ruta)
        Return nav
    End Function

    ' The grid cells whose text matches patron, top to bottom.
    Private Shared Function Columna(html As String, patron As String) As String()
        Return Regex.Matches(html, "<td>(" & patron & "[^<]*)</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    ' The postback target of the command boton in the grid row that shows texto.
    Private Shared Function Orden(html As String, texto As String, boton As String) As String
        Return Regex.Match(html, "<tr[^>]*>(?:(?!</tr>).)*?<td>" & texto & "</td>(?:(?!</tr>).)*?__doPostBack\(&#39;([^&]*\$" & boton & ")&#39;", RegexOptions.Singleline).Groups(1).Value
    End Function

End Class
