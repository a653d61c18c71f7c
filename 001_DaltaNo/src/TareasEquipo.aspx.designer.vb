Option Strict On
Option Explicit On


Partial Public Class TareasEquipo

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
    '''ButtonNewTarea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonNewTarea As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''ButtonSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonSearch As Global.System.Web.UI.WebControls.ImageButton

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
    '''GridViewTareas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridViewTareas As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''EntityDataSourceTareas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourceTareas As Global.System.Web.UI.WebControls.EntityDataSource

    '''<summary>
    '''PanelSearch control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelSearch As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''PanelCab control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelCab As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''LabelCabecera control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelCabecera As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''PanelText control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelText As Global.System.Web.UI.WebControls.Panel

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
    '''LabelPrioridad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents LabelPrioridad As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''DropDownListPrioridad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents DropDownListPrioridad As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''EntityDataSourcePrioridad control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents EntityDataSourcePrioridad As Global.System.Web.UI.WebControls.EntityDataSource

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
    '''PanelButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PanelButton As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''ButtonBuscar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonBuscar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ButtonResetear control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonResetear As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ButtonCancelar control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ButtonCancelar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ModalPopupExtenderSearchPanel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ModalPopupExtenderSearchPanel As Global.AjaxControlToolkit.ModalPopupExtender
End Class
