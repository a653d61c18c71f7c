' Stand-in for SQL Server: the connection, a SQLite connection with SQL Server's foreign keys enforced. The
' database runs in write-ahead-log mode, so that readers do not wait for a writer, nor a writer for readers.
' It takes no part in ambient System.Transactions transactions (the program uses none): a thread of Mono's
' web server can carry a stale one, whose BEGIN IMMEDIATE nobody would end.
Imports Mono.Data.Sqlite

Public Class Conexion
    Inherits DbConnection

    Friend ReadOnly Interna As New SqliteConnection()
    Private sCadena As String

    Public Overrides Property ConnectionString As String
        Get
            Return sCadena
        End Get
        Set(value As String)
            sCadena = value
            Interna.ConnectionString = Environment.ExpandEnvironmentVariables(If(value, "")) & ";Journal Mode=WAL;Enlist=False"
        End Set
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return Interna.Database
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return Interna.DataSource
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return "10.00.0000"
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return Interna.State
        End Get
    End Property

    Protected Overrides ReadOnly Property DbProviderFactory As DbProviderFactory
        Get
            Return SqlServerFactory.Instance
        End Get
    End Property

    Public Overrides Sub Open()
        Interna.Open()
        Using c = Interna.CreateCommand()
            c.CommandText = "PRAGMA foreign_keys = ON; PRAGMA busy_timeout = 10000;"
            c.ExecuteNonQuery()
        End Using
    End Sub

    Public Overrides Sub Close()
        Interna.Close()
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return New Transaccion(Me, Interna.BeginTransaction())
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New Comando() With {.Connection = Me}
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Interna.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class

Public Class Transaccion
    Inherits DbTransaction

    Private ReadOnly oConexion As Conexion
    Friend ReadOnly Interna As SqliteTransaction

    Public Sub New(conexion As Conexion, interna As SqliteTransaction)
        oConexion = conexion
        Me.Interna = interna
    End Sub

    Protected Overrides ReadOnly Property DbConnection As DbConnection
        Get
            Return oConexion
        End Get
    End Property

    Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
        Get
            Return Interna.IsolationLevel
        End Get
    End Property

    Public Overrides Sub Commit()
        Interna.Commit()
    End Sub

    Public Overrides Sub Rollback()
        Interna.Rollback()
    End Sub

    ' A transaction disposed before its Commit is rolled back.
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Interna.Dispose()
        MyBase.Dispose(disposing)
    End Sub
End Class
