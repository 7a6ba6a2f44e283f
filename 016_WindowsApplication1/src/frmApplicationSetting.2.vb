' Sets up the program's database connection for either SQL Server or MySQL, depending on
' blnIsMySql. The load routine fills the controls from key/value rows in dsApplicationSetting and
' dtOption. After that, each change to the instance, authentication mode, server name, user or
' password rebuilds the SQL Server connection string in txtConnectionString through
' MakeConnectionString. Test Connection opens that string against master and sets blnSuccess.
' Create Database refuses to run until that flag is set; it then creates the database, fills the
' shared path from the registry and seeds a sample AssesseeInfo row. The instance list and
' cboInstanceName_SelectedIndexChanged share the form-level table dt, matched by position.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class frmApplicationSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from saved settings, taking only the SQL Server branch or only the MySQL
    ''' branch. Because of On Error Resume Next, a failing step is skipped and the next one still
    ''' runs.
    ''' </summary>
    Private Sub frmApplicationSetting_Load(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        TextBackColor(Panel1)
        MouseLeaveEvent(btnBrowse)
        MouseLeaveEvent(btnCancel)
        MouseLeaveEvent(btnCreateDatabaseList)
        MouseLeaveEvent(btnExistingUser)
        MouseLeaveEvent(btnNewUser)
        MouseLeaveEvent(btnOk)
        MouseLeaveEvent(btnPatch)
        MouseLeaveEvent(btnRegisterForFreeLicenseAndSendOTP)
        MouseLeaveEvent(btnRepairDataBase)
        MouseLeaveEvent(btnTestConnection)
        MouseLeaveEvent(btnVerifyOTP)
        MouseLeaveEvent(btnTestConnectionMySql)
        MouseLeaveEvent(btnMySQLOk)
        MouseLeaveEvent(btnCreateDatabaseMySql)
        If blnIsMySql = False Then
            ' Setting SelectedIndex here raises cboInstanceName_SelectedIndexChanged, which reads
            ' the row of dt at that same index.
            If cboInstanceName.Items.Contains(SystemInformation.ComputerName) Then
                cboInstanceName.SelectedIndex = cboInstanceName.Items.IndexOf(SystemInformation.ComputerName)
            End If
            ' Each setting follows one pattern: select rows whose KeyName matches and take
            ' KeyValue from the first match. When the key is missing, the control either keeps its
            ' current value or gets a default.
            If (dsApplicationSetting.Tables(0).Select("KeyName ='InstanceName'")).Length > 0 Then
                cboInstanceName.Text = dsApplicationSetting.Tables(0).Select("KeyName ='InstanceName'")(0)("KeyValue")
            End If
            ' Network SQL Server instances are listed only when no instance name was saved. Rows
            ' are added in table order, so combo item i corresponds to dt row i.
            If cboInstanceName.Text = "" Then
                dt = SqlDataSourceEnumerator.Instance.GetDataSources
                Dim drow As DataRow = Nothing
                For Each drow In dt.Rows
                    cboInstanceName.Items.Add(drow.Item(0).ToString)
                Next
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")).Length > 0 Then
                strSQLServerName = dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")(0)("KeyValue")
            End If
            txtServerNameWithInstance.Text = strSQLServerName
            If (dsApplicationSetting.Tables(0).Select("KeyName ='ServerVersion'")).Length > 0 Then
                strSQLServerVerion = dsApplicationSetting.Tables(0).Select("KeyName ='ServerVersion'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='SQLServerType'")).Length > 0 Then
                cboSQLServerType.Text = dsApplicationSetting.Tables(0).Select("KeyName ='SQLServerType'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'")).Length > 0 Then
                ' The stored mode is a number used directly as the combo index. For example, "0"
                ' selects index 0, which MakeConnectionString treats as integrated security. A
                ' missing key falls back to 1, the user name and password mode.
                intAuthenticationMode = Val(dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'")(0)("KeyValue"))
            Else
                intAuthenticationMode = 1
            End If
            cboAuthenticationMode.SelectedIndex = intAuthenticationMode
            If (dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")).Length > 0 Then
                strUserID = dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")(0)("KeyValue")
            Else
                ' "sa" becomes the default user only in mode 1. In mode 0 the user stays empty,
                ' because the integrated-security string uses no user.
                If cboAuthenticationMode.SelectedIndex = 1 Then
                    strUserID = "sa"
                Else
                    strUserID = ""
                End If
            End If
            txtUserID.Text = strUserID
            If (dsApplicationSetting.Tables(0).Select("KeyName ='Password'")).Length > 0 Then
                strPassword = dsApplicationSetting.Tables(0).Select("KeyName ='Password'")(0)("KeyValue")
            Else
                strPassword = ""
            End If
            txtPassword.Text = strPassword

            If (dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")).Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue")
            Else
                strRegConnectionString = ""
            End If

            ' A saved connection string containing this database name shows and ticks
            ' chkAnotherDataBase, whose state is later passed to CreateDB. Any other string hides
            ' the box.
            If strRegConnectionString.Contains("BriteRexNew") Then
                chkAnotherDataBase.Visible = True
                chkAnotherDataBase.Checked = True
            Else
                chkAnotherDataBase.Visible = False
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")).Length > 0 Then
                txtMachineName.Text = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
            End If
            ' Without a saved ServerPCName, the local computer name is used.
            If txtMachineName.Text = "" Then
                txtMachineName.Text = SystemInformation.ComputerName.ToString()
            End If
        Else
            'MySQL
            If (dsApplicationSetting.Tables(0).Select("KeyName ='DBType'")).Length > 0 Then
                If dsApplicationSetting.Tables(0).Select("KeyName ='DBType'")(0)("KeyValue") = "MySQL" Then
                    chkMySql.Checked = True
                End If
            End If
            ' Tracks whether the saved MySQL string was judged encrypted, so the other MySQL
            ' fields can be decrypted the same way further down.
            Dim blnEncryption As Boolean = False
            If (dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'")).Length > 0 Then
                txtMySQLConString.Text = dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'")(0)("KeyValue")
                ' A saved MySQL string containing BRITEREX, in any case, is taken as plain text.
                ' Otherwise it counts as encrypted, and it and the host, user, password and port
                ' are passed through DecryptString.
                If UCase(txtMySQLConString.Text).Contains("BRITEREX") = False Then
                    blnEncryption = True
                    txtMySQLConString.Text = DecryptString(txtMySQLConString.Text)
                    strRegConnectionString = txtMySQLConString.Text
                End If
            End If
            ' The host, database, instance, user, password and port are read raw here. The
            ' decryption below happens only after all of them are loaded.
            If (dsApplicationSetting.Tables(0).Select("KeyName ='MySQLHost'")).Length > 0 Then
                txtMySQLHost.Text = dsApplicationSetting.Tables(0).Select("KeyName ='MySQLHost'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='MySQLDBName'")).Length > 0 Then
                txtMySQLDBName.Text = dsApplicationSetting.Tables(0).Select("KeyName ='MySQLDBName'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLInstance'")).Length > 0 Then
                txtMySqlInstance.Text = dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLInstance'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='MySQLUserID'")).Length > 0 Then
                txtMySQLUserID.Text = dsApplicationSetting.Tables(0).Select("KeyName ='MySQLUserID'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='MySQLPwd'")).Length > 0 Then
                txtMySQLPwd.Text = dsApplicationSetting.Tables(0).Select("KeyName ='MySQLPwd'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='MySQLPort'")).Length > 0 Then
                txtMySQLPort.Text = dsApplicationSetting.Tables(0).Select("KeyName ='MySQLPort'")(0)("KeyValue")
            End If
            If blnEncryption Then
                txtMySQLHost.Text = DecryptString(txtMySQLHost.Text)
                txtMySQLUserID.Text = DecryptString(txtMySQLUserID.Text)
                txtMySQLPwd.Text = DecryptString(txtMySQLPwd.Text)
                txtMySQLConString.Text = DecryptString(txtMySQLConString.Text)
                txtMySQLPort.Text = DecryptString(txtMySQLPort.Text)
            End If
            ' The MySQL branch reads the same ServerPCName key as the SQL Server branch, but into
            ' its own text box.
            If (dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")).Length > 0 Then
                txtMachineNameMySql.Text = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
            End If
            If (dsApplicationSetting.Tables(0).Select("KeyName ='DumpFilePath'")).Length > 0 Then
                txtMySqlDumpFilePath.Text = dsApplicationSetting.Tables(0).Select("KeyName ='DumpFilePath'")(0)("KeyValue")
            End If

            If txtMachineNameMySql.Text = "" Then
                txtMachineNameMySql.Text = SystemInformation.ComputerName.ToString()
            End If
        End If
        ' dtOption holds options used by both branches. SharedFolder goes into whichever path box
        ' belongs to the active branch. A ServerType of "CloudServer" ticks chkStaticIP for SQL
        ' Server or chkCloudServer for MySQL.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName ='SharedFolder'").Length > 0 Then
                If blnIsMySql = False Then
                    txtSharedPath.Text = dtOption.Select("KeyName = 'SharedFolder'")(0)("KeyValue")
                Else
                    txtSharedPathMySql.Text = dtOption.Select("KeyName = 'SharedFolder'")(0)("KeyValue")
                End If
            End If
            If dtOption.Select("KeyName ='ServerType'").Length > 0 Then
                If blnIsMySql = False Then
                    If dtOption.Select("KeyName = 'ServerType'")(0)("KeyValue").ToString = "CloudServer" Then chkStaticIP.Checked = True
                Else
                    If dtOption.Select("KeyName = 'ServerType'")(0)("KeyValue").ToString = "CloudServer" Then chkCloudServer.Checked = True
                End If
                ' SaveFileDB is looked at only when a ServerType row exists, and only the exact
                ' value "Yes" ticks the box.
                If dtOption.Select("KeyName ='SaveFileDB'").Length > 0 Then
                    If dtOption.Select("KeyName = 'SaveFileDB'")(0)("KeyValue").ToString = "Yes" Then chkSaveFileDB.Checked = True
                End If
            End If
        End If

        cboState.Items.AddRange(arrStateList)
        ' When there is no saved connection string or LicenseUserId is empty, the
        ' free-registration group is resized and moved to cover the form and brought to the front.
        ' Otherwise it stays hidden.
        If strRegConnectionString = "" Or LicenseUserId = "" Then
            grbFreeRegistration.Visible = True
            grbFreeRegistration.Size = New Point(757, 514)
            grbFreeRegistration.Location = New Point(3, 3)
            grbFreeRegistration.BringToFront()
        Else
            grbFreeRegistration.Visible = False
        End If

L0:
        Exit Sub
Err_Handler:
        ShowMessage("Error at frmApplicationSetting : frmApplicationSetting_Load ")
        Resume L0
    End Sub

    ''' <summary>
    ''' Maps the selected item to the dt row at the same index. Column 0 is the server, column 1 the
    ''' instance name and column 3 the version string. An empty instance name gives just the server
    ''' name, without a backslash.
    ''' </summary>
    Private Sub cboInstanceName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInstanceName.SelectedIndexChanged
        If dt.Rows.Count > 0 Then
            If dt.Rows(cboInstanceName.SelectedIndex)(1).ToString <> "" Then
                txtServerNameWithInstance.Text = dt.Rows(cboInstanceName.SelectedIndex)(0).ToString & "\" & dt.Rows(cboInstanceName.SelectedIndex)(1).ToString
            Else
                txtServerNameWithInstance.Text = dt.Rows(cboInstanceName.SelectedIndex)(0).ToString
            End If
            strSQLServerVerion = dt.Rows(cboInstanceName.SelectedIndex)(3).ToString
            If strSQLServerVerion.Length > 0 Then
                ' Only the first two characters of the version are read. "10.50.1600.1" gives 10
                ' and, because it starts with "10.50", is shown as 2008R2. "9.00.5000.00" gives
                ' "9." and Val turns that into 9. Majors outside 9 to 14 leave the type and label
                ' unchanged.
                Select Case Val(strSQLServerVerion.Substring(0, 2))
                    Case 14
                        cboSQLServerType.Text = "SQL Server 2017"
                        lblSQLVersion.Text = "SQL 2017"
                    Case 13
                        cboSQLServerType.Text = "SQL Server 2016"
                        lblSQLVersion.Text = "SQL 2016"
                    Case 12
                        cboSQLServerType.Text = "SQL Server 2014"
                        lblSQLVersion.Text = "SQL 2014"
                    Case 11
                        cboSQLServerType.Text = "SQL Server 2012"
                        lblSQLVersion.Text = "SQL 2012"
                    Case 10
                        If strSQLServerVerion.StartsWith("10.50") Then
                            cboSQLServerType.Text = "SQL Server 2008R2"
                            lblSQLVersion.Text = "SQL 2008R2"
                        Else
                            cboSQLServerType.Text = "SQL Server 2008"
                            lblSQLVersion.Text = "SQL 2008"
                        End If
                    Case 9
                        cboSQLServerType.Text = "SQL Server 2005"
                        lblSQLVersion.Text = "SQL 2005"
                End Select
            End If
            ' Forcing mode 1 runs cboAuthenticationMode_SelectedIndexChanged, which resets the
            ' user and password before the string is rebuilt.
            cboAuthenticationMode.SelectedIndex = 1
            Call MakeConnectionString()
        End If
    End Sub

    ''' <summary>
    ''' Builds a connection string with no catalog, so callers append " Initial Catalog = ...". For
    ''' example, server "PC1\SQLEXPRESS" with mode 0 gives "Data Source =PC1\SQLEXPRESS ; Integrated
    ''' Security=True ;". The result is "" when the server is blank, no mode is chosen, or mode 1
    ''' lacks a user or password.
    ''' </summary>
    Private Function MakeConnectionString() As String
        MakeConnectionString = ""
        If Trim(txtServerNameWithInstance.Text) = "" Or cboAuthenticationMode.SelectedIndex = -1 Then Exit Function
        MakeConnectionString = "Data Source =" & Trim(txtServerNameWithInstance.Text)
        Select Case cboAuthenticationMode.SelectedIndex
            Case 0
                MakeConnectionString = MakeConnectionString & " ; Integrated Security=True ;"
            Case 1
                If Trim(txtUserID.Text) = "" Or Trim(txtPassword.Text) = "" Then
                    MakeConnectionString = ""
                    Exit Function
                End If
                MakeConnectionString = MakeConnectionString & " ; Integrated Security=False ; User Id=" & txtUserID.Text & " ; Password=" & txtPassword.Text & ";"
        End Select
        ' txtConnectionString is written only when a full string was built. The early exits leave
        ' the previous text in place.
        txtConnectionString.Text = MakeConnectionString
    End Function

    Private Sub cboAuthenticationMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAuthenticationMode.SelectedIndexChanged
        ' Choosing mode 1 replaces any typed user and password with the defaults. Choosing mode 0
        ' only disables the two boxes and keeps their text. Both paths rebuild the connection
        ' string.
        If cboAuthenticationMode.SelectedIndex = 1 Then
            txtUserID.Enabled = True
            txtUserID.Text = "sa"
            txtPassword.Text = "YOUR_SA_PASSWORD"
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If
        Call MakeConnectionString()
    End Sub

    ''' <summary>
    ''' This handler and the three below keep txtConnectionString in step with every input it
    ''' depends on.
    ''' </summary>
    Private Sub txtServerNameWithInstance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServerNameWithInstance.TextChanged
        Call MakeConnectionString()
    End Sub

    Private Sub cboSQLServerType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSQLServerType.SelectedIndexChanged
        Call MakeConnectionString()
    End Sub

    Private Sub txtUserID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserID.TextChanged
        Call MakeConnectionString()
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        Call MakeConnectionString()
    End Sub

    ''' <summary>
    ''' Connects to master with a long timeout. The outcome is stored in blnSuccess, which
    ''' btnCreateDatabaseList_Click checks before doing anything. Any exception jumps to L1, which
    ''' clears the flag.
    ''' </summary>
    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click
        On Error GoTo L1
        Dim Con As SqlConnection
        Dim ConString As String = txtConnectionString.Text & " Initial Catalog = master ; timeout=600 "
        Con = New SqlConnection(ConString)
        Con.Open()
        If Con.State = ConnectionState.Open Then
            ShowMessage("Database connection succeeded..")
            blnSuccess = True
        Else
            ShowMessage("Database Connection fail")
            blnSuccess = False
        End If
        ' Reading the server version needs an open connection, so it is done after Open succeeds.
        strSQLServerVerion = Con.ServerVersion.ToString()
L0:
        Exit Sub
L1:
        blnSuccess = False
        ShowMessage("Test Connection failed.")
        Resume L0
    End Sub

    Private Sub btnCreateDatabaseList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDatabaseList.Click
        On Error GoTo L0
        ' The database can be created only after the last Test Connection succeeded with the
        ' current settings.
        If Not blnSuccess Then
            ShowMessage("First Check the Test Connection and Then Try")
            Exit Sub
        End If

        blnCreate = True

        Dim clsCreate As New clsCreateDataBase
        ' Receives the connection string without a catalog, the chkAnotherDataBase state and
        ' strDBname. SaveDefaultAssessee then uses strDBname to open the new database.
        clsCreate.CreateDB(txtConnectionString.Text, chkAnotherDataBase.Checked, strDBname)

        ' A blank shared path is filled from the registry. From this point On Error Resume Next
        ' replaces the L0 handler, so a missing key does not stop the rest of the method.
        If txtSharedPath.Text = "" Then
            Dim blnServer As Boolean
            On Error Resume Next
            If Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\GalreRen Forms", "Forms Installation", "") = "Server" Then
                blnServer = True
            ElseIf Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\GalreRen Forms", "Forms Installation", "") = "Client" Then
                blnClient = True
            End If

            ' A client installation reads TPDBPathServer. Both the server case and the unknown
            ' case read TPDBPath.
            If blnClient Then
                txtSharedPath.Text = Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\Shared", "TPDBPathServer", "")
            ElseIf blnServer Then
                txtSharedPath.Text = Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\Shared", "TPDBPath", "")
            Else
                txtSharedPath.Text = Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\Shared", "TPDBPath", "")
            End If
        End If
        ' In MySQL mode the shared path found for SQL Server is copied into the MySQL box.
        If blnIsMySql = True Then
            txtSharedPathMySql.Text = txtSharedPath.Text
        End If
        Call SaveDefaultAssessee(strDBname)
        Exit Sub
L0:
        Const cProcName As String = "frmApplicationSetting - btnCreateDataBaseList_Click"
        LogError(cProcName)
        ReportErrors()
    End Sub

    ''' <summary>
    ''' Opens the named database with the current connection string and loads AssesseeInfo. Only
    ''' when the table is empty does it insert one sample assessee, so running it again on a filled
    ''' database changes nothing.
    ''' </summary>
    Private Sub SaveDefaultAssessee(ByVal strDBname As String)
        On Error GoTo L0
        Dim dt As New DataTable
        Dim drowAssesseeInfo As DataRow
        Dim ConString As String = txtConnectionString.Text & " Initial Catalog = " & strDBname.ToString & " ; timeout=0 "
        Dim Con As SqlConnection
        Dim adp As SqlDataAdapter
        Dim cb As SqlCommandBuilder

        Con = New SqlConnection(ConString)
        If Con.State <> ConnectionState.Open Then Con.Open()
        StrSql = "select * from AssesseeInfo"
        adp = New SqlDataAdapter(StrSql, Con)
        adp.Fill(dt)

        If Not dt.Rows.Count > 0 Then
            drowAssesseeInfo = dt.NewRow
            drowAssesseeInfo("Name_Prefix") = ""
            drowAssesseeInfo("FirstName") = ""
            drowAssesseeInfo("MiddleName") = ""
            drowAssesseeInfo("LastName") = ""
            drowAssesseeInfo("FatherName") = "Sample Enterprises"
            drowAssesseeInfo("AssesseeName") = "Sample Enterprises"
            drowAssesseeInfo("PAN") = "ABCDE1234F"
            drowAssesseeInfo("TAN") = "45466"
            drowAssesseeInfo("OfficeName") = ""
            drowAssesseeInfo("DOB") = "15/08/1988"
            drowAssesseeInfo("Sex") = ""
            drowAssesseeInfo("ResidentialStatus") = "Resident"
            drowAssesseeInfo("PAFlat") = "Sample Tower"
            drowAssesseeInfo("PAPremises") = "Near Central Garden"
            drowAssesseeInfo("PARoad") = "Main Road"
            drowAssesseeInfo("PAArea") = ""
            drowAssesseeInfo("PATown") = ""
            drowAssesseeInfo("PADistrict") = "Sample District"
            drowAssesseeInfo("PAState") = "Maharashtra"
            drowAssesseeInfo("PAPin") = "999999"
            drowAssesseeInfo("PASTDCode") = "0000"
            drowAssesseeInfo("PAPhone") = "5550100"
            drowAssesseeInfo("PAMobileNo") = ""
            drowAssesseeInfo("eFileMail") = "info@sample.example"
            drowAssesseeInfo("PAFax") = ""
            drowAssesseeInfo("ResAddressFlag") = "False"
            drowAssesseeInfo("Assessee_Group") = "Company"
            drowAssesseeInfo("AuthName") = ""
            drowAssesseeInfo("status") = "Private Company"
            drowAssesseeInfo("EmpCat") = "Others"
            dt.Rows.Add(drowAssesseeInfo)
            cb = New SqlCommandBuilder
            ' The adapter has only a SELECT command. Binding a SqlCommandBuilder to it supplies
            ' the INSERT that Update needs to write the new row.
            cb = New SqlCommandBuilder(adp)
            adp.Update(dt)
        End If

        ' The table and connection are released only on the normal path. On an error, control goes
        ' to L0, which logs and reports the error.
        dt.Dispose()
        Con.Close()

        Exit Sub
L0:
        Const cProcName As String = "frmApplication - SaveAssesseeDetails()"
        LogError(cProcName)
        ReportErrors()
    End Sub

End Class
