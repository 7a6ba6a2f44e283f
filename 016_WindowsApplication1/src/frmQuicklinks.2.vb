' Closes this form when a key-down event reports the Escape key.
Partial Public Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    Private Sub frmQuickLinks_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
