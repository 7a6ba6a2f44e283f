' Lets the user set a daily time for a scheduled backup run and choose the folder that backups go
' to. Saving the time registers a Windows Task Scheduler task that starts the backup program each
' day. It then records the time in the application settings so the form can show it again on load.
' The folder is kept in a one-row, one-column XML table beside the executable. Load reads or
' creates that table, and both path buttons then write to Tables(0) of the shared DataSet.
Imports System.IO
Public Class frmBackupMySql
    ''' <summary>
    ''' Holds the backup-path table read or built in Load. Tables(0) exists only once Load gets that
    ''' far, and the path buttons edit its first row.
    ''' </summary>
    Private dsApplicationSettingBackup As New DataSet
    Private BackUpPath As String
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim objScheduler As TaskScheduler.ITaskService
        objScheduler = New TaskScheduler.TaskScheduler
        ' Example: "06:00" with "PM" gives 18:00. Format yields "18:00:00 PM", and splitting at
        ' the space keeps "18:00:00", the 24-hour time the trigger needs. CDate throws on text
        ' that is not a valid time.
        Dim strDateTime As DateTime = CDate(mskTime.Text & " " & cboAMPM.Text) 'enter time which u want to execute
        Dim strFormatTime As String = Format(strDateTime, "HH:mm:ss tt")
        Dim strSplitDateTime() As String = Split(strFormatTime, " ")
        Dim strTime As String = strSplitDateTime(0)
        ' Connect with no arguments attaches to the local machine as the current user, and it must
        ' come before NewTask and GetFolder.
        objScheduler.Connect()
        Dim objTask As TaskScheduler.ITaskDefinition = objScheduler.NewTask(0)
        ' If a backup is still running when the next start comes, that new run is skipped.
        objTask.Settings.MultipleInstances = TaskScheduler._TASK_INSTANCES_POLICY.TASK_INSTANCES_IGNORE_NEW
        objTask.RegistrationInfo.Description = "TaxPro IT Backup Schedule"
        objTask.Principal.LogonType = TaskScheduler._TASK_LOGON_TYPE.TASK_LOGON_GROUP
        objTask.Settings.Hidden = False
        Dim objTrigger As TaskScheduler.IDailyTrigger = objTask.Triggers.Create(TaskScheduler._TASK_TRIGGER_TYPE2.TASK_TRIGGER_DAILY)
        Dim strCurrentDate As String = String.Format("{0:yyyy-MM-dd}", DateTime.Now)
        ' Today's date joined to the 24-hour time from above, in the yyyy-MM-ddTHH:mm:ss form the
        ' scheduler parses.
        objTrigger.StartBoundary = strCurrentDate & "T" & strTime
        objTrigger.DaysInterval = 1 'execute every one day
        Dim objAction As TaskScheduler.IExecAction = objTask.Actions.Create(TaskScheduler._TASK_ACTION_TYPE.TASK_ACTION_EXEC)
        objAction.Path = Application.StartupPath & "\BriteRexMySQLBackup.exe" 'path of application which u want to run
        objAction.Arguments = "BackUpFromIT"
        ' Personal is the user's Documents folder, used as the working directory of each run.
        objAction.WorkingDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Dim objFolder As TaskScheduler.ITaskFolder = objScheduler.GetFolder("\")
        ' 6 is create-or-update, so saving again replaces the "BriteRexMySQLAutoBackup" task
        ' instead of adding a second one.
        objFolder.RegisterTaskDefinition("BriteRexMySQLAutoBackup", objTask, _
        6, "", "", TaskScheduler._TASK_LOGON_TYPE.TASK_LOGON_NONE, Type.Missing)
        ' ReleaseComObject returns the count of references still held on the runtime wrapper, so
        ' each loop repeats until that reaches zero. Each object is released and then set to
        ' Nothing, the folder first and the scheduler last.
        Do While (System.Runtime.InteropServices.Marshal.IsComObject(objFolder) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(objFolder) <> 0)
            System.Windows.Forms.Application.DoEvents()
        Loop
        objFolder = Nothing
        Do While (System.Runtime.InteropServices.Marshal.IsComObject(objTrigger) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(objTrigger) <> 0)
            System.Windows.Forms.Application.DoEvents()
        Loop
        objTrigger = Nothing
        Do While (System.Runtime.InteropServices.Marshal.IsComObject(objAction) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(objAction) <> 0)
            System.Windows.Forms.Application.DoEvents()
        Loop
        objAction = Nothing
        Do While (System.Runtime.InteropServices.Marshal.IsComObject(objTask) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(objTask) <> 0)
            System.Windows.Forms.Application.DoEvents()
        Loop
        objTask = Nothing
        Do While (System.Runtime.InteropServices.Marshal.IsComObject(objScheduler) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(objScheduler) <> 0)
            System.Windows.Forms.Application.DoEvents()
        Loop
        objScheduler = Nothing
        ' Collecting and waiting for finalizers clears any wrappers still pending after the loops
        ' above.
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
        ' The trimmed time, one space, then the combo text. Load splits this value at the space
        ' back into mskTime and cboAMPM.
        BriteRexMain.AddUpdateApplicationSetting("ScheduleTime", Trim(mskTime.Text) & " " & cboAMPM.Text)
        MessageBox.Show("TaxPro IT Backup Schedule Successfully at " & mskTime.Text & cboAMPM.Text, "TaxPro IT Backup")
    End Sub
    Private Sub btnBackupPathOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackupPathOK.Click
        ' Keeps the table at one row: the first row's only column is overwritten, or a row is
        ' added when the table is empty. This needs Tables(0) from Load, or the line throws.
        If dsApplicationSettingBackup.Tables(0).Rows.Count > 0 Then
            dsApplicationSettingBackup.Tables(0).Rows(0).Item(0) = txtBNackUpPath.Text
        Else
            Dim row As DataRow
            row = dsApplicationSettingBackup.Tables(0).NewRow
            row(0) = txtBNackUpPath.Text
            dsApplicationSettingBackup.Tables(0).Rows.Add(row)
        End If
        ' Writes just this table to the file Load reads, so the next opening shows the new path.
        dsApplicationSettingBackup.Tables(0).WriteXml(Application.StartupPath & "\TaxPro IT 2015 Auto Backup.xml")
    End Sub
    Private Sub btnBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackUp.Click
        ' Started without arguments, unlike the scheduled run. The path is joined with the system's
        ' separator: the backup program finds its settings files beside the path it was started by.
        Process.Start(Path.Combine(Application.StartupPath, "BriteRexMySQLBackup.exe"))
    End Sub
    Private Sub btnChangeBackUpPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeBackUpPath.Click
        MsgBox("Give the Path on which the Database Server is present.", MsgBoxStyle.Information)
        Dim FDialog As New FolderBrowserDialog
        ' Cancel leaves the text box and the file unchanged.
        If FDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        txtBNackUpPath.Text = FDialog.SelectedPath
        ' Same one-row update and save as btnBackupPathOK, done right after a folder is chosen.
        If dsApplicationSettingBackup.Tables(0).Rows.Count > 0 Then
            dsApplicationSettingBackup.Tables(0).Rows(0).Item(0) = txtBNackUpPath.Text
        Else
            Dim row As DataRow
            row = dsApplicationSettingBackup.Tables(0).NewRow
            row(0) = txtBNackUpPath.Text
            dsApplicationSettingBackup.Tables(0).Rows.Add(row)
        End If
        dsApplicationSettingBackup.Tables(0).WriteXml(Application.StartupPath & "\TaxPro IT 2015 Auto Backup.xml")
    End Sub
    Private Sub frmBackupMySql_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults of 06:00 and the second combo item. They stay if the settings read below fails.
        cboAMPM.SelectedIndex = 1
        mskTime.Text = "06:00"
        Try
            ' Dir returns an empty string when the file is missing, which sends control to the
            ' branch that creates it.
            If Dir(Application.StartupPath & "\TaxPro IT 2015 Auto Backup.xml") <> "" Then
                dsApplicationSettingBackup.ReadXml(Application.StartupPath & "\TaxPro IT 2015 Auto Backup.xml")
                If dsApplicationSettingBackup.Tables(0).Rows.Count > 0 Then
                    ' Path is the column name the Else branch gives the table when it creates the
                    ' file.
                    BackUpPath = dsApplicationSettingBackup.Tables(0).Rows(0).Item("Path").ToString
                End If
            Else
                BackUpPath = "D:\TaxPro Auto BackUp\SQLBackup"
                ' The default folder is made here only when a D:\ drive is listed. Otherwise,
                ' creating it is left to the check after this If.
                For x As Int16 = 0 To My.Computer.FileSystem.Drives.Count - 1
                    If My.Computer.FileSystem.Drives.Item(x).Name = "D:\" Then
                        If Not Directory.Exists(BackUpPath) Then
                            My.Computer.FileSystem.CreateDirectory(BackUpPath)
                        End If
                    End If
                Next
                ' Builds the table the path buttons later edit: named BackUpPath, with one column
                ' Path and one row holding the default.
                Dim dtBackUpPath As New DataTable("BackUpPath")
                Dim dtcColumn As New DataColumn("Path")
                Dim drRow As DataRow
                dtBackUpPath.Columns.Add(dtcColumn)
                drRow = dtBackUpPath.NewRow
                drRow(0) = BackUpPath
                dtBackUpPath.Rows.Add(drRow)
                dsApplicationSettingBackup.Tables.Add(dtBackUpPath)
                dsApplicationSettingBackup.WriteXml(Application.StartupPath & "\TaxPro IT 2015 Auto Backup.xml")
            End If
            ' Runs for both branches, so a saved folder that was deleted is made again. If its
            ' drive does not exist, CreateDirectory throws, and the Catch shows the message and
            ' skips the schedule-time read.
            If Not Directory.Exists(BackUpPath) Then
                My.Computer.FileSystem.CreateDirectory(BackUpPath)
            End If
            txtBNackUpPath.Text = BackUpPath
            Dim ds As New DataSet
            ' ApplicationSetting.xml holds KeyName/KeyValue rows. ScheduleTime, saved by
            ' btnOK_Click as for example "06:00 PM", splits into "06:00" and "PM".
            ds.ReadXml(Application.StartupPath & "\ApplicationSetting.xml")
            If ds.Tables(0).Select("KeyName ='ScheduleTime'").Length > 0 Then
                Dim applicationSetting As String = ds.Tables(0).Select("KeyName ='ScheduleTime'")(0).Item("KeyValue")
                Dim timeParts() As String = Split(applicationSetting, " ")
                mskTime.Text = timeParts(0)
                cboAMPM.Text = timeParts(1)
            Else
                ' With no saved schedule, the same defaults as at the start of Load are shown.
                mskTime.Text = "06:00"
                cboAMPM.SelectedIndex = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            ' Runs whether or not loading failed.
            txtBNackUpPath.BackColor = Color.White
        End Try
    End Sub
End Class
