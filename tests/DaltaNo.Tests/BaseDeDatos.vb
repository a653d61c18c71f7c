Imports System.Configuration
Imports System.Data.Common
Imports System.IO

' Una base de datos nueva creada con database/DaltaNo.sql, en su propia carpeta (DALTANO_DATA).
Public Class BaseDeDatos
    Implements IDisposable

    ''' <summary>
    ''' A new GUID gives each instance its own folder, so two databases never share a file.
    ''' </summary>
    Public ReadOnly Carpeta As String = Path.Combine(Path.GetTempPath(), "daltano-bd-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Conexion As String = ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString

    Public Sub New()
        Directory.CreateDirectory(Carpeta)
        ' DALTANO_DATA is set for the whole process before connecting; the connection expands it
        ' in the connection string, so the file is created in Carpeta.
        Environment.SetEnvironmentVariable("DALTANO_DATA", Carpeta)
        Using c As DbConnection = DbProviderFactories.GetFactory("DaltaNo.SqlServer").CreateConnection()
            c.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
            c.Open()
            Using orden As DbCommand = c.CreateCommand()
                ' The whole schema script runs as one command.
                orden.CommandText = File.ReadAllText(Path.Combine(SitioFixture.Raiz(), "database", "DaltaNo.sql"))
                orden.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removes the folder together with the database file inside it.
        Directory.Delete(Carpeta, True)
    End Sub

End Class
