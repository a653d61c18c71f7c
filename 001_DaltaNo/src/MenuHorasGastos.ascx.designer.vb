Option Strict On
Option Explicit On

Partial Public Class MenuHorasGastos

    '''<summary>
    '''Control LinkButtonHoras.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonHoras As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''Control LinkButtonGastos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents LinkButtonGastos As Global.System.Web.UI.WebControls.LinkButton
End Class
