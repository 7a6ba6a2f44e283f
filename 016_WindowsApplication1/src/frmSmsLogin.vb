''' <summary>
''' Signs the user in to an SMS web account. It loads saved host, user and password settings and
''' lets the user check a balance or change the password over HTTPS. On Proceed it stores the
''' credentials in shared variables and a one-row SMSOption table, then shows frmSMS. Two panels
''' share the window, frLogin and frChangePasswrod, and the change-password and cancel handlers swap
''' their visibility. The balance and password requests read the host from strSMSHostName, which
''' Load or Proceed sets, and judge the outcome by the text the server returns.
''' </summary>
Public Class frmSmsLogin
    ''' <summary>
    ''' Escape closes the form; this handler is wired to the form's own KeyUp event.
    ''' </summary>
    Private Sub frmLogin_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmSmsLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler
        ' The panels are routed through a Control variable for the shared TextBackColor helper and
        ' cast back to Panel afterwards.
        Dim BackColorControl As Control = pnlContent : TextBackColor(BackColorControl) : pnlContent = CType(BackColorControl, Panel)
        BackColorControl = pnlMain : TextBackColor(BackColorControl) : pnlMain = CType(BackColorControl, Panel)
        ' Each button gets the same MouseLeaveEvent call its MouseLeave handler makes, so the
        ' buttons start out in that state.
        Dim MouseLeaveEventButton As Button
        MouseLeaveEventButton = btnCancel1 : MouseLeaveEvent(MouseLeaveEventButton) : btnCancel1 = MouseLeaveEventButton
        MouseLeaveEventButton = btnCancel2 : MouseLeaveEvent(MouseLeaveEventButton) : btnCancel2 = MouseLeaveEventButton
        MouseLeaveEventButton = btnChangePassword : MouseLeaveEvent(MouseLeaveEventButton) : btnChangePassword = MouseLeaveEventButton
        MouseLeaveEventButton = btnCheckBalance : MouseLeaveEvent(MouseLeaveEventButton) : btnCheckBalance = MouseLeaveEventButton
        MouseLeaveEventButton = btnProceed : MouseLeaveEvent(MouseLeaveEventButton) : btnProceed = MouseLeaveEventButton
        MouseLeaveEventButton = btnPurchaseOnline : MouseLeaveEvent(MouseLeaveEventButton) : btnPurchaseOnline = MouseLeaveEventButton
        MouseLeaveEventButton = btnSubmitPwdChange : MouseLeaveEvent(MouseLeaveEventButton) : btnSubmitPwdChange = MouseLeaveEventButton
        txtHostName.Text = strSMSHostName
        ' An empty saved host falls back to the default host, set in both the shared variable and
        ' the textbox so later requests have a host.
        If txtHostName.Text = "" Then strSMSHostName = "WWW.BUSINESSSMS.CO.IN" : txtHostName.Text = "WWW.BUSINESSSMS.CO.IN"
        StrSql = "Select * From SMSOption"
        Dim DtSMSOption As DataTable = GetTable(StrSql)
        ' Only the first SMSOption row is read; a Remember column whose text is non-empty fills
        ' the matching textbox and ticks its checkbox.
        If DtSMSOption.Rows.Count > 0 Then
            If DtSMSOption.Rows.Item(0)("RememberUserID").ToString <> "" Then txtUserID.Text = DtSMSOption.Rows.Item(0)("SMSUserID").ToString : chkRememberUserID.Checked = True
            If DtSMSOption.Rows.Item(0)("RememberPassword").ToString <> "" Then txtPassword.Text = DtSMSOption.Rows.Item(0)("SMSPassword").ToString : chkRememberPwd.Checked = True
        End If
        ' When frmSMS already has a window handle, Load stops here, so this form stays open
        ' instead of proceeding on its own.
        If frmSMS.IsHandleCreated = True Then Exit Sub
        ' A non-empty strSMSUserID from an earlier login runs Proceed at once, which saves the
        ' settings and closes this form.
        If strSMSUserID <> "" Then btnProceed_Click(sender, e)
Exit_Handler:
        Exit Sub
' Any error is shown and Resume jumps to the exit label, so Load ends without raising the error
' further.
Err_Handler:
        MsgBox("Error at frmSMS : frmLogin_Load " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume Exit_Handler
    End Sub
    ''' <summary>
    ''' A user ID is required; the handler then swaps to the change panel and copies the login
    ''' password in as the old password.
    ''' </summary>
    Private Sub btnChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePassword.Click
        If txtUserID.Text = "" Then MsgBox("Please specify UserID", MsgBoxStyle.Information) : txtUserID.Focus() : Exit Sub
        frLogin.Visible = False
        frChangePasswrod.Visible = True
        txtOldPassword.Text = txtPassword.Text
    End Sub
    Private Sub btnCancel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel1.Click
        Me.Close()
    End Sub
    Private Sub btnProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProceed.Click
        ' An empty host stops here, before any shared variable or the table changes.
        If txtHostName.Text = "" Then MsgBox("Please provide sms website name on which you have account", MsgBoxStyle.Exclamation) : txtHostName.Focus() : Exit Sub
        ' The shared variables take the raw textbox values even when the remember boxes are
        ' unticked; only the saved row honours the checkboxes.
        strSMSHostName = txtHostName.Text
        strSMSUserID = txtUserID.Text
        strSMSPassword = txtPassword.Text
        SaveSMSOption()
        Dim IsSMSFormLoaded As Boolean
        ' Open forms are matched by Name, and the loop ends at the first match, but only a visible
        ' match counts as loaded.
        For Each singleForm As Form In My.Application.OpenForms
            If singleForm.Name.Equals("frmSMS") Then
                If singleForm.Visible Then
                    IsSMSFormLoaded = True
                End If
                Exit For
            End If
        Next
        ' A hidden or absent frmSMS is shown before being brought to front; either way this form
        ' then closes.
        If IsSMSFormLoaded Then
            frmSMS.BringToFront()
        Else
            frmSMS.Show()
            frmSMS.BringToFront()
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Writes the settings into the single SMSOption row, creating it when the table is empty and
    ''' updating the first row otherwise.
    ''' </summary>
    Private Sub SaveSMSOption()
        On Error GoTo Err_Handler
        Dim DtSMSOption As DataTable
        Dim DrSMSOption As DataRow
        Dim SqlSMSOption As String
        SqlSMSOption = "Select * From SMSOption"
        DtSMSOption = GetTable(SqlSMSOption)
        ' The new row is added only after it is filled, so the empty-table check further down
        ' still sees the original count of zero.
        If DtSMSOption.Rows.Count = 0 Then
            DrSMSOption = DtSMSOption.NewRow
        Else
            DrSMSOption = DtSMSOption.Rows.Item(0)
        End If
        DrSMSOption("SMSHostName") = txtHostName.Text
        DrSMSOption("SMSUserID") = txtUserID.Text
        ' The user ID is always saved, but the password only when Remember Password is ticked;
        ' otherwise an empty string is stored.
        DrSMSOption("SMSPassword") = IIf(chkRememberPwd.Checked = True, txtPassword.Text, "")
        ' The flags are stored as 1 or 0; for example, ticking only Remember User ID saves
        ' RememberUserID 1 and RememberPassword 0.
        DrSMSOption("RememberUserID") = Val(IIf(chkRememberUserID.Checked = True, 1, 0))
        DrSMSOption("RememberPassword") = Val(IIf(chkRememberPwd.Checked = True, 1, 0))
        If DtSMSOption.Rows.Count = 0 Then DtSMSOption.Rows.Add(DrSMSOption)
        ' The same SELECT text is handed to UpdateDataSet together with the changed table to write
        ' the row back.
        UpdateDataSet(SqlSMSOption, DtSMSOption)
Exit_Handler:
        Exit Sub
Err_Handler:
        MsgBox("Error at frmLogin : SaveSMSOption" & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume Exit_Handler
    End Sub
    Private Sub btnSubmitPwdChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmitPwdChange.Click
        Dim siteurl As String
        On Error GoTo Err_Handler
        ' Only a mismatch is rejected, so two empty new-password boxes pass this check.
        If txtNewPassword1.Text <> txtNewPassword2.Text Then MsgBox("New Password and Confirm New Password must match", MsgBoxStyle.Exclamation) : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Each value is URL-encoded so characters such as spaces or ampersands stay inside their
        ' parameter; the host comes from strSMSHostName, not the textbox.
        siteurl = "https://" & strSMSHostName & "/Client/ChangePassword.aspx?ID=" & System.Web.HttpUtility.UrlEncode(txtUserID.Text) & "&OldPwd=" & System.Web.HttpUtility.UrlEncode(txtOldPassword.Text) & "&NewPwd=" & System.Web.HttpUtility.UrlEncode(txtNewPassword1.Text)
        Dim req As System.Net.WebRequest = System.Net.WebRequest.Create(New Uri(siteurl))
        Dim resp As System.Net.WebResponse = req.GetResponse()
        Dim stream As System.IO.Stream = resp.GetResponseStream()
        Dim sr As New System.IO.StreamReader(stream)
        Dim str As String = sr.ReadToEnd()
        ' The reply is compared as exact text, so any other wording falls through to the Request
        ' Failed branch.
        If str = "Existing Password is incorrect. Please retry" Then
            MsgBox(str, MsgBoxStyle.Information)
            txtOldPassword.Focus()
            ' On a wrong old password the change panel stays open; jumping to the exit label still
            ' restores the cursor.
            GoTo Exit_Handler
        ElseIf str = "Password Change Successful." Then
            MsgBox(str, MsgBoxStyle.Information)
            ' After a successful change the login password box is cleared, since the old password
            ' no longer applies.
            txtPassword.Text = ""
        Else
            MsgBox("Request Failed", MsgBoxStyle.Information)
        End If
        ' After success or an unrecognised reply, the form returns to the login panel.
        frChangePasswrod.Visible = False
        frLogin.Visible = True
Exit_Handler:
        Me.Cursor = Cursors.Default
        Exit Sub
' GetResponse throws on network failures and HTTP error statuses; Resume sends these to the exit
' label so the wait cursor is reset.
Err_Handler:
        MsgBox("Error at  frmLogin - btnSubmitPwdChange_Click" & Err.Description)
        Resume Exit_Handler
    End Sub

    Private Sub btnCheckBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckBalance.Click
        On Error GoTo Err_Handler
        Dim siteurl As String
        ' Both fields must be filled, and focus goes to the first empty one.
        If txtUserID.Text = "" Then MsgBox("Please provide UserID and Password", MsgBoxStyle.Exclamation) : txtUserID.Focus() : Exit Sub
        If txtPassword.Text = "" Then MsgBox("Please provide UserID and Password", MsgBoxStyle.Exclamation) : txtPassword.Focus() : Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The balance request uses the same encoded query style as the password change, with the
        ' host again taken from strSMSHostName.
        siteurl = "https://" & strSMSHostName & "/sms.aspx?ID=" & System.Web.HttpUtility.UrlEncode(txtUserID.Text) & "&Pwd=" & System.Web.HttpUtility.UrlEncode(txtPassword.Text)
        Dim req As System.Net.WebRequest = System.Net.WebRequest.Create(New Uri(siteurl))
        Dim resp As System.Net.WebResponse = req.GetResponse()
        Dim stream As System.IO.Stream = resp.GetResponseStream()
        Dim sr As New System.IO.StreamReader(stream)
        Dim str As String = sr.ReadToEnd()
        ' A numeric reply is taken as the balance; any other text is shown as the server's message
        ' and focus returns to the password box.
        If IsNumeric(str) = False Then
            MsgBox(str, MsgBoxStyle.Information) : txtPassword.Focus()
        Else
            MsgBox("Your SMS Balance is : " & str, MsgBoxStyle.Information)
        End If
Exit_Handler:
        Me.Cursor = Cursors.Default
        Exit Sub
Err_Handler:
        MsgBox("Error at frmLogin - btnCheckBalance_Click :" & Err.Description)
        Resume Exit_Handler
    End Sub
    ''' <summary>
    ''' Each textbox selects its whole contents on focus, so typing replaces the old value.
    ''' </summary>
    Private Sub txtNewPassword1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPassword1.GotFocus
        txtNewPassword1.SelectAll()
    End Sub

    Private Sub txtNewPassword2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPassword2.GotFocus
        txtNewPassword2.SelectAll()
    End Sub

    Private Sub txtOldPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOldPassword.GotFocus
        txtOldPassword.SelectAll()
    End Sub

    Private Sub txtPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        txtPassword.SelectAll()
    End Sub

    Private Sub txtUserID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserID.GotFocus
        txtUserID.SelectAll()
    End Sub

    Private Sub btnPurchaseOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPurchaseOnline.Click
        ' Process.Start hands the address to the shell, which opens the purchase page in the
        ' default browser.
        System.Diagnostics.Process.Start("http://businesssms.co.in/Client/PurchaseOnline.aspx")
    End Sub

    ''' <summary>
    ''' Cancel on the change panel sends nothing and returns to login; the typed values stay in
    ''' their boxes.
    ''' </summary>
    Private Sub btnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel2.Click
        frChangePasswrod.Visible = False
        frLogin.Visible = True
    End Sub
    ''' <summary>
    ''' Each button's hover and leave pair forwards the sender, cast to Button, to the shared
    ''' MouseHoverEvent and MouseLeaveEvent helpers.
    ''' </summary>
    Private Sub btnCancel1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel1.MouseHover
        MouseHoverEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub

    Private Sub btnCancel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel1.MouseLeave
        MouseLeaveEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub
    Private Sub btnCancel2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel2.MouseHover
        MouseHoverEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub

    Private Sub btnCancel2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel2.MouseLeave
        MouseLeaveEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub
    Private Sub btnChangePassword_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePassword.MouseHover
        MouseHoverEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub

    Private Sub btnChangePassword_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePassword.MouseLeave
        MouseLeaveEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub
    Private Sub btnCheckBalance_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckBalance.MouseHover
        MouseHoverEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub

    Private Sub btnCheckBalance_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckBalance.MouseLeave
        MouseLeaveEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub
    Private Sub btnProceed_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProceed.MouseHover
        MouseHoverEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub

    Private Sub btnProceed_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProceed.MouseLeave
        MouseLeaveEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub
    Private Sub btnPurchaseOnline_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPurchaseOnline.MouseHover
        MouseHoverEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub

    Private Sub btnPurchaseOnline_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPurchaseOnline.MouseLeave
        MouseLeaveEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub
    Private Sub btnSubmitPwdChange_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmitPwdChange.MouseHover
        MouseHoverEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub

    Private Sub btnSubmitPwdChange_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmitPwdChange.MouseLeave
        MouseLeaveEvent(DirectCast(sender, Button)) : sender = DirectCast(sender, Button)
    End Sub


    Private Sub chkRememberUserID_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRememberUserID.CheckedChanged

    End Sub
End Class
