' Passes the PAN, password, date of birth, full name and audit flag from this form to
' frmWebBrowser's labels and shows it, or hands them to a Chrome login helper.
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        ' Status "HUF" sets the value 4; any other status sets 5.
        If cboStatus.Text = "HUF" Then
            frmWebBrowser.lblITR.Text = 4
        Else
            frmWebBrowser.lblITR.Text = 5
        End If
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim strips only the ends, so an empty middle name leaves two inner spaces.
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        ' The audit label is only set on "Yes"; otherwise it keeps its earlier value.
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub
    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        Dim chr As New DriverforAutomation
        chr.LoginByChrome(txtPAN.Text, strefilingPwd, mskDOB.Text, "ITR-4")
    End Sub


End Class
