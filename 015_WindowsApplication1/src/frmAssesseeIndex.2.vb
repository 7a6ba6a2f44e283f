' Sets up and runs the main assessee index window: loading prepares folders, clears this
' computer's lock rows, reads the ITOptions key/value rows into shared flags and fills the group,
' sub-group and year lists from either the SQL Server or the MySQL connection. It then refreshes
' the tax rate table, loads the assessee list unless the LoadAssessee option is set, and finishes
' with DoLicenseTask. Closing reverses the lock cleanup, asks for confirmation, may start the
' external backup tool, stores LastSeenDateTime and ends the application. Keyboard handling
' switches between two button groups and routes function keys to their click handlers. The methods
' share state through module-level values such as StrSql, dtOption and blnFormLoad.
Imports System.Text.RegularExpressions
Imports WindowsApplication1.AppFileMngt
Imports System.IO
Imports System.Threading
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports WindowsApplication1.ICICI_UPLD
Imports WindowsApplication1.ICICIDirectAPI
Imports WindowsApplication1.ITReturnApiHelperClass
Imports Newtonsoft.Json

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Private WithEvents updateTimer As System.Timers.Timer

    ''' <summary>
    ''' Order matters: dtOption must be read before its values set the window state and before the
    ''' combo boxes are filled, and blnFormLoad brackets the combo setup.
    ''' </summary>
    Private Sub frmAssesseeIndex_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        blnmnuUnhideAssessee = False
        ' The folder is deleted recursively with everything under it on every load, so nothing
        ' kept there survives a restart.
        Dim localAppData As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Dim roamingFolderPath As String = System.IO.Path.Combine(localAppData, "FenriNex")
        If System.IO.Directory.Exists(roamingFolderPath) Then System.IO.Directory.Delete(roamingFolderPath, True)

        If Not System.IO.Directory.Exists(Application.StartupPath & "\SOI") Then
            Directory.CreateDirectory(Application.StartupPath & "\SOI")
        End If
        Timer4WhatsNew.Start()

        Dim assemblyVersion As Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        strSWversion = assemblyVersion.Major.ToString + "." + assemblyVersion.Minor.ToString + "." + assemblyVersion.Revision.ToString

        ' With no login name the title carries only product and version, and the What's New link
        ' turns red.
        If strLogin = "" Then
            Text = Application.ProductName + " Ver " + strSWversion
            lblwhatsnew.Text = "What's New in Update Ver-" + strSWversion + "?"
            lblwhatsnew.LinkColor = Color.Red
        Else
            Text = Application.ProductName + " Ver " + strSWversion & "( " + strLogin + " )"
            lblwhatsnew.Text = "What's New in Update Ver-" + strSWversion + "?"
        End If
        bgWorkAutoUpdateChrome.RunWorkerAsync()
        DefaultSetting()

        cboAY.Items.AddRange(strAYList)
        cboAY.Items.Add("Previous Year")

        ChangeDateFormat()

        ' Lock rows are keyed by computer name; removing this machine's rows at startup frees any
        ' assessees it left locked. Doubling quotes turns a'b into a''b so the name stays inside
        ' the SQL literal.
        StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & Replace(strComputerName, "'", "''") & "' ;"
        RunSql(StrSql)

        StrSql = "select * from ITOptions"
        dtOption = GetTable(StrSql)
        ' A table with zero or one row counts as unconfigured, so the default options are written
        ' before any of them is read.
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

        blnLoadAss = False

        ' Each option is looked up by KeyName and read as text; absent keys leave the shared
        ' variable unchanged unless an Else supplies "False".
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName ='SharedFolder'").Length > 0 Then
                strSharedFolderPath = dtOption.Select("KeyName ='SharedFolder'")(0).Item("KeyValue").ToString
            End If
            If dtOption.Select("KeyName ='Company'").Length > 0 Then
                ToolStripLabel5.Text = dtOption.Select("KeyName ='Company'")(0).Item("KeyValue")
            Else
                ToolStripLabel5.Text = GetKeyValue("Software\FenriNextem\Shared", "Company")
            End If
            If dtOption.Select("KeyName ='SoftwareMaximized'").Length > 0 Then
                strFormStatus = dtOption.Select("KeyName ='SoftwareMaximized'")(0).Item("KeyValue").ToString
            End If
            If dtOption.Select("KeyName ='PassAsChar'").Length > 0 Then
                strPwdShow = dtOption.Select("KeyName ='PassAsChar'")(0).Item("KeyValue").ToString
            End If
            If dtOption.Select("KeyName ='LoadAssessee'").Length > 0 Then
                blnLoadAss = dtOption.Select("KeyName ='LoadAssessee'")(0).Item("KeyValue").ToString
            End If
            If dtOption.Select("keyName='PDFFormat'").Length > 0 Then
                blnExpSOIMsg = dtOption.Select("KeyName ='PDFFormat'")(0).Item("KeyValue").ToString
            Else
                blnExpSOIMsg = "False"
            End If
            If dtOption.Select("KeyName ='LoginIssue'").Length > 0 Then
                strFixedLoginIssue = dtOption.Select("KeyName ='LoginIssue'")(0).Item("KeyValue").ToString
            Else
                strFixedLoginIssue = "False"
            End If
        End If

        ' This lookup and the one after CreateFolder sit outside the row-count check; Select on an
        ' empty table simply returns no rows.
        If dtOption.Select("KeyName ='OpenSOIWordPDF'").Length > 0 Then
            strOpenSOIWordPDF = dtOption.Select("KeyName ='OpenSOIWordPDF'")(0).Item("KeyValue").ToString
        Else
            strOpenSOIWordPDF = "False"
        End If

        CreateFolder()

        If dtOption.Select("KeyName ='NotSetNewTaxRegime'").Length > 0 Then
            strNotsetNewTaxRegime = dtOption.Select("KeyName ='NotSetNewTaxRegime'")(0).Item("KeyValue").ToString
        Else
            strNotsetNewTaxRegime = "False"
        End If


        ' A stored "True" opens the window at normal size, centred; any other value, or no row,
        ' maximises it.
        If strFormStatus = "True" Then
            WindowState = FormWindowState.Normal
            StartPosition = FormStartPosition.CenterScreen
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

        DoNotShowExportMsg = "False"

        blnFormLoad = True

        cboAY.Text = CurrentAY(Date.Now)

        cboSearch.SelectedIndex = 0

        ' Both branches run the same queries; only the connection, reader type and helper
        ' (GetReader or GetReaderMysql) differ.
        If Not blnIsMySql Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            StrSql = "select Distinct GroupName from UserGroup where UserName='" & Replace(strLogin, "'", "''") & "'"
            Dim reader As SqlDataReader = GetReader(StrSql)
            ' If the login has rows in UserGroup, the group list holds only those groups;
            ' otherwise it gets the fixed entries followed by every group in Master, sorted.
            If reader.HasRows Then
                While reader.Read
                    cboGroup.Items.Add(reader("GroupName").ToString)
                End While
            Else
                cboGroup.Items.Add("All")
                cboGroup.Items.Add("(Marked for Call)")
                cboGroup.Items.Add("(Marked for SMS)")
                cboGroup.Items.Add("(Filtered)")
                cboGroup.Items.Add("(Others)")
                cboGroup.Items.Add("(Hidden Assessee)")

                ' The reader is closed before the variable is reassigned to the next query's
                ' reader, so each result set is released before another opens.
                reader.Close()

                StrSql = "select col1 from Master where Description='group' order by col1"
                reader = GetReader(StrSql)
                If reader.HasRows Then
                    While reader.Read
                        cboGroup.Items.Add(reader("col1").ToString)
                    End While
                End If
            End If
            reader.Close()

            StrSql = "select distinct col2 from Master where Description='SubGroup'"
            reader = GetReader(StrSql)
            ' "All" is added before the query, so it stays first even when Master has no
            ' sub-groups.
            cboSubGroup.Items.Add("All")
            If reader.HasRows Then
                While reader.Read
                    cboSubGroup.Items.Add(reader("col2").ToString)
                End While
            End If
            reader.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            StrSql = "select Distinct GroupName from UserGroup where UserName='" & Replace(strLogin, "'", "''") & "'"
            Dim reader As MySqlDataReader = GetReaderMysql(StrSql)
            If reader.HasRows Then
                While reader.Read
                    cboGroup.Items.Add(reader("GroupName").ToString)
                End While
            Else
                cboGroup.Items.Add("All")
                cboGroup.Items.Add("(Marked for Call)")
                cboGroup.Items.Add("(Marked for SMS)")
                cboGroup.Items.Add("(Filtered)")
                cboGroup.Items.Add("(Others)")
                cboGroup.Items.Add("(Hidden Assessee)")

                reader.Close()

                StrSql = "select col1 from Master where Description='group' order by col1"
                reader = GetReaderMysql(StrSql)
                If reader.HasRows Then
                    While reader.Read
                        cboGroup.Items.Add(reader("col1").ToString)
                    End While
                End If
            End If
            reader.Close()

            StrSql = "select distinct col2 from Master where Description='SubGroup'"
            reader = GetReaderMysql(StrSql)
            cboSubGroup.Items.Add("All")
            If reader.HasRows Then
                While reader.Read
                    cboSubGroup.Items.Add(reader("col2").ToString)
                End While
            End If
            reader.Close()
        End If

        StrSql = "Select * from TaxRate"
        dtTaxSlabAndRate = GetTable(StrSql)
        ' TaxRateTable runs on every load whatever the row count.
        If dtTaxSlabAndRate.Rows.Count <= 0 Then
            Dim objTaxRateTable As New ClsCreateTable
            objTaxRateTable.TaxRateTable()
        ElseIf dtTaxSlabAndRate.Rows.Count >= 0 Then
            Dim objTaxRateTable As New ClsCreateTable
            objTaxRateTable.TaxRateTable()
        End If
        ' Read again: on a new database the rates exist only once TaxRateTable has written them.
        dtTaxSlabAndRate = GetTable("Select * from TaxRate")

        grbNormal.Width = 920
        ' Index 0 is "All" when the fixed entries were added, but the user's first group when
        ' UserGroup supplied the list.
        cboGroup.SelectedIndex = 0
        cboStatus.SelectedIndex = 0

        cboReturnFileStatus.SelectedIndex = 0
        cboAuditReportFileStatus.SelectedIndex = 0

        ReturnFileYear()

        ' blnFormLoad is cleared before the assessee list loads, so only the combo setup above
        ' runs with it set.
        blnFormLoad = False

        ' The LoadAssessee option suppresses the initial list load; in both cases the Return radio
        ' button is checked.
        If Not blnLoadAss Then
            ' DoEvents lets pending window messages, such as painting, run before the list load
            ' starts.
            Application.DoEvents()
            LoadAssesseeList()

            rdoReturn.Checked = True

            ' The first assessee is focused, selected and scrolled into view so keyboard actions
            ' have a target at once.
            If lstAssessee.Items.Count > 0 Then
                lstAssessee.Items(0).Focused = True
                lstAssessee.Items(0).Selected = True
                lstAssessee.Items(0).EnsureVisible()
            End If
        Else
            rdoReturn.Checked = True
        End If

        DoLicenseTask()
    End Sub
    ''' <summary>
    ''' The cleanup and prompt run only in SQL Server mode, only when strResponse is neither 6 nor
    ''' 7, and only once: blnClose is set after the user confirms, so later closings skip straight
    ''' to saving LastSeenDateTime.
    ''' </summary>
    Private Sub frmAssesseeIndex_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not blnIsMySql Then
            If strResponse <> 7 And strResponse <> 6 Then
                If Not blnClose Then
                    StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & Replace(strComputerName, "'", "''") & "' ;"
                    RunSql(StrSql)

                    ' Answering No cancels the close, leaving lock rows already removed for this
                    ' computer.
                    If MsgBox("Do you want to close the Software?", MsgBoxStyle.YesNo + MsgBoxStyle.Information) = MsgBoxResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    blnClose = True
                    If dtOption.Rows.Count > 0 Then
                        ' The backup tool is started with the BackUpFromIT argument before
                        ' CheckBackUpFolder runs.
                        If dtOption.Select("KeyName ='AskBackup'").Length > 0 Then
                            Shell(Application.StartupPath & "\BriteRexBackup.exe BackUpFromIT", AppWinStyle.NormalFocus)
                            CheckBackUpFolder()
                        End If
                    End If
                End If
            End If
        End If

        ' Written on every close that is not cancelled, in both database modes.
        AddUpdateApplicationSetting("LastSeenDateTime", DateTime.Now)

        ' Application.Exit closes this form again; that closing must not call it once more.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub
    ''' <summary>
    ''' Ctrl flips between grbNormal and grbCrtl; the same function key calls a different button
    ''' handler depending on which group is visible, and any unmatched key brings back the normal
    ''' group.
    ''' </summary>
    Private Sub frmAssesseeIndex_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.ControlKey And grbCrtl.Visible = False Then
            grbCrtl.BringToFront()
            grbCrtl.Visible = True
            grbNormal.Visible = False
            ' The Ctrl group is placed and sized in code each time it is shown, not left at
            ' designer values.
            grbCrtl.Location = New Point(48, 670)
            grbCrtl.Width = 1000
            grbCrtl.Height = 69
        ElseIf e.KeyCode = Keys.ControlKey And grbNormal.Visible = False Then
            grbNormal.Visible = True
            grbCrtl.Visible = False
        ElseIf e.KeyCode = Keys.Escape Then
            ' Confirming ends the program at once with the End statement.
            If MessageBox.Show("Are you sure want to exit Application?", "TaxPro IT",
       MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = DialogResult.Yes Then
                End
            End If
        ElseIf e.KeyCode = Keys.F12 Then
            If grbCrtl.Visible Then
                btnTaxDetails_Click(sender, e)
                ' In Ctrl mode F12 opens tax details and hides this form.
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
        ElseIf e.Alt And e.KeyValue = 115 Then
            Exit Sub
        ElseIf e.KeyCode = Keys.F4 Then
            btnSaveAckO_Click(sender, e)
        ElseIf e.KeyCode = Keys.F5 Then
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
        ElseIf e.Alt And e.KeyValue = 71 Then
            cboGroup.Focus()
        ElseIf e.Alt And e.KeyValue = 83 Then
            cboStatus.Focus()
        ElseIf e.Alt And e.KeyValue = 78 Then
            cboReturnFileStatus.Focus()
        ElseIf e.Alt And e.KeyValue = 79 Then
            cboAuditReportFileStatus.Focus()
        ElseIf e.Alt And e.KeyValue = 89 Then
            cboAY.Focus()
            cboAY.DroppedDown = True
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        Else
            grbNormal.Visible = True
            grbCrtl.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Reads the permission rows for the current user level and applies each one by module name;
    ''' names must match exactly, including the double spaces.
    ''' </summary>
    Private Sub UserManagement()
        StrSql = "select * from UserPermission where userLevel='" & Replace(strUserLevel, "'", "''") & "'"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For I As Int16 = 0 To dt.Rows.Count - 1
                Select Case dt.Rows(I).Item("ModuleName").ToString
                    Case "Add  Assessee"
                        ' Only "No" turns a control off; nothing here re-enables it, so any other
                        ' value leaves the control's current state.
                        If dt.Rows(I).Item("Permission").ToString = "No" Then btnAddAssessee.Enabled = False
                    Case "Update  Assessee"
                        If dt.Rows(I).Item("Permission").ToString = "No" Then btnUpdate.Enabled = False
                    Case "Delete  Assessee"
                        If dt.Rows(I).Item("Permission").ToString = "No" Then picDelete.Enabled = False
                    Case "View Report"
                        If dt.Rows(I).Item("Permission").ToString = "No" Then btnReport.Enabled = False
                    Case "Hide / Unhide Assessee"
                        If dt.Rows(I).Item("Permission").ToString = "No" Then
                            mnuUnhideAssessee.Visible = False
                            mnuHideAssessee.Visible = False
                        End If
                    Case "View Assessee Log"
                        If dt.Rows(I).Item("Permission").ToString = "No" Then mnuShowAssesseeLog.Visible = False
                    Case "Generate XML"
                        ' XML generation is blocked through the shared blnNotGenXML flag rather
                        ' than a control.
                        If dt.Rows(I).Item("Permission").ToString = "No" Then blnNotGenXML = True
                    Case "Show e-Filing Password"
                        ' Unlike the other modules, this flag is set both ways: "No" clears it and
                        ' any other value sets it.
                        If dt.Rows(I).Item("Permission").ToString = "No" Then blnShoweFilingPwdOnlyAdmin = False Else blnShoweFilingPwdOnlyAdmin = True
                End Select
            Next
        End If
        dt.Dispose()
    End Sub

    Private Sub picHP_MouseHover(sender As Object, e As EventArgs) Handles picHP.MouseHover
        ' Hovering copies pnlViolet's background image onto pnl2.
        pnl2.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

End Class
