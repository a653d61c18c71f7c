Option Strict On
Option Explicit On

'Controles de Pages/HorasGastos/AddHoras.aspx
Partial Public Class AddHoras

    Protected WithEvents MenuLateral As Global.DaltaNo.MenuLateral
    Protected WithEvents MenuHorasGastos As Global.DaltaNo.MenuHorasGastos
    Protected WithEvents UpdatePanelHoras As Global.System.Web.UI.UpdatePanel
    Protected WithEvents LabelLegend As Global.System.Web.UI.WebControls.Label
    Protected WithEvents LabelFecha As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxFecha As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents CalendarExtenderFecha As Global.AjaxControlToolkit.CalendarExtender
    Protected WithEvents RequiredFieldFecha As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelCliente As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DropDownListClientes As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents EntityDataSourceCliente As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents RequiredFieldValidatorCliente As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelProyecto As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DropDownListProyectos As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents EntityDataSourceProyecto As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents RequiredFieldValidatorProyectos As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelFase As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DropDownListFases As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents EntityDataSourceFases As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents RequiredFieldValidatorFases As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelTarea As Global.System.Web.UI.WebControls.Label
    Protected WithEvents DropDownListTareas As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents EntityDataSourceTareas As Global.System.Web.UI.WebControls.EntityDataSource
    Protected WithEvents RequiredFieldValidatorTareas As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelHoras As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxHoras As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents RequiredFieldHoras As Global.System.Web.UI.WebControls.RequiredFieldValidator
    Protected WithEvents LabelObservaciones As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TextBoxObservaciones As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ValidationSummaryHoras As Global.System.Web.UI.WebControls.ValidationSummary
    Protected WithEvents ButtonGuardar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents ButtonModificar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents ConfirmButtonExtenderModificar As Global.AjaxControlToolkit.ConfirmButtonExtender
    Protected WithEvents ButtonCancelar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents GridViewHoras As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents EntityDataSourceHoras As Global.System.Web.UI.WebControls.EntityDataSource
End Class
