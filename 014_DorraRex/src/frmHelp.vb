''' <summary>
''' A help window whose close button borrows its background image from two other buttons, violet at
''' rest and green on hover, and whose load passes the form to DorraRex.TextBackColor.
''' </summary>
Public Class frmHelp

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmHelp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DorraRex.TextBackColor(Me)
        ' The violet image is set before any mouse event so the button starts in its resting look.
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        ' Restores the resting image, undoing the hover swap.
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

End Class
