Option Strict On
Option Explicit On


Partial Public Class ListaTareas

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
    '''Control CheckBoxProyectosTodos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CheckBoxProyectosTodos As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''Control LabelRecurso.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelRecurso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListRecursos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents DropDownListRecursos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control ListSearchExtenderRecursos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ListSearchExtenderRecursos As Global.AjaxControlToolkit.ListSearchExtender

    '''<summary>
    '''Control EntityDataSourceRecursos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents EntityDataSourceRecursos As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''Control RequiredFieldValidatorRecursos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorRecursos As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Control CheckBoxRecursosTodos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CheckBoxRecursosTodos As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''Control LabelFechaInicioDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelFechaInicioDesde As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxFechaInicioDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents TextBoxFechaInicioDesde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CalendarExtenderFechaInicioDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaInicioDesde As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''Control MaskedEditExtenderFechaInicioDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaInicioDesde As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''Control LabelFechaInicioHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelFechaInicioHasta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxFechaInicioHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents TextBoxFechaInicioHasta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CalendarExtenderFechaInicioHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaInicioHasta As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''Control MaskedEditExtenderFechaInicioHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaInicioHasta As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''Control LabelFechaPrevisionFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelFechaPrevisionFinDesde As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxFechaPrevisionFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents TextBoxFechaPrevisionFinDesde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CalendarExtenderFechaPrevisionFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaPrevisionFinDesde As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''Control MaskedEditExtenderFechaPrevisionFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaPrevisionFinDesde As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''Control LabelFechaPrevisionFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelFechaPrevisionFinHasta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxFechaPrevisionFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents TextBoxFechaPrevisionFinHasta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CalendarExtenderFechaPrevisionFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaPrevisionFinHasta As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''Control MaskedEditExtenderFechaPrevisionFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaPrevisionFinHasta As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''Control LabelFechaFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelFechaFinDesde As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxFechaFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents TextBoxFechaFinDesde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CalendarExtenderFechaFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaFinDesde As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''Control MaskedEditExtenderFechaFinDesde.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaFinDesde As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''Control LabelFechaFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelFechaFinHasta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control TextBoxFechaFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents TextBoxFechaFinHasta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control CalendarExtenderFechaFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaFinHasta As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''Control MaskedEditExtenderFechaFinHasta.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaFinHasta As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''Control LabelEstado.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelEstado As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListEstado.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents DropDownListEstado As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control EntityDataSourceEstado.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents EntityDataSourceEstado As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''Control LabelPrioridad.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LabelPrioridad As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control DropDownListPrioridades.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents DropDownListPrioridades As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control EntityDataSourcePrioridad.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents EntityDataSourcePrioridad As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''Control ButtonFiltrar.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents ButtonFiltrar As Global.System.Web.UI.WebControls.Button
End Class
