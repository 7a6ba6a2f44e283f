''' <summary>
''' Scrolls a message label upward through a panel. On load it takes its text from clsMSG, and each
''' timer tick lifts it 4 pixels, wrapping it back below the panel. Hovering pauses the scroll until
''' the mouse leaves.
''' </summary>
Public Class frmNotificationMsg

    Private Sub frmNewInIT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBackColor(pnlNew)
        TextBackColor(lblHighlight)
        ' A maximum height of 0 leaves the height unlimited, so AutoSize wraps the text at the
        ' panel width minus 5 and grows the label downward.
        lblHighlight.MaximumSize = New Size(pnlNew.Width - 5, 0)
        lblHighlight.AutoSize = True
        Dim objMsg As New clsMSG
        lblHighlight.Text = objMsg.DisplayMsg()
    End Sub
    Private Sub TimerHighlight_Tick(sender As Object, e As EventArgs) Handles TimerHighlight.Tick
        ' The bottom edge is above the panel's top, so the label has fully scrolled out of view.
        If (lblHighlight.Location.Y + lblHighlight.Height) < 0 Then
            lblHighlight.Location = New Point(lblHighlight.Location.X, pnlNew.Height)
        Else
            lblHighlight.Location = New Point(lblHighlight.Location.X, lblHighlight.Location.Y - 4)
        End If
    End Sub
    Private Sub lblHighlight_MouseHover(sender As Object, e As EventArgs) Handles lblHighlight.MouseHover
        TimerHighlight.Stop()
    End Sub

    Private Sub lblHighlight_MouseLeave(sender As Object, e As EventArgs) Handles lblHighlight.MouseLeave
        TimerHighlight.Start()
    End Sub

End Class
