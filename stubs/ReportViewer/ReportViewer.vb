' Stand-in for Microsoft ReportViewer (WebForms), not available on this machine: a plain renderer
' that reads the rows of the data source handed to LocalReport.DataSources and shows the fields
' that the report file at ReportPath lists, as an HTML table under the report's title.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Configuration
Imports System.IO
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Xml.Linq

Namespace Microsoft.Reporting.WebForms

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collections.ObjectModel.Collection(Of ReportDataSource)

        Default Public Overloads ReadOnly Property Item(name As String) As ReportDataSource
            Get
                Dim found = Me.FirstOrDefault(Function(d) d.Name = name)
                If found Is Nothing Then
                    found = New ReportDataSource With {.Name = name}
                    Add(found)
                End If
                Return found
            End Get
        End Property
    End Class

    Public Class LocalReport
        Private ReadOnly _dataSources As New ReportDataSourceCollection()
        Public Property ReportPath As String

        Public ReadOnly Property DataSources As ReportDataSourceCollection
            Get
                Return _dataSources
            End Get
        End Property

        Public Sub Refresh()
        End Sub
    End Class

    Public Class ReportViewer
        Inherits WebControl

        Private ReadOnly _localReport As New LocalReport()

        Public ReadOnly Property LocalReport As LocalReport
            Get
                Return _localReport
            End Get
        End Property

        Protected Overrides ReadOnly Property TagKey As HtmlTextWriterTag
            Get
                Return HtmlTextWriterTag.Div
            End Get
        End Property

        ' The report file names the title (its first Textbox, else the file's name) and the fields of
        ' the data set ReportingDS; the rows come from the data source handed to that name.
        Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
            Dim origen = TryCast(LocalReport.DataSources("ReportingDS").Value, IDataSource)
            If origen Is Nothing OrElse String.IsNullOrEmpty(LocalReport.ReportPath) Then Return
            Dim ruta = Path.Combine(HttpRuntime.AppDomainAppPath, LocalReport.ReportPath.Replace("\"c, "/"c))
            Dim informe = XDocument.Load(ruta).Descendants()
            Dim titulo = informe.Where(Function(x) x.Name.LocalName = "Textbox").SelectMany(Function(x) x.Elements()).FirstOrDefault(Function(x) x.Name.LocalName = "Value")
            Dim conjunto = informe.First(Function(x) x.Name.LocalName = "DataSet" AndAlso CStr(x.Attribute("Name")) = "ReportingDS")
            Dim campos = conjunto.Descendants().Where(Function(x) x.Name.LocalName = "Field").Select(Function(x) New With {
                .Nombre = CStr(x.Attribute("Name")), .Dato = x.Elements().First(Function(d) d.Name.LocalName = "DataField").Value}).ToList()

            ' Without a provider name, SqlDataSource would use SqlClient: take the one its connection string is
            ' registered with. The rows are read straight from the command (that provider has no data adapter).
            Dim sql = TryCast(origen, SqlDataSource)
            If sql IsNot Nothing Then
                If String.IsNullOrEmpty(sql.ProviderName) Then sql.ProviderName = ConfigurationManager.ConnectionStrings.Cast(Of ConnectionStringSettings)().First(Function(c) c.ConnectionString = sql.ConnectionString).ProviderName
                sql.DataSourceMode = SqlDataSourceMode.DataReader
                ' Mono leaves the value of a DbType.Guid parameter as text: the provider gets the Guid.
                AddHandler sql.Selecting, Sub(s, e)
                                              For Each p As Common.DbParameter In e.Command.Parameters
                                                  If TypeOf p.Value Is String AndAlso sql.SelectParameters.Cast(Of Parameter)().Any(Function(q) q.Name = p.ParameterName AndAlso q.DbType = Data.DbType.Guid) Then p.Value = New Guid(CStr(p.Value))
                                              Next
                                          End Sub
            End If
            Dim filas As IEnumerable = Nothing
            origen.GetView("").Select(DataSourceSelectArguments.Empty, Sub(datos) filas = datos)

            ' The rows are read to the end of the table; the reader and its connection close even if that fails.
            Try
                writer.RenderBeginTag(HtmlTextWriterTag.H2)
                writer.WriteEncodedText(If(titulo IsNot Nothing, titulo.Value, Path.GetFileNameWithoutExtension(ruta)))
                writer.RenderEndTag()
                writer.AddAttribute(HtmlTextWriterAttribute.Class, "informe")
                writer.RenderBeginTag(HtmlTextWriterTag.Table)
                writer.RenderBeginTag(HtmlTextWriterTag.Tr)
                For Each campo In campos
                    writer.RenderBeginTag(HtmlTextWriterTag.Th)
                    writer.WriteEncodedText(campo.Nombre)
                    writer.RenderEndTag()
                Next
                writer.RenderEndTag()
                For Each fila In If(filas, New Object() {})
                    writer.RenderBeginTag(HtmlTextWriterTag.Tr)
                    For Each campo In campos
                        Dim valor = DataBinder.Eval(fila, campo.Dato)
                        writer.RenderBeginTag(HtmlTextWriterTag.Td)
                        writer.WriteEncodedText(If(TypeOf valor Is Date AndAlso CDate(valor).TimeOfDay = TimeSpan.Zero, CDate(valor).ToShortDateString(), Convert.ToString(valor)))
                        writer.RenderEndTag()
                    Next
                    writer.RenderEndTag()
                Next
                writer.RenderEndTag()
            Finally
                If TypeOf filas Is IDisposable Then CType(filas, IDisposable).Dispose()
            End Try
        End Sub
    End Class

End Namespace
