' On closing, this form shows the assessee index form again and uses a text status flag to choose
' between repositioning itself over the index and maximizing the index.
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub frmCapitalGain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmAssesseeIndex.Visible = True

        ' The flag is compared as text, so any value other than exactly "True" takes the Else
        ' branch.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            ' Left and Top are copied from the index form, so this form lines up with it.
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            frmAssesseeIndex.WindowState = FormWindowState.Maximized
        End If

    End Sub
End Class
