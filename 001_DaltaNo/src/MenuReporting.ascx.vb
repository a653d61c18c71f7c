' Marks which reporting page is open by giving its menu link a white background and black text,
' based on the path of the current request. The branches are tried in order and only the first
' path that matches changes a link, so at most one link is highlighted. When no path matches,
' every link keeps its markup colours.
Partial Public Class MenuReporting
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' AbsolutePath leaves out the query string, so parameters such as "?id=5" never affect
        ' which link is picked.
        Dim url As String = Request.Url.AbsolutePath

        ' Contains is a case-sensitive substring test, so "/app/Reporting/Default.aspx" matches
        ' this branch while "/app/reporting/default.aspx" matches none.
        If url.Contains("Reporting/Default.aspx") Then
            Me.LinkButtonFichaProyecto.BackColor = Drawing.Color.White
            Me.LinkButtonFichaProyecto.ForeColor = Drawing.Color.Black

        ElseIf url.Contains("Reporting/ListaProyectos.aspx") Then
            Me.LinkButtonListaProyectos.BackColor = Drawing.Color.White
            Me.LinkButtonListaProyectos.ForeColor = Drawing.Color.Black

        ElseIf url.Contains("Reporting/ListaDocumentosProyecto.aspx") Then
            Me.LinkButtonDocumentosProyecto.BackColor = Drawing.Color.White
            Me.LinkButtonDocumentosProyecto.ForeColor = Drawing.Color.Black

        ElseIf url.Contains("Reporting/ListaTareas.aspx") Then
            Me.LinkButtonListaTareas.BackColor = Drawing.Color.White
            Me.LinkButtonListaTareas.ForeColor = Drawing.Color.Black

        ElseIf url.Contains("Reporting/ListaDesviaciones.aspx") Then
            Me.LinkButtonDesviaciones.BackColor = Drawing.Color.White
            Me.LinkButtonDesviaciones.ForeColor = Drawing.Color.Black

        ElseIf url.Contains("Reporting/GraficoCumplimiento.aspx") Then
            Me.LinkButtonCumplimiento.BackColor = Drawing.Color.White
            Me.LinkButtonCumplimiento.ForeColor = Drawing.Color.Black

        End If
    End Sub

End Class
