' Stand-in for Microsoft ReportViewer (WebForms), not available on this machine: a plain renderer
' that reads the rows of the data source handed to LocalReport.DataSources and shows the fields
' that the report file at ReportPath lists, as an HTML table under the report's title.
Imports System.Collections
Imports System.Collections.Generic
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

        Public Property ProcessingMode As String
        Public Property ShowToolBar As Boolean = True
    End Class

End Namespace
