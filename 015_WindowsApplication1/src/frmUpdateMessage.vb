''' <summary>
''' Fills an update notice when the form loads, using shared fields of clsAutoUpdate and
''' strSWversion for the version labels, an optional image and the message. Each link click passes
''' its URL through OpenWebLink, which launches only absolute http or https addresses. The chosen
''' message and the scrolling text are copied onto frmAssesseeIndex labels, and the close button's
''' hover images come from buttons on that form, so those controls must exist. Escape or the close
''' button closes the form.
''' </summary>
Public Class frmUpdateMessage
    Dim blnAlertMandatory As Boolean = False

    Public blnNewVersion As Boolean = False

    Private Sub frmUpdateMessage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmUpdate_Load(sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MouseLeaveEvent(btnClose)
        TextBackColor(pnlVersion)
        TextBackColor(PnlMessage)
        TextBackColor(Panel4)
        ' Lets the form's KeyDown see Escape even while a child control such as txtMsg has focus.
        Me.KeyPreview = True
        lblCurrentVersion.Text = strSWversion
        lblOnlineVersion.Text = clsAutoUpdate.strOnlineVersion
        ' When the installed and online version strings match exactly, the version panel is hidden
        ' and the message panel and close button move up into its space.
        If lblCurrentVersion.Text = lblOnlineVersion.Text Then
            pnlVersion.Visible = False
            PnlMessage.Top = 0
            btnClose.Top = btnClose.Top - 100
        End If

        lblLinkDescription.Text = clsAutoUpdate.strDefaultLinkDescription
        If clsAutoUpdate.strDefaultLink <> "" Then
            ' strDefaultLink is used as a local image path; if the file exists, the picture fills
            ' Panel4 and the version panel is hidden whatever the versions are.
            If System.IO.File.Exists(clsAutoUpdate.strDefaultLink) Then
                pnlVersion.Visible = False
                PictureBox1.Parent = Me.Panel4
                PictureBox1.Dock = DockStyle.Fill
                PictureBox1.BringToFront()
                PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
                PictureBox1.Visible = True

                ' The image is copied into a new Bitmap so the file-loaded one can be disposed at
                ' once without keeping the file locked while shown.
                Using img = New Bitmap(clsAutoUpdate.strDefaultLink)
                    Dim bitmap = New Bitmap(img)
                    PictureBox1.Image = bitmap
                End Using
            End If
        End If

        ' A non-blank default message wins over the update message; if both are blank, txtMsg
        ' keeps its designer text.
        If Trim(clsAutoUpdate.strDefaultMsg) <> "" Then
            txtMsg.Text = clsAutoUpdate.strDefaultMsg
            txtMsg.ForeColor = Color.Black
            txtMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            ' UCase makes the match case-insensitive, so "Schema" also turns the text red.
            If UCase(txtMsg.Text).Contains("SCHEMA") Then
                txtMsg.ForeColor = Color.Red
            End If
        ElseIf Trim(clsAutoUpdate.strUpdateMsg) <> "" Then
            txtMsg.Text = clsAutoUpdate.strUpdateMsg
        End If

        frmAssesseeIndex.lblUpdateMsg.Text = txtMsg.Text
        frmAssesseeIndex.lblscrolltext.Text = BriteRexMain.ScrollingMsg


    End Sub

    Private Sub OpenWebLink(ByVal link As String)
        Dim target As System.Uri = Nothing
        ' The trimmed link must parse as an absolute URI with an http or https scheme; a relative
        ' string or an ftp link is ignored without error.
        If System.Uri.TryCreate(Trim(link), System.UriKind.Absolute, target) AndAlso
            (target.Scheme = System.Uri.UriSchemeHttp OrElse target.Scheme = System.Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start(target.AbsoluteUri)
        End If
    End Sub

    Private Sub lnlViewChanges_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnlViewChanges.LinkClicked
        ' Any error raised while opening the link, such as from Process.Start, is skipped
        ' silently.
        On Error Resume Next
        OpenWebLink(clsAutoUpdate.strNewChangeLink)

    End Sub

    Private Sub lnlDownloadUpdates_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnlDownloadUpdates.LinkClicked
        On Error Resume Next
        OpenWebLink(clsAutoUpdate.strUpdateLink)

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub MouseHoverEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnGreen.BackgroundImage
    End Sub

    Private Sub MouseLeaveEvent(ByRef btn As Button)
        btn.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub lblLinkDescription_Click(sender As Object, e As EventArgs) Handles lblLinkDescription.Click
        OpenWebLink(lblLinkDescription.Text)
    End Sub

    Private Sub pnlVersion_Paint(sender As Object, e As PaintEventArgs) Handles pnlVersion.Paint

    End Sub
End Class
