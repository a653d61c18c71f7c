' Stand-in for the AjaxControlToolkit (not available on this machine): the toolkit's controls that
' the site's designers name, with the members its code calls. They render plainly, with at most a
' line of client script; a modal popup is a panel shown or hidden.
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>Base of the extenders: a control with no output of its own bound to TargetControlID.</summary>
Public MustInherit Class ExtenderControlBase
    Inherits Control

    Public Property TargetControlID As String
    Public Property Enabled As Boolean = True

    Protected Function TargetControl() As Control
        If String.IsNullOrEmpty(TargetControlID) Then Return Nothing
        Return NamingContainer.FindControl(TargetControlID)
    End Function
End Class

''' <summary>Input mask: the target text box is rendered unchanged.</summary>
Public Class MaskedEditExtender
    Inherits ExtenderControlBase
    Public Property Mask As String
    Public Property MaskType As String
End Class

''' <summary>Date picker: the target text box becomes a plain date text box (dd/MM/yyyy).</summary>
Public Class CalendarExtender
    Inherits ExtenderControlBase
    Public Property Format As String
End Class

''' <summary>Type-to-search on a list: the list is rendered unchanged.</summary>
Public Class ListSearchExtender
    Inherits ExtenderControlBase
    Public Property PromptText As String
End Class

''' <summary>Colour picker: the target text box takes the colour as text.</summary>
Public Class ColorPickerExtender
    Inherits ExtenderControlBase
End Class

''' <summary>Up/down buttons on a number: the text box is rendered unchanged.</summary>
Public Class NumericUpDownExtender
    Inherits ExtenderControlBase
    Public Property Minimum As Double
    Public Property Maximum As Double
    Public Property [Step] As Double = 1
    Public Property TargetButtonUpID As String
    Public Property TargetButtonDownID As String

    ' The up and down buttons change the number in the browser, within Minimum and Maximum.
    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        Dim t = TargetControl()
        For Each b In {New With {.ID = TargetButtonUpID, .Paso = [Step]}, New With {.ID = TargetButtonDownID, .Paso = -[Step]}}
            Dim boton = If(String.IsNullOrEmpty(b.ID), Nothing, TryCast(NamingContainer.FindControl(b.ID), WebControl))
            If t Is Nothing OrElse boton Is Nothing Then Continue For
            boton.Attributes("onclick") = String.Format(Globalization.CultureInfo.InvariantCulture,
                "var t=document.getElementById('{0}');t.value=Math.min({2},Math.max({1},(parseFloat(t.value)||0)+({3})));return false;", t.ClientID, Minimum, Maximum, b.Paso)
        Next
    End Sub
End Class

''' <summary>Asks the user to confirm before the target button posts back.</summary>
Public Class ConfirmButtonExtender
    Inherits ExtenderControlBase
    Public Property ConfirmText As String

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        Dim b = TryCast(TargetControl(), WebControl)
        If Enabled AndAlso b IsNot Nothing Then
            b.Attributes("onclick") = "if(!confirm(" & HttpUtilityJs(ConfirmText) & ")) return false;"
        End If
    End Sub

    Private Shared Function HttpUtilityJs(s As String) As String
        Return System.Web.HttpUtility.JavaScriptStringEncode(If(s, ""), True)
    End Function
End Class

''' <summary>Modal popup: the panel PopupControlID is hidden until Show (or a click on the
''' target control) shows it; Hide and a click on CancelControlID hide it.</summary>
Public Class ModalPopupExtender
    Inherits ExtenderControlBase
    Public Property PopupControlID As String
    Public Property BackgroundCssClass As String
    Public Property CancelControlID As String

    Private Shown As Boolean

    Public Sub Show()
        Shown = True
    End Sub

    Public Sub Hide()
        Shown = False
    End Sub

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        Dim popup = TryCast(NamingContainer.FindControl(PopupControlID), WebControl)
        If popup Is Nothing Then Return
        popup.Style("display") = If(Shown, "block", "none")
        If Shown Then
            popup.Style("position") = "fixed" : popup.Style("z-index") = "1000"
            popup.Style("left") = "30%" : popup.Style("top") = "20%"
        End If
        Dim script = "document.getElementById('" & popup.ClientID & "').style.display='{0}';return false;"
        Dim target = TryCast(TargetControl(), WebControl)
        If target IsNot Nothing Then target.Attributes("onclick") = String.Format(script, "block")
        Dim c = If(String.IsNullOrEmpty(CancelControlID), Nothing, TryCast(NamingContainer.FindControl(CancelControlID), WebControl))
        If c IsNot Nothing Then c.Attributes("onclick") = String.Format(script, "none")
    End Sub
End Class

''' <summary>Script manager of the toolkit: the page's ScriptManager.</summary>
Public Class ToolkitScriptManager
    Inherits ScriptManager
End Class

''' <summary>File upload: receives the posted file of the form and saves it for real. A partial postback
''' carries no file: a page posts it from an UpdatePanel through a PostBackTrigger.</summary>
Public Class AsyncFileUpload
    Inherits FileUpload

    Public Sub ClearFileFromPersistedStore()
    End Sub
End Class
