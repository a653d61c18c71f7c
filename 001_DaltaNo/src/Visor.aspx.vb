Imports System.Web.UI.WebControls
Imports Microsoft.Reporting.WebForms
Imports System.Web.UI
Imports GarviLia
Imports System.Data
Imports System.Configuration

''' <summary>
''' Serves a report viewer page that picks a local RDL report and a stored procedure from the "List"
''' query-string value and feeds the report from a SqlDataSource built at run time. Page_Init copies
''' the signed-in user's RecursoID from the CurrentUser session object into its own session key, and
''' Page_Load acts only when that key is set, so Init must succeed first. Each report branch repeats
''' the same steps: create the data source, add parameters taken from the query string, bind it to
''' the viewer's "ReportingDS" slot, set the report path and refresh. The list-style branches also
''' pass the user's RecursoID, so their output depends on who is signed in.
''' </summary>
Public Class Visor
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Holds the data source built for the current request. Each branch of Page_Load replaces it
    ''' with a new instance, so nothing carries over between report types.
    ''' </summary>
    Dim oDataSource As SqlDataSource

    ''' <summary>
    ''' Runs before Load, so Session("RecursoID") is already updated by the time Page_Load tests it.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init

        Try
            ' When CurrentUser is missing, the cast gives Nothing and reading RecursoID throws.
            ' The catch below then shows the error, and RecursoID is left unset, or keeps any
            ' value stored by an earlier request.
            Session("RecursoID") = CType(Session("CurrentUser"), GarviLia.Recursos.Recurso).RecursoID
        Catch ex As Exception
            ' Sends the exception's type name and message to the MsgBoxExcepcion control on the
            ' page, then opens its modal popup so the error shows instead of an error page.
            CType(FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoCabecera = ex.GetType.ToString
            CType(FindControl("MsgBoxExcepcion"), MsgBoxException).cTextoExcepcion = ex.Message
            CType(FindControl("MsgBoxExcepcion").FindControl("ModalPopupExtenderPanel"), AjaxControlToolkit.ModalPopupExtender).Show()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the report only on the first GET and only when a RecursoID is in session. A List
    ''' value that matches no Case leaves the viewer without a data source or report path.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Page.IsPostBack AndAlso Not IsNothing(Session("RecursoID")) Then

            ' The List value picks the stored procedure, the RDL file and which query-string
            ' filters are read. Values are case-sensitive string matches.
            Select Case Request.QueryString("List")
                Case "FichaProyecto"
                    ' Every branch gives the data source the same ID and connection string,
                    ' "DaltaNoReporting" from configuration, and calls the stored procedure by
                    ' name rather than running inline SQL.
                    oDataSource = New SqlDataSource()
                    oDataSource.ID = "SQLDataSourceReports"
                    oDataSource.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
                    oDataSource.SelectCommandType = SqlDataSourceCommandType.StoredProcedure
                    oDataSource.SelectCommand = "spFichaProyectos"
                    ' ProyectoID is added here without a presence check, so the procedure always
                    ' gets a ProyectoID parameter, typed Int32, even when the query string has
                    ' none.
                    oDataSource.SelectParameters.Add("ProyectoID", TypeCode.Int32, Request.QueryString("ProyectoID"))
                    oDataSource.DataBind()
                    ' The viewer must already define a report data source named "ReportingDS". Its
                    ' value is swapped for the data source built here, and the RDL's dataset is
                    ' expected to read from that name.
                    ReportViewer.LocalReport.DataSources("ReportingDS").Value = oDataSource
                    ' The path is relative, so it is resolved against the application's folder,
                    ' not the folder of this page.
                    ReportViewer.LocalReport.ReportPath = "Pages\Reporting\rdl\FichaProyectos.rdl"
                    ' Refresh makes the viewer render with the new data source and path set above.
                    ReportViewer.LocalReport.Refresh()
                Case "Cumplimiento"
                    ' Same steps as FichaProyecto, but with a different procedure and report file,
                    ' and ProyectoID is again always sent.
                    oDataSource = New SqlDataSource()
                    oDataSource.ID = "SQLDataSourceReports"
                    oDataSource.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
                    oDataSource.SelectCommandType = SqlDataSourceCommandType.StoredProcedure
                    oDataSource.SelectCommand = "spCumplimientoProyectos"
                    oDataSource.SelectParameters.Add("ProyectoID", TypeCode.Int32, Request.QueryString("ProyectoID"))
                    oDataSource.DataBind()
                    ReportViewer.LocalReport.DataSources("ReportingDS").Value = oDataSource
                    ReportViewer.LocalReport.ReportPath = "Pages\Reporting\rdl\GraficoCumplimiento.rdl"
                    ReportViewer.LocalReport.Refresh()
                Case "ListaDocumentos"
                    ' Single-project branch, built like FichaProyecto, that lists the project's
                    ' documents.
                    oDataSource = New SqlDataSource()
                    oDataSource.ID = "SQLDataSourceReports"
                    oDataSource.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
                    oDataSource.SelectCommandType = SqlDataSourceCommandType.StoredProcedure
                    oDataSource.SelectCommand = "spListaDocumentosProyectos"
                    oDataSource.SelectParameters.Add("ProyectoID", TypeCode.Int32, Request.QueryString("ProyectoID"))
                    oDataSource.DataBind()
                    ReportViewer.LocalReport.DataSources("ReportingDS").Value = oDataSource
                    ReportViewer.LocalReport.ReportPath = "Pages\Reporting\rdl\ListaDocumentosProyectos.rdl"
                    ReportViewer.LocalReport.Refresh()
                Case "ListaProyectos"
                    ' Filtered list of projects. Each filter key is sent only when it appears in
                    ' the query string, so an absent key means the parameter is not passed at all.
                    oDataSource = New SqlDataSource()
                    oDataSource.ID = "SQLDataSourceReports"
                    oDataSource.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
                    oDataSource.SelectCommandType = SqlDataSourceCommandType.StoredProcedure
                    oDataSource.SelectCommand = "spListaProyectos"
                    ' IsNothing catches only a missing key. A key that is present but empty, such
                    ' as "ProyectoID=", still adds the parameter.
                    If Not IsNothing(Request.QueryString("ProyectoID")) Then
                        oDataSource.SelectParameters.Add("ProyectoID", TypeCode.Int32, Request.QueryString("ProyectoID"))
                    End If
                    ' Date bounds come in pairs (Desde and Hasta) for start, end and closing
                    ' dates. Each bound is added on its own, so a range may be open on one side.
                    If Not IsNothing(Request.QueryString("FechaInicioDesde")) Then
                        oDataSource.SelectParameters.Add("FechaInicioDesde", TypeCode.DateTime, Request.QueryString("FechaInicioDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaInicioHasta")) Then
                        oDataSource.SelectParameters.Add("FechaInicioHasta", TypeCode.DateTime, Request.QueryString("FechaInicioHasta"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaFinDesde")) Then
                        oDataSource.SelectParameters.Add("FechaFinDesde", TypeCode.DateTime, Request.QueryString("FechaFinDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaFinHasta")) Then
                        oDataSource.SelectParameters.Add("FechaFinHasta", TypeCode.DateTime, Request.QueryString("FechaFinHasta"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaCerradoDesde")) Then
                        oDataSource.SelectParameters.Add("FechaCerradoDesde", TypeCode.DateTime, Request.QueryString("FechaCerradoDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaCerradoHasta")) Then
                        oDataSource.SelectParameters.Add("FechaCerradoHasta", TypeCode.DateTime, Request.QueryString("FechaCerradoHasta"))
                    End If
                    ' Under VB's loose comparison, a missing EstadoID turns into 0, so both
                    ' "absent" and "0" leave the state filter out. For example,
                    ' ?List=ListaProyectos&ProyectoID=7&EstadoID=0 calls spListaProyectos with
                    ' only ProyectoID=7 and Recurso.
                    If Not Request.QueryString("EstadoID") = 0 Then
                        oDataSource.SelectParameters.Add("EstadoID", TypeCode.Int32, Request.QueryString("EstadoID"))
                    End If
                    ' Always scopes the list to the signed-in user's RecursoID from session, sent
                    ' as a Guid. This needs the Page_Init step to have stored it.
                    oDataSource.SelectParameters.Add("Recurso", DbType.Guid, Session("RecursoID").ToString)
                    oDataSource.DataBind()
                    ReportViewer.LocalReport.DataSources("ReportingDS").Value = oDataSource
                    ReportViewer.LocalReport.ReportPath = "Pages\Reporting\rdl\ListaProyectos.rdl"
                    ReportViewer.LocalReport.Refresh()
                Case "ListaDesviaciones"
                    ' Same filters as ListaProyectos, but it runs the project-deviation procedure
                    ' and report.
                    oDataSource = New SqlDataSource()
                    oDataSource.ID = "SQLDataSourceReports"
                    oDataSource.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
                    oDataSource.SelectCommandType = SqlDataSourceCommandType.StoredProcedure
                    oDataSource.SelectCommand = "spListaProyectosDesvios"
                    If Not IsNothing(Request.QueryString("ProyectoID")) Then
                        oDataSource.SelectParameters.Add("ProyectoID", TypeCode.Int32, Request.QueryString("ProyectoID"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaInicioDesde")) Then
                        oDataSource.SelectParameters.Add("FechaInicioDesde", TypeCode.DateTime, Request.QueryString("FechaInicioDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaInicioHasta")) Then
                        oDataSource.SelectParameters.Add("FechaInicioHasta", TypeCode.DateTime, Request.QueryString("FechaInicioHasta"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaFinDesde")) Then
                        oDataSource.SelectParameters.Add("FechaFinDesde", TypeCode.DateTime, Request.QueryString("FechaFinDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaFinHasta")) Then
                        oDataSource.SelectParameters.Add("FechaFinHasta", TypeCode.DateTime, Request.QueryString("FechaFinHasta"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaCerradoDesde")) Then
                        oDataSource.SelectParameters.Add("FechaCerradoDesde", TypeCode.DateTime, Request.QueryString("FechaCerradoDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaCerradoHasta")) Then
                        oDataSource.SelectParameters.Add("FechaCerradoHasta", TypeCode.DateTime, Request.QueryString("FechaCerradoHasta"))
                    End If
                    ' As in the projects list, a missing or zero EstadoID drops the state filter.
                    If Not Request.QueryString("EstadoID") = 0 Then
                        oDataSource.SelectParameters.Add("EstadoID", TypeCode.Int32, Request.QueryString("EstadoID"))
                    End If
                    ' Results are limited to the session user, as in ListaProyectos.
                    oDataSource.SelectParameters.Add("Recurso", DbType.Guid, Session("RecursoID").ToString)
                    oDataSource.DataBind()
                    ReportViewer.LocalReport.DataSources("ReportingDS").Value = oDataSource
                    ReportViewer.LocalReport.ReportPath = "Pages\Reporting\rdl\ListaDesviacionesProyectos.rdl"
                    ReportViewer.LocalReport.Refresh()
                Case "ListaTareas"
                    ' Task list, with more filters than the project lists: an optional responsible
                    ' person, forecast-date bounds and priority, on top of project, dates and
                    ' state.
                    oDataSource = New SqlDataSource()
                    oDataSource.ID = "SQLDataSourceReports"
                    oDataSource.ConnectionString = ConfigurationManager.ConnectionStrings("DaltaNoReporting").ConnectionString
                    oDataSource.SelectCommandType = SqlDataSourceCommandType.StoredProcedure
                    oDataSource.SelectCommand = "spListaTareas"
                    If Not IsNothing(Request.QueryString("ProyectoID")) Then
                        oDataSource.SelectParameters.Add("ProyectoID", TypeCode.Int32, Request.QueryString("ProyectoID"))
                    End If
                    ' Responsable is sent as a Guid string taken straight from the query string,
                    ' and only when the key is present.
                    If Not IsNothing(Request.QueryString("Responsable")) Then
                        oDataSource.SelectParameters.Add("Responsable", DbType.Guid, Request.QueryString("Responsable"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaInicioDesde")) Then
                        oDataSource.SelectParameters.Add("FechaInicioDesde", TypeCode.DateTime, Request.QueryString("FechaInicioDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaInicioHasta")) Then
                        oDataSource.SelectParameters.Add("FechaInicioHasta", TypeCode.DateTime, Request.QueryString("FechaInicioHasta"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaFinDesde")) Then
                        oDataSource.SelectParameters.Add("FechaFinDesde", TypeCode.DateTime, Request.QueryString("FechaFinDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaFinHasta")) Then
                        oDataSource.SelectParameters.Add("FechaFinHasta", TypeCode.DateTime, Request.QueryString("FechaFinHasta"))
                    End If
                    ' Forecast-date bounds replace the closing-date bounds used by the project
                    ' branches.
                    If Not IsNothing(Request.QueryString("FechaPrevisionDesde")) Then
                        oDataSource.SelectParameters.Add("FechaPrevisionDesde", TypeCode.DateTime, Request.QueryString("FechaPrevisionDesde"))
                    End If
                    If Not IsNothing(Request.QueryString("FechaPrevisionHasta")) Then
                        oDataSource.SelectParameters.Add("FechaPrevisionHasta", TypeCode.DateTime, Request.QueryString("FechaPrevisionHasta"))
                    End If
                    If Not Request.QueryString("EstadoID") = 0 Then
                        oDataSource.SelectParameters.Add("EstadoID", TypeCode.Int32, Request.QueryString("EstadoID"))
                    End If
                    ' Priority follows the same rule as EstadoID: a missing key or "0" means no
                    ' priority filter.
                    If Not Request.QueryString("PrioridadID") = 0 Then
                        oDataSource.SelectParameters.Add("PrioridadID", TypeCode.Int32, Request.QueryString("PrioridadID"))
                    End If
                    ' The session user's RecursoID is always added last, after the optional
                    ' filters, as in the other list branches.
                    oDataSource.SelectParameters.Add("Recurso", DbType.Guid, Session("RecursoID").ToString)
                    oDataSource.DataBind()
                    ReportViewer.LocalReport.DataSources("ReportingDS").Value = oDataSource
                    ReportViewer.LocalReport.ReportPath = "Pages\Reporting\rdl\ListaTareas.rdl"
                    ReportViewer.LocalReport.Refresh()
            End Select

        End If
        
    End Sub

End Class
