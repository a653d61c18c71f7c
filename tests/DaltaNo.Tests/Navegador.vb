Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

' A small browser for the WebForms pages: keeps the cookies, and posts the last page's form back as a browser
' would (hidden fields, inputs, selected options, text areas) with the given values. A field, button or event
' target may be named by its whole name or by its last part (the control's ID). It also signs in, and reads
' the rows of the pages' grids.
Public Class Navegador

    Private ReadOnly cookies As New CookieContainer()
    Private Const Limite As String = "----DaltaNoPruebas"
    Private archivo As String()
    Public Property Url As Uri = New Uri(SitioFixture.Url)
    Public Property Html As String = ""
    Public Property Estado As HttpStatusCode

    Public Function Abrir(ruta As String) As String
        Return Pedir(New Uri(Url, ruta), Nothing)
    End Function

    ' Clicks the submit button named boton, after writing the values of campos (name, value, name, value...).
    Public Function Pulsar(boton As String, ParamArray campos() As String) As String
        Dim completo As String = Nombre(boton)
        Dim valor As String = Regex.Match(Html, "name=""" & Regex.Escape(completo) & """[^>]*?value=""([^""]*)""").Groups(1).Value
        Return Enviar(campos, completo, WebUtility.HtmlDecode(valor))
    End Function

    ' Raises __doPostBack(destino, argumento), as LinkButtons, GridView commands and the Calendar do.
    Public Function Evento(destino As String, argumento As String, ParamArray campos() As String) As String
        Return Enviar(campos, "__EVENTTARGET", Nombre(destino), "__EVENTARGUMENT", argumento)
    End Function

    ' Pulsar that also posts a text file (nombre, texto) in the file field campo, as multipart/form-data.
    Public Function Subir(boton As String, campo As String, nombre As String, texto As String, ParamArray campos() As String) As String
        archivo = {campo, nombre, texto}
        Return Pulsar(boton, campos)
    End Function

    ' Signs in as usuario (the administrator unless told) and, if given, opens the page ruta.
    Public Function Entrar(Optional usuario As String = "admin", Optional clave As String = "Admin.2026", Optional ruta As String = Nothing) As Navegador
        Abrir("/Login.aspx")
        Pulsar("LoginButton", "UserName", usuario, "Password", clave)
        If ruta IsNot Nothing Then Abrir(ruta)
        Return Me
    End Function

    ' The data rows (those opening with a plain <td>) of the grid ctl00_MainContent_grid, as HTML.
    Public Function Filas(grid As String) As String()
        Dim tabla = Regex.Match(Html, "<table[^>]*id=""ctl00_MainContent_" & grid & """.*?</table>", RegexOptions.Singleline).Value
        Return Regex.Matches(tabla, "<tr\b[^>]*>\s*<td>.*?</tr>", RegexOptions.Singleline).Cast(Of Match).Select(Function(m) m.Value).ToArray()
    End Function

    ' The texts of the cells, without tags, of each data row of the grid.
    Public Function Celdas(grid As String) As String()()
        Return Filas(grid).Select(Function(f) Regex.Matches(f, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match).
            Select(Function(c) WebUtility.HtmlDecode(Regex.Replace(c.Groups(1).Value, "<[^>]+>", "")).Trim()).ToArray()).ToArray()
    End Function

    ' The only data row of the grid with a cell <td>texto</td>.
    Public Function Fila(grid As String, texto As String) As String
        Return Filas(grid).Single(Function(f) WebUtility.HtmlDecode(f).Contains("<td>" & texto & "</td>"))
    End Function

    ' Clicks the command boton of the grid's row that shows texto.
    Public Sub Comando(grid As String, texto As String, boton As String)
        Evento(Regex.Match(Fila(grid, texto), "__doPostBack\(&#39;([^&]+\$" & boton & ")&#39;").Groups(1).Value, "")
    End Sub

    ' The texts of the page's cells <td>patron...</td>, top to bottom.
    Public Function Columna(patron As String) As String()
        Return Regex.Matches(Html, "<td>(" & patron & "[^<]*)</td>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Private Function Enviar(campos() As String, ParamArray extra() As String) As String
        Dim formulario As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim a As Dictionary(Of String, String) = Atributos(m.Value)
            Dim tipo As String = If(a.ContainsKey("type"), a("type"), "text")
            If Not a.ContainsKey("name") OrElse a.ContainsKey("disabled") OrElse {"submit", "button", "image", "reset"}.Contains(tipo) Then Continue For
            If (tipo = "checkbox" OrElse tipo = "radio") AndAlso Not a.ContainsKey("checked") Then Continue For
            formulario(a("name")) = If(a.ContainsKey("value"), a("value"), If(tipo = "checkbox" OrElse tipo = "radio", "on", ""))
        Next
        For Each m As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            Dim a As Dictionary(Of String, String) = Atributos(m.Groups(1).Value)
            Dim opciones As MatchCollection = Regex.Matches(m.Groups(2).Value, "<option\b[^>]*>")
            Dim elegida = opciones.Cast(Of Match).Select(Function(o) Atributos(o.Value)).OrderBy(Function(o) Not o.ContainsKey("selected")).FirstOrDefault()
            If a.ContainsKey("name") AndAlso Not a.ContainsKey("disabled") AndAlso elegida IsNot Nothing Then formulario(a("name")) = elegida("value")
        Next
        For Each m As Match In Regex.Matches(Html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            Dim a As Dictionary(Of String, String) = Atributos(m.Groups(1).Value)
            If a.ContainsKey("name") Then formulario(a("name")) = WebUtility.HtmlDecode(m.Groups(2).Value.TrimStart(ControlChars.Cr, ControlChars.Lf))
        Next
        For i As Integer = 0 To campos.Length - 2 Step 2
            formulario(Nombre(campos(i))) = campos(i + 1)
        Next
        For i As Integer = 0 To extra.Length - 2 Step 2
            formulario(extra(i)) = extra(i + 1)
        Next
        Dim accion As String = Atributos(Regex.Match(Html, "<form\b[^>]*>").Value)("action")
        Return Pedir(New Uri(Url, accion), String.Join("&", formulario.Select(Function(c) WebUtility.UrlEncode(c.Key) & "=" & WebUtility.UrlEncode(c.Value))))
    End Function

    ' The whole name of a field, button or postback target whose name is corto or ends with "$" & corto.
    Private Function Nombre(corto As String) As String
        For Each m As Match In Regex.Matches(Html, "(?:name=""|__doPostBack\((?:'|&#39;))([^""'&]+)")
            Dim n As String = m.Groups(1).Value
            If n = corto OrElse n.EndsWith("$" & corto) Then Return n
        Next
        Return corto
    End Function

    ' The urlencoded form datos as multipart/form-data, with the file to upload in its field.
    Private Function Multiparte(datos As String) As String
        Dim campo As String = Nombre(archivo(0))
        Dim parte = Function(n As String, cabecera As String, valor As String) "--" & Limite & vbCrLf & "Content-Disposition: form-data; name=""" & n & """" & cabecera & vbCrLf & vbCrLf & valor & vbCrLf
        Dim cuerpo As String = String.Concat(datos.Split("&"c).Select(Function(c) c.Split("="c).Select(AddressOf WebUtility.UrlDecode).ToArray()).
                                             Where(Function(c) c(0) <> campo).Select(Function(c) parte(c(0), "", c(1))))
        cuerpo &= parte(campo, "; filename=""" & archivo(1) & """" & vbCrLf & "Content-Type: text/plain", archivo(2)) & "--" & Limite & "--" & vbCrLf
        archivo = Nothing
        Return cuerpo
    End Function

    Private Shared Function Atributos(etiqueta As String) As Dictionary(Of String, String)
        Dim a As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(etiqueta, "([\w:-]+)=""([^""]*)""")
            a(m.Groups(1).Value.ToLowerInvariant()) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        Return a
    End Function

    Private Function Pedir(direccion As Uri, datos As String) As String
        Dim peticion As HttpWebRequest = WebRequest.Create(direccion)
        peticion.CookieContainer = cookies
        If datos IsNot Nothing Then
            peticion.Method = "POST"
            peticion.ContentType = "application/x-www-form-urlencoded"
            If archivo IsNot Nothing Then
                peticion.ContentType = "multipart/form-data; boundary=" & Limite
                datos = Multiparte(datos)
            End If
            Using escritor As New StreamWriter(peticion.GetRequestStream())
                escritor.Write(datos)
            End Using
        End If
        Dim respuesta As HttpWebResponse
        Try
            respuesta = peticion.GetResponse()
        Catch ex As WebException When ex.Response IsNot Nothing
            respuesta = ex.Response
        End Try
        Using respuesta
            Estado = respuesta.StatusCode
            Url = respuesta.ResponseUri
            Using lector As New StreamReader(respuesta.GetResponseStream(), Text.Encoding.UTF8)
                Html = lector.ReadToEnd()
            End Using
        End Using
        Return Html
    End Function

End Class
