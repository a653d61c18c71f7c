' Stand-in for SQL Server (not available on this machine): an ADO.NET provider, invariant name
' DaltaNo.SqlServer, over one SQLite file through Mono.Data.Sqlite, with EF4 provider services that
' take the T-SQL of Mono's SQL Server provider services and rewrite it for SQLite. The connection
' string is SQLite's; environment variables in it (%DALTANO_DATA%) are expanded.
Imports Mono.Data.Sqlite

Public NotInheritable Class SqlServerFactory
    Inherits DbProviderFactory
    Implements IServiceProvider

    Public Shared ReadOnly Instance As New SqlServerFactory()

    Shared Sub New()
        ' Lo que falta en el System.Data.Entity de Mono se sirve desde los recursos de este ensamblado.
        AddHandler AppDomain.CurrentDomain.ResourceResolve,
            Function(sender, args)
                Dim propio = GetType(SqlServerFactory).Assembly
                Return If(Array.IndexOf(propio.GetManifestResourceNames(), args.Name) >= 0, propio, Nothing)
            End Function
    End Sub

    Public Overrides Function CreateConnection() As DbConnection
        Return New Conexion()
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New Comando()
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New SqliteParameter()
    End Function

    Public Function GetService(serviceType As Type) As Object Implements IServiceProvider.GetService
        Return If(serviceType Is GetType(DbProviderServices), ServiciosEF.Instance, Nothing)
    End Function
End Class
