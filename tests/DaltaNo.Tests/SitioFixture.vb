Imports System.Configuration
Imports System.IO

' Starts the site as start.sh does, on its own port and a fresh database, and stops it at the end.
Public Class SitioFixture
    Implements IDisposable

    Public Const Url As String = "http://127.0.0.1:8099/"
    Public ReadOnly datos As String = Path.Combine(Path.GetTempPath(), "daltano-pruebas-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Ejecutar("--background")
    End Sub

    ' The checkout's root, the first folder above the test binaries that holds start.sh.
    Public Shared Function Raiz() As String
        Dim carpeta As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(carpeta, "start.sh"))
            carpeta = Path.GetDirectoryName(carpeta.TrimEnd("/"c))
        End While
        Return carpeta
    End Function

    ' The connection string of the site's database, for GarviLia in the test process (sets DALTANO_DATA).
    Public ReadOnly Property Conexion As String
        Get
            Environment.SetEnvironmentVariable("DALTANO_DATA", datos)
            Return ConfigurationManager.ConnectionStrings("DaltaNoEntities").ConnectionString
        End Get
    End Property

    Private Sub Ejecutar(argumento As String)
        Dim inicio As New ProcessStartInfo("bash", """" & Path.Combine(Raiz(), "start.sh") & """ " & argumento) With {.UseShellExecute = False}
        inicio.EnvironmentVariables("DALTANO_PORT") = "8099"
        inicio.EnvironmentVariables("DALTANO_DATA") = datos
        Using proceso As Process = Process.Start(inicio)
            proceso.WaitForExit()
            If proceso.ExitCode <> 0 Then Throw New Exception("start.sh " & argumento & " terminó con " & proceso.ExitCode)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ejecutar("--stop")
        Directory.Delete(datos, True)
    End Sub

End Class

<CollectionDefinition("Sitio")>
Public Class SitioColeccion
    Implements ICollectionFixture(Of SitioFixture)
End Class
