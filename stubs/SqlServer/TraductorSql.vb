' Stand-in for SQL Server: rewrites the T-SQL that EF4's SQL Server provider writes into SQLite's
' dialect (insert/delete forms, schema prefix, N'' literals, TOP, identity and row count functions,
' string functions).
Imports System.Text
Imports System.Text.RegularExpressions

Public Module TraductorSql

    Public Function Traducir(tsql As String) As String
        Dim s = tsql.Replace("[dbo].", "")
        s = Regex.Replace(s, "^insert\s", "insert into ", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
        s = Regex.Replace(s, "^delete\s", "delete from ", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
        ' Las sentencias que EF separa con saltos de linea
        s = Regex.Replace(s, "\r?\n(select|update|insert|delete)\b", ";" & vbLf & "$1", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "\bN'", "'")
        ' Concatenacion de cadenas: un + junto a un literal de texto
        s = Regex.Replace(s, "('(?:[^']|'')*')\s*\+", "$1 ||")
        s = Regex.Replace(s, "\+\s*('(?:[^']|'')*')", "|| $1")
        s = Regex.Replace(s, "scope_identity\(\)", "last_insert_rowid()", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "@@ROWCOUNT", "changes()", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "\bCOUNT_BIG\(", "COUNT(", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "\bLEN\(", "length(", RegexOptions.IgnoreCase)
        s = Regex.Replace(s, "\bSUBSTRING\(", "substr(", RegexOptions.IgnoreCase)
        ' Only these six DATEPART parts are rewritten; any other part stays as T-SQL.
        Dim m = Regex.Match(s, "\bDATEPART\s*\(\s*(year|month|day|hour|minute|second)\s*,", RegexOptions.IgnoreCase)
        While m.Success
            Dim fin = FinDeNivel(s, m.Index + m.Length)
            s = s.Substring(0, m.Index) & "CAST(strftime('" & Formato(m.Groups(1).Value) & "'," & s.Substring(m.Index + m.Length, fin - m.Index - m.Length) & ") AS int" & s.Substring(fin)
            m = Regex.Match(s, "\bDATEPART\s*\(\s*(year|month|day|hour|minute|second)\s*,", RegexOptions.IgnoreCase)
        End While
        Return Limites(s)
    End Function

    Private Function Formato(parte As String) As String
        Select Case parte.ToLowerInvariant()
            Case "year" : Return "%Y"
            Case "month" : Return "%m"
            Case "day" : Return "%d"
            Case "hour" : Return "%H"
            Case "minute" : Return "%M"
            Case Else : Return "%S"
        End Select
    End Function

    ''' <summary>SELECT TOP (n) ... becomes SELECT ... LIMIT n at the end of that SELECT's level.</summary>
    Private Function Limites(s As String) As String
        Dim m = Regex.Match(s, "\bSELECT\s+TOP\s*\((\d+|@\w+)\)\s*", RegexOptions.IgnoreCase)
        While m.Success
            Dim fin = FinDeNivel(s, m.Index + m.Length)
            s = s.Substring(0, fin) & " LIMIT " & m.Groups(1).Value & s.Substring(fin)
            s = s.Substring(0, m.Index) & "SELECT " & s.Substring(m.Index + m.Length)
            m = Regex.Match(s, "\bSELECT\s+TOP\s*\((\d+|@\w+)\)\s*", RegexOptions.IgnoreCase)
        End While
        Return s
    End Function

    Private Function FinDeNivel(s As String, desde As Integer) As Integer
        Dim nivel = 0
        Dim i = desde
        While i < s.Length
            Select Case s(i)
                Case "'"c
                    i = s.IndexOf("'"c, i + 1)
                    If i < 0 Then Return s.Length
                Case "("c
                    nivel += 1
                Case ")"c
                    If nivel = 0 Then Return i
                    nivel -= 1
                Case ";"c
                    If nivel = 0 Then Return i
            End Select
            i += 1
        End While
        Return s.Length
    End Function
End Module
