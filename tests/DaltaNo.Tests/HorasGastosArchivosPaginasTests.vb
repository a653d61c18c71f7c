Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Definiciones.Prioridades
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Recursos
Imports GarviLia.Tareas

' The hours, expenses and files pages over HTTP on the started site (jobs 17 to 19), signed in as the
' administrator. The client, project (with the administrator in it), phase, task and expense type to start
' from are made through GarviLia on the site's database.
<Collection("Sitio")>
Public Class HorasGastosArchivosPaginasTests

    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String
    Private ReadOnly cliente As Cliente
    Private ReadOnly proyecto As Proyecto
    Private ReadOnly nav As New Navegador()

    Public Sub New(sitio As SitioFixture)
        Environment.SetEnvironmentVariable("DALTANO_DATA", sitio.datos)
        conexion = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
        cliente = New Cliente(0, "B35000000", "Cliente " & marca, False)
        Call New GestorCliente(conexion).AñadirCliente(cliente)
        proyecto = New Proyecto(0, "Proyecto " & marca, New Estado(2, "En curso", "Proyecto"), cliente, #1/1/2026#, #12/31/2026#, 1000, Today, False)
        Call New GestorProyecto(conexion).AñadirProyecto(proyecto)
        Call New GestorProyecto(conexion).AsociarRecurso(proyecto.ProyectoID, Datos.Admin)
        nav.IniciarSesion("admin", "Admin.2026")
    End Sub

    <Fact>
    Public Sub LasHorasDeUnDiaSeRegistranModificanYEliminan()
        Dim fases As New GestorFase(conexion)
        fases.AñadirFase(New Fase(0, proyecto.ProyectoID, "Análisis", 40, 1))
        Dim tarea As New Tarea(0, fases.ListarFasesPorProyecto(proyecto.ProyectoID).Single(), New Recurso With {.RecursoID = Datos.Admin}, "Instalar " & marca,
                               New Prioridad(2, "Normal", 7), New Estado(5, "Pendiente", "Tarea"), 0, #2/2/2026#, #2/9/2026#, False, "", Nothing)
        Call New GestorTarea(conexion).AñadirTarea(tarea)
        For Each horas In {"3,5", "2"}
            nav.Abrir("/Pages/HorasGastos/AddHoras.aspx?date=03/02/2026")
            nav.Evento("DropDownListClientes", "", "DropDownListClientes", cliente.ClienteID)
            nav.Pulsar("ButtonGuardar", "TextBoxHoras", horas, "TextBoxObservaciones", "Servidor")
        Next
        Assert.Equal({"Análisis|Instalar " & marca & "|3,50", "Análisis|Instalar " & marca & "|2,00"}, Filas("GridViewHoras").Select(Function(f) String.Join("|", f.Skip(2).Take(3))))

        Comando("GridViewHoras", "3,50", "LinkButtonModificar")
        Assert.Contains("value=""3,5""", nav.Html)
        nav.Pulsar("ButtonModificar", "TextBoxHoras", "4,25")
        Comando("GridViewHoras", "2,00", "LinkButtonEliminar")
        Assert.Equal({"4,25"}, Filas("GridViewHoras").Select(Function(f) f(4)))
        Using db As New TeldeTo.DaltaNoEntities(conexion)
            Assert.Equal({(#2/3/2026#, 4.25D, "Servidor")}, db.tblHora.Where(Function(h) h.TareaID = tarea.TareaID).AsEnumerable().Select(Function(h) (h.Fecha, h.Horas, h.Observaciones)))
        End Using
    End Sub

    <Fact>
    Public Sub UnGastoSeRegistraSeModificaSuImporteYSeElimina()
        Dim tipos As New GarviLia.Proyectos.Gastos.GestorGasto(conexion)
        tipos.AñadirGasto(New GarviLia.Proyectos.Gastos.Gasto(0, proyecto.ProyectoID, "Dietas", 1))
        Dim tipoID = tipos.ListarGastosPorProyecto(proyecto.ProyectoID).Single().GastoID
        nav.Abrir("/Pages/HorasGastos/AddGastos.aspx?date=04/02/2026")
        nav.Evento("DropDownListClientes", "", "DropDownListClientes", cliente.ClienteID)
        nav.Pulsar("ButtonGuardar", "TextBoxImporte", "12,50", "TextBoxObservaciones", "Comida")
        Assert.Contains({cliente.Nombre, proyecto.Nombre, "Dietas", "12,50"}, Filas("GridViewHoras").Select(Function(f) f.Take(4).ToArray()))

        Comando("GridViewHoras", cliente.Nombre, "LinkButtonModificar")
        Assert.Equal("?GastoID=" & tipoID & "&FechaGasto=04/02/2026", nav.Url.Query)
        nav.Pulsar("ButtonModificar", "TextBoxImporte", "20,75")
        Assert.Equal({"20,75"}, Filas("GridViewHoras").Where(Function(f) f(0) = cliente.Nombre).Select(Function(f) f(3)))
        Assert.Equal(20.75, New GarviLia.Recursos.Gastos.GestorGasto(conexion).ObtenerGastoRecurso(tipoID, #2/4/2026#, Datos.Admin).Importe)

        Comando("GridViewHoras", cliente.Nombre, "LinkButtonEliminar")
        Assert.Empty(Filas("GridViewHoras").Where(Function(f) f(0) = cliente.Nombre))
        Assert.ThrowsAny(Of Exception)(Function() New GarviLia.Recursos.Gastos.GestorGasto(conexion).ObtenerGastoRecurso(tipoID, #2/4/2026#, Datos.Admin))
    End Sub

    <Fact>
    Public Sub UnArchivoSeSubeDescargaMueveDesactivaYEliminaYSinArchivoNoSeGuarda()
        Dim texto = "Acta " & marca & vbCrLf & "Línea dos" & vbLf
        Dim carpeta = "/var/lib/daltano/archivos/" & cliente.ClienteID & "/" & proyecto.ProyectoID & "/"
        nav.Abrir("/Pages/Archivos/AddArchivos.aspx")
        nav.Evento("DropDownListClientes", "", "DropDownListClientes", cliente.ClienteID)
        nav.Pulsar("ButtonGuardar", "TextBoxNombre", "Sin archivo")
        Assert.Contains("Debe seleccionar un archivo", nav.Html)
        nav.Subir("ButtonGuardar", "AsyncFileUploadArchivo", marca & ".txt", texto, "TextBoxNombre", "Acta", "DropDownListSubCategoria", "2")
        Assert.Equal({"Documentación|Diseño|Acta"}, Filas("GridViewArchivos").Select(Function(f) String.Join("|", f.Take(3))))
        Assert.Equal(texto, File.ReadAllText(carpeta & "Documentación/Diseño/" & marca & ".txt"))

        Comando("GridViewArchivos", "Acta", "LinkButtonDescargar")
        Dim ruta = Regex.Match(nav.Html, "window\.open\('([^']+)'\)").Groups(1).Value
        Assert.Equal(Encoding.UTF8.GetBytes(texto), New WebClient().DownloadData(New Uri(New Uri(SitioFixture.Url), ruta)))

        Comando("GridViewArchivos", "Acta", "LinkButtonModificar")
        nav.Evento("DropDownListCategoria", "", "DropDownListCategoria", "2")
        nav.Pulsar("ButtonModificar", "DropDownListSubCategoria", "4")
        Assert.Equal({"Gestión|Actas|Acta"}, Filas("GridViewArchivos").Select(Function(f) String.Join("|", f.Take(3))))
        Assert.False(File.Exists(carpeta & "Documentación/Diseño/" & marca & ".txt"))
        Assert.Equal(texto, File.ReadAllText(carpeta & "Gestión/Actas/" & marca & ".txt"))

        Comando("GridViewArchivos", "Acta", "LinkButtonDesactivar")
        Assert.Contains("checked=""checked""", Tabla("GridViewArchivos"))
        Using db As New TeldeTo.DaltaNoEntities(conexion)
            Assert.True(db.tblArchivo.Single(Function(a) a.ProyectoID = proyecto.ProyectoID).IsBaja)
        End Using
        Comando("GridViewArchivos", "Acta", "LinkButtonEliminar")
        Assert.Empty(Filas("GridViewArchivos").Where(Function(f) f.Length > 1))
        Assert.False(File.Exists(carpeta & "Gestión/Actas/" & marca & ".txt"))
    End Sub

    Private Function Tabla(grid As String) As String
        Return Regex.Match(nav.Html, "<table[^>]*id=""ctl00_MainContent_" & grid & """.*?</table>", RegexOptions.Singleline).Value
    End Function

    ' The cells' texts of each data row of the grid.
    Private Function Filas(grid As String) As IEnumerable(Of String())
        Return Regex.Matches(Tabla(grid), "<tr\b.*?</tr>", RegexOptions.Singleline).Cast(Of Match).Skip(1).
            Select(Function(f) Regex.Matches(f.Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match).Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", "")).Trim()).ToArray()).ToList()
    End Function

    ' A click on the command boton of the grid's row that shows texto.
    Private Sub Comando(grid As String, texto As String, boton As String)
        Dim fila = Regex.Matches(Tabla(grid), "<tr\b.*?</tr>", RegexOptions.Singleline).Cast(Of Match).First(Function(f) f.Value.Contains(">" & texto & "<")).Value
        nav.Evento(Regex.Match(fila, "__doPostBack\(&#39;([^&]+\$" & boton & ")&#39;").Groups(1).Value, "")
    End Sub

End Class
