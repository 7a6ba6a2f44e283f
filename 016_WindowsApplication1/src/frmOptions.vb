''' <summary>
''' A settings form that stores each option under a key taken from a control's name. On load it goes
''' through every GroupBox directly inside Panel1 and fills each child control from the option row
''' whose KeyName equals the control name minus its first three characters. Save goes through the
''' same controls and writes their values back under the same keys. A change tracker is reset after
''' loading and after saving, and closing the form offers to save when the tracker reports changes.
''' Other buttons open related forms; the user and notification buttons hide this form rather than
''' close it.
''' </summary>
Public Class frmOptions
    ''' <summary>
    ''' Key and KeyValue are shared scratch values for the load and save loops and hold only the row
    ''' or control being handled at the moment.
    ''' </summary>
    Dim Key As String
    Dim KeyValue As String
    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' btnSave_Click resets the tracker before it calls Me.Close. That call raises this event
        ' again, and the second pass sees the reset state.
        If CheckChanges(FormChangedComponent1) = True Then
            If MsgBox("Do you want to save changes", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                btnSave_Click(sender, New EventArgs)
            End If
        End If

    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, which logs and reports it and then resumes at L0 to exit. The
        ' steps after the failing line are skipped.
        On Error GoTo L1

        ' These defaults are set before the stored options are applied, so a stored FontSize,
        ' FontName or ShowInterestAgriWorking row overrides them.
        cboFontSize.SelectedItem = "10"

        TextBackColor(Panel1)

        cboState.Items.AddRange(arrStateList)
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnDueDateReminder)
        MouseLeaveEvent(btnUser)
        MouseLeaveEvent(btnDueDateNotification)

        Dim I As Integer
        ' Fills the font list with the name of every installed font family.
        For I = 0 To System.Drawing.FontFamily.Families.Length - 1
            cboFontName.Items.Add(FontFamily.Families(I).Name)
        Next

        cboFontName.SelectedItem = "Times New Roman"
        chkShowInterestAgriWorking.Checked = True

        Dim k, j As Integer
        Dim C As Control

        ' For example, a row with KeyName "FontSize" sets cboFontSize, because Mid("cboFontSize",
        ' 4) is "FontSize". Rows without a matching control are ignored. Controls nested deeper
        ' than one GroupBox level are never matched.
        If dtOption.Rows.Count > 0 Then
            For k = 0 To dtOption.Rows.Count - 1
                Key = dtOption.Rows(k).Item("KeyName").ToString
                KeyValue = dtOption.Rows(k).Item("KeyValue").ToString
                For Each C In Panel1.Controls
                    If TypeOf C Is GroupBox Then
                        For Each M As Control In C.Controls
                            If Mid(M.Name, 4) = Key Then
                                If TypeOf M Is CheckBox Then
                                    ' The comparison ignores case, and any other text, including
                                    ' an empty value, unchecks the box.
                                    If UCase(KeyValue) = "TRUE" Then
                                        CType(M, CheckBox).Checked = True
                                    Else
                                        CType(M, CheckBox).Checked = False
                                    End If
                                End If
                                If TypeOf M Is TextBox Then
                                    CType(M, TextBox).Text = KeyValue
                                End If

                                If TypeOf M Is ComboBox Then
                                    CType(M, ComboBox).Text = KeyValue
                                End If

                                If TypeOf M Is NumericUpDown Then
                                    ' CDec throws on non-numeric text, and that sends control to
                                    ' L1. The remaining rows and the steps below are then not
                                    ' applied.
                                    CType(M, NumericUpDown).Value = CDec(KeyValue)
                                End If
                            End If
                        Next
                    End If
                Next
            Next
        End If

        ' Only "Admin" or an empty user level keeps the user-management button enabled.
        If strUserLevel <> "Admin" And strUserLevel <> "" Then
            btnUser.Enabled = False
        End If
        ' When no stored company name was loaded, four fields are filled from a shared registry
        ' key through GetKeyValue. The phone box takes the value named "Address2".
        If txtCompany.Text = "" Then
            txtCompany.Text = GetKeyValue("Software\Chartered Information System\Shared", "Company")
            txtAddress.Text = GetKeyValue("Software\Chartered Information System\Shared", "Address")
            txtPhone.Text = GetKeyValue("Software\Chartered Information System\Shared", "Address2")
            txtDistrict.Text = GetKeyValue("Software\Chartered Information System\Shared", "District")
        End If

        Dim strWebBrowser As String
        ' Only the value "Chrome" changes the checkbox. If checking it changes its state,
        ' chkChrome_CheckedChanged runs and writes the setting again.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strWebBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString
            Select Case strWebBrowser
                Case "Chrome"
                    chkChrome.Checked = True
            End Select
        End If

        ' Resetting last makes the loaded values the baseline, so the close prompt reacts only to
        ' the user's own edits.
        ResetChanges(FormChangedComponent1)

L0:     Exit Sub
L1:     ClsError.LogError("frmOptions - frmOptions_Load")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        ' The options table is re-read from the database first. Each control then goes through
        ' AddUpdateSettingInDB, and finally the table is passed to UpdateDataSet with the same
        ' query.
        StrSql = "select * from ITOptions"
        dtOption.Clear()
        dtOption = Connect.GetTable(StrSql)
        Dim C As Control
        Dim M As Control
        For Each C In Panel1.Controls
            If TypeOf C Is GroupBox Then
                For Each M In C.Controls
                    KeyValue = ""
                    Key = Mid(M.Name, 4)
                    If TypeOf M Is CheckBox Then
                        ' chkChrome still reaches AddUpdateSettingInDB under the key "Chrome", but
                        ' with an empty KeyValue. The browser choice itself is stored by
                        ' chkChrome_CheckedChanged.
                        If M.Name = "chkChrome" Then
                        Else
                            If CType(M, CheckBox).Checked = True Then
                                ' Assigning a Boolean to the String stores "True" or "False",
                                ' which load reads back with its case-insensitive "TRUE" test.
                                KeyValue = True
                            Else
                                KeyValue = False
                            End If
                        End If
                        Connect.AddUpdateSettingInDB(Key, KeyValue)
                    End If

                    If TypeOf M Is TextBox Then
                        KeyValue = CType(M, TextBox).Text
                        Connect.AddUpdateSettingInDB(Key, KeyValue)
                    End If

                    If TypeOf M Is ComboBox Then
                        KeyValue = CType(M, ComboBox).Text
                        Connect.AddUpdateSettingInDB(Key, KeyValue)
                    End If
                    If TypeOf M Is NumericUpDown Then
                        ' The Decimal is stored as its text form, which load converts back with
                        ' CDec.
                        KeyValue = CType(M, NumericUpDown).Value
                        Connect.AddUpdateSettingInDB(Key, KeyValue)

                    End If
                Next
            End If
        Next

        Connect.UpdateDataSet(StrSql, dtOption)
        ResetChanges(FormChangedComponent1)
        ' strFormStatus records whether the maximized-window option is on.
        If chkSoftwareMaximized.Checked = True Then
            strFormStatus = True
        Else
            strFormStatus = False
        End If
        Me.Close()

L0:     Exit Sub
L1:     ClsError.LogError("frmOptions - btnSave_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub btnOpenMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmMaster.Show()
        frmMaster.BringToFront()
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOpenMaster_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDueDateReminder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDueDateReminder.Click
        frmNotificationReminder.Show()
        frmNotificationReminder.BringToFront()
    End Sub

    Private Sub btnDueDateReminder_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDueDateReminder.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDueDateReminder_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDueDateReminder.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        ' Hiding the form instead of closing it means FormClosing does not run, so no save prompt
        ' appears here.
        Me.Visible = False
        FrmUserManagement.Show()
        FrmUserManagement.BringToFront()
    End Sub

    Private Sub btnDueDateNotification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDueDateNotification.Click
        Me.Visible = False
        frmNotificationSetting.Show()
        frmNotificationSetting.BringToFront()
    End Sub

    Private Sub chkChrome_CheckedChanged(sender As Object, e As EventArgs) Handles chkChrome.CheckedChanged

        ' This runs on every change of state, so unchecking the box also stores "Chrome".
        AddUpdateApplicationSetting("DefaultWebBrowser", "Chrome")

    End Sub

    Private Sub picEmail_Click(sender As Object, e As EventArgs) Handles picEmail.Click


        ' Only these three license types continue. Any other type gets a message and returns
        ' before the mail form opens.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING _
        Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature available only in TaxPro IT Platinum Version. Please check your license(Press F12).")
            Exit Sub
        End If

        frmSendMail.Show()
        frmSendMail.BringToFront()

    End Sub

    Private Sub btnExploreFol_Click(sender As Object, e As EventArgs) Handles btnExploreFol.Click
        Dim f As New FolderBrowserDialog
        ' Only an OK result replaces the folder path; cancelling leaves the current text.
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtXMLFolder.Text = f.SelectedPath
        End If

    End Sub

    Private Sub lblChromeDriver_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChromeDriver.LinkClicked
        ' The download runs on the UI thread under a wait cursor, and the success message appears
        ' once ChromeDownload returns.
        Me.Cursor = Cursors.WaitCursor
        Dim pDownload As New clsDownload
        pDownload.ChromeDownload()
        Me.Cursor = Cursors.Default
        ShowMessage("Chrome Driver Update Successfully.")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' The file is downloaded synchronously into the application's startup folder, replacing
        ' any file there with the same name.
        Dim myWebClient As New System.Net.WebClient()
        myWebClient.DownloadFile("https://downloads.example/Temp/CRRuntime12.rar", _
                           Application.StartupPath & "\CRRuntime12.rar")

    End Sub


End Class
