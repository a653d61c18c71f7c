' Stand-in for SQL Server: EF4 provider services. Mono's SQL Server provider services write the T-SQL
' and its parameters from the command tree; TraductorSql turns that T-SQL into SQLite's dialect.
Imports System.Data.Common.CommandTrees
Imports System.Reflection
Imports Mono.Data.Sqlite

Public NotInheritable Class ServiciosEF
    Inherits DbProviderServices

    Public Shared ReadOnly Instance As New ServiciosEF()

    Private Shared ReadOnly ServiciosSql As DbProviderServices = CType(
        Type.GetType("System.Data.SqlClient.SqlProviderServices, System.Data.Entity, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089", True) _
            .GetField("Instance", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Nothing), DbProviderServices)

    Protected Overrides Function GetDbProviderManifestToken(connection As DbConnection) As String
        ' The token is "2008" for every connection here, whereas SqlProviderServices reads it from
        ' the server's version.
        Return "2008"
    End Function

    Protected Overrides Function GetDbProviderManifest(manifestToken As String) As DbProviderManifest
        Return ServiciosSql.GetProviderManifest(manifestToken)
    End Function

    Protected Overrides Function CreateDbCommandDefinition(providerManifest As DbProviderManifest, commandTree As DbCommandTree) As DbCommandDefinition
        Dim sql = ServiciosSql.CreateCommandDefinition(commandTree).CreateCommand()
        Dim prototipo As New Comando() With {.CommandText = TraductorSql.Traducir(sql.CommandText), .ClavesDecimales = True}
        For Each p As DbParameter In sql.Parameters
            prototipo.Parameters.Add(New SqliteParameter(p.ParameterName, If(p.DbType = DbType.DateTime2, DbType.DateTime, p.DbType)) With {
                .Direction = p.Direction, .IsNullable = p.IsNullable, .Value = p.Value})
        Next
        Return New DefinicionComando(prototipo)
    End Function

    Private Class DefinicionComando
        Inherits DbCommandDefinition

        Public Sub New(prototipo As DbCommand)
            MyBase.New(prototipo)
        End Sub
    End Class
End Class
