Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports GarviLia.Proyectos

' The hours, expenses and files pages over HTTP on the started site (jobs 17 to 19), signed in as the
' administrator. The client, project (with the administrator in it), phase, task and expense type to start
' from are made through GarviLia on the site's database.
<Collection("Sitio")>
Public Class HorasGastosArchivosPaginasTests

    ''' <summary>
    ''' Eight hex characters from a new GUID; they go into the project, task and file names so this
    ''' test's rows and files can be told apart from those of other tests sharing the site's
    ''' database.
    ''' </summary>
    Private ReadOnly marca As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly conexion As String
    Private ReadOnly proyecto As Proyecto
    Private ReadOnly nav As Navegador

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so every test gets its own project and a freshly
    ''' signed-in Navegador. The project is made with recursoID:=Admin.
    ''' </summary>
    Public Sub New(sitio As SitioFixture)
        conexion = sitio.Conexion
        proyecto = NuevoProyecto(conexion, "Proyecto " & marca, recursoID:=Admin)
        nav = New Navegador().Entrar()
    End Sub

    <Fact>
    Public Sub LasHorasDeUnDiaSeRegistranModificanYEliminan()
        ' The task is dated 2 February (VB date literals are month first), while the page's query
        ' asks for 3 February, day first. The row checked at the end carries 3 February, so the
        ' hour takes its date from the page, not from the task.
        Dim tarea = NuevaTarea(conexion, NuevaFase(conexion, proyecto), Admin, "Instalar " & marca, #2/2/2026#)
        ' Each pass reopens the page and raises the client list's postback before saving, so every
        ' save posts the form as the page rebuilt it for that client.
        For Each horas In {"3,5", "2"}
            nav.Abrir("/Pages/HorasGastos/AddHoras.aspx?date=03/02/2026")
            nav.Evento("DropDownListClientes", "", "DropDownListClientes", proyecto.Cliente.ClienteID)
            nav.Pulsar("ButtonGuardar", "TextBoxHoras", horas, "TextBoxObservaciones", "Servidor")
        Next
        ' Cells 2 to 4 of each row are compared, and rows come in save order. "3,5" comes back as
        ' "3,50": hours show with a comma and two decimals.
        Assert.Equal({"Análisis|Instalar " & marca & "|3,50", "Análisis|Instalar " & marca & "|2,00"}, nav.Celdas("GridViewHoras").Select(Function(f) String.Join("|", f.Skip(2).Take(3))))

        ' Modificar on the 3,50 row loads the stored value into the form, where it shows as 3,5.
        nav.Comando("GridViewHoras", "3,50", "LinkButtonModificar")
        Assert.Contains("value=""3,5""", nav.Html)
        nav.Pulsar("ButtonModificar", "TextBoxHoras", "4,25")
        ' The 2,00 row is deleted after the first row is changed to 4,25, so exactly one row must
        ' remain.
        nav.Comando("GridViewHoras", "2,00", "LinkButtonEliminar")
        Assert.Equal({"4,25"}, nav.Celdas("GridViewHoras").Select(Function(f) f(4)))
        ' One hour is left for the task. It has the page's date, 4,25 stored as 4.25, and the
        ' observation from the first save, which a change that posts only the hours keeps.
        Assert.Equal({(#2/3/2026#, 4.25D, "Servidor")}, Consultar(conexion, Function(db) db.tblHora.Where(Function(h) h.TareaID = tarea.TareaID).AsEnumerable().Select(Function(h) (h.Fecha, h.Horas, h.Observaciones)).ToArray()))
    End Sub

    <Fact>
    Public Sub UnGastoSeRegistraSeModificaSuImporteYSeElimina()
        Dim nombreCliente = proyecto.Cliente.Nombre
        Dim tipos As New GarviLia.Proyectos.Gastos.GestorGasto(conexion)
        ' The type is added with ID 0 and then read back by listing. Single needs the project to
        ' have exactly this one type, and its GastoID is what the page's Modificar link carries.
        tipos.AñadirGasto(New GarviLia.Proyectos.Gastos.Gasto(0, proyecto.ProyectoID, "Dietas", 1))
        Dim tipoID = tipos.ListarGastosPorProyecto(proyecto.ProyectoID).Single().GastoID
        nav.Abrir("/Pages/HorasGastos/AddGastos.aspx?date=04/02/2026")
        nav.Evento("DropDownListClientes", "", "DropDownListClientes", proyecto.Cliente.ClienteID)
        nav.Pulsar("ButtonGuardar", "TextBoxImporte", "12,50", "TextBoxObservaciones", "Comida")
        Assert.Contains({nombreCliente, proyecto.Nombre, "Dietas", "12,50"}, nav.Celdas("GridViewHoras").Select(Function(f) f.Take(4).ToArray()))

        nav.Comando("GridViewHoras", nombreCliente, "LinkButtonModificar")
        ' Modificar opens the page addressed by the type's ID and the expense's day, written day
        ' first.
        Assert.Equal("?GastoID=" & tipoID & "&FechaGasto=04/02/2026", nav.Url.Query)
        nav.Pulsar("ButtonModificar", "TextBoxImporte", "20,75")
        Assert.Equal({"20,75"}, nav.Celdas("GridViewHoras").Where(Function(f) f(0) = nombreCliente).Select(Function(f) f(3)))
        ' The resources' GestorGasto is a different class from the one that made the type. It
        ' finds the expense by type, date and Admin, and 20,75 posted on the page reads back as
        ' 20.75.
        Assert.Equal(20.75, New GarviLia.Recursos.Gastos.GestorGasto(conexion).ObtenerGastoRecurso(tipoID, #2/4/2026#, Admin).Importe)

        nav.Comando("GridViewHoras", nombreCliente, "LinkButtonEliminar")
        Assert.Empty(nav.Celdas("GridViewHoras").Where(Function(f) f(0) = nombreCliente))
        ' After Eliminar the same lookup throws, so the expense is gone from the database, not
        ' only from the grid.
        Assert.ThrowsAny(Of Exception)(Function() New GarviLia.Recursos.Gastos.GestorGasto(conexion).ObtenerGastoRecurso(tipoID, #2/4/2026#, Admin))
    End Sub

    <Fact>
    Public Sub UnArchivoSeSubeDescargaMueveDesactivaYEliminaYSinArchivoNoSeGuarda()
        Dim texto = "Acta " & marca & vbCrLf & "Línea dos" & vbLf
        ' Files are stored in a folder per client and project, then per category and subcategory
        ' named as in the grid. The checks below read these paths directly.
        Dim carpeta = "/var/lib/daltano/archivos/" & proyecto.Cliente.ClienteID & "/" & proyecto.ProyectoID & "/"
        nav.Abrir("/Pages/Archivos/AddArchivos.aspx")
        nav.Evento("DropDownListClientes", "", "DropDownListClientes", proyecto.Cliente.ClienteID)
        ' Saving with a name but no file shows the error. The grid holding exactly one row after
        ' the upload shows that nothing was stored.
        nav.Pulsar("ButtonGuardar", "TextBoxNombre", "Sin archivo")
        Assert.Contains("Debe seleccionar un archivo", nav.Html)
        ' Subcategory 2 puts the file under Documentación/Diseño, as both the grid and the path
        ' read next show. The text mixes CRLF and LF, so the read and the download compare it
        ' exactly.
        nav.Subir("ButtonGuardar", "AsyncFileUploadArchivo", marca & ".txt", texto, "TextBoxNombre", "Acta", "DropDownListSubCategoria", "2")
        Assert.Equal({"Documentación|Diseño|Acta"}, nav.Celdas("GridViewArchivos").Select(Function(f) String.Join("|", f.Take(3))))
        Assert.Equal(texto, File.ReadAllText(carpeta & "Documentación/Diseño/" & marca & ".txt"))

        nav.Comando("GridViewArchivos", "Acta", "LinkButtonDescargar")
        ' The download command answers with a window.open script. The captured address may be
        ' relative, so it is resolved against the site's URL.
        Dim ruta = Regex.Match(nav.Html, "window\.open\('([^']+)'\)").Groups(1).Value
        ' The bytes served must equal the text's UTF-8 bytes, including both line endings.
        Assert.Equal(Encoding.UTF8.GetBytes(texto), New WebClient().DownloadData(New Uri(New Uri(SitioFixture.Url), ruta)))

        nav.Comando("GridViewArchivos", "Acta", "LinkButtonModificar")
        ' The category postback comes first, so the subcategory list is rebuilt for category 2
        ' before 4 (Actas, per the grid) is posted.
        nav.Evento("DropDownListCategoria", "", "DropDownListCategoria", "2")
        nav.Pulsar("ButtonModificar", "DropDownListSubCategoria", "4")
        Assert.Equal({"Gestión|Actas|Acta"}, nav.Celdas("GridViewArchivos").Select(Function(f) String.Join("|", f.Take(3))))
        ' Changing the subcategory moves the file on disk: the old path is gone and the same
        ' content sits in the new folder.
        Assert.False(File.Exists(carpeta & "Documentación/Diseño/" & marca & ".txt"))
        Assert.Equal(texto, File.ReadAllText(carpeta & "Gestión/Actas/" & marca & ".txt"))
        ' A new version under the same name replaces the file's content
        nav.Comando("GridViewArchivos", "Acta", "LinkButtonModificar")
        nav.Subir("ButtonModificar", "AsyncFileUploadArchivo", marca & ".txt", "Versión 2")
        Assert.Equal("Versión 2", File.ReadAllText(carpeta & "Gestión/Actas/" & marca & ".txt"))

        ' Desactivar keeps the row, shows its checkbox checked and sets IsBaja in the database.
        nav.Comando("GridViewArchivos", "Acta", "LinkButtonDesactivar")
        Assert.Contains("checked=""checked""", nav.Fila("GridViewArchivos", "Acta"))
        Assert.True(Consultar(conexion, Function(db) db.tblArchivo.Single(Function(a) a.ProyectoID = proyecto.ProyectoID).IsBaja))
        nav.Comando("GridViewArchivos", "Acta", "LinkButtonEliminar")
        ' Rows of a single cell are ignored. No data row may remain, and the file must be gone
        ' from disk as well.
        Assert.Empty(nav.Celdas("GridViewArchivos").Where(Function(f) f.Length > 1))
        Assert.False(File.Exists(carpeta & "Gestión/Actas/" & marca & ".txt"))
    End Sub

End Class
