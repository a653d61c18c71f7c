Option Strict On
Option Explicit On


Partial Public Class MenuTareas

    '''<summary>
    '''Control LoginViewSubMenu.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LoginViewSubMenu As Global.System.Web.UI.WebControls.LoginView
End Class
