Imports System.Configuration
Imports System.Net
Imports System.Text
Imports System.Xml.Linq
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports TeldeTo

' The AddTask service over HTTP with SOAP, on the started site's database.
<Collection("Sitio")>
Public Class AddTaskServiceTests

    Private ReadOnly sitio As SitioFixture

    Public Sub New(sitio As SitioFixture)
        Me.sitio = sitio
    End Sub

    Private Shared Function Llamar(FaseID As Long, Asunto As String, opcionales As String) As Boolean
        Dim sobre As String = "<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body>" &
            "<AddTask xmlns=""http://tempuri.org/""><FaseID>" & FaseID & "</FaseID>" &
            "<RecursoID>3f2504e0-4f89-11d3-9a0c-0305e82c3301</RecursoID><Asunto>" & Asunto & "</Asunto>" &
            "<PrioridadID>2</PrioridadID><EstadoID>5</EstadoID><Progreso>10</Progreso>" &
            "<FechaInicio>2026-03-02T09:00:00</FechaInicio><FechaPrevisionFin>2026-03-09T18:00:00</FechaPrevisionFin>" &
            opcionales & "</AddTask></s:Body></s:Envelope>"
        Using cliente As New WebClient With {.Encoding = Encoding.UTF8}
            cliente.Headers("Content-Type") = "text/xml; charset=utf-8"
            cliente.Headers("SOAPAction") = """http://tempuri.org/IAddTask/AddTask"""
            Dim respuesta As XDocument = XDocument.Parse(cliente.UploadString(SitioFixture.Url & "TelsaLin/AddTask.svc", sobre))
            Return CBool(respuesta.Descendants(XName.Get("AddTaskResult", "http://tempuri.org/")).Single())
        End Using
    End Function

    <Fact>
    Public Sub AñadeLaTareaConFaseExistenteYFallaConFaseDesconocida()
        Environment.SetEnvironmentVariable("DALTANO_DATA", sitio.datos)
        Dim conexion As String = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
        Dim c As New Cliente With {.CIF = "B12345678", .Nombre = "Cliente del servicio"}
        Call New GestorCliente(conexion).AñadirCliente(c)
        Dim p As New Proyecto(0, "Proyecto del servicio", New GestorEstado(conexion).ObtenerEstado(2), c,
                              #1/1/2026#, #12/31/2026#, 1000, Today, False)
        Call New GestorProyecto(conexion).AñadirProyecto(p)
        Dim gf As New GestorFase(conexion)
        gf.AñadirFase(New Fase(0, p.ProyectoID, "Análisis", 40, 1))
        Dim faseID As Long = gf.ListarFasesPorProyecto(p.ProyectoID).Single().FaseID

        Assert.True(Llamar(faseID, "Revisar la documentación",
                           "<Observaciones>Pedido por el cliente</Observaciones><FechaFin>2026-03-10T12:30:00</FechaFin>"))
        Assert.True(Llamar(faseID, "Sin opcionales", ""))
        Assert.False(Llamar(999999, "Fase desconocida", ""))

        Using db As New DaltaNoEntities(conexion)
            Dim tareas As List(Of tblTarea) = db.tblTarea.Where(Function(t) t.FaseID = faseID).OrderBy(Function(t) t.TareaID).ToList()
            Assert.Equal(2, tareas.Count)
            Dim t1 As tblTarea = tareas(0)
            Assert.Equal(New Guid("3f2504e0-4f89-11d3-9a0c-0305e82c3301"), t1.RecursoID)
            Assert.Equal("Revisar la documentación", t1.Asunto)
            Assert.Equal("Pedido por el cliente", t1.Observaciones)
            Assert.Equal({2D, 5D, 10D}, {t1.PrioridadID, t1.EstadoID, t1.Progreso})
            Assert.Equal(#3/2/2026 9:00:00 AM#, t1.FechaInicio)
            Assert.Equal(#3/9/2026 6:00:00 PM#, t1.FechaPrevisionFin)
            Assert.Equal(#3/10/2026 12:30:00 PM#, t1.FechaFin.Value)
            Assert.Equal("Sin opcionales", tareas(1).Asunto)
            Assert.Null(tareas(1).Observaciones)
            Assert.Null(tareas(1).FechaFin)
            Assert.False(db.tblTarea.Any(Function(t) t.Asunto = "Fase desconocida"))
        End Using
    End Sub

End Class
