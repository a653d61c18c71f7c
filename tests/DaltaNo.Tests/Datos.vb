Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Definiciones.Prioridades
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Recursos
Imports GarviLia.Tareas

' Filas de partida que las pruebas dan de alta a través de GarviLia (o del sitio, las cuentas de acceso) en la base
' de la cadena de conexión dada, y consultas directas al modelo.
Public Module Datos

    Public ReadOnly Admin As New Guid("3f2504e0-4f89-11d3-9a0c-0305e82c3301")
    Public Const Clave As String = "Clave.2026"

    ' Un recurso con su cuenta de acceso dado de alta como lo da el programa: en la página AddRecurso, como el
    ' administrador. Se llama nombre Prueba, cuesta 20 la hora, su color es CC3333, su nombre de usuario es su
    ' correo, su contraseña Clave y su perfil rol; participa en el proyecto proyectoID, si se da.
    Public Function NuevoUsuario(conexion As String, nombre As String, rol As String, Optional proyectoID As Long? = Nothing) As Recurso
        Dim correo = nombre.ToLower() & Guid.NewGuid().ToString("N").Substring(0, 8) & "@daltano.local"
        Dim nav = New Navegador().Entrar(ruta:="/Pages/Recursos/AddRecurso.aspx")
        nav.Pulsar("ButtonGuardar", "TextBoxDNI", "11111111H", "TextBoxNombre", nombre, "TextBoxApellido1", "Prueba", "TextBoxEmail", correo,
                   "TextBoxCosteHora", "20", "TextBoxColorID", "CC3333", "TextBoxUserName", correo, "DropDownListPerfiles", rol,
                   "TextBoxPassword", Clave, "TextBoxConfirmPassword", Clave)
        Assert.Equal("/Pages/Recursos/Default.aspx", nav.Url.AbsolutePath)
        Dim recurso = New GestorRecurso(conexion).ObtenerRecurso(New Guid(nav.Url.Query.Substring("?new=".Length)))
        If proyectoID.HasValue Then Call New GestorProyecto(conexion).AsociarRecurso(proyectoID.Value, recurso.RecursoID)
        Return recurso
    End Function

    Public Function NuevoCliente(conexion As String) As Cliente
        Dim cliente As New Cliente(0, "B35000000", "Cliente " & Guid.NewGuid().ToString("N"), False)
        Call New GestorCliente(conexion).AñadirCliente(cliente)
        Return cliente
    End Function

    ' Un proyecto nuevo, de 1000, dado de alta el 2/1/2026, del cliente dado o de uno nuevo, y en el que participa
    ' el recurso recursoID, si se da.
    Public Function NuevoProyecto(conexion As String, Optional nombre As String = "Proyecto", Optional estadoID As Long = 2,
                                  Optional inicio As Date = #1/1/2026#, Optional fin As Date = #12/31/2027#,
                                  Optional cliente As Cliente = Nothing, Optional recursoID As Guid? = Nothing) As Proyecto
        Dim gestor As New GestorProyecto(conexion)
        Dim proyecto As New Proyecto(0, nombre, New Estado(estadoID, "", "Proyecto"), If(cliente, NuevoCliente(conexion)), inicio, fin, 1000, #1/2/2026#, False)
        gestor.AñadirProyecto(proyecto)
        If recursoID.HasValue Then gestor.AsociarRecurso(proyecto.ProyectoID, recursoID.Value)
        Return proyecto
    End Function

    Public Function NuevaFase(conexion As String, proyecto As Proyecto) As Fase
        Dim gestor As New GestorFase(conexion)
        gestor.AñadirFase(New Fase(0, proyecto.ProyectoID, "Análisis", 40, 1))
        Return gestor.ListarFasesPorProyecto(proyecto.ProyectoID).Last()
    End Function

    Public Function NuevaTarea(conexion As String, fase As Fase, recursoID As Guid, asunto As String, inicio As Date, Optional estadoID As Long = 5,
                               Optional prioridadID As Long = 2, Optional fin As Date? = Nothing, Optional baja As Boolean = False) As Tarea
        Dim tarea As New Tarea(0, fase, New Recurso With {.RecursoID = recursoID}, asunto, New Prioridad(prioridadID, "", 0),
                               New Estado(estadoID, "", "Tarea"), 0, inicio, inicio.AddDays(7), baja, "", fin)
        Call New GestorTarea(conexion).AñadirTarea(tarea)
        Return tarea
    End Function

    ' Varias personas a la vez: accion(i) para i de 0 a 39, en cuatro hilos.
    Public Sub ALaVez(accion As Action(Of Integer))
        Parallel.For(0, 40, New ParallelOptions With {.MaxDegreeOfParallelism = 4}, accion)
    End Sub

    Public Function Consultar(Of T)(conexion As String, consulta As Func(Of TeldeTo.DaltaNoEntities, T)) As T
        Using db As New TeldeTo.DaltaNoEntities(conexion)
            Return consulta(db)
        End Using
    End Function

End Module
