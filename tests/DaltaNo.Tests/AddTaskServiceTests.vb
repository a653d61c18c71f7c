Imports System.Net
Imports System.Text
Imports System.Xml.Linq
Imports TeldeTo

' The AddTask service over HTTP with SOAP, on the started site's database.
<Collection("Sitio")>
Public Class AddTaskServiceTests

    ''' <summary>
    ''' Connection string taken from the shared site fixture, used to read back the rows the service
    ''' wrote.
    ''' </summary>
    Private ReadOnly conexion As String

    Public Sub New(sitio As SitioFixture)
        conexion = sitio.Conexion
    End Sub

    ''' <summary>
    ''' Posts a SOAP 1.1 AddTask envelope with the Admin GUID from Datos as RecursoID, priority 2,
    ''' state 5, progress 10 and fixed start and forecast dates. Asunto and opcionales go into the
    ''' XML as they are, without escaping, and opcionales lands after FechaPrevisionFin. The result
    ''' is the single AddTaskResult element read as a Boolean.
    ''' </summary>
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
            ' A SOAP fault comes back as HTTP 500, which makes WebClient throw, so a fault fails
            ' the test instead of returning False.
            Dim respuesta As XDocument = XDocument.Parse(cliente.UploadString(SitioFixture.Url & "TelsaLin/AddTask.svc", sobre))
            ' Single throws unless the response holds exactly one AddTaskResult; its text "true"
            ' or "false" becomes the Boolean.
            Return CBool(respuesta.Descendants(XName.Get("AddTaskResult", "http://tempuri.org/")).Single())
        End Using
    End Function

    <Fact>
    Public Sub AñadeLaTareaConFaseExistenteYFallaConFaseDesconocida()
        ' A fresh project and phase, so the tasks read below are only those this test adds.
        Dim faseID As Long = NuevaFase(conexion, NuevoProyecto(conexion)).FaseID
        Assert.True(Llamar(faseID, "Revisar la documentación",
                           "<Observaciones>Pedido por el cliente</Observaciones><FechaFin>2026-03-10T12:30:00</FechaFin>"))
        Assert.True(Llamar(faseID, "Sin opcionales", ""))
        Assert.False(Llamar(999999, "Fase desconocida", ""))

        Using db As New DaltaNoEntities(conexion)
            ' Ordering by TareaID puts the two tasks in the order they were added, so tareas(0) is
            ' the call with the optional elements.
            Dim tareas As List(Of tblTarea) = db.tblTarea.Where(Function(t) t.FaseID = faseID).OrderBy(Function(t) t.TareaID).ToList()
            Assert.Equal(2, tareas.Count)
            Dim t1 As tblTarea = tareas(0)
            Assert.Equal(Admin, t1.RecursoID)
            Assert.Equal("Revisar la documentación", t1.Asunto)
            Assert.Equal("Pedido por el cliente", t1.Observaciones)
            ' The model types these columns as Decimal, so the expected values carry the D suffix.
            Assert.Equal({2D, 5D, 10D}, {t1.PrioridadID, t1.EstadoID, t1.Progreso})
            Assert.Equal(#3/2/2026 9:00:00 AM#, t1.FechaInicio)
            Assert.Equal(#3/9/2026 6:00:00 PM#, t1.FechaPrevisionFin)
            Assert.Equal(#3/10/2026 12:30:00 PM#, t1.FechaFin.Value)
            Assert.Equal("Sin opcionales", tareas(1).Asunto)
            ' Optional elements left out of the envelope are stored as NULL.
            Assert.Null(tareas(1).Observaciones)
            Assert.Null(tareas(1).FechaFin)
            Assert.False(db.tblTarea.Any(Function(t) t.Asunto = "Fase desconocida"))
        End Using
    End Sub

End Class
