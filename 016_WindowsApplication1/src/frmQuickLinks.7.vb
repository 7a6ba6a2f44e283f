' Link clicks on the quick-links form each open an online tax service. When strWebBrowser is
' non-empty, the handler passes a key string plus the PAN, a password, the Aadhaar number or
' nothing to a QuickLinkUtility or clsReturnFileDetails object, and that object handles the chosen
' destination. When strWebBrowser is empty, most handlers open frmUtility in my-account mode
' instead, but only if the credential fields are filled in. Handlers with an error trap log and
' report through ClsError, then leave through ExitPart.
Partial Public Class frmQuickLinks
    Inherits System.Windows.Forms.Form


    Private Sub LinkAAdharStatus_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkAAdharStatus.LinkClicked
        ' Any runtime error jumps to ErrPart, which logs and reports it; Resume ExitPart then ends
        ' the sub without raising the error again.
        On Error GoTo ErrPart
        If strWebBrowser <> "" Then
            Dim linkobj As New clsReturnFileDetails
            ' Only the PAN and Aadhaar text are sent here; no password is passed.
            linkobj.AadhaarLinkStatus(Me.txtPAN.Text, txtAadharNo.Text)

        Else
            ' PAN and password must be non-blank, and DOB must differ from the blank mask text "
            ' /  /". The same message appears whichever of these three fields is missing.
            If Me.txtPAN.Text <> "" And Me.txtDOB.Text <> "  /  /" And Me.txtEFillingPassword.Text <> "" Then
                ' The flag is set before Show, so it is already in place when the form is
                ' displayed.
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If

        End If
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors()
        Resume ExitPart

    End Sub

    Private Sub LinkITRStatus_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkITRStatus.LinkClicked
        On Error GoTo ErrPart
        If strWebBrowser <> "" Then
            Dim clslink As New QuickLinkUtility
            ' The key "ITRStatus" picks the destination, and the PAN and e-filing password are
            ' supplied for login.
            clslink.Quicklinks("ITRStatus", strWebBrowser, Me.txtPAN.Text, Me.txtEFillingPassword.Text)

        Else
            If Me.txtPAN.Text <> "" And Me.txtDOB.Text <> "  /  /" And Me.txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If

        End If
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    Private Sub LinkKnowYourAO_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkKnowYourAO.LinkClicked
        On Error GoTo ErrPart
        If strWebBrowser <> "" Then
            Dim clslink As New QuickLinkUtility
            ' No credentials are needed, so only the key and browser are passed, with an empty
            ' third argument.
            clslink.QuicklinsWithoughtLogin("KnowYourAO", strWebBrowser, "")

        Else
            If Me.txtPAN.Text <> "" And Me.txtDOB.Text <> "  /  /" And Me.txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If

        End If
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub

    Private Sub LinkPANVerify_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkPANVerify.LinkClicked

        Dim clslink As New QuickLinkUtility
        ' The call is made without any strWebBrowser check or error trap.
        clslink.QuicklinsWithoughtLogin("VerifyPAN", strWebBrowser, "")


    End Sub

    Private Sub lblForm10IC_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblForm10IC.LinkClicked
        If strWebBrowser <> "" Then
            Dim clslink As New QuickLinkUtility
            clslink.Quicklinks("10IC", strWebBrowser, Me.txtPAN.Text, Me.txtEFillingPassword.Text)
        Else
            ' Unlike the handlers above, this check does not require DOB.
            If Me.txtPAN.Text <> "" And Me.txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If

        End If
    End Sub
    Private Sub lblChromeDriver_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblChromeDriver.LinkClicked

        ' The download runs synchronously, so the wait cursor shows until ChromeDownload returns.
        Me.Cursor = Cursors.WaitCursor
        Dim clsDwnload As New clsDownload
        clsDwnload.ChromeDownload()
        Me.Cursor = Cursors.Default
        ' The success message appears whenever the call returns.
        ShowMessage("Chrome Driver Update Successfully.")
    End Sub


    Private Sub lblUploadForm10BD_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Nothing happens when strWebBrowser is empty.
        If strWebBrowser <> "" Then
            Dim clslink As New QuickLinkUtility
            clslink.Quicklinks("Form10BD", strWebBrowser, Me.txtPAN.Text, Me.txtEFillingPassword.Text)

        End If
    End Sub

    Private Sub lblLargeFile_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLargeFile.LinkClicked
        If strWebBrowser <> "" Then
            Dim clslink As New QuickLinkUtility

            ' This call uses txtPassword, not the e-filing password, and takes its arguments in
            ' the order PAN, password, browser.
            clslink.TracesPANReg(Me.txtPAN.Text, Me.txtPassword.Text, Me.strWebBrowser)

        End If
    End Sub

    Private Sub lblNewTaxRegime_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblNewTaxRegime.LinkClicked
        If strWebBrowser <> "" Then
            Dim clslink As New QuickLinkUtility
            ' The PAN is passed to the no-login variant, keyed "tdscashwithdraw".
            clslink.QuicklinsWithoughtLogin("tdscashwithdraw", strWebBrowser, Me.txtPAN.Text)
        Else
            If Me.txtPAN.Text <> "" And Me.txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If

    End Sub

End Class
