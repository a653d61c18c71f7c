Imports System.IO
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Horas
Imports GarviLia.Proyectos
Imports GarviLia.Recursos
Imports GarviLia.Tareas
Imports GarviLia.Tareas.Mail

Public Class TareasTests
    Implements IClassFixture(Of BaseDeDatos)

    Private ReadOnly bd As BaseDeDatos

    Public Sub New(bd As BaseDeDatos)
        Me.bd = bd
    End Sub

    <Fact>
    Public Sub UnaTareaSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorTarea(bd.Conexion)
        Dim tarea = NuevaTarea(bd, NuevaFase(bd, NuevoProyecto(bd)), Admin, "Instalar", #3/2/2026#)
        tarea.Asunto = "Instalar y probar"
        tarea.Progreso = 100
        tarea.Estado = New Estado(7, "Finalizada", "Tarea")
        tarea.FechaFin = #3/5/2026#
        gestor.ModificarTarea(tarea)
        Dim leida = gestor.ObtenerTarea(tarea.TareaID)
        Assert.Equal(("Instalar y probar", 100, "Finalizada", "Normal", "Análisis", "Administrador", #3/9/2026#),
                     (leida.Asunto, leida.Progreso, leida.Estado.Nombre, leida.Prioridad.Nombre, leida.Fase.Nombre, leida.Recurso.Nombre, leida.FechaPrevisionFin))
        Assert.Equal(New Date?(#3/5/2026#), leida.FechaFin)
        gestor.EliminarTarea(leida)
        Assert.ThrowsAny(Of Exception)(Function() gestor.ObtenerTarea(tarea.TareaID))
    End Sub

    <Fact>
    Public Sub LasTareasPendientesDeUnRecursoSonLasAbiertasYDeAltaDeLaMasRecienteALaMasAntigua()
        Dim recurso As New Recurso(Guid.NewGuid(), "11111111H", "Eva", "Ruiz", "", "eva@daltano.local", 20, "CC3333", False)
        Call New GestorRecurso(bd.Conexion).AñadirRecurso(recurso)
        Dim fase = NuevaFase(bd, NuevoProyecto(bd))
        NuevaTarea(bd, fase, recurso.RecursoID, "Antigua", #3/1/2026#)
        NuevaTarea(bd, fase, recurso.RecursoID, "Reciente", #3/9/2026#)
        NuevaTarea(bd, fase, recurso.RecursoID, "Terminada", #3/5/2026#, fin:=#3/6/2026#)
        NuevaTarea(bd, fase, recurso.RecursoID, "De baja", #3/6/2026#, baja:=True)
        NuevaTarea(bd, fase, Admin, "De otro", #3/7/2026#)
        Dim pendientes = New GestorTarea(bd.Conexion).ListarTareasPendientesPorRecurso(recurso.RecursoID)
        Assert.Equal({"Reciente", "Antigua"}, pendientes.Select(Function(t) t.Asunto))
    End Sub

    <Fact>
    Public Sub ElClienteDeCadaProyectoEsElSuyo()
        Dim proyectos = {NuevoProyecto(bd), NuevoProyecto(bd)}
        For Each p In proyectos
            Call New GestorProyecto(bd.Conexion).AsociarRecurso(p.ProyectoID, Admin)
        Next
        Dim gestor As New GestorTarea(bd.Conexion)
        Assert.Equal(proyectos.Select(Function(p) p.Cliente.ClienteID), proyectos.Select(Function(p) gestor.ClienteID(p.ProyectoID)))
    End Sub

    <Fact>
    Public Sub UnaHoraSeAñadeModificaLeeYElimina()
        Dim gestor As New GestorHora(bd.Conexion)
        Dim tarea = NuevaTarea(bd, NuevaFase(bd, NuevoProyecto(bd)), Admin, "Instalar", #3/2/2026#)
        gestor.AñadirHora(New Hora(0, #3/3/2026#, tarea, New Recurso With {.RecursoID = Admin}, 3.5, "Servidor"))
        Dim hora = gestor.ObtenerHora(Consultar(bd, Function(db) db.tblHora.Max(Function(h) h.HoraID)))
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
        Directory.CreateDirectory(carpeta)
        Dim asunto = "Nueva tarea " & Guid.NewGuid().ToString("N")
        Assert.True(New GestorCorreos().Enviar("eva@daltano.local", asunto, "<b>Instalar</b>"))
        Dim correo = Directory.GetFiles(carpeta, "*.eml").Select(AddressOf File.ReadAllText).Single(Function(t) t.Contains(asunto))
        Assert.Matches("(?m)^To: .*eva@daltano\.local", correo)
    End Sub

End Class
