' Stand-in for SQL Server: the reader of EF's commands. SQLite's identity keys
' (INTEGER PRIMARY KEY) come back as Int64; SQL Server gives the model's decimal(18,0).
Imports System.Collections

Friend Class LectorDecimal
    Inherits DbDataReader

    Private ReadOnly Interno As DbDataReader

    Public Sub New(interno As DbDataReader)
        Me.Interno = interno
    End Sub

    Public Overrides Function GetValue(ordinal As Integer) As Object
        Dim valor = Interno.GetValue(ordinal)
        ' Only GetValue, GetValues, both indexers and GetFieldType turn Int64 into Decimal;
        ' GetInt64, GetDecimal, GetDataTypeName and GetSchemaTable go straight to the SQLite
        ' reader and still see an integer column, unlike a SqlDataReader over a decimal column.
        Return If(TypeOf valor Is Long, CDec(valor), valor)
    End Function

    Public Overrides Function GetValues(values() As Object) As Integer
        Dim n = Math.Min(values.Length, FieldCount)
        For i = 0 To n - 1
            values(i) = GetValue(i)
        Next
        Return n
    End Function

    Public Overrides Function GetFieldType(ordinal As Integer) As Type
        Dim tipo = Interno.GetFieldType(ordinal)
        Return If(tipo Is GetType(Long), GetType(Decimal), tipo)
    End Function

    Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
        Get
            Return GetValue(ordinal)
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(name As String) As Object
        Get
            Return GetValue(GetOrdinal(name))
        End Get
    End Property

    Public Overrides ReadOnly Property Depth As Integer
        Get
            Return Interno.Depth
        End Get
    End Property

    Public Overrides ReadOnly Property FieldCount As Integer
        Get
            Return Interno.FieldCount
        End Get
    End Property

    Public Overrides ReadOnly Property HasRows As Boolean
        Get
            Return Interno.HasRows
        End Get
    End Property

    Public Overrides ReadOnly Property IsClosed As Boolean
        Get
            Return Interno.IsClosed
        End Get
    End Property

    Public Overrides ReadOnly Property RecordsAffected As Integer
        Get
            Return Interno.RecordsAffected
        End Get
    End Property

    Public Overrides Sub Close()
        Interno.Close()
    End Sub

    Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
        Return Interno.GetBoolean(ordinal)
    End Function

    Public Overrides Function GetByte(ordinal As Integer) As Byte
        Return Interno.GetByte(ordinal)
    End Function

    Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
        Return Interno.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function

    Public Overrides Function GetChar(ordinal As Integer) As Char
        Return Interno.GetChar(ordinal)
    End Function

    Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
        Return Interno.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
    End Function

    Public Overrides Function GetDataTypeName(ordinal As Integer) As String
        Return Interno.GetDataTypeName(ordinal)
    End Function

    Public Overrides Function GetDateTime(ordinal As Integer) As Date
        Return Interno.GetDateTime(ordinal)
    End Function

    Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
        Return Interno.GetDecimal(ordinal)
    End Function

    Public Overrides Function GetDouble(ordinal As Integer) As Double
        Return Interno.GetDouble(ordinal)
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator
        Return New DbEnumerator(Me)
    End Function

    Public Overrides Function GetFloat(ordinal As Integer) As Single
        Return Interno.GetFloat(ordinal)
    End Function

    Public Overrides Function GetGuid(ordinal As Integer) As Guid
        Return Interno.GetGuid(ordinal)
    End Function

    Public Overrides Function GetInt16(ordinal As Integer) As Short
        Return Interno.GetInt16(ordinal)
    End Function

    Public Overrides Function GetInt32(ordinal As Integer) As Integer
        Return Interno.GetInt32(ordinal)
    End Function

    Public Overrides Function GetInt64(ordinal As Integer) As Long
        Return Interno.GetInt64(ordinal)
    End Function

    Public Overrides Function GetName(ordinal As Integer) As String
        Return Interno.GetName(ordinal)
    End Function

    Public Overrides Function GetOrdinal(name As String) As Integer
        Return Interno.GetOrdinal(name)
    End Function

    Public Overrides Function GetSchemaTable() As DataTable
        Return Interno.GetSchemaTable()
    End Function

    Public Overrides Function GetString(ordinal As Integer) As String
        Return Interno.GetString(ordinal)
    End Function

    Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
        Return Interno.IsDBNull(ordinal)
    End Function

    Public Overrides Function NextResult() As Boolean
        Return Interno.NextResult()
    End Function

    Public Overrides Function Read() As Boolean
        Return Interno.Read()
    End Function
End Class
