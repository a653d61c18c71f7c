' Stand-in for the SQL membership and role providers: runs their SQL on the site's database through
' the ADO.NET provider "DaltaNo.SqlServer" (the SQL Server stand-in).
Friend Class BaseDatos

    Private ReadOnly cadena As String

    Public Sub New(config As Specialized.NameValueCollection)
        cadena = ConfigurationManager.ConnectionStrings(config("connectionStringName")).ConnectionString
    End Sub

    ' Runs sql with the parameters @p0, @p1... and hands each row to leer; returns the rows changed.
    Public Function Ejecutar(sql As String, leer As Action(Of DbDataReader), ParamArray valores() As Object) As Integer
        Dim fabrica As DbProviderFactory = DbProviderFactories.GetFactory("DaltaNo.SqlServer")
        Using conexion As DbConnection = fabrica.CreateConnection()
            conexion.ConnectionString = cadena
            conexion.Open()
            Using comando As DbCommand = conexion.CreateCommand()
                comando.CommandText = sql
                For i As Integer = 0 To valores.Length - 1
                    Dim p As DbParameter = comando.CreateParameter()
                    p.ParameterName = "@p" & i
                    p.Value = If(valores(i), DBNull.Value)
                    comando.Parameters.Add(p)
                Next
                If leer Is Nothing Then Return comando.ExecuteNonQuery()
                Using lector As DbDataReader = comando.ExecuteReader()
                    While lector.Read()
                        leer(lector)
                    End While
                End Using
                Return 0
            End Using
        End Using
    End Function

    Public Function Lista(sql As String, ParamArray valores() As Object) As String()
        Dim filas As New List(Of String)
        Ejecutar(sql, Sub(l) filas.Add(l.GetString(0)), valores)
        Return filas.ToArray()
    End Function

End Class
