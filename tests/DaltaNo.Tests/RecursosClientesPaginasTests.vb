Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Recursos

' The resources and clients pages over HTTP on the started site (jobs 6 to 9), as the administrator. Rows
' to search, page and delete are made through GarviLia in the site's database.
<Collection("Sitio")>
Public Class RecursosClientesPaginasTests

    ''' <summary>
    ''' Path of the resources list, used both to open it and as the page the add and modify forms
    ''' must land on, with ?new= or ?upd= and the resource's ID.
    ''' </summary>
    Private Const Recursos As String = "/Pages/Recursos/Default.aspx"
    Private Const Clientes As String = "/Pages/Definiciones/Clientes/Default.aspx"
    ''' <summary>
    ''' Eight hex characters from a fresh Guid. xUnit builds a new instance for each test, so every
    ''' test gets its own marca, and the rows it makes can be told apart from those of other tests
    ''' and runs on the shared site.
    ''' </summary>
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        ' Reading Conexion also sets DALTANO_DATA in this process, so GarviLia calls made here
        ' reach the same database the started site is using.
        conexion = sitio.Conexion
    End Sub

    <Fact>
    Public Sub LosRecursosSeBuscanPorApellidoSePaginanYOrdenanYElUsuarioConectadoNoSeEliminaNiDesactiva()
        Dim gestor As New GestorRecurso(conexion)
        ' This makes twelve resources, DNI marca01 to marca12, all with the surname "Apellido" &
        ' marca. The search on marca below is expected to return exactly these twelve.
        For i As Integer = 1 To 12
            gestor.AñadirRecurso(New Recurso(Guid.NewGuid(), marca & i.ToString("00"), "Nombre" & i.ToString("00"), "Apellido" & marca, "", "r@daltano.local", 20, "00AA00", False))
        Next
        Dim nav = New Navegador().Entrar(ruta:=Recursos)
        nav.Pulsar("ButtonBuscar", "TextBoxApellido1", marca)
        ' The first page shows ten rows in ascending DNI order, from marca01 to marca10.
        Assert.Equal(Enumerable.Range(1, 10).Select(Function(i) marca & i.ToString("00")), nav.Columna(marca))
        nav.Evento("GridViewRecursos", "Sort$DNI")
        ' Sorting twice on the DNI column is expected to leave the grid in descending order.
        ' Range(3, 10).Reverse() gives 12 down to 3, so page one holds marca12 to marca03.
        nav.Evento("GridViewRecursos", "Sort$DNI")
        Assert.Equal(Enumerable.Range(3, 10).Reverse().Select(Function(i) marca & i.ToString("00")), nav.Columna(marca))
        nav.Evento("GridViewRecursos", "Page$2")
        ' The two remaining rows come on page 2, still in descending order.
        Assert.Equal({marca & "02", marca & "01"}, nav.Columna(marca))
        nav.Pulsar("ButtonBuscar", "TextBoxApellido1", "DaltaNo")
        ' The 00000000T row is the one the page treats as the signed-in user, as the messages
        ' asserted below show. Both its delete command and its deactivate command must be refused.
        nav.Comando("GridViewRecursos", "00000000T", "LinkButtonEliminar")
        Assert.Contains("No puede eliminar el usuario con el que ha iniciado sesión", nav.Html)
        nav.Comando("GridViewRecursos", "00000000T", "LinkButtonDesactivar")
        Assert.Contains("No puede desactivar el usuario con el que ha iniciado sesión", nav.Html)
        ' Both refusals left the stored record untouched, so IsBaja is still False.
        Assert.False(gestor.ObtenerRecurso(Admin).IsBaja)
    End Sub

    <Fact>
    Public Sub UnRecursoSeAñadeConSuCuentaYPerfilSeModificaYDesactivadoYaNoEntra()
        Dim usuario = "u" & marca
        Dim nav = New Navegador().Entrar(ruta:="/Pages/Recursos/AddRecurso.aspx")
        ' Field names and values alternate in this array. Index 9 is the value for
        ' TextBoxCosteHora, so "25 euros" is deliberately not a number.
        Dim campos = {"TextBoxDNI", "D" & marca, "TextBoxNombre", "Ana", "TextBoxApellido1", "Abad" & marca, "TextBoxEmail", usuario & "@daltano.local",
                      "TextBoxCosteHora", "25 euros", "TextBoxColorID", "00AA00", "TextBoxUserName", usuario, "DropDownListPerfiles", "Empleado",
                      "TextBoxPassword", "Clave.2026", "TextBoxConfirmPassword", "Clave.2026"}
        ' A resource that can't be stored leaves no account behind, so it is saved once mended
        nav.Pulsar("ButtonGuardar", campos)
        ' The text that cannot be converted surfaces as the cast exception in the page.
        Assert.Contains("System.InvalidCastException", nav.Html)
        ' The same form is posted again with only the cost replaced by "25".
        campos(9) = "25"
        nav.Pulsar("ButtonGuardar", campos)
        Dim id = nav.Url.Query.Substring("?new=".Length)
        ' Parsing the query as a Guid and printing it back must give the same text. This proves
        ' the redirect carries a well-formed ID in the default Guid format.
        Assert.Equal(Recursos & "?new=" & New Guid(id).ToString(), nav.Url.PathAndQuery)
        ' The row of a newly added resource is highlighted green.
        Assert.Matches("<tr style=""background-color:Green;"">\s*<td>D" & marca & "</td><td>Ana</td>", nav.Html)
        ' A second browser signs in with the new account. This shows the account and its profile
        ' were made along with the resource.
        Dim propio = New Navegador().Entrar(usuario, "Clave.2026")
        Assert.Matches("<span id=""ctl00_labelNombre""[^>]*>Ana Abad" & marca & "\s*</span>\s*<span id=""ctl00_labelPerfil""[^>]*>Empleado<", propio.Html)
        nav.Comando("GridViewRecursos", "D" & marca, "LinkButtonModificar")
        Assert.Equal("/Pages/Recursos/AddRecurso.aspx?RecursoID=" & id, nav.Url.PathAndQuery)
        nav.Pulsar("ButtonModificar", "TextBoxNombre", "Eva", "DropDownListPerfiles", "Jefe de proyecto", "TextBoxEmail", "eva" & marca & "@daltano.local")
        Assert.Equal(Recursos & "?upd=" & id, nav.Url.PathAndQuery)
        ' An updated row is highlighted orange instead of green.
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>D" & marca & "</td><td>Eva</td>", nav.Html)
        ' The email change reaches the membership table's aspnet_Users row as well, not only the
        ' resource.
        Assert.Equal("eva" & marca & "@daltano.local", Consultar(conexion, Function(db) db.ExecuteStoreQuery(Of String)("SELECT Email FROM aspnet_Users WHERE UserName = {0}", usuario).Single()))
        ' Signing in again is what makes the header show the new name and profile.
        propio.Entrar(usuario, "Clave.2026")
        Assert.Matches("<span id=""ctl00_labelNombre""[^>]*>Eva Abad" & marca & "\s*</span>\s*<span id=""ctl00_labelPerfil""[^>]*>Jefe de proyecto<", propio.Html)
        nav.Comando("GridViewRecursos", "D" & marca, "LinkButtonDesactivar")
        Assert.True(New GestorRecurso(conexion).ObtenerRecurso(New Guid(id)).IsBaja)
        propio.Entrar(usuario, "Clave.2026")
        ' Once the resource is deactivated, its account can no longer sign in and stays on the
        ' login page.
        Assert.Equal("/Login.aspx", propio.Url.AbsolutePath)
    End Sub

    <Fact>
    Public Sub LosClientesSeBuscanPorNombreSeDesactivanYSoloSeEliminaElQueNoTieneProyectos()
        Dim gestor As New GestorCliente(conexion)
        ' Both clients start with ID 0. The test later reads sinProyecto.ClienteID, so it relies
        ' on AñadirCliente filling the new ID into the object.
        Dim conProyecto As New Cliente(0, "B1" & marca, "Con proyecto " & marca, False)
        Dim sinProyecto As New Cliente(0, "B2" & marca, "Sin proyecto " & marca, False)
        gestor.AñadirCliente(conProyecto)
        gestor.AñadirCliente(sinProyecto)
        ' A project that references conProyecto is what makes deleting that client fail.
        NuevoProyecto(conexion, cliente:=conProyecto)
        Dim nav = New Navegador().Entrar(ruta:=Clientes)
        ' "proyecto " & marca matches both names, "Con proyecto …" and "Sin proyecto …".
        nav.Pulsar("ButtonBuscar", "TextBoxNombre", "proyecto " & marca)
        ' Columna takes a pattern here, so B\d matches both CIF values.
        Assert.Equal({"B1" & marca, "B2" & marca}, nav.Columna("B\d" & marca))
        nav.Comando("GridViewClientes", "B1" & marca, "LinkButtonEliminar")
        Assert.Contains("El registro no se ha podido eliminar, revise que no existan elementos relacionados", nav.Html)
        nav.Comando("GridViewClientes", "B2" & marca, "LinkButtonDesactivar")
        Assert.True(gestor.ObtenerCliente(sinProyecto.ClienteID).IsBaja)
        ' Deleting a client with no projects works even after it has been deactivated, and only B1
        ' is left listed.
        nav.Comando("GridViewClientes", "B2" & marca, "LinkButtonEliminar")
        Assert.Equal({"B1" & marca}, nav.Columna("B\d" & marca))
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerCliente(sinProyecto.ClienteID))
    End Sub

    <Fact>
    Public Sub UnClienteSeAñadeYSeModificaYLaListaResaltaSuFila()
        Dim nav = New Navegador().Entrar(ruta:="/Pages/Definiciones/Clientes/AddCliente.aspx")
        nav.Pulsar("ButtonGuardar", "TextBoxCIF", "B3" & marca, "TextBoxNombre", "Aceros " & marca, "TextBoxEmail", "aceros@daltano.local")
        ' Client IDs are numeric, unlike resource IDs, so the query value is read with CLng.
        Dim id = CLng(nav.Url.Query.Substring("?new=".Length))
        Assert.Equal(Clientes & "?new=" & id, nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Green;"">\s*<td>B3" & marca & "</td><td>Aceros " & marca & "</td>", nav.Html)
        nav.Comando("GridViewClientes", "B3" & marca, "LinkButtonModificar")
        Assert.Equal("/Pages/Definiciones/Clientes/AddCliente.aspx?ClienteID=" & id, nav.Url.PathAndQuery)
        nav.Pulsar("ButtonModificar", "TextBoxNombre", "Aceros del Sur " & marca, "TextBoxContacto", "Luis")
        Assert.Equal(Clientes & "?upd=" & id, nav.Url.PathAndQuery)
        Assert.Matches("<tr style=""background-color:Orange;"">\s*<td>B3" & marca & "</td><td>Aceros del Sur " & marca & "</td>", nav.Html)
        Dim leido = New GestorCliente(conexion).ObtenerCliente(id)
        ' The contact was set only on modify, and the email only on add. The tuple shows that
        ' modify keeps the fields it was not given and leaves the client active.
        Assert.Equal(("Luis", "aceros@daltano.local", False), (leido.PersonaContacto, leido.Email, leido.IsBaja))
    End Sub

End Class
