''' <summary>
''' Shows an update notice: on load it fills the version labels and the message from shared values
''' on clsAutoUpdate, and if a default link is set it loads that page into the embedded browser and
''' docks its panel over the form. The chosen message is also copied to a label on frmAssesseeIndex.
''' Every link click goes through OpenWebLink, which opens only absolute http or https addresses.
''' Escape and the close button both close the form, and the button swaps between two background
''' images taken from buttons on frmAssesseeIndex.
''' </summary>
Public Class frmUpdateMessage
    Dim blnAlertMandatory As Boolean = False
    Public blnNewVersion As Boolean = False
    Private Sub frmUpdateMessage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts the close button on its resting image, the same one MouseLeave restores.
        MouseLeaveEvent(btnClose)

        TextBackColor(pnlVersion)
        TextBackColor(PnlMessage)

        TextBackColor(Panel3)
        TextBackColor(Panel4)
        ' KeyPreview lets the form's KeyDown see Escape before the focused control handles it.
        Me.KeyPreview = True
        lblCurrentVersion.Text = strSWversion
        lblOnlineVersion.Text = clsAutoUpdate.strOnlineVersion

        ' The check is a plain text match, so "2.1" against "2.1" hides the version panel but
        ' "2.1" against "2.10" does not.
        If lblCurrentVersion.Text = lblOnlineVersion.Text Then pnlVersion.Visible = False

        'Default Link In Standard Version Table
        lblLinkDescription.Text = clsAutoUpdate.strDefaultLinkDescription
        If clsAutoUpdate.strDefaultLink <> "" Then
            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser1.Navigate(clsAutoUpdate.strDefaultLink)

            Me.MaximizeBox = True
            Panel3.Visible = True
            Panel3.Dock = DockStyle.Fill
            Panel3.BringToFront()
        Else
            Panel3.Visible = False
        End If

        ' A non-blank default message takes precedence over the update message; if both are blank,
        ' txtMsg is left unchanged.
        If Trim(clsAutoUpdate.strDefaultMsg) <> "" Then
            'Show Default Message
            txtMsg.Text = clsAutoUpdate.strDefaultMsg
            ' Upper-casing first makes the match case-insensitive, so "Schema" or "schema" also
            ' turns the text red.
            If UCase(txtMsg.Text).Contains("SCHEMA") Then
                txtMsg.ForeColor = Color.Red
            End If
        Else
            If Trim(clsAutoUpdate.strUpdateMsg) <> "" Then
                txtMsg.Text = clsAutoUpdate.strUpdateMsg
            End If
        End If

        frmAssesseeIndex.lblUpdateMsg.Text = txtMsg.Text
    End Sub

    Private Sub lnlViewChanges_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnlViewChanges.LinkClicked
        ' Any error raised while opening the link is ignored, so a failed launch gives the user no
        ' feedback.
        On Error Resume Next
        OpenWebLink(clsAutoUpdate.strNewChangeLink)
    End Sub

    Private Sub lnlDownloadUpdates_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnlDownloadUpdates.LinkClicked
        On Error Resume Next
        OpenWebLink(clsAutoUpdate.strUpdateLink)
    End Sub

    Private Sub OpenWebLink(ByVal strLink As String)
        Dim uriLink As Uri = Nothing
        ' The link is trimmed first, and relative or malformed text exits without opening
        ' anything.
        If Not Uri.TryCreate(Trim(strLink), UriKind.Absolute, uriLink) Then Exit Sub
        ' Other schemes such as "file" or "ftp" are rejected here.
        If uriLink.Scheme <> Uri.UriSchemeHttp AndAlso uriLink.Scheme <> Uri.UriSchemeHttps Then Exit Sub
        Dim psiLink As New Diagnostics.ProcessStartInfo(uriLink.AbsoluteUri)
        ' Shell execution hands the address to the system's default handler for web links.
        psiLink.UseShellExecute = True
        psiLink.WindowStyle = Diagnostics.ProcessWindowStyle.Maximized
        Diagnostics.Process.Start(psiLink)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub MouseHoverEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnGreen.BackgroundImage
    End Sub
    Private Sub MouseLeaveEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
    End Sub
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub lblLinkDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLinkDescription.Click
        ' The label's own text serves as the address, so text that isn't an http or https URL is
        ' dropped by OpenWebLink.
        If Trim(lblLinkDescription.Text) = "" Then Exit Sub
        OpenWebLink(lblLinkDescription.Text)
    End Sub
End Class
