Partial Public Class ListaDocumentosProyecto

    '''<summary>
    '''Control MenuLateral.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MenuLateral As Global.DaltaNo.MenuLateral

    '''<summary>
    '''Control MenuReporting.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MenuReporting As Global.DaltaNo.MenuReporting

    '''<summary>
    '''Control UpdatePanelReporting.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents UpdatePanelReporting As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''Control LabelCamposFiltro.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelCamposFiltro As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control LabelCliente.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelCliente As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListClientes.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents DropDownListClientes As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control ListSearchExtenderClientes.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ListSearchExtenderClientes As Global.AjaxControlToolkit.ListSearchExtender

    '''<summary>
    '''Control EntityDataSourceCliente.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents EntityDataSourceCliente As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''Control RequiredFieldValidatorCliente.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorCliente As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Control LabelProyecto.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelProyecto As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListProyectos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents DropDownListProyectos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control ListSearchExtenderProyectos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ListSearchExtenderProyectos As Global.AjaxControlToolkit.ListSearchExtender

    '''<summary>
    '''Control EntityDataSourceProyecto.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents EntityDataSourceProyecto As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''Control RequiredFieldValidatorProyectos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorProyectos As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Control ValidationSummaryReporting.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ValidationSummaryReporting As Global.System.Web.UI.WebControls.ValidationSummary

    '''<summary>
    '''Control ButtonFiltrar.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ButtonFiltrar As Global.System.Web.UI.WebControls.Button

End Class
