' Sets up the assessee index screen, handles its closing and keyboard shortcuts, and applies
' per-user permissions. On load it clears this computer's assessee locks and writes default
' options when ITOptions is nearly empty. It then copies options from the shared dtOption table
' into shared variables and fills the group and subgroup lists from SQL Server or MySQL, depending
' on blnIsMySql. Licence, user-level and reminder settings come next, and the assessee list is
' loaded last. Closing reads the same dtOption to decide whether to offer a backup, and key
' presses switch between the grbNormal and grbCrtl button panels and route function keys to the
' panel that is showing.
Imports MySql.Data.MySqlClient
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted SQL literal. For MySQL it uses the
    ''' connector's EscapeString; otherwise single quotes are doubled, so O'Neil becomes O''Neil. A
    ''' Nothing input is returned unchanged.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal strValue As String) As String
        If strValue Is Nothing Then Return strValue
        If blnIsMySql Then
            Return MySqlHelper.EscapeString(strValue)
        End If
        Return strValue.Replace("'", "''")
    End Function

    Private Sub frmAssesseeIndex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to L2, which logs and reports it and then resumes at L1 to exit.
        ' Setup steps after the failing line are skipped rather than retried.
        On Error GoTo L2
        strSWversion = My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Revision.ToString()
        If strLogin = "" Then
            Me.Text = Application.ProductName + " Ver " + strSWversion
        Else
            Me.Text = Application.ProductName + " Ver " + strSWversion + "(" + " " + strLogin + " " + ")"
        End If
        Call DefaultSetting()
        ' cboAY lists the years in strAYList followed by a final "Previous Year" entry.
        cboAY.Items.AddRange(strAYList)
        cboAY.Items.Add("Previous Year")

        Call ChangeDateFormat()

        ' Deletes any ITAssesseeLocking rows still held under this computer's name before the
        ' screen is used. The same delete runs again in FormClosing.
        StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & EscapeSqlValue(strComputerName) & "' ;"
        RunSql(StrSql)

        StrSql = "select * from ITOptions"
        dtOption = GetTable(StrSql)

        ' A table with zero or one row counts as unconfigured. The default option values are
        ' written, and UpdateDataSet is then called with the same select and dtOption.
        If dtOption.Rows.Count <= 1 Then
            AddUpdateSettingInDB("HighlightAssessee", "True")
            AddUpdateSettingInDB("AskBackup", "True")
            AddUpdateSettingInDB("BankDetails", "True")
            AddUpdateSettingInDB("ShowAdvanceTax", "True")
            AddUpdateSettingInDB("PrintOnlyTotal", "True")
            AddUpdateSettingInDB("FontName", "Times New Roman")
            AddUpdateSettingInDB("FontSize", "10")
            AddUpdateSettingInDB("ShowInterestAgriWorking", "True")
            UpdateDataSet(StrSql, dtOption)
        End If

        ' blnLoadAss starts False, so a missing LoadAssessee row means the assessee list is loaded
        ' further down this method.
        blnLoadAss = False
        If dtOption.Rows.Count > 0 Then
            ' Each option is found by KeyName with DataTable.Select, and only the first match's
            ' KeyValue is used. When a key is missing, the shared variable keeps its earlier
            ' value.
            If dtOption.Select("KeyName ='" & "SharedFolder" & "'").Length > 0 Then
                strSharedFolderPath = dtOption.Select("KeyName ='" & "SharedFolder" & "'")(0)("KeyValue").ToString()
            End If
            If dtOption.Select("KeyName ='" & "Company" & "'").Length > 0 Then
                ToolStripLabel5.Text = dtOption.Select("KeyName ='" & "Company" & "'")(0)("KeyValue")
            Else
                ' When there is no Company row, the label falls back to a registry value read
                ' through GetKeyValue.
                ToolStripLabel5.Text = GetKeyValue("Software\Chartered Information System\Shared", "Company")
            End If
            If dtOption.Select("KeyName ='" & "SoftwareMaximized" & "'").Length > 0 Then
                strFormStatus = dtOption.Select("KeyName ='" & "SoftwareMaximized" & "'")(0)("KeyValue").ToString()
            End If
            If dtOption.Select("KeyName ='" & "PassAsChar" & "'").Length > 0 Then
                strPwdShow = dtOption.Select("KeyName ='" & "PassAsChar" & "'")(0)("KeyValue").ToString()
            End If
            If dtOption.Select("KeyName ='" & "LoadAssessee" & "'").Length > 0 Then
                ' CBool accepts "True", "False" or numeric text. Any other text raises an error,
                ' which sends control to the L2 handler.
                blnLoadAss = CBool(dtOption.Select("KeyName ='" & "LoadAssessee" & "'")(0)("KeyValue").ToString())
            End If

        End If

        Call CreateFolder()

        ' A SoftwareMaximized value of exactly "True" opens the window normal-sized and centred.
        ' Any other value, or no row at all, maximises it.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' blnFormLoad stays True while the combos below are filled and given their first
        ' selection, and is set back to False just before the assessee list loads.
        blnFormLoad = True
        cboAY.Text = CurrentAY(Date.Now)
        cboSearch.SelectedIndex = 0

        ' Both branches do the same work and differ only in the connection and reader types.
        If (blnIsMySql = False) Then
            '=====================================================SQL Server Connection=======================================================
            If cnTPIT.State <> 1 Then
                cnTPIT.Open()
            End If

            StrSql = "select Distinct GroupName from UserGroup where UserName='" & EscapeSqlValue(strLogin) & "'"
            Dim cmdDr As Data.SqlClient.SqlDataReader
            cmdDr = GetReader(StrSql)
            ' If the login belongs to any user group, the group combo lists only those groups.
            ' Otherwise it gets the fixed entries "All" to "(Hidden Assessee)", followed by every
            ' Master 'group' value ordered by col1.
            If cmdDr.HasRows Then
                While cmdDr.Read
                    cboGroup.Items.Add(cmdDr("GroupName").ToString())
                End While
            Else
                cboGroup.Items.Add("All")
                cboGroup.Items.Add("(Marked for Call)")
                cboGroup.Items.Add("(Marked for SMS)")
                cboGroup.Items.Add("(Filtered)")
                cboGroup.Items.Add("(Others)")
                cboGroup.Items.Add("(Hidden Assessee)")
                ' The first reader is closed here before the second query opens a new one on the
                ' same variable.
                cmdDr.Close()
                StrSql = "select col1 from Master where Description='group' order by col1"
                cmdDr = GetReader(StrSql)

                If cmdDr.HasRows Then
                    While cmdDr.Read
                        cboGroup.Items.Add(cmdDr("col1").ToString())
                    End While
                End If
            End If


            cmdDr.Close()

            'Group
            StrSql = "select distinct col2 from Master where Description='SubGroup'"
            cmdDr = GetReader(StrSql)
            ' "All" is always the first subgroup entry, followed by the distinct SubGroup col2
            ' values from Master in no set order.
            cboSubGroup.Items.Add("All")
            If cmdDr.HasRows Then
                While cmdDr.Read
                    cboSubGroup.Items.Add(cmdDr("col2").ToString())
                End While
            End If
            cmdDr.Close()
        Else
            '========================================================MYSQL Connection===================================
            If cnTPITMysql.State <> 1 Then
                cnTPITMysql.Open()
            End If

            StrSql = "select Distinct GroupName from UserGroup where UserName='" & EscapeSqlValue(strLogin) & "'"
            Dim cmdDr As MySqlDataReader
            cmdDr = GetReaderMysql(StrSql)
            If cmdDr.HasRows Then
                While cmdDr.Read
                    cboGroup.Items.Add(cmdDr("GroupName").ToString())
                End While
            Else
                cboGroup.Items.Add("All")
                cboGroup.Items.Add("(Marked for Call)")
                cboGroup.Items.Add("(Marked for SMS)")
                cboGroup.Items.Add("(Filtered)")
                cboGroup.Items.Add("(Others)")
                cboGroup.Items.Add("(Hidden Assessee)")
                cmdDr.Close()
                StrSql = "select col1 from Master where Description='group' order by col1"
                cmdDr = GetReaderMysql(StrSql)

                If cmdDr.HasRows Then
                    While cmdDr.Read
                        cboGroup.Items.Add(cmdDr("col1").ToString())
                    End While
                End If
            End If
            cmdDr.Close()

            'Group
            StrSql = "select distinct col2 from Master where Description='" & "SubGroup" & "'"
            cmdDr = GetReaderMysql(StrSql)
            cboSubGroup.Items.Add("All")
            If cmdDr.HasRows Then
                While cmdDr.Read
                    cboSubGroup.Items.Add(cmdDr("col2").ToString())
                End While
            End If
            cmdDr.Close()

        End If

        StrSql = "Select * from TaxRate"
        dtTaxSlabAndRate = GetTable(StrSql)

        If dtTaxSlabAndRate.Rows.Count <= 0 Then
            Dim dres As New ClsCreateTable
            ClsCreateTable.TaxRateTable()
        ElseIf dtTaxSlabAndRate.Rows.Count >= 0 Then
            Dim dres As New ClsCreateTable
            ClsCreateTable.TaxRateTable()
        End If
        grbNormal.Width = 920
        ' Setting index 0 needs at least one item in each combo. cboGroup always has one, either a
        ' user group or the fixed "All" entry.
        cboGroup.SelectedIndex = 0
        cboStatus.SelectedIndex = 0
        cboReturnFileStatus.SelectedIndex = 0
        cboAuditReportFileStatus.SelectedIndex = 0
        Call ReturnFileYear()

        blnFormLoad = False
        ' Loading is skipped when the LoadAssessee option is True, and then only the Return radio
        ' button is checked. DoEvents lets the form repaint before the list loads, and the first
        ' row is then focused, selected and scrolled into view.
        If blnLoadAss = False Then
            System.Windows.Forms.Application.DoEvents()
            Call LoadAssesseeList()
            rdoReturn.Checked = True
            If lstAssessee.Items.Count > 0 Then
                With lstAssessee
                    .Items(0).Focused = True
                    .Items(0).Selected = True
                    .Items(0).EnsureVisible()
                End With
            End If
        Else
            rdoReturn.Checked = True

        End If

        Call LicenseShow()

        ' Shows the licence user id, followed by the TPCRN in parentheses when it is not empty.
        If LicenseTPCRN <> "" Then
            ToolStripLabel4.Text = LicenseUserId + " " + "(" + LicenseTPCRN + ")"
        Else
            ToolStripLabel4.Text = LicenseUserId
        End If

        If blnClient Then
            Me.Text = Me.Text + " (Client) "
        End If

        ' Appends a title suffix by licence type. Both e-filing licence types get " (Platinum)"
        ' and the copy-data button, the two demo types get no suffix, and any other type ends up
        ' with " (Gold)".
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
            Me.Text = Me.Text + " (Platinum)"
            btnCopyData.Visible = True
        ElseIf LicenseType = License_Type.DEMO_ACTIVE Or LicenseType = License_Type.DEMO_EXPIRED Then
        Else
            If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
                Me.Text = Me.Text + " (Platinum)"

            Else
                Me.Text = Me.Text + " (Gold)"
            End If
        End If

        ' Appends " (Online DB) " only when the ServerType option equals "CloudServer".
        If dtOption.Select("KeyName ='" & "ServerType" & "'").Length > 0 Then
            If dtOption.Select("KeyName = '" & "ServerType" & "'")(0)("KeyValue").ToString() = "CloudServer" Then
                Me.Text = Me.Text + " (Online DB) "
            End If
        End If

        ' The update-message worker starts unless DoNotShowUpdate is exactly "True", so a missing
        ' row also starts it.
        If dtOption.Select("KeyName ='" & "DoNotShowUpdate" & "'").Length > 0 Then
            If dtOption.Select("KeyName ='" & "DoNotShowUpdate" & "'")(0)("KeyValue").ToString() = "True" Then
            Else
                bgWorkShowUpdateMsg.RunWorkerAsync()
            End If
        Else
            bgWorkShowUpdateMsg.RunWorkerAsync()
        End If

        If LicenseType = License_Type.LIC_W_EFILING Then
            ' This runs only under LIC_W_EFILING. Due-date reminders open when the option is
            ' exactly "False" and the reminder sheet has non-empty rows; a missing row shows
            ' nothing. The birthday reminder follows the same "False" rule.
            If dtOption.Select("KeyName ='" & "DoNotshowDueDateRem" & "'").Length > 0 Then
                If dtOption.Select("KeyName ='" & "DoNotshowDueDateRem" & "'")(0)("KeyValue").ToString() = "False" Then
                    frmNotificationReminder.LoadReminderDetails(False)

                    If frmNotificationReminder.sprReminder_Sheet1.NonEmptyRowCount > 0 Then
                        frmNotificationReminder.Show()
                        frmNotificationReminder.BringToFront()
                    End If
                End If
            End If

            'Added Birth Day Reminder
            If dtOption.Select("KeyName ='" & "BdayReminder" & "'").Length > 0 Then
                If dtOption.Select("KeyName ='" & "BdayReminder" & "'")(0)("KeyValue").ToString() = "False" Then
                    BirthDayReminder()
                End If
            End If
        End If

        ' Defaults to showing the e-filing password. For a non-empty, non-Admin user level,
        ' UserManagement may reset the flag to False, and then the password box is masked with
        ' '*'.
        blnShoweFilingPwdOnlyAdmin = True
        If strUserLevel <> "" And strUserLevel <> "Admin" Then
            UserManagement()
            If blnShoweFilingPwdOnlyAdmin = False Then
                txtEfiligpwd.PasswordChar = "*"
            End If
        End If

        ' For the listed licence user ids, a non-Admin user always gets the masked password.
        ' Otherwise a PassAsChar value of "True" removes the mask character.
        If strUserLevel <> "Admin" And (LicenseUserId = "licensee1@mail.example" Or LicenseUserId = "licensee2@mail.example" Or LicenseUserId = "licensee3@mail.example") Then
            txtEfiligpwd.PasswordChar = "*"
            blnShoweFilingPwdOnlyAdmin = False
        ElseIf strPwdShow = "True" Then
            txtEfiligpwd.PasswordChar = Nothing
        End If

        Call CheckDateFormat(Date.Now.Date)
        lstAssessee.Focus()
        ' When the licence AY is 2022 or lower, the renewal picture is shown and the second AY
        ' entry is selected. Val of non-numeric text gives 0, so that case qualifies too.
        If Val(LicenseAY) <= 2022 Then
            picRenewal.Visible = True
            cboAY.SelectedIndex = 1
        End If

        ' The subgroup handler is attached only at the end of loading. Filling and selecting
        ' cboSubGroup earlier therefore did not raise it through this handler.
        AddHandler cboSubGroup.SelectedIndexChanged, AddressOf cboSubGroup_SelectedIndexChanged
        blnLoadAss = False

        'opening Log form automatically
        If LicenseUserId = "licensee4@mail.example" Then
            ' For specific licence user ids, a report or work-status form opens as a modal dialog
            ' before loading finishes.
            frmReportAssesseeInfo.lblReport1.Text = "TaxProLog"
            frmReportAssesseeInfo.ShowDialog()
            frmReportAssesseeInfo.BringToFront()
        End If

        If LicenseUserId = "licensee5@mail.example" Then
            frmCustomWorkstatus.ShowDialog()
            frmCustomWorkstatus.BringToFront()
        End If

        ' ShowNewInIT runs unless DoNotShowMessage is exactly "True"; a missing row also runs it.
        If dtOption.Select("KeyName ='" & "DoNotShowMessage" & "'").Length > 0 Then
            If dtOption.Select("KeyName ='" & "DoNotShowMessage" & "'")(0)("KeyValue").ToString() = "True" Then
            Else
                Call ShowNewInIT()
            End If
        Else
            Call ShowNewInIT()
        End If

L1:
        Exit Sub
L2:
        ' Error path for the whole load: it records where the error happened, shows it, and
        ' returns to L1 to leave the method.
        LogError("frmAssesseeIndex - frmAssesseeIndex_Load")
        Call ReportErrors()
        Resume L1
    End Sub

    Private Sub frmAssesseeIndex_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This cleanup applies only to SQL Server; under MySQL closing goes straight to
        ' Application.Exit. strResponse values 6 and 7 match MsgBoxResult Yes and No, and either
        ' one skips the prompts.
        If blnIsMySql = False Then
            If strResponse <> 7 And strResponse <> 6 Then
                ' blnClose is set after the user confirms. Application.Exit raises FormClosing
                ' again, and the flag stops the prompts from appearing a second time.
                If Not blnClose Then
                    StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & EscapeSqlValue(strComputerName) & "' ;"
                    RunSql(StrSql)
                    ' The locks are deleted before the user is asked, so answering No keeps the
                    ' form open with this computer's locks already removed.
                    If MsgBox("Do you want to close the Software?", MsgBoxStyle.Information + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    blnClose = True
                    If dtOption.Rows.Count > 0 Then
                        If dtOption.Select("KeyName ='" & "AskBackup" & "'").Length > 0 Then
                            ' The backup prompt appears only when AskBackup is "True". Yes closes
                            ' cnTPIT and launches BriteRexBackup.exe with the BackUpFromIT
                            ' argument. No, or any other AskBackup value, calls CheckBackUpFolder
                            ' instead.
                            If dtOption.Select("KeyName ='" & "AskBackup" & "'")(0)("KeyValue") = "True" Then
                                If MsgBox("Do you want to take the Backup of TaxPro IT DataBase?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    cnTPIT.Close()
                                    Call Shell(Application.StartupPath + "\BriteRexBackup.exe" + " BackUpFromIT", 1)
                                Else
                                    Call CheckBackUpFolder()
                                End If
                            Else
                                Call CheckBackUpFolder()
                            End If
                        End If

                    End If
                End If
            End If
        End If
        ' Closes every open form and ends the message loop, whether or not this form is the main
        ' form.
        Application.Exit()
    End Sub

    Private Sub frmAssesseeIndex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The Control key toggles panels. If grbCrtl is hidden, it is shown at 48,595 with size
        ' 920x69 and grbNormal is hidden; the next press switches back.
        If e.KeyCode = Keys.ControlKey And grbCrtl.Visible = False Then
            grbCrtl.BringToFront()
            grbCrtl.Visible = True
            grbNormal.Visible = False
            grbCrtl.Location = New Point(48, 595)
            grbCrtl.Width = 920
            grbCrtl.Height = 69
        ElseIf e.KeyCode = Keys.ControlKey And grbNormal.Visible = False Then
            grbNormal.Visible = True
            grbCrtl.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            ' End stops the process at once without raising FormClosing. This exit therefore skips
            ' the lock cleanup and the backup prompt.
            If MessageBox.Show("Are you sure want to exit Application?", "TaxPro IT", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                End
            End If
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 on the control panel opens tax details and hides this form; on the normal panel
            ' it opens other details.
            If grbCrtl.Visible Then
                btnTaxDetails_Click(sender, e)
                Me.Visible = False
            Else
                btnOtherDetails_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F1 Then
            btnWhatsNew_Click(sender, e)
        ElseIf e.KeyCode = Keys.F2 Then
            btnQuickLink_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            btnIntimation_Click(sender, e)
        ElseIf e.Alt = True And e.KeyValue = Keys.F4 Then
            Exit Sub
        ElseIf e.KeyCode = Keys.F4 Then
            btnSaveAckO_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 to F11 each map to two buttons, chosen by whether grbCrtl is visible.
            If grbCrtl.Visible Then
                btnTDSTCS_Click(sender, e)
            Else
                btnSaveAckR_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F6 Then
            If grbCrtl.Visible Then
                btnSalary_Click(sender, e)
            Else
                btnSaveIntimation_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F7 Then
            If grbCrtl.Visible Then
                btnHP_Click(sender, e)
            Else
                btnAdvanceTax_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F8 Then
            If grbCrtl.Visible Then
                btnBusiness_Click(sender, e)
            Else
                btnReport_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F9 Then
            If grbCrtl.Visible Then
                btnCG_Click(sender, e)
            Else
                btnTDSTCS_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F10 Then
            If grbCrtl.Visible Then
                btnOS_Click(sender, e)
            Else
                btnRegisterPAN_Click(sender, e)
            End If
        ElseIf e.KeyCode = Keys.F11 Then
            If grbCrtl.Visible Then
                btnDeduction_Click(sender, e)
            Else
                btnAOPTrust_Click(sender, e)
            End If
        ElseIf e.Alt = True And e.KeyValue = Keys.G Then
            cboGroup.Focus()
        ElseIf e.Alt = True And e.KeyValue = Keys.S Then
            cboStatus.Focus()
        ElseIf e.Alt = True And e.KeyValue = Keys.N Then
            cboReturnFileStatus.Focus()
        ElseIf e.Alt = True And e.KeyValue = Keys.O Then
            cboAuditReportFileStatus.Focus()
        ElseIf e.Alt = True And e.KeyValue = Keys.Y Then
            cboAY.Focus()
            cboAY.DroppedDown = True
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        Else
            ' Any key not handled above brings back the normal panel.
            grbNormal.Visible = True
            grbCrtl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the UserPermission rows for strUserLevel. Most modules react only to "No", which
    ''' disables or hides a control or sets blnNotGenXML. "Show e-Filing Password" sets its flag
    ''' both ways. Module names must match exactly, including their double spaces.
    ''' </summary>
    Private Sub UserManagement()

        StrSql = "select * from UserPermission where userLevel='" & EscapeSqlValue(strUserLevel) & "'"
        Dim dt As DataTable
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' The Short counter limits the loop to 32767 rows.
            For i As Short = 0 To dt.Rows.Count - 1

                Select Case dt.Rows(i)("ModuleName").ToString()
                    Case "Add  Assessee"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            btnAddAssessee.Enabled = False
                        End If
                    Case "Update  Assessee"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            btnUpdate.Enabled = False
                        End If
                    Case "Delete  Assessee"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            picDelete.Enabled = False
                        End If
                    Case "View Report"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            btnReport.Enabled = False
                        End If
                    Case "Hide / Unhide Assessee"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            mnuUnhideAssessee.Visible = False
                            mnuHideAssessee.Visible = False
                        End If
                    Case "View Assessee Log"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            mnuShowAssesseeLog.Visible = False
                        End If
                    Case "Generate XML"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            blnNotGenXML = True
                        End If
                    Case "Show e-Filing Password"
                        If dt.Rows(i)("Permission").ToString() = "No" Then
                            blnShoweFilingPwdOnlyAdmin = False
                        Else
                            blnShoweFilingPwdOnlyAdmin = True
                        End If
                End Select
            Next
        End If

        ' The table is disposed here, and none of its rows are used after the loop.
        dt.Dispose()

    End Sub

End Class
