''' <summary>
''' Scrolls a clsMSG message upward through a panel like a ticker, 4 pixels per timer tick; hovering
''' over the label pauses the timer and leaving resumes it.
''' </summary>
Public Class frmNotificationMsg

    Private Sub frmNewInIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBackColor(pnlNew)
        TextBackColor(lblHighlight)
        ' Zero height sets no height limit, so the auto-sized label wraps at the panel width minus
        ' 5.
        lblHighlight.MaximumSize = New System.Drawing.Size(pnlNew.Width - 5, 0)
        lblHighlight.AutoSize = True

        Dim msg As New clsMSG
        lblHighlight.Text = msg.DisplayMsg
    End Sub

    Private Sub TimerHighlight_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHighlight.Tick
        ' Once fully above the panel top, the label restarts just below the panel's bottom edge.
        If lblHighlight.Location.Y + lblHighlight.Height < 0 Then
            lblHighlight.Location = New Point(lblHighlight.Location.X, pnlNew.Height)
        Else
            lblHighlight.Location = New Point(lblHighlight.Location.X, lblHighlight.Location.Y - 4)
        End If
    End Sub

    Private Sub lblHighlight_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHighlight.MouseHover
        Me.TimerHighlight.Stop()
    End Sub

    Private Sub lblHighlight_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHighlight.MouseLeave
        Me.TimerHighlight.Start()
    End Sub
End Class
