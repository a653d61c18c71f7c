Partial Public Class AddTarea

    '''<summary>
    '''MenuLateral control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MenuLateral As Global.DaltaNo.MenuLateral

    '''<summary>
    '''MenuTareas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MenuTareas As Global.DaltaNo.MenuTareas

    '''<summary>
    '''UpdatePanelTareas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdatePanelTareas As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''LabelLegend control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelLegend As Global.System.Web.UI.WebControls.Label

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
    '''LoginViewClientes control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LoginViewClientes As Global.System.Web.UI.WebControls.LoginView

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
    '''LoginViewProyectos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LoginViewProyectos As Global.System.Web.UI.WebControls.LoginView

    '''<summary>
    '''RequiredFieldValidatorProyectos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorProyectos As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelFase control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFase As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListFases control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListFases As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''EntityDataSourceFases control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceFases As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''RequiredFieldValidatorFases control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorFases As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelRecurso control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelRecurso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListRecursos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListRecursos As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ListSearchExtenderRecursos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ListSearchExtenderRecursos As Global.AjaxControlToolkit.ListSearchExtender

    '''<summary>
    '''LoginViewRecursos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LoginViewRecursos As Global.System.Web.UI.WebControls.LoginView

    '''<summary>
    '''RequiredFieldValidatorRecursos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorRecursos As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelAsunto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelAsunto As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxAsunto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxAsunto As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''RequiredFieldAsunto control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldAsunto As Global.System.Web.UI.WebControls.RequiredFieldValidator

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
    '''LabelPrioridad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelPrioridad As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListPrioridades control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListPrioridades As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''EntityDataSourcePrioridad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourcePrioridad As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''RequiredFieldValidatorPrioridad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorPrioridad As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''CheckBoxBaja control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxBaja As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''LabelLegen2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelLegen2 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''LabelFechaInicio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaInicio As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaInicio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaInicio As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaInicio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaInicio As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaInicio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaInicio As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''RequiredFieldFechaInicio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldFechaInicio As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelFechaPrevisionFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaPrevisionFin As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaPrevisionFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaPrevisionFin As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaPrevisionFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaPrevisionFin As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaPrevisionFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaPrevisionFin As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''RequiredFieldValidatorFechaPrevisionFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorFechaPrevisionFin As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelFechaFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaFin As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaFin As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaFin As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaFin control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaFin As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelLegend3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelLegend3 As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''LabelEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelEstado As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListEstados control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListEstados As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''EntityDataSourceEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceEstado As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''RequiredFieldValidatorEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RequiredFieldValidatorEstado As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''LabelProgreso control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelProgreso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxProgreso control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxProgreso As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''ImageButtonSubir control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ImageButtonSubir As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''ImageButtonBajar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ImageButtonBajar As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''NumericUpDownExtenderProgreso control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents NumericUpDownExtenderProgreso As Global.AjaxControlToolkit.NumericUpDownExtender

    '''<summary>
    '''ValidationSummaryTareas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ValidationSummaryTareas As Global.System.Web.UI.WebControls.ValidationSummary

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
End Class
