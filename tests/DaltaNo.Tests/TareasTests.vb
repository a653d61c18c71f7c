Imports System.Configuration
Imports System.Data.Common
Imports System.IO
Imports System.Threading
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Horas
Imports GarviLia.Proyectos
Imports GarviLia.Recursos
Imports GarviLia.Tareas
Imports GarviLia.Tareas.Mail

''' <summary>
''' xUnit gives all tests of this class one shared BaseDeDatos instance.
''' </summary>
Public Class TareasTests
    Implements IClassFixture(Of BaseDeDatos)

    Private ReadOnly conexion As String

    Public Sub New(bd As BaseDeDatos)
        conexion = bd.Conexion
    End Sub

    <Fact>
    Public Sub UnaTareaSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorTarea(conexion)
        Dim tarea = NuevaTarea(conexion, NuevaFase(conexion, NuevoProyecto(conexion)), Admin, "Instalar", #3/2/2026#)
        tarea.Asunto = "Instalar y probar"
        tarea.Progreso = 100
        ' State 7 is the one named "Finalizada".
        tarea.Estado = New Estado(7, "Finalizada", "Tarea")
        tarea.FechaFin = #3/5/2026#
        gestor.ModificarTarea(tarea)
        Dim leida = gestor.ObtenerTarea(tarea.TareaID)
        ' The expected prevision end is seven days after the start given to NuevaTarea. Priority
        ' "Normal" and phase "Análisis" come from what the helpers set up, since the test never
        ' changes them.
        Assert.Equal(("Instalar y probar", 100, "Finalizada", "Normal", "Análisis", "Administrador", #3/9/2026#),
                     (leida.Asunto, leida.Progreso, leida.Estado.Nombre, leida.Prioridad.Nombre, leida.Fase.Nombre, leida.Recurso.Nombre, leida.FechaPrevisionFin))
        ' FechaFin is nullable, so it is compared against a Date? holding the end date that was
        ' set.
        Assert.Equal(New Date?(#3/5/2026#), leida.FechaFin)
        gestor.EliminarTarea(leida)
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerTarea(tarea.TareaID))
        ' Dadas de alta a la vez, cada tarea recibe su propio ID
        ALaVez(Sub(i) Assert.Equal("A la vez " & i, gestor.ObtenerTarea(NuevaTarea(conexion, leida.Fase, Admin, "A la vez " & i, #3/2/2026#).TareaID).Asunto))
    End Sub

    <Fact>
    Public Sub LasTareasPendientesDeUnRecursoSonLasAbiertasYDeAltaDeLaMasRecienteALaMasAntigua()
        ' This is a fresh resource, so only the tasks made below belong to it.
        Dim recurso As New Recurso(Guid.NewGuid(), "11111111H", "Eva", "Ruiz", "", "eva@daltano.local", 20, "CC3333", False)
        Call New GestorRecurso(conexion).AñadirRecurso(recurso)
        Dim fase = NuevaFase(conexion, NuevoProyecto(conexion))
        NuevaTarea(conexion, fase, recurso.RecursoID, "Antigua", #3/1/2026#)
        NuevaTarea(conexion, fase, recurso.RecursoID, "Reciente", #3/9/2026#)
        NuevaTarea(conexion, fase, recurso.RecursoID, "Terminada", #3/5/2026#, fin:=#3/6/2026#)
        NuevaTarea(conexion, fase, recurso.RecursoID, "De baja", #3/6/2026#, baja:=True)
        NuevaTarea(conexion, fase, Admin, "De otro", #3/7/2026#)
        Dim pendientes = New GestorTarea(conexion).ListarTareasPendientesPorRecurso(recurso.RecursoID)
        ' Only open, active tasks of this resource count, newest start first. Terminada is left
        ' out by its end date, De baja by IsBaja, and De otro by its resource.
        Assert.Equal({"Reciente", "Antigua"}, pendientes.Select(Function(t) t.Asunto))
    End Sub

    ' Varias personas a la vez: con una lectura abierta en una conexión y otra conexión confirmando una escritura, las
    ' tareas pendientes se leen en el momento, y la escritura queda guardada.
    <Fact>
    Public Sub LasTareasPendientesSeLeenMientrasOtraConexionConfirmaUnaEscritura()
        Dim recurso As New Recurso(Guid.NewGuid(), "11111111H", "Ana", "Gil", "", "ana@daltano.local", 20, "CC3333", False)
        Call New GestorRecurso(conexion).AñadirRecurso(recurso)
        Dim fase = NuevaFase(conexion, NuevoProyecto(conexion))
        For Each asunto In {"Primera", "Segunda", "Tercera"}
            NuevaTarea(conexion, fase, recurso.RecursoID, asunto, #3/1/2026#)
        Next
        ' Raw connections go through the "DaltaNo.SqlServer" provider with the DaltaNoReporting
        ' string, apart from GarviLia's own connection.
        Dim abrir = Function()
                        Dim c As DbConnection = DbProviderFactories.GetFactory("DaltaNo.SqlServer").CreateConnection()
                        c.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
                        c.Open()
                        Return c
                    End Function
        Using lectura = abrir(), escritura = abrir(), consulta = lectura.CreateCommand(), orden = escritura.CreateCommand()
            consulta.CommandText = "SELECT Asunto FROM tblTarea"
            Using lector = consulta.ExecuteReader()
                ' One row is read and the reader is left open, so a read is in progress on lectura
                ' for the rest of the block.
                lector.Read()
                orden.Transaction = escritura.BeginTransaction()
                orden.CommandText = "UPDATE tblTarea SET Observaciones = @p0 WHERE FaseID = @p1"
                For Each valor In {"Revisada", CObj(fase.FaseID)}
                    Dim parametro = orden.CreateParameter()
                    ' Parameters are named by position, @p0 then @p1, to match the text of the
                    ' UPDATE.
                    parametro.ParameterName = "@p" & orden.Parameters.Count
                    parametro.Value = valor
                    orden.Parameters.Add(parametro)
                Next
                ' The UPDATE runs inside the open transaction on the second connection and marks
                ' all three tasks of the phase.
                orden.ExecuteNonQuery()
                Dim confirmar = Task.Run(Sub() orden.Transaction.Commit())
                ' The commit runs on another thread. The pause lets it get under way before the
                ' listing starts.
                Thread.Sleep(200)
                Dim reloj = Stopwatch.StartNew()
                Dim pendientes = New GestorTarea(conexion).ListarTareasPendientesPorRecurso(recurso.RecursoID)
                ' The listing must answer within two seconds, without waiting on the open reader
                ' or the commit.
                Assert.InRange(reloj.ElapsedMilliseconds, 0, 2000)
                ' The names are sorted before comparing, because this test does not check their
                ' order.
                Assert.Equal({"Primera", "Segunda", "Tercera"}, pendientes.Select(Function(t) t.Asunto).OrderBy(Function(a) a))
                ' The commit itself must also finish within two seconds.
                Assert.True(confirmar.Wait(2000))
            End Using
        End Using
        ' With both connections closed, all three rows hold the committed Observaciones, so the
        ' write was kept.
        Assert.Equal(3, Consultar(conexion, Function(db) db.tblTarea.Count(Function(t) t.FaseID = fase.FaseID AndAlso t.Observaciones = "Revisada")))
    End Sub

    <Fact>
    Public Sub ElClienteDeCadaProyectoEsElSuyo()
        Dim proyectos = {NuevoProyecto(conexion), NuevoProyecto(conexion)}
        For Each p In proyectos
            ' Admin is associated with each project before the client lookup.
            Call New GestorProyecto(conexion).AsociarRecurso(p.ProyectoID, Admin)
        Next
        Dim gestor As New GestorTarea(conexion)
        ' Each project was made with its own client, and ClienteID must return that client for
        ' each project ID.
        Assert.Equal(proyectos.Select(Function(p) p.Cliente.ClienteID), proyectos.Select(Function(p) gestor.ClienteID(p.ProyectoID)))
    End Sub

    <Fact>
    Public Sub UnaHoraSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorHora(conexion)
        Dim tarea = NuevaTarea(conexion, NuevaFase(conexion, NuevoProyecto(conexion)), Admin, "Instalar", #3/2/2026#)
        gestor.AñadirHora(New Hora(0, #3/3/2026#, tarea, New Recurso With {.RecursoID = Admin}, 3.5, "Servidor"))
        ' AñadirHora hands back no ID, so the new hour is found as the highest HoraID in tblHora.
        Dim hora = gestor.ObtenerHora(Consultar(conexion, Function(db) db.tblHora.Max(Function(h) h.HoraID)))
        hora.Horas = 4.25
        gestor.ModificarHora(hora)
        Dim leida = gestor.ObtenerHora(hora.HoraID)
        Assert.Equal((#3/3/2026#, "Instalar", "Administrador", 4.25, "Servidor"), (leida.Fecha, leida.Tarea.Asunto, leida.Recurso.Nombre, leida.Horas, leida.Observaciones))
        gestor.EliminarHora(leida)
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerHora(hora.HoraID))
    End Sub

    <Fact>
    Public Sub EnviarDejaElCorreoEnLaCarpetaDeRecogida()
        Const carpeta = "/tmp/daltano-pruebas-correo"
        ' The folder is created beforehand so the mail has somewhere to be written.
        Directory.CreateDirectory(carpeta)
        ' A Guid in the subject makes the mail from this run the only file matching it.
        Dim asunto = "Nueva tarea " & Guid.NewGuid().ToString("N")
        Assert.True(New GestorCorreos().Enviar("eva@daltano.local", asunto, "<b>Instalar</b>"))
        Dim correo = Directory.GetFiles(carpeta, "*.eml").Select(AddressOf File.ReadAllText).Single(Function(t) t.Contains(asunto))
        ' The To header must hold the address the mail was sent to.
        Assert.Matches("(?m)^To: .*eva@daltano\.local", correo)
    End Sub

End Class
