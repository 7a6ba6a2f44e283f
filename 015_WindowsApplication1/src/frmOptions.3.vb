' Wires the options form's controls to their actions: navigation buttons hide this form and bring
' another form forward, a checkbox stores a browser preference through
' AddUpdateApplicationSetting, and the email icon opens the send-mail form only for certain
' license types. Other handlers fill the XML folder box or run the Chrome driver download.
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Private Sub btnDueDateReminder_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDueDateReminder.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnUser_Click(sender As Object, e As EventArgs) Handles btnUser.Click
        ' Hiding instead of closing keeps this form and its control values alive, so it can be
        ' shown again later.
        Me.Visible = False
        FrmUserManagement.Show()
        FrmUserManagement.BringToFront()
    End Sub
    Private Sub btnDueDateNotification_Click(sender As Object, e As EventArgs) Handles btnDueDateNotification.Click
        Me.Visible = False
        frmNotificationSetting.Show()
        frmNotificationSetting.BringToFront()
    End Sub

    Private Sub chkChrome_CheckedChanged(sender As Object, e As EventArgs) Handles chkChrome.CheckedChanged
        ' Runs on every toggle, unchecking included, and always writes Chrome as the value.
        AddUpdateApplicationSetting("DefaultWebBrowser", "Chrome")
    End Sub

    Private Sub picEmail_Click(sender As Object, e As EventArgs) Handles picEmail.Click
        ' The empty Then branch lets the three listed license types fall through to open the form.
        ' Any other type gets a message and returns early.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature available only in TaxPro IT Platinum Version. Please check your license(Press F12).")
            Exit Sub
        End If
        frmSendMail.Show()
        frmSendMail.BringToFront()
    End Sub

    Private Sub btnExploreFol_Click(sender As Object, e As EventArgs) Handles btnExploreFol.Click
        Dim dlg As New FolderBrowserDialog

        ' A cancelled dialog leaves the existing folder text unchanged.
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtXMLFolder.Text = dlg.SelectedPath

        End If
    End Sub

    Private Sub lblChromeDriver_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChromeDriver.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim obj As New clsDownload
        obj.ChromeDownload()
        Me.Cursor = Cursors.Default

        ShowMessage("Chrome Driver Update Successfully.")

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Dim webClient As New System.Net.WebClient()
        webClient.DownloadFile("https://downloads.example/Temp/CRRuntime12.rar", Application.StartupPath + "\CRRuntime12.rar")
    End Sub

    Private Sub chkReCal234C_CheckedChanged(sender As Object, e As EventArgs) Handles chkReCal234C.CheckedChanged
    End Sub

End Class
