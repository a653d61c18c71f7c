Imports System.Configuration
Imports System.Data.Common
Imports System.Security.Cryptography
Imports System.Text
Imports GarviLia.Definiciones.Clientes
Imports GarviLia.Definiciones.Estados
Imports GarviLia.Definiciones.Prioridades
Imports GarviLia.Proyectos
Imports GarviLia.Proyectos.Fases
Imports GarviLia.Recursos
Imports GarviLia.Tareas

' Filas de partida que las pruebas dan de alta a través de GarviLia, y consultas directas al modelo.
Public Module Datos

    Public ReadOnly Admin As New Guid("3f2504e0-4f89-11d3-9a0c-0305e82c3301")
    Public Const Clave As String = "Clave.2026"

    ' La cuenta de acceso de recurso (usuario, contraseña Clave) con el perfil rol, en la base de DALTANO_DATA.
    Public Sub NuevaCuenta(recurso As Recurso, usuario As String, rol As String)
        Dim hash = Convert.ToBase64String(SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("sal" & Clave)))
        Ejecutar("INSERT INTO aspnet_Users (UserId, UserName, Email, Password, PasswordSalt, CreateDate) VALUES (@p0, @p1, @p2, @p3, 'sal', @p4)",
                 recurso.RecursoID, usuario, recurso.Email, hash, Now.ToString("yyyy-MM-dd HH:mm:ss"))
        Ejecutar("INSERT INTO aspnet_UsersInRoles (UserId, RoleName) VALUES (@p0, @p1)", recurso.RecursoID, rol)
    End Sub

    Private Sub Ejecutar(sql As String, ParamArray valores() As Object)
        Using c As DbConnection = DbProviderFactories.GetFactory("DaltaNo.SqlServer").CreateConnection()
            c.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
            c.Open()
            Using orden As DbCommand = c.CreateCommand()
                orden.CommandText = sql
                For i As Integer = 0 To valores.Length - 1
                    Dim parametro As DbParameter = orden.CreateParameter()
                    parametro.ParameterName = "@p" & i
                    parametro.Value = valores(i)
                    orden.Parameters.Add(parametro)
                Next
                orden.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Un proyecto nuevo, pendiente, de un cliente nuevo.
    Public Function NuevoProyecto(bd As BaseDeDatos) As Proyecto
        Dim cliente As New Cliente(0, "B35000000", "Cliente " & Guid.NewGuid().ToString("N"), False)
        Call New GestorCliente(bd.Conexion).AñadirCliente(cliente)
        Dim proyecto As New Proyecto(0, "Proyecto", New Estado(1, "Pendiente", "Proyecto"), cliente, #1/1/2026#, #6/30/2026#, 1000, #1/2/2026#, False)
        Call New GestorProyecto(bd.Conexion).AñadirProyecto(proyecto)
        Return proyecto
    End Function

    Public Function NuevaFase(bd As BaseDeDatos, proyecto As Proyecto) As Fase
        Dim gestor As New GestorFase(bd.Conexion)
        gestor.AñadirFase(New Fase(0, proyecto.ProyectoID, "Análisis", 40, 1))
        Return gestor.ListarFasesPorProyecto(proyecto.ProyectoID).Last()
    End Function

    Public Function NuevaTarea(bd As BaseDeDatos, fase As Fase, recursoID As Guid, asunto As String, inicio As Date,
                               Optional fin As Date? = Nothing, Optional baja As Boolean = False) As Tarea
        Dim tarea As New Tarea(0, fase, New Recurso With {.RecursoID = recursoID}, asunto, New Prioridad(2, "Normal", 7),
                               New Estado(5, "Pendiente", "Tarea"), 0, inicio, inicio.AddDays(7), baja, "", fin)
        Call New GestorTarea(bd.Conexion).AñadirTarea(tarea)
        Return tarea
    End Function

    Public Function Consultar(Of T)(bd As BaseDeDatos, consulta As Func(Of TeldeTo.DaltaNoEntities, T)) As T
        Using db As New TeldeTo.DaltaNoEntities(bd.Conexion)
            Return consulta(db)
        End Using
    End Function

End Module
