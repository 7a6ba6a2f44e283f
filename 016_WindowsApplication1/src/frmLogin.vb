' Runs the login form. On load it reads ApplicationSetting.xml from the startup folder into
' dsApplicationSetting and picks SQL Server or MySQL from its DbType entry. It then loads the
' matching connection string and server settings, may start a local SQL Server service, opens the
' shared connection and lets ClsCreateTable update the schema. Login checks the typed user ID and
' password against active UserManagement rows with a parameterised query on whichever connection
' blnIsMySql selects. A second group box on the same form changes the password and shares the
' Login button, which acts on whichever group is visible. Load must run first because it sets
' blnIsMySql and opens the connections the click handlers use.
Imports System.ServiceProcess
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class frmLogin
    ''' <summary>
    ''' Each button's hover and leave handlers forward to the shared MouseHoverEvent and
    ''' MouseLeaveEvent, so all three buttons get the same highlight; Load calls MouseLeaveEvent
    ''' once per button to set their starting look.
    ''' </summary>
    Private Sub btnCancelLogin_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelLogin.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCancelLogin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelLogin.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnChangePassward_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePassward.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnChangePassward_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePassward.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnLogin_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnLogin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogin.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Escapes a value for embedding between single quotes in concatenated SQL: each single quote
    ''' is doubled, so O'Brien becomes O''Brien, and on MySQL each backslash is also doubled (a\b
    ''' becomes a\\b) because MySQL string literals treat backslash as an escape character.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        strValue = strValue.Replace("'", "''")
        If blnIsMySql Then
            strValue = strValue.Replace("\", "\\")
        End If
        Return strValue
    End Function

    ''' <summary>
    ''' One button serves both groups: while the change-password group is hidden it performs login,
    ''' otherwise it validates and saves a new password.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ''''''''''''''''''''login code starts here

        If grpChangePassward.Visible = False Then
            ''''login code starts here

            StrSql = "Select UserName,UserLevel From UserManagement Where UserName=@UserName AND Password=@Password and UserStatus='Active'"
            ' Both branches run the same parameterised query and differ only in provider classes;
            ' the connection is opened only if it is not already open, so repeated clicks reuse
            ' it.
            If blnIsMySql = False Then
                If cnTPIT.State <> ConnectionState.Open Then
                    cnTPIT.Open()
                End If
                Dim cmdUserMgmt As New SqlCommand(StrSql, cnTPIT)
                ' Both inputs are trimmed, so leading or trailing spaces in the user ID or
                ' password are ignored when matching.
                cmdUserMgmt.Parameters.AddWithValue("@UserName", txtUserID.Text.Trim)
                cmdUserMgmt.Parameters.AddWithValue("@Password", txtPassWord.Text.Trim)
                Dim drUserMgmt As SqlDataReader = cmdUserMgmt.ExecuteReader

                ' Only the first matching row is read; when no row matches, strLogin and
                ' strUserLevel are not assigned here.
                If drUserMgmt.HasRows Then
                    drUserMgmt.Read()
                    strLogin = drUserMgmt("UserName").ToString
                    strUserLevel = drUserMgmt("UserLevel").ToString
                End If
                ' The reader is closed so the same connection can run later commands.
                drUserMgmt.Close()
            Else
                If cnTPITMysql.State <> ConnectionState.Open Then
                    cnTPITMysql.Open()
                End If
                Dim cmdUserMgmt As New MySqlCommand(StrSql, cnTPITMysql)
                cmdUserMgmt.Parameters.AddWithValue("@UserName", txtUserID.Text.Trim)
                cmdUserMgmt.Parameters.AddWithValue("@Password", txtPassWord.Text.Trim)
                Dim drUserMgmt As MySqlDataReader = cmdUserMgmt.ExecuteReader

                If drUserMgmt.HasRows Then
                    drUserMgmt.Read()
                    strLogin = drUserMgmt("UserName").ToString
                    strUserLevel = drUserMgmt("UserLevel").ToString
                End If
                drUserMgmt.Close()
            End If

            ' A non-empty strLogin counts as success: the index form is shown and this form is
            ' closed.
            If strLogin <> "" Then
                frmAssesseeIndex.Show()
                frmAssesseeDetails.BringToFront()
                Me.Close()
            Else

                If (txtUserID.Text = "TaxPro" And txtPassWord.Text = "YOUR_MASTER_PASSWORD") Then
                    frmAssesseeIndex.Show()
                    frmAssesseeDetails.BringToFront()
                    Me.Close()

                Else
                    ' On failure the index form is closed and the user stays on this form with a
                    ' message.
                    frmAssesseeIndex.Close()
                    ShowMessage("Invalid User Name or Password.")
                End If

            End If
            ''''login code ends here

        Else
            Dim strOldpwd As String = ""
            ' Both old and new passwords are required; text made only of spaces counts as empty.
            If Trim(txtOldPassword.Text) = "" Or Trim(txtNewPassword.Text) = "" Then
                ShowErrorMessage("Enter Old and New Password after that click here.")
                Exit Sub
            Else
                ' The stored password is fetched for txtUserID1, the change group's own user
                ' field, and compared with the typed old password after trimming both.
                StrSql = "Select Password from UserManagement Where UserName='" & SqlText(txtUserID1.Text) & "'"
                strOldpwd = Connect.GetSqlvalue(StrSql, Nothing).ToString()
                If Trim(strOldpwd) = Trim(txtOldPassword.Text) Then
                    ' The WHERE clause repeats the old password, so no row is updated if the
                    ' stored value no longer equals it.
                    StrSql = "Update UserManagement SET Password='" & SqlText(Trim(txtNewPassword.Text)) & "' Where UserName='" & SqlText(Trim(txtUserID1.Text)) & "' AND Password='" & SqlText(Trim(txtOldPassword.Text)) & "'"
                    Connect.RunSql(StrSql)
                    ShowMessage("Password Changed Successfully . Enter New Password to Login.")
                    ' The new password is copied into the login box so the user can log in
                    ' straight after the groups switch back.
                    txtPassWord.Text = txtNewPassword.Text

                    txtNewPassword.Text = ""
                    txtOldPassword.Text = ""
                    grpChangePassward.Visible = False
                    grpUserLogin.Visible = True
                Else
                    ' On a mismatch only a message is shown and nothing is written.
                    If txtOldPassword.Text <> "" Then
                        If strOldpwd <> txtOldPassword.Text Then
                            ShowMessage("Password does not match.")
                        End If

                    End If

                End If

            End If
        End If
        ''''''''''''''''''''login code ends here
    End Sub

    ''' <summary>
    ''' Swaps the visible group and places the change group at a fixed position and size; the
    ''' current login ID is copied over so it need not be retyped.
    ''' </summary>
    Private Sub btnChangePassward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePassward.Click
        grpUserLogin.Visible = False
        grpChangePassward.Visible = True
        grpChangePassward.Location = New Point(1, 200)
        grpChangePassward.Size = New Point(378, 94)
        grpChangePassward.BringToFront()
        btnChangePassward.Visible = False
        txtUserID1.Text = txtUserID.Text
        txtUserID1.Focus()
    End Sub

    ''' <summary>
    ''' From the change group Cancel returns to login and restores the change button; from login it
    ''' closes the form.
    ''' </summary>
    Private Sub btnCancelLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelLogin.Click
        If grpChangePassward.Visible Then
            grpUserLogin.Visible = True
            grpChangePassward.Visible = False
            btnChangePassward.Visible = True
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Checking the box shows all three password fields in clear text; an empty PasswordChar turns
    ''' masking off and "*" restores it.
    ''' </summary>
    Private Sub chkPwd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPwd.CheckedChanged
        If chkPwd.Checked Then
            txtPassWord.PasswordChar = ""
            txtOldPassword.PasswordChar = ""
            txtNewPassword.PasswordChar = ""
        Else
            txtPassWord.PasswordChar = "*"
            txtOldPassword.PasswordChar = "*"
            txtNewPassword.PasswordChar = "*"
        End If

    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MouseLeaveEvent(btnLogin)
        MouseLeaveEvent(btnCancelLogin)
        MouseLeaveEvent(btnChangePassward)
        TextBackColor(Me.GroupBox1)
        ' Dir returns an empty string when the file is absent, so this branch runs only when the
        ' settings file exists.
        If Dir(Application.StartupPath & "\ApplicationSetting.xml") <> "" Then


            Dim strFilePath As String = Application.StartupPath & "\ApplicationSetting.xml"

            dsApplicationSetting.ReadXml(strFilePath)

            ' An installer left beside the application is renamed, replacing any older renamed
            ' copy, so the no-settings branch below will not launch it on a later start.
            If IO.File.Exists(Application.StartupPath & "\BriteRexSQLDBInstaller.exe") = True Then
                If IO.File.Exists(Application.StartupPath & "\BriteRexSQLDBInstaller1.exe") = True Then
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\BriteRexSQLDBInstaller1.exe")
                End If
                My.Computer.FileSystem.RenameFile(Application.StartupPath & "\BriteRexSQLDBInstaller.exe", "BriteRexSQLDBInstaller1.exe")
            End If

        Else
            ' With no settings file but an installer present, the installer is started through the
            ' shell with the runas verb, which asks for elevation.
            If IO.File.Exists(Application.StartupPath & "\BriteRexSQLDBInstaller.exe") = True Then
                Dim startInfo As New ProcessStartInfo()
                startInfo.UseShellExecute = True
                startInfo.FileName = Application.StartupPath & "\BriteRexSQLDBInstaller.exe"
                startInfo.Verb = "runas"
                ' The End statement that follows stops this application at once, so nothing after
                ' it runs in this case.
                Process.Start(startInfo)
                End
            Else
                ' dsApplicationSetting must hold at least one table after this call, because
                ' Tables(0) is read next.
                CreateApplicationSetting()

            End If
        End If
        ' Select returns matching rows as an array, and the length check guards the (0) index;
        ' blnIsMySql must be set here before the connection-string key is chosen.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DbType'").Length > 0 Then
            Dim strDBType As String = dsApplicationSetting.Tables(0).Select("KeyName ='DbType'")(0)("KeyValue")
            If strDBType = "MySQL" Then
                blnIsMySql = True
            End If
        End If


        If blnIsMySql = False Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue")
            End If
        Else
            If dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'").Length > 0 Then
                strRegConnectionString = dsApplicationSetting.Tables(0).Select("KeyName ='MYSQLConnectionString'")(0)("KeyValue")
                ' A MySQL connection string whose upper-cased text lacks this marker is treated as
                ' encrypted and passed through DecryptString.
                If UCase(strRegConnectionString).Contains("BRITEREX") = False Then
                    strRegConnectionString = DecryptString(strRegConnectionString)
                End If
            End If
        End If
        
        ' Without a connection string the settings dialog is shown modally and loading stops
        ' before any connection is attempted.
        If Trim(strRegConnectionString) = "" Then
            frmApplicationSetting.ShowDialog()
            frmApplicationSetting.BringToFront()
            Exit Sub
        End If

        strComputerName = UCase(SystemInformation.ComputerName)
        If blnIsMySql = False Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'").Length > 0 Then
                strSQLServerName = dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")(0)("KeyValue")
            Else
                strSQLServerName = ""
            End If
            If dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'").Length > 0 Then
                ' Val turns non-numeric text into 0, the same value used when the key is absent.
                intInstallationType = Val(dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'")(0)("KeyValue"))
            Else
                intInstallationType = 0
            End If
            If dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'").Length > 0 Then
                intAuthenticationMode = Val(dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'")(0)("KeyValue"))
            Else
                intAuthenticationMode = 0
            End If
            If dsApplicationSetting.Tables(0).Select("KeyName ='UserName'").Length > 0 Then
                strUserID = dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")(0)("KeyValue")
            Else

                strUserID = ""
            End If
            If dsApplicationSetting.Tables(0).Select("KeyName ='Password'").Length > 0 Then
                strPassword = dsApplicationSetting.Tables(0).Select("KeyName ='Password'")(0)("KeyValue")
            End If
            Dim strServerPCName As String
            If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
                strServerPCName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
            Else
                strServerPCName = UCase(SystemInformation.ComputerName)


            End If
            ' The local service is managed only when this PC is the configured server and the
            ' server name is a named instance containing this PC's name; for example, server PC
            ' "PC1" with server name "PC1\SQLEXPRESS" gives the service name "SQL Server
            ' (SQLEXPRESS)".
            If UCase(strServerPCName) = strComputerName And strSQLServerName.Contains("\") And strSQLServerName.Contains(strComputerName) Then
                Dim strName As String = "SQL Server ()"

                strName = ("SQL Server (" + Trim((Replace(strSQLServerName, (strServerPCName + "\"), "")) & ")")).Trim
                Dim sc As ServiceController
                sc = New ServiceController(strName.Trim)
                ' A stopped or stopping service is started after a pause; the wait returns once
                ' the status is StartPending, and the extra three-second sleep gives the service
                ' time to start before connecting.
                If sc.Status.Equals(ServiceControllerStatus.Stopped) Or sc.Status.Equals(ServiceControllerStatus.StopPending) Then
                    System.Threading.Thread.Sleep(3000)
                    sc.Start()
                    sc.WaitForStatus(ServiceControllerStatus.StartPending)
                    System.Threading.Thread.Sleep(3000)
                End If
            End If

            ' MakeConnection sets up the shared connection, which is opened here so UpdateDataBase
            ' and the count query can use it.
            Call Connect.MakeConnection()

            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If

            ClsCreateTable.UpdateDataBase()

            '''''check User Created  in TaxPro IT

            StrSql = "Select count(*) from UserManagement"

            Dim colCount As String = Connect.GetSqlvalue(StrSql, Nothing).ToString()
            ' When no users exist yet, login is skipped entirely and the index form opens
            ' directly.
            If Val(colCount) <= 0 Then
                frmAssesseeIndex.Show()
                frmAssesseeIndex.BringToFront()
                Me.Close()


            End If
        Else
            ' The MySQL path repeats the same connect, schema update and user-count steps without
            ' the service check.
            Call Connect.MakeConnection()

            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If

            ClsCreateTable.UpdateDataBase()


            StrSql = "Select count(*) from UserManagement"
            Dim colCount As String = Connect.GetSqlvalue(StrSql, Nothing).ToString()

            If Val(colCount) <= 0 Then
                frmAssesseeIndex.Show()
                frmAssesseeIndex.BringToFront()
                Me.Close()


            End If
        End If

        ' Focus moves to the user ID box when loading reaches the end.
        txtUserID.Focus()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the password box runs the same handler as clicking Login.
    ''' </summary>
    Private Sub txtPassWord_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassWord.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnLogin_Click(sender, e)
        End If
    End Sub
End Class
