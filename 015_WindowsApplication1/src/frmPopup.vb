''' <summary>
''' Shows PopupMsg as text and opens PopupLink in an embedded browser with script errors suppressed.
''' </summary>
Public Class frmPopup
    Friend Shared btnClose As Object

    Private Sub frmPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate(PopupLink)
        txtPopupMsg.Text = PopupMsg
        WebBrowser1.ScriptErrorsSuppressed = True
        WebBrowser1.AllowNavigation = True
    End Sub
End Class
