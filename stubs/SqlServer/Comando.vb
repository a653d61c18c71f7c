' Stand-in for SQL Server: the command. Text runs as it is on SQLite; a stored procedure runs the
' definition kept in the table sys_procedures, with the named parameters given and NULL for the rest.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Class Comando
    Inherits DbCommand
    Implements ICloneable

    Private ReadOnly Interno As New SqliteCommand()
    Private oConexion As Conexion
    Private oTransaccion As Transaccion
    Private oProcedimiento As SqliteCommand

    Public Overrides Property CommandText As String
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource
    ' Ordenes de EF: las claves de identidad (Int64 en SQLite) se leen como decimal
    Friend Property ClavesDecimales As Boolean

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return oConexion
        End Get
        Set(value As DbConnection)
            oConexion = CType(value, Conexion)
        End Set
    End Property

    Protected Overrides Property DbTransaction As DbTransaction
        Get
            Return oTransaccion
        End Get
        Set(value As DbTransaction)
            oTransaccion = CType(value, Transaccion)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return Interno.Parameters
        End Get
    End Property

    ''' <summary>
    ''' Cancel does nothing here, whereas SqlCommand.Cancel tries to stop a command that is running.
    ''' </summary>
    Public Overrides Sub Cancel()
    End Sub

    Public Overrides Sub Prepare()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqliteParameter()
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Dim lector = Preparar().ExecuteReader(behavior)
        Return If(ClavesDecimales, New LectorDecimal(lector), CType(lector, DbDataReader))
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Return Preparar().ExecuteNonQuery()
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Return Preparar().ExecuteScalar()
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Dim copia As New Comando() With {.CommandText = CommandText, .CommandType = CommandType, .CommandTimeout = CommandTimeout, .ClavesDecimales = ClavesDecimales}
        For Each p As SqliteParameter In Interno.Parameters
            copia.Interno.Parameters.Add(CType(CType(p, ICloneable).Clone(), SqliteParameter))
        Next
        Return copia
    End Function

    Private Function Preparar() As SqliteCommand
        Interno.Connection = oConexion.Interna
        Interno.Transaction = If(oTransaccion Is Nothing, Nothing, oTransaccion.Interna)
        Interno.CommandTimeout = CommandTimeout
        For Each p As SqliteParameter In Interno.Parameters
            If p.DbType = DbType.DateTime2 OrElse p.DbType = DbType.Date Then p.DbType = DbType.DateTime
        Next
        If CommandType <> CommandType.StoredProcedure Then
            Interno.CommandText = CommandText
            Return Interno
        End If

        ' Procedimiento almacenado: su definicion se guarda en sys_procedures
        Dim nombre = CommandText.Replace("[", "").Replace("]", "")
        nombre = nombre.Substring(nombre.LastIndexOf("."c) + 1)
        Dim definicion As String
        Using lectura As New SqliteCommand("SELECT definition FROM sys_procedures WHERE name = @name", oConexion.Interna)
            lectura.Parameters.AddWithValue("@name", nombre)
            definicion = CStr(lectura.ExecuteScalar())
        End Using
        If definicion Is Nothing Then Throw New DataException("Could not find stored procedure '" & nombre & "'.")

        If oProcedimiento IsNot Nothing Then oProcedimiento.Dispose()
        Dim procedimiento As New SqliteCommand(definicion, oConexion.Interna, Interno.Transaction)
        oProcedimiento = procedimiento
        For Each m As Match In Regex.Matches(definicion, "@(\w+)")
            Dim clave = m.Groups(1).Value
            If procedimiento.Parameters.Contains("@" & clave) Then Continue For
            ' A procedure parameter that no given parameter matches runs with NULL here, whereas
            ' SQL Server uses the procedure's default or fails when the procedure declares none.
            Dim valor As Object = DBNull.Value
            For Each p As SqliteParameter In Interno.Parameters
                If String.Equals(p.ParameterName.TrimStart("@"c, ":"c, "?"c), clave, StringComparison.OrdinalIgnoreCase) Then valor = If(p.Value, DBNull.Value)
            Next
            procedimiento.Parameters.AddWithValue("@" & clave, valor)
        Next
        Return procedimiento
    End Function

    ' The SQLite statements end with the command, so that closing the connection frees the file.
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            Interno.Dispose()
            If oProcedimiento IsNot Nothing Then oProcedimiento.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
