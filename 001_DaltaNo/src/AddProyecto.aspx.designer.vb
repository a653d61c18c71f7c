Option Strict On
Option Explicit On

Partial Public Class AddProyecto

    Protected WithEvents MenuLateral As Global.DaltaNo.MenuLateral
    Protected WithEvents MenuProyectos As Global.DaltaNo.MenuProyectos
    Protected WithEvents LabelLegend As Global.System.Web.UI.WebControls.Label
    Protected WithEvents LabelNombre As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxNombre As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldNombre As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelDescripcion As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxDescripcion As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents LabelEstado As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DropDownListEstados As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents EntityDataSourceEstado As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents LabelCliente As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DropDownListClientes As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents EntityDataSourceCliente As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents RequiredFieldValidatorCliente As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelFechaInicio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxFechaInicio As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldFechaInicio As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelFechaFin As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxFechaFin As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldFechaFin As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelImporte As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxImporte As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldImporte As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelFechaCerrado As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxFechaCerrado As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents CheckBoxBaja As Global.System.Web.UI.WebControls.CheckBox
    Protected WithEvents ValidationSummaryProyecto As Global.System.Web.UI.WebControls.ValidationSummary
    Protected WithEvents ButtonGuardar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents ButtonModificar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents ConfirmButtonExtenderModificar As Global.AjaxControlToolkit.ConfirmButtonExtender
    Protected WithEvents ButtonCancelar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents PanelDetalle As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents LabelFases As Global.System.Web.UI.WebControls.Label
    Protected WithEvents GridViewFases As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents LabelFaseNombre As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxFaseNombre As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldFaseNombre As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelFaseHoras As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxFaseHoras As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldFaseHoras As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelFaseOrden As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxFaseOrden As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ButtonGuardarFase As Global.System.Web.UI.WebControls.Button
    Protected WithEvents LabelRecursos As Global.System.Web.UI.WebControls.Label
    Protected WithEvents GridViewRecursos As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents EntityDataSourceProyectoRecursos As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents DropDownListRecursos As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents EntityDataSourceRecurso As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents ButtonAsociarRecurso As Global.System.Web.UI.WebControls.Button
    Protected WithEvents LabelGastos As Global.System.Web.UI.WebControls.Label
    Protected WithEvents GridViewGastos As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents LabelGastoNombre As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxGastoNombre As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldGastoNombre As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelGastoOrden As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxGastoOrden As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ButtonGuardarGasto As Global.System.Web.UI.WebControls.Button
End Class
