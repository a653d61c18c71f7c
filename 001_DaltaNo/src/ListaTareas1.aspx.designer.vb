Option Strict On
Option Explicit On


Partial Public Class ListaTareas1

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
    '''UpdatePanelReporting control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdatePanelReporting As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''LabelCamposFiltro control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelCamposFiltro As Global.System.Web.UI.WebControls.Label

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
    '''CheckBoxProyectosTodos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CheckBoxProyectosTodos As Global.System.Web.UI.WebControls.CheckBox

    '''<summary>
    '''LabelFechaInicioDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaInicioDesde As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaInicioDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaInicioDesde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaInicioDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaInicioDesde As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaInicioDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaInicioDesde As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelFechaInicioHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaInicioHasta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaInicioHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaInicioHasta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaInicioHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaInicioHasta As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaInicioHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaInicioHasta As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelFechaPrevisionFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaPrevisionFinDesde As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaPrevisionFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaPrevisionFinDesde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaPrevisionFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaPrevisionFinDesde As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaPrevisionFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaPrevisionFinDesde As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelFechaPrevisionFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaPrevisionFinHasta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaPrevisionFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaPrevisionFinHasta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaPrevisionFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaPrevisionFinHasta As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaPrevisionFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaPrevisionFinHasta As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelFechaFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaFinDesde As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaFinDesde As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaFinDesde As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaFinDesde control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaFinDesde As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelFechaFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelFechaFinHasta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''TextBoxFechaFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents TextBoxFechaFinHasta As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''CalendarExtenderFechaFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents CalendarExtenderFechaFinHasta As Global.AjaxControlToolkit.CalendarExtender

    '''<summary>
    '''MaskedEditExtenderFechaFinHasta control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MaskedEditExtenderFechaFinHasta As Global.AjaxControlToolkit.MaskedEditExtender

    '''<summary>
    '''LabelEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelEstado As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListEstado As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''EntityDataSourceEstado control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceEstado As Global.System.Web.UI.WebControls.EntityDataSource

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
    '''ButtonFiltrar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonFiltrar As Global.System.Web.UI.WebControls.Button
End Class
