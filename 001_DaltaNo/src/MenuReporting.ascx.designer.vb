Option Strict On
Option Explicit On


Partial Public Class MenuReporting

    '''<summary>
    '''Control LinkButtonFichaProyecto.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonFichaProyecto As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control LinkButtonListaProyectos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonListaProyectos As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control LinkButtonDocumentosProyecto.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonDocumentosProyecto As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control LinkButtonListaTareas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonListaTareas As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control LinkButtonDesviaciones.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonDesviaciones As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control LinkButtonCumplimiento.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonCumplimiento As Global.System.Web.UI.WebControls.LinkButton
End Class
