Option Strict On
Option Explicit On


Partial Public Class AddGastos

    '''<summary>
    '''MenuLateral control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MenuLateral As Global.DaltaNo.MenuLateral

    '''<summary>
    '''MenuHorasGastos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MenuHorasGastos As Global.DaltaNo.MenuHorasGastos

    '''<summary>
    '''UpdatePanelGastos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdatePanelGastos As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''LabelLegend control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelLegend As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''LabelFecha control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFecha As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFecha control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFecha As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFecha control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFecha As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFecha control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFecha As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''RequiredFieldFecha control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldFecha As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelCliente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelCliente As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListClientes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListClientes As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ListSearchExtenderClientes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ListSearchExtenderClientes As Global.AjaxControlToolkit.ListSearchExtender

    '''<summary>
    '''EntityDataSourceCliente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceCliente As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''RequiredFieldValidatorCliente control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorCliente As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelProyecto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelProyecto As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListProyectos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListProyectos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ListSearchExtenderProyectos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ListSearchExtenderProyectos As Global.AjaxControlToolkit.ListSearchExtender

    '''<summary>
    '''EntityDataSourceProyecto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceProyecto As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''RequiredFieldValidatorProyectos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorProyectos As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelGasto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelGasto As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListGastos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListGastos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''EntityDataSourceGasto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceGasto As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''RequiredFieldValidatorGasto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorGasto As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''CheckBoxPersonal control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxPersonal As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''LabelImporte control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelImporte As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxImporte control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxImporte As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldImporte control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldImporte As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''MaskedEditExtenderImporte control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderImporte As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelObservaciones control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelObservaciones As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxObservaciones control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxObservaciones As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''ValidationSummaryGastos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ValidationSummaryGastos As Global.System.Web.UI.WebControls.ValidationSummary

    '''<summary>
    '''ButtonGuardar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonGuardar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ButtonModificar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonModificar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ConfirmButtonExtenderModificar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ConfirmButtonExtenderModificar As Global.AjaxControlToolkit.ConfirmButtonExtender

    '''<summary>
    '''ButtonCancelar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonCancelar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''GridViewHoras control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewHoras As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''EntityDataSourceHoras control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceHoras As Global.System.Web.UI.WebControls.EntityDataSource
End Class
