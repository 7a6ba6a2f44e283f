' Handles a database-settings dialog. It saves MySQL or SQL Server connection choices through
' AddUpdateApplicationSetting. When a connection already exists, it also writes shared-folder and
' server-type options into the ITOptions table with AddUpdateSettingInDB and UpdateDataSet. A
' quick-setup handler builds a local server name, opens a test connection against master and saves
' the same setting keys before calling MakeConnection. Other handlers list SQL Server instances,
' run patch or repair scripts, open download links and request a registration OTP from a REST
' endpoint. Shared fields such as blnSuccess, dt, dtOption, StrSql and strRegConnectionString
' carry state between handlers, so the SQL Server branch of OK needs blnSuccess to be True first.
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.IO
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports RestSharp
Imports System.Net
Partial Public Class frmApplicationSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the settings for whichever engine chkMySql selects. The MySQL branch saves without any
    ''' checks, while the SQL Server branch validates before it saves. Afterwards, unless blnCreate
    ''' is set, option rows are written to the open database.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        If chkMySql.Checked Then
            Call AddUpdateApplicationSetting("DBType", "MySQL")
            ' Connection string, host, user ID, password and port pass through EncryptString, but
            ' the database name and instance are stored as typed. Any reader of these keys has to
            ' decrypt exactly the same ones.
            Call AddUpdateApplicationSetting("MYSQLConnectionString", EncryptString(txtMySQLConString.Text))
            Call AddUpdateApplicationSetting("MySQLHost", EncryptString(txtMySQLHost.Text))
            Call AddUpdateApplicationSetting("MySQLDBName", txtMySQLDBName.Text)
            Call AddUpdateApplicationSetting("MySQLUserID", EncryptString(txtMySQLUserID.Text))
            Call AddUpdateApplicationSetting("MySQLPwd", EncryptString(txtMySQLPwd.Text))
            Call AddUpdateApplicationSetting("MySQLPort", EncryptString(txtMySQLPort.Text))
            Call AddUpdateApplicationSetting("MYSQLInstance", txtMySqlInstance.Text)
            Call AddUpdateApplicationSetting("ServerPCName", Trim(txtMachineNameMySql.Text))
            Call AddUpdateApplicationSetting("DumpFilePath", Trim(txtMySqlDumpFilePath.Text))
        Else
            ' blnSuccess is the shared flag set after a test connection opens, for example by
            ' btnNewUser_Click. Without it the SQL Server settings are not written at all.
            If blnSuccess = False Then
                MsgBox("First Check the Test Connection and Then Try", MsgBoxStyle.Information)
                Me.Cursor = Cursors.Default
                Return
            End If

            ' DBType is cleared before the validation below, so a return from any of the following
            ' checks still leaves it empty.
            Call AddUpdateApplicationSetting("DBType", "")
            If (Trim(txtServerNameWithInstance.Text) = "" Or cboAuthenticationMode.SelectedIndex = -1) Then
                ShowMessage("Please Specify Server Name with Instance & Authentication Mode.")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Index 1 is the authentication mode that needs credentials: both user ID and password
            ' must be non-blank after trimming.
            If cboAuthenticationMode.SelectedIndex = 1 Then
                If (Trim(txtUserID.Text) = "" Or Trim(txtPassword.Text) = "") Then
                    ShowMessage("In SQL Server Authentication Mode you need to specify User ID. & Password.")
                    Me.Cursor = Cursors.Default
                    Return
                End If
            End If
            ' Checks the displayed text as well as the index tested above, so an item with empty
            ' text also stops the save.
            If cboAuthenticationMode.Text = "" Then
                ShowMessage("Please provide the Authentication Mode")
                Me.Cursor = Cursors.Default
                Return
            End If
            Dim strTempConnectionString As String
            strTempConnectionString = txtConnectionString.Text
            ' The catalog is appended straight onto the text box value, which must already end
            ' with a separator. For example, "Data Source=PC\SQLEXPRESS;Integrated Security=True;"
            ' becomes that text plus " Initial Catalog = <name> ; timeout=0 ". In SqlClient,
            ' timeout=0 means the connect attempt waits without limit.
            If chkAnotherDataBase.Checked = True Then
                strTempConnectionString = strTempConnectionString & " Initial Catalog = BriteRexNew ; timeout=0 "
            Else
                strTempConnectionString = strTempConnectionString & " Initial Catalog = " & strDBname & " ; timeout=0 "
            End If
            ' The shared connection string is replaced here so later connections in the program
            ' use the catalog chosen above.
            strRegConnectionString = strTempConnectionString
            Call AddUpdateApplicationSetting("InstanceName", cboInstanceName.Text.ToString)
            Call AddUpdateApplicationSetting("SQlServerName", Trim(txtServerNameWithInstance.Text))
            strSQLServerName = Trim(txtServerNameWithInstance.Text)
            Call AddUpdateApplicationSetting("ServerVersion", Trim(strSQLServerVerion))

            Call AddUpdateApplicationSetting("SQLServerType", cboSQLServerType.Text.ToString)
            ' The selected index, not the mode text, is stored, so it is restored by position in
            ' cboAuthenticationMode.
            Call AddUpdateApplicationSetting("AuthenticationMode", cboAuthenticationMode.SelectedIndex)
            Call AddUpdateApplicationSetting("UserName", Trim(txtUserID.Text))
            strUserID = Trim(txtUserID.Text)
            ' User ID and password are trimmed both in the saved setting and in the strUserID and
            ' strPassword fields, keeping the two consistent.
            Call AddUpdateApplicationSetting("Password", Trim(txtPassword.Text))
            strPassword = Trim(txtPassword.Text)

            Call AddUpdateApplicationSetting("SQLConnectionString", Trim(strRegConnectionString))

            ' DatabaseOpen records the same catalog that was put into the connection string above.
            If chkAnotherDataBase.Checked = True Then
                Call AddUpdateApplicationSetting("DatabaseOpen", "BriteRexNew")
            Else
                Call AddUpdateApplicationSetting("DatabaseOpen", strDBname)

            End If
            Call AddUpdateApplicationSetting("ServerPCName", Trim(txtMachineName.Text))
        End If

        ' Option rows are only written when not creating a database and when either the SQL Server
        ' or the MySQL connection object exists.
        If blnCreate = False Then
            If cnTPIT IsNot Nothing Or cnTPITMysql IsNot Nothing Then  'make connection earlier in main module 
                StrSql = "select count(*) from ITOptions where KeyName='SharedFolder'"

                ' With two or more SharedFolder rows, all of them are deleted and dtOption is
                ' reloaded. AddUpdateSettingInDB then starts from zero rows, so a count of 3 ends
                ' as one row. A count of 0 or 1 is left for it to add or update. Val turns a
                ' non-numeric result into 0.
                If Val(GetSqlvalue(StrSql, Nothing)) >= 2 Then
                    StrSql = "Delete from ITOptions where KeyName='SharedFolder'"


                    RunSql(StrSql)
                    StrSql = "Select * from ITOptions"
                    dtOption.Clear()
                    dtOption = GetTable(StrSql)
                End If
                ' StrSql is reset to the full ITOptions select because UpdateDataSet below
                ' receives it together with dtOption.
                StrSql = "Select * from ITOptions"
                ' The source text box is chosen by the blnIsMySql field rather than by chkMySql,
                ' so the two sides must agree for the right path to be saved.
                If (blnIsMySql = False) Then
                    AddUpdateSettingInDB("SharedFolder", txtSharedPath.Text)        'update info table for register data insertion 
                Else
                    AddUpdateSettingInDB("SharedFolder", txtSharedPathMySql.Text)        'update info table for register data insertion 
                End If
                AddUpdateSettingInDB("SaveFileDB", IIf(chkSaveFileDB.Checked = True, "Yes", "No"))
                If blnIsMySql = False Then
                    strSharedFolderPath = txtSharedPath.Text
                    ' The cloud-server flag comes from chkStaticIP on the SQL Server side and from
                    ' chkCloudServer on the MySQL side. Unchecked writes an empty ServerType.
                    If chkStaticIP.Checked = True Then
                        AddUpdateSettingInDB("ServerType", "CloudServer")
                    Else
                        AddUpdateSettingInDB("ServerType", "")
                    End If
                Else

                    strSharedFolderPath = txtSharedPathMySql.Text
                    If chkCloudServer.Checked = True Then
                        AddUpdateSettingInDB("ServerType", "CloudServer")
                    Else
                        AddUpdateSettingInDB("ServerType", "")
                    End If
                End If
                ' Pushes the changes made to dtOption by the calls above back to the ITOptions
                ' table.
                UpdateDataSet(StrSql, dtOption)
            End If
        End If
        Me.Cursor = Cursors.Default

        Me.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' While blnPreReq is set, Cancel only returns to the database settings group and clears the
    ''' flag, so a second Cancel closes the form.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If blnPreReq = True Then
            Me.grpDataBaseSetting.BringToFront()
            blnPreReq = False
        Else
            Me.Cursor = Cursors.Default
            Me.Close()
        End If
    End Sub



    ''' <summary>
    ''' The dialog result is not checked. After a cancel, the box gets whatever SelectedPath last
    ''' held, or stays empty the first time.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        On Error GoTo errHandler
        txtSharedPath.Text = ""
        FolderBrowserDialog1.ShowDialog()
        Dim TempFilePath As String
        If FolderBrowserDialog1.SelectedPath <> "" Then
            TempFilePath = FolderBrowserDialog1.SelectedPath.ToString
            txtSharedPath.Text = TempFilePath

        End If
        Exit Sub
' Logs the failing handler name and then reports the error to the user.
errHandler:
        LogError("frmApplicationSetting - btnBrowse_Click")
        ReportErrors()
    End Sub
    ''' <summary>
    ''' Opens the address through explorer. On Error Resume Next means a failed launch is ignored
    ''' without any message.
    ''' </summary>
    Private Sub lnkSQL200532Bit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSQL200532Bit.LinkClicked
        On Error Resume Next
        Shell("explorer https://files.vendor.example/Temp/sqlexpr32.exe", vbMaximizedFocus)
    End Sub

    Private Sub lnkSQL200564Bit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSQL200564Bit.LinkClicked
        On Error Resume Next
        Shell("explorer http://www.microsoft.com/en-in/download/details.aspx?id=21844", vbMaximizedFocus)
    End Sub

    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCR2008Link32.LinkClicked
        On Error Resume Next
        Shell("explorer https://files.vendor.example/Downloads/CR2008.msi", vbMaximizedFocus)
    End Sub

    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCR2008Link64.LinkClicked
        On Error Resume Next
        Shell("explorer https://downloads.vendor.example/Downloads/CRRedist2008_x64.msi", vbMaximizedFocus)
    End Sub

    ''' <summary>
    ''' Launches a fixed browser executable path. If that file is missing, the error is swallowed
    ''' and nothing opens.
    ''' </summary>
    Private Sub lblSQLStudio2005Link32_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSQLStudio2005Link32.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://go.microsoft.com/fwlink/?LinkId=65110", vbMaximizedFocus)
    End Sub

    Private Sub lblSQLStudio2005Link64_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSQLStudio2005Link64.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.microsoft.com/en-in/download/confirmation.aspx?id=8961", vbMaximizedFocus)
    End Sub

    Private Sub lblSQLStudio2012Link64_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSQLStudio2012Link64.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.microsoft.com/en-in/download/details.aspx?id=29062", vbMaximizedFocus)
    End Sub

    Private Sub lblSQLStudio2012Link32_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSQLStudio2012Link32.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.microsoft.com/en-in/download/details.aspx?id=29062", vbMaximizedFocus)
    End Sub

    Private Sub lnkSQL201264Bit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSQL201264Bit.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.microsoft.com/en-in/download/details.aspx?id=29062", vbMaximizedFocus)
    End Sub

    Private Sub lnkSQL201232Bit_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSQL201232Bit.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.microsoft.com/en-in/download/details.aspx?id=29062", vbMaximizedFocus)
    End Sub

    Private Sub lblCR2008Link642_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCR2008Link642.LinkClicked
        On Error Resume Next
        Shell("explorer https://downloads.vendor.example/Downloads/CRRedist2008_x64.msi", vbMaximizedFocus)
    End Sub

    Private Sub lblCR2008Link322_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCR2008Link322.LinkClicked
        On Error Resume Next
        Shell("explorer https://downloads.vendor.example/Downloads/CR2008.msi", vbMaximizedFocus)
    End Sub


    ''' <summary>
    ''' Hover and leave handlers for all the buttons share MouseHoverEvent and MouseLeaveEvent,
    ''' which receive the button as sender.
    ''' </summary>
    Private Sub btnCreateDatabaseList_MouseHover(sender As Object, e As EventArgs) Handles btnCreateDatabaseList.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCreateDatabaseList_MouseLeave(sender As Object, e As EventArgs) Handles btnCreateDatabaseList.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOk_MouseHover(sender As Object, e As EventArgs) Handles btnOk.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOk_MouseLeave(sender As Object, e As EventArgs) Handles btnOk.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTestConnection_MouseHover(sender As Object, e As EventArgs) Handles btnTestConnection.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTestConnection_MouseLeave(sender As Object, e As EventArgs) Handles btnTestConnection.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCancel_MouseHover(sender As Object, e As EventArgs) Handles btnCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnBrowse_MouseHover(sender As Object, e As EventArgs) Handles btnBrowse.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBrowse_MouseLeave(sender As Object, e As EventArgs) Handles btnBrowse.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Runs the three schema steps in order. There is no handler here, so an exception from any
    ''' step skips the success message.
    ''' </summary>
    Private Sub btnPatch_Click(sender As Object, e As EventArgs) Handles btnPatch.Click
        ClsCreateTable.CreateTable()
        ClsCreateTable.AddColumnTable()
        ClsCreateTable.CreateTableFinancialDesktop()
        ShowMessage("DataBase updated Successfully.")
    End Sub
    ''' <summary>
    ''' Reveals chkAnotherDataBase, which makes OK use the alternative fixed catalog name.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        chkAnotherDataBase.Visible = True
    End Sub

    ''' <summary>
    ''' The order is required. Single-user mode with rollback immediate disconnects other sessions
    ''' and rolls back their work, CHECKDB with REPAIR_ALLOW_DATA_LOSS needs that mode, and
    ''' multi-user access is restored last. The database name is fixed here regardless of the saved
    ''' catalog.
    ''' </summary>
    Private Sub btnRepairDataBase_Click(sender As Object, e As EventArgs) Handles btnRepairDataBase.Click
        If (MessageBox.Show("Are you sure want to repair DataBase", "TaxPro IT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes) Then
            StrSql = "alter database BriteRex SET single_user with rollback immediate"
            RunSql(StrSql)
            StrSql = "dbcc checkdb('BriteRex' ,REPAIR_ALLOW_DATA_LOSS)"
            RunSql(StrSql)
            StrSql = "ALTER DATABASE BriteRex SET MULTI_USER"
            RunSql(StrSql)
            ShowMessage("DataBase Repair Successfully.")
        End If
    End Sub

    ''' <summary>
    ''' Quick setup: it guesses a local server, tests it against master, saves all connection
    ''' settings with a fixed catalog, connects and closes the form.
    ''' </summary>
    Private Sub btnNewUser_Click(sender As Object, e As EventArgs) Handles btnNewUser.Click
        On Error GoTo errHandler
        Dim blnServer As Boolean
        Dim TempConstring As String
        Dim TempCn As SqlClient.SqlConnection
        Dim blnDatabaseExist As Boolean
        Dim intSelectedElement As Short

        Me.Cursor = Cursors.WaitCursor
        ' dt must already hold the instance list from chkInstanceName_CheckedChanged. If it is
        ' Nothing, the error goes to errHandler. A row for this computer with the fixed instance
        ' name wins outright.
        For intSelectedElement = 0 To dt.Rows.Count - 1
            If ((dt.Rows(intSelectedElement).Item("ServerName").ToString() = SystemInformation.ComputerName.ToString() And dt.Rows(intSelectedElement).Item("InstanceName").ToString() = "TAXPRO")) Then
                txtServerNameWithInstance.Text = SystemInformation.ComputerName.ToString() & "\" & "TAXPRO"
                Exit For
            End If
        Next
        ' Setting the combo text selects a matching item, if there is one. Its index is used to
        ' read dt because the combo was filled from dt in row order. For example, rows (PC1,
        ' SQLEXPRESS) and (PC2, empty) on computer PC2 give index 1 and the server name "PC2".
        If dt.Rows.Count > 0 And Trim(txtServerNameWithInstance.Text) = "" Then
            cboInstanceName.Text = SystemInformation.ComputerName.ToString()
            If cboInstanceName.SelectedIndex >= 0 Then
                If dt.Rows(cboInstanceName.SelectedIndex).Item(1).ToString() <> "" Then
                    txtServerNameWithInstance.Text = dt.Rows(cboInstanceName.SelectedIndex).Item(0).ToString() & "\" & dt.Rows(cboInstanceName.SelectedIndex).Item(1).ToString()
                Else
                    txtServerNameWithInstance.Text = dt.Rows(cboInstanceName.SelectedIndex).Item(0).ToString()
                End If
            Else
                ' With no matching item, the fallback is the computer name with a SQLExpress
                ' instance.
                txtServerNameWithInstance.Text = SystemInformation.ComputerName.ToString() & "\" & "SQLExpress"
            End If
        Else
            If Trim(txtServerNameWithInstance.Text) = "" Then
                txtServerNameWithInstance.Text = SystemInformation.ComputerName.ToString() & "\" & "SQLExpress"
            End If
        End If

        txtMachineName.Text = SystemInformation.ComputerName.ToString()
        ' Index 0 is the mode that the OK handler accepts without a user ID or password.
        cboAuthenticationMode.SelectedIndex = 0

        ' The On Error Resume Next inside this block stays active for the rest of the method, so
        ' later failures, including the Open below, continue to the next line instead of reaching
        ' errHandler.
        If txtSharedPath.Text = "" Then
            'WE Try to retrive it From registry without using selection of source 
            On Error Resume Next
            ' Registry.GetValue returns the "" default when the value is absent. blnClient is a
            ' shared field, so a True left from an earlier run still picks the server path key.
            If Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\TaxPro BriteRex", "Forms Installation", "") = "Server" Then
                blnServer = True
            ElseIf Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\TaxPro BriteRex", "Forms Installation", "") = "Client" Then
                blnClient = True
            End If
            If blnClient = True Then
                txtSharedPath.Text = Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\Shared", "TPDBPathServer", "")
            ElseIf blnServer = True Then
                txtSharedPath.Text = Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\Shared", "TPDBPath", "")
            Else
                txtSharedPath.Text = Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\Shared", "TPDBPath", "")
            End If
        End If


        'test Connection
        TempConstring = txtConnectionString.Text & " Initial Catalog = master ; timeout=10 "
        ' Connects to master with a 10-second timeout, which tests the server without needing the
        ' application database to exist.
        TempCn = New SqlClient.SqlConnection(TempConstring)

        TempCn.Open()
        ' Because errors are resumed, a failed Open leaves the state closed, and that is what this
        ' check relies on.
        If TempCn.State = ConnectionState.Open Then
            blnSuccess = True
        Else
            blnSuccess = False
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        'test Connection
        'Check Database Exist
        blnDatabaseExist = False
        If blnSuccess = True Then
            ' Calls the create-database handler directly with Nothing arguments, so that handler
            ' must not depend on sender or e.
            btnCreateDatabaseList_Click(Nothing, Nothing)
            blnDatabaseExist = True
        Else
            blnDatabaseExist = True
        End If
        If blnDatabaseExist = True Then
            Dim TempStr As String
            TempStr = txtConnectionString.Text
            ' Quick setup always uses a fixed catalog name rather than strDBname or the checkbox
            ' choice used by OK.
            TempStr = TempStr & " Initial Catalog = BriteRex ; timeout=0 "
            strRegConnectionString = TempStr
            ' Writes the same keys as the OK handler and also stores SharedFolder as an
            ' application setting.
            AddUpdateApplicationSetting("InstanceName", SystemInformation.ComputerName.ToString)
            AddUpdateApplicationSetting("SQlServerName", Trim(txtServerNameWithInstance.Text))
            strSQLServerName = Trim(txtServerNameWithInstance.Text)
            AddUpdateApplicationSetting("ServerVersion", Trim(strSQLServerVerion))
            AddUpdateApplicationSetting("SQLServerType", cboSQLServerType.Text.ToString)
            AddUpdateApplicationSetting("AuthenticationMode", cboAuthenticationMode.SelectedIndex)
            AddUpdateApplicationSetting("UserName", Trim(txtUserID.Text))
            strUserID = Trim(txtUserID.Text)
            AddUpdateApplicationSetting("Password", Trim(txtPassword.Text))
            strPassword = Trim(txtPassword.Text)

            AddUpdateApplicationSetting("SQLConnectionString", Trim(strRegConnectionString))
            AddUpdateApplicationSetting("ServerPCName", Trim(txtMachineName.Text))
            AddUpdateApplicationSetting("SharedFolder", Trim(txtSharedPath.Text))
            ' MakeConnection runs only after the shared connection fields above are set. The
            ' explicit Open covers a connection it leaves closed.
            MakeConnection()
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            ' The shared folder field is only updated when the path is non-blank and the directory
            ' exists.
            If Trim(txtSharedPath.Text) <> "" And Directory.Exists(Trim(txtSharedPath.Text)) = True Then
                strSharedFolderPath = Trim(txtSharedPath.Text)
            End If
            StrSql = "Select * from ITOptions"

            ' dtOption is loaded before AddUpdateSettingInDB so the SharedFolder row can be found
            ' or added in it.
            dtOption = GetTable(StrSql)
            AddUpdateSettingInDB("SharedFolder", txtSharedPath.Text)        'update info table for register data insertion
            Me.Cursor = Cursors.Default

            Me.Close()
        Else
            MsgBox("Database Default Connection Setting not Successful." & vbCrLf & "SQL Express might not be installed properly. You can install it from TaxPro CD or from http://www.vendor-updates.example/TaxPro/ProductUpdates.aspx page. " & vbCrLf & vbCrLf & "If SQL Express is already insalled then follow these Steps" & vbCrLf & "1. Enter your SQL setting " & vbCrLf & "2. Check database connection by pressing Test Connection Button." & vbCrLf & "3. If connection successful then press Create Database button. ", MsgBoxStyle.Information)
        End If
exitHandler:
        Exit Sub
' Shows the error text and resumes at the single exit point. It only catches errors raised before
' Resume Next takes over.
errHandler:
        MsgBox("Error at btnNewUser_Click : " & Err.Description)
        Resume exitHandler
    End Sub

    ''' <summary>
    ''' Re-enumerates SQL Server sources on the network, which can take several seconds. The typed
    ''' text is saved across Items.Clear. Only column 0, the server name, is listed, so a server
    ''' with several instances appears once per instance, in the same row order as dt.
    ''' </summary>
    Private Sub chkInstanceName_CheckedChanged(sender As Object, e As EventArgs) Handles chkInstanceName.CheckedChanged
        Dim dr As DataRow
        Dim strSQLInstance As String = ""
        strSQLInstance = cboInstanceName.Text
        dt = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()   ' Retrieve the enumerator instance and then the data.
        cboInstanceName.Items.Clear()
        For Each dr In dt.Rows  ' Display the available servers.
            cboInstanceName.Items.Add(dr(0).ToString())
        Next
        cboInstanceName.Text = strSQLInstance
        ShowMessage("List Filled Successfully")
    End Sub

    ''' <summary>
    ''' Resets the registered flag and locks email and mobile fields that are already known. The OTP
    ''' box becomes editable only if an OTP was received earlier.
    ''' </summary>
    Private Sub LoadFreeVersion()
        On Error GoTo errHandler
        blnProductRegistered = False
        If Not strRegisteredEmailID = "" Then
            Me.txtEmail.Text = strRegisteredEmailID
            Me.txtEmail.ReadOnly = True
        End If
        If Not strRegisteredMobileNo = "" Then
            Me.mskMobileNo.Text = strRegisteredMobileNo
            Me.mskMobileNo.ReadOnly = True
        End If
        If Not strLastOTPReceived = "" Then
            Me.txtOTP.ReadOnly = False
        Else
            Me.txtOTP.ReadOnly = True
        End If

exitHandler:
        Exit Sub
errHandler:
        MsgBox("frmRegistration_ LoadFreeVersion: " & Err.Description)
        Resume exitHandler
    End Sub

    Private Sub btnRegisterForFreeLicense_Click(sender As Object, e As EventArgs) Handles btnRegisterForFreeLicenseAndSendOTP.Click
        'If Registration Method is demo then .. Send OTP 
        Try
            txtLog.Text = ""
            ' The pattern needs ten digits starting with 7, 8 or 9. For example, "9876543210"
            ' passes and "5876543210" fails. It is not anchored, so such a run anywhere in the
            ' text is enough.
            Dim findMobileNo As Match = Regex.Match(mskMobileNo.Text, "[7-9]{1}[0-9]{9}")
            If Not findMobileNo.Success Then
                txtLog.Text = "Please Provide Valid Mobile No."
                mskMobileNo.Focus()
                Exit Sub
            End If
            Dim blnNewUser As Boolean
            Dim strUserID As String
            Dim strClientName As String
            ' The email is URL-encoded because it goes into the query string, while the mobile
            ' number is inserted as typed.
            strUserID = System.Web.HttpUtility.UrlEncode(Me.txtEmail.Text)
            strClientName = System.Web.HttpUtility.UrlEncode(Me.txtClientPassword.Text)

            ' Use next 3 lines for API Call
            Dim client As New RestClient(RegAPIBaseUrl & "/API/ProductRegistration/GetOTP?UserID=" & strUserID & "&MobileNo=" & mskMobileNo.Text & "&ProductCode=TPITGL")
            Dim request As New RestRequest(Method.GET)
            request.AddHeader("Content-Type", "application/json; charset=utf-8")
            request.RequestFormat = DataFormat.Json ' vor json repsonse use DataFormat.Json


            Dim response As IRestResponse ' IRestResponse holds the response sent back by server 
            ' RestSharp returns HTTP errors as a status code instead of throwing, so anything
            ' other than 200 shows the status description.
            response = client.Execute(request)  ' underlying RestClient.Execute() executes the request 
            If response.StatusCode = HttpStatusCode.OK Then
                ' The JSON body maps onto TxnOTPResp. Only IsSuccess, IsUserExist and ResponseMsg
                ' are read, and the server message is shown on both success and failure.
                Dim respVal As TxnOTPResp = JsonConvert.DeserializeObject(Of TxnOTPResp)(response.Content)
                'response.Content holds the actual response data
                If respVal.IsSuccess = True Then
                    ' A user unknown to the server gets the client information group enabled so
                    ' the extra details can be entered.
                    If Not respVal.IsUserExist Then
                        blnNewUser = True
                        grpClientInfo.Enabled = True
                    End If
                    txtOTP.ReadOnly = False
                    txtLog.Text = respVal.ResponseMsg
                Else
                    txtLog.Text = respVal.ResponseMsg
                End If
            Else
                txtLog.Text = response.StatusDescription
            End If
        Catch ex As Exception
            ' Any failure, including an empty body that leaves respVal as Nothing, is reported in
            ' the log box instead of a dialog.
            txtLog.Text = "Error at GetOTP : " & ex.Message
        End Try
    End Sub

End Class
