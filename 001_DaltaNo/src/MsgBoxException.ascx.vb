''' <summary>
''' Shows an error text and heading in a modal popup inside an update panel. Setting either property
''' refreshes the panel, and the close button hides the popup.
''' </summary>
Public Class MsgBoxException
    Inherits System.Web.UI.UserControl

    Public WriteOnly Property cTextoExcepcion() As String
        Set(ByVal value As String)
            Me.LabelMensaje.Text = value
            ' Update re-renders the panel in the current partial postback, so the new text reaches
            ' the browser.
            Me.UpdatePanelException.Update()
        End Set
    End Property

    Public WriteOnly Property cTextoCabecera() As String
        Set(ByVal value As String)
            Me.LabelCabecera.Text = value
            Me.UpdatePanelException.Update()
        End Set
    End Property

    Private Sub ButtonCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCerrar.Click
        'Oculto el panel
        Me.ModalPopupExtenderPanel.Hide()
    End Sub

End Class
