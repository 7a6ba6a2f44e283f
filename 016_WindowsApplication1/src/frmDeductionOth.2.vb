' Prepares the deduction form by titling the window with the assessment year, assessee name and
' status, applying TextBackColor to the section group boxes and main panel, attaching hover and
' leave handlers to the buttons, and then calling DisplaySheet.
Partial Class frmDeductionOth
    Inherits System.Windows.Forms.Form

    Private Sub frmDeductionOth_Load(sender As Object, e As EventArgs)
        ' The status is wrapped in parentheses with a space before the closing one.
        Me.Text = "TaxPro IT - Deduction Details - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"
        TextBackColor(Me.grb80CCE)
        TextBackColor(Me.grbSec80IA)
        TextBackColor(Me.grbSec80IB)
        TextBackColor(Me.grbSec80IC)
        TextBackColor(Me.grbCapitalGain)
        MouseHoverEvent(btn80DClose)
        MouseHoverEvent(btn80DSave)
        MouseLeaveEvent(btnCustomise)
        MouseLeaveEvent(btnSave80IC)
        MouseLeaveEvent(btnClose80IC)
        MouseLeaveEvent(btnSave80IA)
        MouseLeaveEvent(btnClose80IA)
        MouseLeaveEvent(btnSave80IB)
        MouseLeaveEvent(btnClose80IB)
        MouseLeaveEvent(btn80CSave)
        MouseLeaveEvent(btn80Close)
        ' TextBackColor for the main panel runs only after DisplaySheet returns.
        DisplaySheet()
        TextBackColor(Me.pnlMain)
    End Sub

End Class
