' Brings the assessee index form back into view on closing, and closes itself when Escape is
' pressed.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmAssesseeOthInfo
    Inherits System.Windows.Forms.Form

    Private Sub frmAssesseeOthInfo_FormClosing(sender As Object, e As FormClosingEventArgs)
        My.Forms.frmAssesseeIndex.Visible = True
    End Sub

    Private Sub frmAssesseeOthInfo_KeyUp(sender As Object, e As KeyEventArgs)
        ' Acting on KeyUp means the form closes when Escape is released, not when it is first
        ' pressed.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
