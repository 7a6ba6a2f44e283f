' Exit prompt: Escape closes it, Cancel ends the application, and Logout shows frmAppLocker
' topmost and hides the prompt. Remind only hides it, Save shows frmLogin and closes the prompt,
' and Back Up Now runs FullBackup.
Imports System.Data.OleDb
Imports DITUtility.SendMessage

Public Class frmAppExit

#Region "ExitPrompt"
    Private Sub frmAppExit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Application.Exit()
    End Sub

    Private Sub btnLogout_Click(sender As Object, e As EventArgs) Handles btnLogout.Click
        frmAppLocker.Show()
        DITControls.clsControls.SetTopMostWindow(frmAppLocker.Handle)

        Me.Hide()

    End Sub

    Private Sub btnRemind_Click(sender As Object, e As EventArgs) Handles btnRemind.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        frmLogin.Show()
        Me.Close()
        ' A new frmMain instance is created and closed; a frmMain that is already shown is a
        ' separate object.
        Dim mainForm As New frmMain
        mainForm.Close()
    End Sub

    Private Sub btnBackUpNow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBackUpNow.Click
        Call FullBackup()
    End Sub

#End Region

End Class
