' Windows Forms screen that backs up, restores, attaches and detaches one fixed SQL Server
' database, and schedules a daily backup task. Load finds the backup folder in an XML file beside
' the executable, creating that file and the folder on first run. When the auto-backup flag on
' frmDatabsePatch is set, Load hides the form, runs the backup handler and ends the process.
' Backup and restore work through the shared cnTPIT connection, sqlCmdTPForms command and strSQL
' text. Attach and detach open their own connection built from the connection string in
' ApplicationSetting.xml, with the database name swapped for Master. That settings file also holds
' the schedule time written by btnOK_Click and read back by Load.
Imports System.Data.SqlClient
Imports System.IO
Imports TaskScheduler
Imports Microsoft.Win32
Imports System.Drawing.FontStyle
Imports System.ServiceProcess
Public Class frmBackUp
    ''' <summary>
    ''' Holds the backup folder while Load runs. btnBackUp_Click then overwrites it with the full
    ''' path of the .bak file it writes.
    ''' </summary>
    Dim BackUpPath As String
    Private Sub frmBackUp_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Application.Exit closes this form again; that closing must not call it once more.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub
    ''' <summary>
    ''' Gives any control the form's light lavender background. Load uses it for Panel1.
    ''' </summary>
    Sub TextBackColor(ByRef Text As Control)
        Text.BackColor = Color.FromArgb(236, 229, 255)
    End Sub
    ''' <summary>
    ''' Alt+C closes the form, which through FormClosing also exits the application.
    ''' </summary>
    Private Sub frmBackUp_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.Alt = True And e.KeyCode = Keys.C Then
            Me.Close()
        End If
    End Sub
    Private Sub frmBackUp_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        TextBackColor(Panel1)
        ' These defaults stand only until the stored schedule time further down replaces them.
        cboAMPM.SelectedIndex = 1
        mskTime.Text = "06:00"
        Dim strBackUpFolder As String
        Try
            ' Dir with vbNormal returns an empty string when the file is absent, so this branch
            ' means a folder was saved earlier.
            If Dir(Application.StartupPath + "\TaxPro IT 2015 Auto Backup.xml", vbNormal) <> "" Then
                Dim strPath As String = Application.StartupPath + "\TaxPro IT 2015 Auto Backup.xml"
                dsApplicationSetting.ReadXml(strPath)
                If dsApplicationSetting.Tables(0).Rows.Count > 0 Then
                    ' Only the first row's Path column is used. The file holds a single-row table
                    ' written by the Else branch or by the two path buttons.
                    BackUpPath = dsApplicationSetting.Tables(0).Rows(0)("Path").ToString
                End If
            Else
                If frmDatabsePatch.blnITAutobackUp Then
                    ' The prompt's default answer is a folder under the program directory. Cancel
                    ' returns an empty string, and the folder creation below then throws into the
                    ' Catch.
                    BackUpPath = InputBox("Please give the Back up Folder Name." + vbNewLine + "Specify the folder / path on which TaxPro IT Database is present." + vbNewLine + "If backup path is not specified , it will set to following path.", "TaxPro IT BackUp.", Application.StartupPath + "\TaxPro IT Backup")
                Else
                    BackUpPath = "D:\TaxPro Auto BackUp\SQLBackup"
                End If
                ' On this branch the folder is created here only when a D: drive is listed.
                For intCount As Int16 = 0 To My.Computer.FileSystem.Drives.Count - 1
                    If My.Computer.FileSystem.Drives(intCount).Name = "D:\" Then
                        If Not Directory.Exists(BackUpPath) Then
                            My.Computer.FileSystem.CreateDirectory(BackUpPath)
                        End If
                    End If
                Next
                ' Builds a one-table, one-column dataset holding just the chosen path and saves
                ' it, so later starts take the first branch instead of prompting again.
                Dim dt As New DataTable("BackUpPath")
                Dim Column As New DataColumn("Path")
                dt.Columns.Add(Column)
                Dim dRowTable As DataRow
                dRowTable = dt.NewRow
                dRowTable(0) = BackUpPath
                dt.Rows.Add(dRowTable)
                ' The table added here becomes Tables(0) of dsApplicationSetting, which
                ' btnChangeBackUpPath_Click and btnBackupPathOK_Click later update in place.
                dsApplicationSetting.Tables.Add(dt)
                Dim strPath As String = Application.StartupPath + "\TaxPro IT 2015 Auto Backup.xml"
                dsApplicationSetting.WriteXml(strPath)
            End If
            ' Runs for both branches, so the backup folder exists before the path is shown or
            ' used.
            If Not Directory.Exists(BackUpPath) Then
                My.Computer.FileSystem.CreateDirectory(BackUpPath)
            End If
            txtBNackUpPath.Text = BackUpPath
            ' In auto-backup mode the form stays hidden and the backup runs at once. The Finally
            ' block then ends the process, so this mode never shows the UI.
            If frmDatabsePatch.blnITAutobackUp Then
                Me.Hide()
                If Trim(txtBNackUpPath.Text) = "" Then
                    InputBox("Please give the Back up Folder Name." + vbNewLine + "Specify the folder / path on which you want to take the Backup.", "TaxPro IT BackUp.", "")
                    If Trim(strBackUpFolder) = "" Then
                        End
                    End If
                End If
                ' The sender and event arguments are passed through only to satisfy the handler
                ' signature; btnBackUp_Click does not read them.
                btnBackUp_Click(sender, e)
            End If

            ' Reads back the value btnOK_Click saves, such as "06:00 PM". Splitting on the space
            ' gives "06:00" for the masked box and "PM" for the AM/PM box. If
            ' ApplicationSetting.xml is missing, ReadXml throws and the Catch reports it.
            Dim dsSetting As New DataSet
            Dim strFileNameSetting, SchduleTime As String
            strFileNameSetting = Application.StartupPath + "\ApplicationSetting.xml"
            dsSetting.ReadXml(strFileNameSetting)
            If dsSetting.Tables(0).Select("KeyName ='ScheduleTime'").Length > 0 Then
                SchduleTime = dsSetting.Tables(0).Select("KeyName ='ScheduleTime'")(0)("KeyValue")
                Dim strAutoTime() As String = Split(SchduleTime, " ")
                mskTime.Text = strAutoTime(0)
                cboAMPM.Text = strAutoTime(1)
            Else
                mskTime.Text = "06:00"
                cboAMPM.SelectedIndex = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        Finally
            txtBNackUpPath.BackColor = Color.White
            txtRestorePath.BackColor = Color.White
            ' Set on every exit from Load, including after an error.
            ConnectToBackDatabase = True
            If frmDatabsePatch.blnITAutobackUp Then
                End
            End If
        End Try


    End Sub
    ''' <summary>
    ''' The backup writes one .bak file per calendar day, named from the date with the pattern "dd
    ''' MMM yyyy". INIT overwrites an existing file of the same name, so a second run on the same
    ''' day replaces the earlier backup. It then copies the shared folder named in ITOptions next to
    ''' the .bak.
    ''' </summary>
    Private Sub btnBackUp_Click(sender As System.Object, e As System.EventArgs) Handles btnBackUp.Click
        ' On error number 5 the handler closes the connection and retries from L0. Any other error
        ' is shown, and execution resumes at L1 to close the connection and restore the cursor.
        On Error GoTo L2
        Me.Cursor = Cursors.WaitCursor
        If Trim(txtBNackUpPath.Text) = "" Then
            MsgBox("Please specify the Path on which you want to take the backup.", MsgBoxStyle.Information)
            Exit Sub
        End If
L0:
        ConnectToDatabase()
        ' With a text box value of D:\Bk, the file becomes D:\Bk\ followed by the fixed prefix,
        ' the formatted date and ".bak".
        BackUpPath = txtBNackUpPath.Text + "\TaxPro IT 2015 - " + Microsoft.VisualBasic.Format(Today, "dd MMM yyyy") + ".bak"
        If cnTPIT.State <> ConnectionState.Open Then
            cnTPIT.Open()
        End If
        strSQL = "BACKUP DATABASE [BriteRex] TO  DISK = @BackUpPath WITH NOFORMAT, INIT,  NAME = N'BriteRex-Full Database Backup', SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
        sqlCmdTPForms = New SqlCommand(strSQL, cnTPIT)
        ' The file path is sent as a parameter, so quotes in the folder name need no escaping in
        ' the BACKUP text. CommandTimeout 0 lets a large backup run without a client timeout.
        sqlCmdTPForms.Parameters.AddWithValue("@BackUpPath", BackUpPath)
        sqlCmdTPForms.CommandTimeout = 0
        sqlCmdTPForms.ExecuteNonQuery()

        Dim strTaxProFolder15 As String = txtBNackUpPath.Text + "\Folder15 "
        strSQL = "Select KeyValue From ITOptions Where KeyName='SharedFolder'"
        ' Replaces cnTPIT with a new connection on strITConnectionString. The close at L1
        ' therefore closes this second connection, not the one used for the backup.
        If strITConnectionString <> "" Then
            cnTPIT = New SqlConnection(strITConnectionString)
            cnTPIT.Open()
            Dim sqlComm As SqlClient.SqlCommand
            Dim strData As String
            sqlComm = New SqlClient.SqlCommand(strSQL, cnTPIT)
            strData = sqlComm.ExecuteScalar()
            ' ExecuteScalar returns Nothing when no SharedFolder row exists. In VB, Nothing
            ' compares equal to "", so the copy is skipped in that case too.
            If strData <> "" Then
                CopyDirectory(strData, strTaxProFolder15)
            End If
        End If

        MsgBox("Backup & Restore Manager has successfully backed up database to folder" & vbNewLine + BackUpPath.ToString, vbExclamation)
L1:
        If cnTPIT.State = ConnectionState.Open Then
            cnTPIT.Close()
        End If
        Me.Cursor = Cursors.Default
        Exit Sub

L2:     ' Manage errors.
        If Err.Number = 5 Then
            cnTPIT.Close()
            GoTo L0
        End If
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
        Resume L1
    End Sub
    ''' <summary>
    ''' Recursive, depth-first copy. It creates each destination folder as needed and overwrites
    ''' existing files of the same name, but never deletes extra files already at the destination.
    ''' </summary>
    Private Shared Sub CopyDirectory(sourcePath As String, destPath As String)
        If Not Directory.Exists(destPath) Then
            Directory.CreateDirectory(destPath)
        End If
        For Each sourceFile As String In Directory.GetFiles(sourcePath)
            Dim dest As String = Path.Combine(destPath, Path.GetFileName(sourceFile))
            File.Copy(sourceFile, dest, True)
        Next
        For Each folder As String In Directory.GetDirectories(sourcePath)
            Dim dest As String = Path.Combine(destPath, Path.GetFileName(folder))
            CopyDirectory(folder, dest)
        Next
    End Sub
    ''' <summary>
    ''' The restore copies the chosen .bak to a fixed temporary name and sets the database to single
    ''' user, rolling back other sessions at once. It then restores over the database, moving its
    ''' data and log files to DatabaseFilePath and LogFilePath as filled in by GetDBFilePath, and
    ''' finally returns it to multi-user.
    ''' </summary>
    Private Sub btnRestore_Click(sender As System.Object, e As System.EventArgs) Handles btnRestore.Click
        Me.Cursor = Cursors.WaitCursor
        GetDBFilePath()
        Dim tempbackup As String
        If Trim(txtRestorePath.Text) = "" Then
            MsgBox("Please specify the Path from which you want to restore the data.", vbInformation)
            Exit Sub
        End If
        ' The extension check ignores case, so "x.Bak" passes because its last four characters
        ' upper-case to ".BAK".
        If UCase(Microsoft.VisualBasic.Right(txtRestorePath.Text, 4)) <> ".BAK" Then
            MsgBox("Not a valid backup file.", vbInformation)
            Exit Sub
        End If
        If Dir(txtRestorePath.Text) = "" Then
            MsgBox("File Not Exist.", vbInformation)
            Exit Sub
        End If

        tempbackup = "C:\TempBackUp"
        If Dir(tempbackup) = "" Then
            My.Computer.FileSystem.CreateDirectory(tempbackup)
        End If
        tempbackup = tempbackup
        ' Any earlier temporary copy is deleted first, so the restore always reads the file chosen
        ' this time.
        If My.Computer.FileSystem.FileExists(tempbackup + "\TaxPro IT 2015.Bak") Then
            My.Computer.FileSystem.DeleteFile(tempbackup + "\TaxPro IT 2015.Bak")
        End If
        My.Computer.FileSystem.CopyFile(txtRestorePath.Text, tempbackup + "\TaxPro IT 2015.Bak")

        ConnectToDatabase()
        ' Single-user mode with immediate rollback disconnects other sessions. RESTORE ... REPLACE
        ' needs that exclusive access to succeed.
        strSQL = "ALTER DATABASE [BriteRex] SET Single_User WITH Rollback Immediate"
        sqlCmdTPForms = New SqlCommand(strSQL, cnTPIT)
        sqlCmdTPForms.CommandTimeout = 0
        sqlCmdTPForms.ExecuteNonQuery()

        ' 'BriteRex' and 'BriteRex_log' must match the logical file names inside the backup.
        ' REPLACE overwrites the existing BriteRex database.
        strSQL = "Restore database BriteRex from disk=@BackUpFile WITH NOUNLOAD,  REPLACE,  STATS = 10, Move 'BriteRex' To @DataFile, MOVE 'BriteRex_log' To @LogFile"
        sqlCmdTPForms = New SqlCommand(strSQL, cnTPIT)
        sqlCmdTPForms.Parameters.AddWithValue("@BackUpFile", tempbackup + "\TaxPro IT 2015.Bak")
        sqlCmdTPForms.Parameters.AddWithValue("@DataFile", DatabaseFilePath)
        sqlCmdTPForms.Parameters.AddWithValue("@LogFile", LogFilePath)
        sqlCmdTPForms.CommandTimeout = 0
        sqlCmdTPForms.ExecuteNonQuery()
        strSQL = "ALTER DATABASE [BriteRex] SET Multi_User"

        sqlCmdTPForms = New SqlCommand(strSQL, cnTPIT)
        sqlCmdTPForms.CommandTimeout = 0
        sqlCmdTPForms.ExecuteNonQuery()

        sqlCmdTPForms = New SqlCommand(strSQL, cnTPIT)
        sqlCmdTPForms.CommandTimeout = 0
        sqlCmdTPForms.ExecuteNonQuery()
        MsgBox("Back & Restore Manager has successfully restored the data.", vbInformation)
    End Sub
    ''' <summary>
    ''' Saves the folder picked in the dialog as the backup path, both in the text box and in the
    ''' first row of the table Load placed in dsApplicationSetting. Tables(0) must already exist, so
    ''' this depends on Load having read or created that table.
    ''' </summary>
    Private Sub btnChangeBackUpPath_Click(sender As System.Object, e As System.EventArgs) Handles btnChangeBackUpPath.Click
        MsgBox("Give the Path on which the Database Server is present.", vbInformation)
        Dim browsDestination As New FolderBrowserDialog
        If browsDestination.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        txtBNackUpPath.Text = browsDestination.SelectedPath
        If dsApplicationSetting.Tables(0).Rows.Count > 0 Then
            dsApplicationSetting.Tables(0).Rows(0)(0) = txtBNackUpPath.Text
        Else
            Dim dRowTable As DataRow
            dRowTable = dsApplicationSetting.Tables(0).NewRow
            dRowTable(0) = txtBNackUpPath.Text
            dsApplicationSetting.Tables(0).Rows.Add(dRowTable)
        End If
        ' Only the table, not the whole dataset, is written back to the same file Load reads.
        dsApplicationSetting.Tables(0).WriteXml(Application.StartupPath + "\TaxPro IT 2015 Auto Backup.xml")
    End Sub
    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        Dim fileSource As New OpenFileDialog
        If fileSource.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        txtRestorePath.Text = fileSource.FileName
    End Sub

    ''' <summary>
    ''' Attaches the database from a chosen folder only when no database of that name exists on the
    ''' server. On any error it shows the message plus a failure notice and resumes at L0 to close
    ''' the connection.
    ''' </summary>
    Private Sub btnAttachDatabase_Click(sender As System.Object, e As System.EventArgs) Handles btnAttachDatabase.Click
        On Error GoTo L1
        Dim strDatabase, strFilePath As String
        strDatabase = ""
        Dim dsSetting As New DataSet
        ' If ApplicationSetting.xml is missing, the dataset stays empty, and the Tables(0) lookup
        ' below raises into L1.
        If Dir(Application.StartupPath + "\ApplicationSetting.xml", vbNormal) <> "" Then
            Dim strPath As String = Application.StartupPath + "\ApplicationSetting.xml"
            dsSetting.ReadXml(strPath)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim fileSource As New OpenFileDialog
        ' Only the folder of the chosen .mdf is used. The attach expects BriteRex.mdf and
        ' BriteRex_log.ldf in that folder.
        fileSource.DefaultExt = ".mdf"
        fileSource.Filter = "bak File (*.mdf)|*.mdf"
        If fileSource.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            GoTo L0
        End If
        strFilePath = fileSource.FileName
        ' Directory.GetParent reduces the chosen file path to its containing folder.
        strFilePath = Directory.GetParent(strFilePath).FullName
        ' strDatabase is still empty here, so the connection string always comes from the settings
        ' file.
        If strDatabase = "" Then
            If dsSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                strDatabase = dsSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue")
            End If
        End If
        ' Points the connection at master instead of BriteRex. Replace is case-sensitive, so only
        ' the exact text "BriteRex" is swapped.
        strDatabase = strDatabase.Replace("BriteRex", "Master")
        cnTPIT = New SqlConnection(strDatabase)
        ' If no connection string was found, strDatabase is empty and Open fails into L1.
        cnTPIT.Open()
        If cnTPIT.State = ConnectionState.Closed Then
            cnTPIT.Open()
        End If
        Dim sqlDBComm As New SqlCommand
        Dim strChkDatabse As String
        Dim sqlDBR As SqlDataReader
        ' The reader is used only through HasRows, to see whether a database of that name already
        ' exists.
        strChkDatabse = "select * from sys.databases where name='BriteRex'"
        sqlDBComm = New SqlCommand(strChkDatabse, cnTPIT)
        sqlDBComm.CommandTimeout = 0
        sqlDBR = sqlDBComm.ExecuteReader
        Dim DBFolderPath As String
        DBFolderPath = strFilePath
        ' Attaches only when no BriteRex database exists. Otherwise it falls through to L0 with no
        ' message.
        If Not sqlDBR.HasRows Then
            sqlDBR.Read()
            sqlDBR.Close()
            sqlDBComm = Nothing
            strChkDatabse = "IF NOT EXISTS (select * from sys.databases sd where name = N'BriteRex') "
            strChkDatabse += vbNewLine + " BEGIN "
            ' Single quotes in the folder are doubled for the SQL literal, so C:\It's Data becomes
            ' C:\It''s Data. The IF NOT EXISTS guard repeats the check on the server side.
            strChkDatabse += vbNewLine + "CREATE DATABASE [BriteRex] ON (FILENAME = N'" + strFilePath.Replace("'", "''") + "\BriteRex.mdf'), (FILENAME = N'" + DBFolderPath.Replace("'", "''") + "\BriteRex_log.ldf') FOR ATTACH "
            strChkDatabse += vbNewLine + " End "
            ' Both ALTER statements follow the IF block, so they run in the same batch right after
            ' the attach.
            strChkDatabse += vbNewLine + "ALTER DATABASE [BriteRex] SET TRUSTWORTHY ON "
            strChkDatabse += vbNewLine + "ALTER DATABASE [BriteRex] SET enable_broker "
            sqlDBComm = New SqlCommand(strChkDatabse, cnTPIT)
            sqlDBComm.ExecuteNonQuery()
            sqlDBComm = Nothing
            cnTPIT.Close()
            MessageBox.Show("Database Attach Successfully from - " + strFilePath, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
L0:
        If cnTPIT.State = ConnectionState.Open Then
            cnTPIT.Close()
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
L1:

        MsgBox(Err.Description, vbInformation)
        MsgBox("Database not attach.", vbInformation)
        Me.Cursor = Cursors.Default
        Resume L0

    End Sub

    ''' <summary>
    ''' Detaches the database after a confirmation, but refuses while any session is using it.
    ''' Errors show their message and resume at L0 to close the connection and reset the cursor.
    ''' </summary>
    Private Sub btnDetachDatabase_Click(sender As System.Object, e As System.EventArgs) Handles btnDetachDatabase.Click
        On Error GoTo L1
        If MessageBox.Show("Are you sure want to Detach Database.?", "TaxPro IT", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim strServerName As String
        Dim dsSetting As New DataSet
        If Dir(Application.StartupPath + "\ApplicationSetting.xml", vbNormal) <> "" Then
            Dim strPath As String = Application.StartupPath + "\ApplicationSetting.xml"
            dsSetting.ReadXml(strPath)
        End If
        strServerName = ""
        If strServerName = "" Then
            If dsSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                strServerName = dsSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue")
            End If
        End If
        strServerName = strServerName.Replace("BriteRex", "Master")
        cnTPIT = New SqlConnection(strServerName)
        cnTPIT.Open()
        If cnTPIT.State = ConnectionState.Closed Then
            cnTPIT.Open()
        End If
        Dim strPCNames As String = ""
        ' Refuses to detach while any session is using BriteRex, and lists one line per login
        ' name.
        strSQL = "SELECT loginame as LoginName FROM sys.sysprocesses WHERE  DB_NAME(dbid)='BriteRex' GROUP BY dbid, loginame"
        sqlDA = New SqlDataAdapter(strSQL, cnTPIT)
        Dim dtServerMSSQ As New DataTable
        sqlDA.Fill(dtServerMSSQ)
        ' Each row is one login name from the GROUP BY, so the warning lists each login once per
        ' database id.
        If dtServerMSSQ.Rows.Count > 0 Then
            For i As Int16 = 0 To dtServerMSSQ.Rows.Count - 1
                strPCNames = strPCNames + vbNewLine + dtServerMSSQ.Rows(i)(0).ToString
            Next
            MessageBox.Show("Database already in use following Machine " + strPCNames, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        strPCNames = ""
        ' sys.database_files describes the database of the current connection. The folder of its
        ' first file is used only as the text of the success message.
        strSQL = "SELECT physical_Name FROM sys.database_files"
        sqlCmdTPForms = New SqlCommand(strSQL, cnTPIT)
        Dim sqlDR As SqlDataReader
        sqlDR = sqlCmdTPForms.ExecuteReader
        If sqlDR.HasRows Then
            sqlDR.Read()
            ' A null physical name becomes an empty string before Directory.GetParent is called on
            ' it.
            strPCNames = IIf(IsDBNull(sqlDR("physical_Name")), "", sqlDR("physical_Name"))
            strPCNames = Directory.GetParent(strPCNames).FullName
        End If
        sqlDR.Close()
        If cnTPIT.State = ConnectionState.Closed Then
            cnTPIT.Open()
        End If
        ' The second argument 'False' is the skipchecks option, so SQL Server updates statistics
        ' before it detaches.
        strSQL = "sp_detach_db 'BriteRex ', 'False'"
        sqlCmdTPForms = New SqlCommand(strSQL, cnTPIT)
        sqlCmdTPForms.CommandTimeout = 0
        sqlCmdTPForms.ExecuteNonQuery()
        cnTPIT.Close()
        MessageBox.Show("Database Detach Successfully in - " + strPCNames, "TaxPro IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
L0:
        If cnTPIT.State = ConnectionState.Open Then
            cnTPIT.Close()
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        MsgBox(Err.Description, vbInformation)
        Me.Cursor = Cursors.Default
        Resume L0
    End Sub

    ''' <summary>
    ''' Registers or replaces a daily Task Scheduler task that runs the separate backup executable
    ''' at the chosen time. It then stores that time in ApplicationSetting.xml for Load to show next
    ''' time.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim BriteRexService As ITaskService = New TaskScheduler.TaskSchedulerClass
        ' The masked time and AM/PM text are converted implicitly to a DateTime. For example,
        ' "06:00" plus "PM" gives 18:00. Text that cannot be parsed throws here, before any task
        ' is touched.
        Dim AutoTime As DateTime = mskTime.Text + " " + cboAMPM.Text
        ' Formatting "HH:mm:ss tt" and taking the part before the first space yields the 24-hour
        ' time, such as "18:00:00", which the trigger boundary needs.
        Dim StrAutoTime() As String = Split(Microsoft.VisualBasic.Format(AutoTime, "HH:mm:ss tt"), " ")

        Dim strHour As String
        strHour = StrAutoTime(0)
        '******************* Create the task builder object to create the task***************
        BriteRexService.Connect()
        Dim taskDefinition As TaskScheduler.ITaskDefinition = BriteRexService.NewTask(0)
        ' If an earlier run is still going when the trigger fires, the new run is skipped rather
        ' than started alongside it.
        taskDefinition.Settings.MultipleInstances = _TASK_INSTANCES_POLICY.TASK_INSTANCES_IGNORE_NEW
        taskDefinition.RegistrationInfo.Description = "TaxPro IT Backup Schedule"
        taskDefinition.Principal.LogonType = _TASK_LOGON_TYPE.TASK_LOGON_GROUP
        taskDefinition.Settings.Hidden = False
        '************************ Triggers******************************
        Dim trigger As TaskScheduler.IDailyTrigger = taskDefinition.Triggers.Create(TaskScheduler._TASK_TRIGGER_TYPE2.TASK_TRIGGER_DAILY)
        Dim d As DateTime = DateTime.Now
        Dim s As String = String.Format("{0:yyyy-MM-dd}", d)
        ' The start boundary is today's date plus the 24-hour time, for example
        ' yyyy-MM-ddT18:00:00. With DaysInterval 1 it repeats every day from then on.
        trigger.StartBoundary = s + "T" + strHour
        trigger.DaysInterval = 1
        '*************************Actions***************
        Dim action As TaskScheduler.IExecAction
        action = taskDefinition.Actions.Create(_TASK_ACTION_TYPE.TASK_ACTION_EXEC)

        ' The scheduled task runs BriteRexMySQLBackup.exe from this program's folder with the
        ' argument "BackUpFromIT".
        action.Path = Application.StartupPath + "\BriteRexMySQLBackup.exe"
        action.Arguments = "BackUpFromIT"
        action.WorkingDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        '       Register the task in the folder 
        Dim taskFolder As TaskScheduler.ITaskFolder = BriteRexService.GetFolder("\")
        ' TASK_CREATE_OR_UPDATE under a fixed name in the root folder means clicking OK again
        ' replaces the existing schedule instead of adding a second task.
        taskFolder.RegisterTaskDefinition("BriteRexAutoBackup", taskDefinition, _TASK_CREATION_TYPE.TASK_CREATE_OR_UPDATE, "", "", _TASK_LOGON_TYPE.TASK_LOGON_NONE)

        ' Release COM objects (the scheduler here may be a plain .NET object, which has none to release)
        While System.Runtime.InteropServices.Marshal.IsComObject(taskFolder) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(taskFolder)
            Application.DoEvents()
        End While
        taskFolder = Nothing

        While System.Runtime.InteropServices.Marshal.IsComObject(trigger) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(trigger)
            Application.DoEvents()
        End While
        trigger = Nothing
        While System.Runtime.InteropServices.Marshal.IsComObject(action) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(action)
            Application.DoEvents()
        End While
        action = Nothing
        While System.Runtime.InteropServices.Marshal.IsComObject(taskDefinition) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(taskDefinition)
            Application.DoEvents()
        End While
        taskDefinition = Nothing
        While System.Runtime.InteropServices.Marshal.IsComObject(BriteRexService) AndAlso System.Runtime.InteropServices.Marshal.ReleaseComObject(BriteRexService)
            Application.DoEvents()
        End While
        BriteRexService = Nothing

        ' Collect the garbage
        GC.Collect()
        GC.WaitForPendingFinalizers()

        ' Saved as "hh:mm AM/PM" with a single space, which is the format Load splits apart.
        AddUpdateApplicationSetting("ScheduleTime", Trim(mskTime.Text) + " " + cboAMPM.Text)
        MessageBox.Show("TaxPro IT Backup Schedule Successfully at " + mskTime.Text + cboAMPM.Text, "TaxPro IT Backup")

    End Sub

    ''' <summary>
    ''' Choosing AM or PM moves focus to the OK button.
    ''' </summary>
    Private Sub cboAMPM_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboAMPM.SelectedIndexChanged
        btnOK.Focus()
    End Sub

    ''' <summary>
    ''' Updates the KeyValue of an existing key, or adds a new row, then rewrites the whole of
    ''' ApplicationSetting.xml. The file must exist, because Tables(0) is read without a check.
    ''' KeyName goes into the Select filter as is, so keys containing a quote would break the
    ''' filter.
    ''' </summary>
    Private Sub AddUpdateApplicationSetting(KeyName As String, KeyValue As String)
        Dim dTableAutoSet As New DataTable
        Dim dsSetting As New DataSet
        Dim intRowcount As Int16

        If Dir(Application.StartupPath + "\ApplicationSetting.xml", vbNormal) <> "" Then
            Dim strPath As String = Application.StartupPath + "\ApplicationSetting.xml"
            dsSetting.ReadXml(strPath)
        End If

        dTableAutoSet = dsSetting.Tables(0)
        intRowcount = dTableAutoSet.Rows.Count

        If dTableAutoSet.Select("KeyName = '" + KeyName + "'").Length > 0 Then
            dTableAutoSet.Select("KeyName = '" + KeyName + "'")(0)("KeyValue") = KeyValue
        Else
            intRowcount = intRowcount
            ' The new row lands at the old row count, so with 3 rows it becomes index 3. Its first
            ' two columns receive the key and the value.
            dTableAutoSet.Rows.Add(dTableAutoSet.NewRow)
            dTableAutoSet.Rows(intRowcount)(0) = KeyName
            dTableAutoSet.Rows(intRowcount)(1) = KeyValue
        End If

        Dim filePath As String = Application.StartupPath + "\ApplicationSetting.xml"
        dsSetting.WriteXml(filePath)
    End Sub
    ''' <summary>
    ''' Holds the single-row backup-path table read or created by Load and rewritten by the two path
    ''' buttons.
    ''' </summary>
    Dim dsApplicationSetting As New DataSet
    ''' <summary>
    ''' Saves whatever path is typed in the text box the same way btnChangeBackUpPath_Click saves a
    ''' browsed one.
    ''' </summary>
    Private Sub btnBackupPathOK_Click(sender As System.Object, e As System.EventArgs) Handles btnBackupPathOK.Click
        If dsApplicationSetting.Tables(0).Rows.Count > 0 Then
            dsApplicationSetting.Tables(0).Rows(0)(0) = txtBNackUpPath.Text
        Else
            Dim dRowTable As DataRow
            dRowTable = dsApplicationSetting.Tables(0).NewRow
            dRowTable(0) = txtBNackUpPath.Text
            dsApplicationSetting.Tables(0).Rows.Add(dRowTable)
        End If
        dsApplicationSetting.Tables(0).WriteXml(Application.StartupPath + "\TaxPro IT 2015 Auto Backup.xml")
    End Sub

    ''' <summary>
    ''' With a path such as E:\Bk, the new folder is E:\Bk\BriteRex_Backup_ followed by the date as
    ''' ddMMMyyyy. The same-day backup is written inside it.
    ''' </summary>
    Private Sub btnBackupFormat_Click(sender As System.Object, e As System.EventArgs) Handles btnBackupFormat.Click
        If txtBNackUpPath.Text <> "" Then
            Dim BackupPath As String
            ' Creates a dated subfolder named "BriteRex_Backup_" plus ddMMMyyyy. The text box is
            ' switched to it so the backup below writes there, and it keeps that path afterwards.
            BackupPath = txtBNackUpPath.Text + "\BriteRex_Backup_" + Microsoft.VisualBasic.Format(Today.Date, "ddMMMyyyy")
            If Not Directory.Exists(BackupPath) Then
                Directory.CreateDirectory(BackupPath)
            End If
            txtBNackUpPath.Text = BackupPath
            btnBackUp_Click(Nothing, Nothing)
            ' After the backup, a copy of ApplicationSetting.xml is stored beside the .bak file,
            ' overwriting any copy from an earlier run that day. The file must exist or File.Copy
            ' throws.
            File.Copy(Application.StartupPath + "\ApplicationSetting.xml", BackupPath + "\ApplicationSetting.xml", True)
        End If

    End Sub
    ''' <summary>
    ''' Builds the Windows service name from the instance part of strServerName, so "PC\SQLEXPRESS"
    ''' becomes "SQL Server (SQLEXPRESS)". strServerName must contain a backslash or the index 1
    ''' lookup throws. The shared variable is overwritten with the service name.
    ''' </summary>
    Private Sub StartStop()
        strServerName = "SQL Server (" + strServerName.Split("\")(1) + ")"
        Dim sc As New ServiceController(strServerName)
        If cnTPIT.State = ConnectionState.Open Then
            cnTPIT.Close()
        End If
        ' Toggles the service: it starts when stopped or stopping, and stops in every other state.
        If sc.Status.Equals(ServiceControllerStatus.Stopped) Or sc.Status.Equals(ServiceControllerStatus.StopPending) Then
            sc.Start()
        Else
            sc.Stop()
        End If
    End Sub
End Class
