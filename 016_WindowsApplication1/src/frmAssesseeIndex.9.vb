' Handles an assessee index form: hiding and locking assessees, working out the license state,
' launching external tools, hover styling for toolbar buttons, backup on exit, and seeding
' income-head choices after a data copy. Most handlers share module-level state defined elsewhere,
' such as intAssesseeNo, strAY, strAYLeft, strSql, blnLockAssessee, LicenseType and the open
' connections. SQL runs through RunSql and GetSqlvalue. Statements that need direct parameters
' branch on blnIsMySql between a SqlClient connection and a MySQL connection. LicenseShow reads
' dsApplicationSetting, so that data set must already hold its key/value settings table when it
' runs.
Imports System.IO
Imports System.IO.File
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Private tm As New Timer
    Private dtAuditReportFiled As New DataTable
    Private dtAssesseeList As New DataTable
    Private dtNewTaxRegime As New DataTable
    Private blnR As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' A right click over an item selects that item before the menu opens, so the hide command acts
    ''' on the row under the cursor. A right click on empty space shows no menu.
    ''' </summary>
    Private Sub lstAssessee_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstAssessee.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Not lstAssessee.GetItemAt(e.X, e.Y) Is Nothing Then
                lstAssessee.GetItemAt(e.X, e.Y).Selected = True
                cmsHide.Show(lstAssessee, e.X, e.Y)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Updates the row for intAssesseeNo but removes the list row at FocusedItem, so both must
    ''' refer to the same assessee when the menu item is clicked.
    ''' </summary>
    Private Sub HideAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuHideAssessee.Click
        strSql = "Update AssesseeInfo Set HideStatus= 1 where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(strSql)
        lstAssessee.Items.RemoveAt(lstAssessee.FocusedItem.Index)
    End Sub

    ''' <summary>
    ''' Toggles the lock marker for the current assessee in the selected year. The stored
    ''' AssesseeLock text is trimmed, then a space and the last two characters of strAYLeft are
    ''' appended. For example, an empty marker with strAYLeft ending in "24" becomes " 24" when
    ''' locked. The direction comes from the in-memory blnLockAssessee flag, not from the value in
    ''' the database.
    ''' </summary>
    Private Sub PicLock_Click(sender As Object, e As EventArgs) Handles PicLock.Click
        Dim strAssLock As String
        Dim strPwd As String
        Dim blnPasswordMatch As Boolean
        strSql = "select LockPwd from LockAssPwd"


        ' When the lock password table returns nothing, no prompt is shown and the check passes.
        strPwd = GetSqlvalue(strSql, Nothing)
        If strPwd = "" Then
            blnPasswordMatch = True
        Else
            Dim strPass As String = InputBox("Enter Assessee locking / unlocking Password", "TaxPro IT")
            ' Only the entered text is trimmed before the comparison. A mismatch leaves the
            ' handler before any update or flag change.
            If strPwd = Trim(strPass) Then
                blnPasswordMatch = True
            Else
                blnPasswordMatch = False
                ShowErrorMessage("Password does not match, Please enter correct password")
                Exit Sub
            End If
        End If

        ' Reads row 0 of dtAssessee before any row-count test, so dtAssessee must already hold the
        ' current assessee's row when the icon is clicked.
        strAssLock = Trim(dtAssessee.Rows(0).Item("AssesseeLock").ToString) & " " & Strings.Right(strAYLeft, 2).ToString

        If blnLockAssessee = False Then
            'lock assessee Information
            If dtAssessee.Rows.Count > 0 Then
                ' Single quotes are doubled so the marker can sit inside the SQL string literal.
                strSql = "Update AssesseeInfo set AssesseeLock='" & strAssLock.ToString.Replace("'", "''") & "' where AssesseeNo=" & intAssesseeNo.ToString & " "
                RunSql(strSql)
            End If
            ShowMessage("Assessee Locked Successfully.")
            blnLockAssessee = True
        Else
            'unlocked Assessee Information
            If blnPasswordMatch = True Then
                Dim Response As Integer = MsgBox("Do you want to Unlock Assessee", vbYesNo)
                ' 6 is the Yes result of MsgBox. Answering No still sets blnLockAssessee to False
                ' but leaves the stored marker unchanged.
                If Response = 6 Then
                    ' Replace removes every occurrence of those two characters anywhere in the
                    ' marker text, not just the suffix added when locking.
                    strAssLock = strAssLock.Replace(Strings.Right(strAYLeft, 2).ToString, "")
                    strSql = "update AssesseeInfo set AssesseeLock='" & strAssLock.Replace("'", "''") & "' where AssesseeNo=" & intAssesseeNo.ToString & ""
                    RunSql(strSql)
                    blnLockAssessee = False
                    ShowMessage("Assessee Unlock Successfully.")
                Else
                    blnLockAssessee = False
                End If
            Else
                strAssLock = strAssLock.Replace(Strings.Right(strAYLeft, 2).ToString, "")
                strSql = "update AssesseeInfo set AssesseeLock='" & strAssLock.Replace("'", "''") & "' where AssesseeNo=" & intAssesseeNo.ToString & ""
                RunSql(strSql)
                blnLockAssessee = False
                ShowMessage("Assessee Unlock Successfully.")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads the license settings as key/value rows from the first table of dsApplicationSetting
    ''' and decrypts the registration values. It then decides whether this PC is a client and sets
    ''' LicenseType, either from the free-version rules or through clsLicenseDtls. Next it maps
    ''' LicenseType to strLicenseStatus and the product to a display name, possibly opening the
    ''' settings or registration form. Finally it checks whether the licensed year is older than the
    ''' newest year listed in cboAY.
    ''' </summary>
    Private Sub LicenseShow()
        'Check License Data
        Dim strServerPCName As String = ""
        ' With no ServerPCName setting, this machine's own name is used, so the comparison further
        ' down treats it as the server.
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            strServerPCName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
        Else
            strServerPCName = UCase(SystemInformation.ComputerName)
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredMobileNo'").Length > 0 Then
            strRegisteredMobileNo = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredMobileNo'")(0)("KeyValue"))
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='RegisterEmailID'").Length > 0 Then
            strRegisteredEmailID = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='RegisterEmailID'")(0)("KeyValue"))
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='Flag'").Length > 0 Then
            strRegisteredFreeUser = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='Flag'")(0)("KeyValue"))
        End If

        If dsApplicationSetting.Tables(0).Select("KeyName ='LastOTPReceived'").Length > 0 Then
            strLastOTPReceived = DecryptString(dsApplicationSetting.Tables(0).Select("KeyName ='LastOTPReceived'")(0)("KeyValue"))
        End If

        ' The comparison ignores case. It can only set blnClient to True and never resets it, so
        ' otherwise blnClient keeps whatever value it already had.
        If UCase(strServerPCName) <> UCase(SystemInformation.ComputerName) Then
            blnClient = True
        End If

        'demo version free
        If strRegisteredFreeUser = "Yes" And strRegisteredMobileNo.Length = 10 Then
            LicenseUserId = "Free Version"

            Dim strFreeRegDate As String = ""
            If dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredDate'").Length > 0 Then
                strFreeRegDate = dsApplicationSetting.Tables(0).Select("KeyName ='RegisteredDate'")(0)("KeyValue").ToString

                ' A stored value that already parses as a date is discarded. Only a value that
                ' becomes a valid date after DecryptString is used as the registration date.
                If IsDate(strFreeRegDate) = True Then
                    strFreeRegDate = ""
                Else
                    strFreeRegDate = DecryptString(strFreeRegDate)
                End If
            End If

            If IsDate(strFreeRegDate) Then
                Dim strActDays As String = 0
                ' Whole and fractional days since registration, kept as a string and read back
                ' through Val. For example, a registration 300.5 days ago gives 300.5, which is
                ' more than 300, so the free version is marked expired.
                strActDays = (Date.Now - CDate(strFreeRegDate)).TotalDays.ToString()

                If Val(strActDays) > 300 Then
                    ShowErrorMessage("Software free version activated from " + strFreeRegDate + ". Now it expired, please contact to TaxPro Support 0000-0000000")
                    LicenseType = BriteRexMain.License_Type.DEMO_EXPIRED
                Else
                    ' Within the 300 days, the remote check through clsFreeRegDate runs only when
                    ' the current culture's short day name is "Mon". On other days the free
                    ' version is accepted without that check.
                    If Date.Today.ToString("ddd") = "Mon" Then
                        Dim FreeVersionregdate As New clsFreeRegDate
                        If FreeVersionregdate.FreeRegDateExperied(strRegisteredMobileNo, strRegisteredEmailID) = False Then
                            LicenseType = BriteRexMain.License_Type.LIC_FREE_VERSION
                        Else
                            LicenseType = BriteRexMain.License_Type.DEMO_EXPIRED
                        End If
                    Else
                        LicenseType = BriteRexMain.License_Type.LIC_FREE_VERSION
                    End If
                End If
            Else
                ' Without a usable registration date, validity rests entirely on the
                ' clsFreeRegDate check.
                Dim FreeVersionregdate As New clsFreeRegDate
                If FreeVersionregdate.FreeRegDateExperied(strRegisteredMobileNo, strRegisteredEmailID) = False Then
                    LicenseType = BriteRexMain.License_Type.LIC_FREE_VERSION
                Else
                    LicenseType = BriteRexMain.License_Type.DEMO_EXPIRED
                End If
            End If
        Else
            ' This path does not itself assign LicenseType, LicenseProduct, LicenseAY or
            ' LicenseUserId, all of which the code below reads.
            Dim ObjLic As New clsLicenseDtls
            ObjLic.CheckLicenseFromDB(strServerPCName)
        End If

        ' The four paid variants map to "License Version". An expired demo with no user id opens
        ' the settings form modally. Any other state opens settings non-modally when there is no
        ' user id, otherwise the registration dialog. Neither settings branch assigns
        ' strLicenseStatus.
        If LicenseType = BriteRexMain.License_Type.LIC_W_EFILING Or LicenseType = BriteRexMain.License_Type.LIC_W_EFILING_GL Or LicenseType = BriteRexMain.License_Type.LIC_WO_EFILING Or LicenseType = BriteRexMain.License_Type.LIC_WO_EFILING_GL Then
            strLicenseStatus = "License Version"
        ElseIf LicenseType = BriteRexMain.License_Type.LIC_FREE_VERSION Then
            strLicenseStatus = "Free Version"
        ElseIf LicenseType = BriteRexMain.License_Type.DEMO_EXPIRED And LicenseUserId = "" Then
            frmApplicationSetting.ShowDialog()
            frmApplicationSetting.BringToFront()
        Else
            If LicenseUserId = "" Then
                frmApplicationSetting.Show()
                frmApplicationSetting.BringToFront()
            Else
                frmRegistrationNew.ShowDialog()
                strLicenseStatus = "Demo Version"
            End If
        End If

        If LicenseProduct.ToString <> "" Then
            ' Any product value outside the three listed maps to "Not Available".
            Select Case LicenseProduct
                Case BriteRexMain.License_Product.IT_Gold_With_Efiling
                    strLicenseProduct = "TaxPro IT Gold With E-Filing"
                Case BriteRexMain.License_Product.IT_Gold_Without_Efiling
                    strLicenseProduct = "TaxPro IT Gold Without E-Filing"
                Case BriteRexMain.License_Product.IT_Platinum_With_Efiling
                    strLicenseProduct = "TaxPro IT Platinum With E-Filing"
                Case Else
                    strLicenseProduct = "Not Available"
            End Select
        End If
        If Not LicenseType = BriteRexMain.License_Type.DEMO_ACTIVE And Not LicenseType = BriteRexMain.License_Type.DEMO_EXPIRED Then
            'check License AY
            If LicenseAY < Strings.Left(cboAY.Items(0).ToString, 4) And LicenseAY <> Nothing Then
                DoRenewal()
            Else
                picRenewal.Visible = False
            End If
        End If

    End Sub

    Private Sub PicFinancial_Click(sender As Object, e As EventArgs) Handles PicFinancial.Click

        ' A locked assessee stops the launch.
        If Check_LockAssessee() = True Then
            Exit Sub
        End If
        Dim LicType As String = ""
        ' Only LIC_W_EFILING gives "P". Every other type, including the GL and without-e-filing
        ' variants, gives "D".
        If LicenseType = BriteRexMain.License_Type.LIC_W_EFILING = True Then
            LicType = "P"
        Else
            LicType = "D"
        End If

        ' Arguments are passed separated by spaces, in this order: financial year, assessee
        ' number, the literal "Fin", then the license letter.
        Process.Start(Application.StartupPath + "\Financial Desktop.exe", strFinancialYear + " " + intAssesseeNo.ToString + " Fin " + LicType)
    End Sub

    Private Sub btnWhatsNew_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWhatsNew.MouseHover
        ' Hovering swaps in the green background, and leaving restores the violet one. The shared
        ' MouseHoverEvent and MouseLeaveEvent helpers handle the rest of the styling.
        btnWhatsNew.BackgroundImage = btnGreen.BackgroundImage
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnWhatsNew_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWhatsNew.MouseLeave
        btnWhatsNew.BackgroundImage = btnViolet.BackgroundImage
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnQuickLink_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuickLink.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnQuickLink_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQuickLink.MouseLeave
        ' The hover style stays on while the linked popup form is visible, and is cleared only
        ' once that form is hidden. The other buttons below that test a form's visibility follow
        ' the same rule.
        If frmQuickLinks.Visible = False Then
            Call MouseLeaveEvent(sender)
        End If
    End Sub
    Private Sub btnIntimation_MouseDown(sender As Object, e As MouseEventArgs) Handles btnIntimation.MouseDown

    End Sub
    Private Sub btnIntimation_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntimation.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnIntimation_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIntimation.MouseLeave
        If frmIntimationAck.Visible = False Then
            Call MouseLeaveEvent(sender)
        End If
    End Sub
    Private Sub btnSaveAckO_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAckO.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSaveAckO_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAckO.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSaveAckR_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAckR.MouseHover
        ' Only the hover swaps to green; the leave handler does not restore a background image for
        ' this button.
        btnSaveAckR.BackgroundImage = btnGreen.BackgroundImage
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSaveAckR_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveAckR.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSaveIntimation_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveIntimation.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSaveIntimation_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveIntimation.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSettings_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTDSTCS.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSettings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTDSTCS.MouseLeave
        If frmTDSDetails.Visible = False Then
            Call MouseLeaveEvent(sender)
        End If
    End Sub

    Private Sub btnAdvanceTax_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnAdvanceTax_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvanceTax.MouseLeave
        If frmAdvanceTax.Visible = False Then
            Call MouseLeaveEvent(sender)
        End If
    End Sub

    Private Sub btnReport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnReport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.MouseLeave
        If frmReport.Visible = False Then
            Call MouseLeaveEvent(sender)
        End If
    End Sub

    Private Sub btnRegisterPAN_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegisterPAN.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnRegisterPAN_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegisterPAN.MouseLeave
        If frmAssesseeOthInfo.Visible = False Then
            Call MouseLeaveEvent(sender)
        End If
    End Sub
    Private Sub btnSuggestion_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAOPTrust.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSuggestion_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAOPTrust.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub
    Private Sub btnOtherDetails_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOtherDetails.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' The backup prompt appears only when blnClose is False. The Access/SQL Server path asks
        ' only if the AskBackup option is "True". The MySQL path runs MySqlDBBacupu instead.
        If blnClose = False Then
            If blnIsMySql = False Then
                If dtOption.Rows.Count > 0 Then
                    If dtOption.Select("KeyName ='AskBackup'").Length > 0 Then
                        If dtOption.Select("KeyName ='AskBackup'")(0)("KeyValue") = "True" Then
                            'ask only for Access database as for sql server uses auto backup
                            strResponse = MsgBox("Do you want to take the Backup of TaxPro IT Database?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
                            'strResponse = 6 If you select Yes option
                            'strResponse = 7 If you select No option
                            'strResponse = 2 If you select Cancel option
                            If strResponse = 6 Then
                                ' The connection is closed before the backup utility starts, in
                                ' line with the rule in picAutoBackup that the application must
                                ' close before a backup runs.
                                cnTPIT.Close() '17092019
                                Shell(Application.StartupPath + "\BriteRexBackup.exe BackUpFromIT", vbNormalFocus)
                                Application.Exit()
                            ElseIf strResponse = 7 Then
                                CheckBackUpFolder()
                                Application.Exit()
                            Else
                                ' Cancel returns without reaching Application.Exit below, which
                                ' keeps the form open.
                                Exit Sub
                            End If
                        Else
                            Application.Exit()
                        End If
                    End If
                End If
            Else '20220507
                MySqlDBBacupu()
            End If
        End If
        ' Reached by every branch except Cancel, so the application also exits when blnClose is
        ' True or the AskBackup row is absent.
        Application.Exit()

    End Sub

    Private Sub btnCopyData_Click(sender As Object, e As EventArgs) Handles btnCopyData.Click
        ' Compares assessment-year strings of the fixed "YYYY-YY" form as text. For example,
        ' "2016-17" is greater than "2015-16" and uses the SQL copier, while "2015-16" itself uses
        ' the Access copier.
        If strAY > "2015-16" Then
            Dim copySqldata As New clsCopySqlData
            copySqldata.CopyData()
            copySqldata.CopuResDetails()
        Else
            Dim CopyAccData As New clsCopyAccessData
            CopyAccData.CopyData()
        End If
        ' Shows the income-head form and hides this one before its checkboxes are read below, so
        ' the saved flags are that form's current checkbox states.
        frmIncomeHead.Visible = True
        Me.Visible = False
        btnCopyData.Enabled = False
        btnCopyData.ForeColor = Color.Violet
        ' Deleting first keeps a single IncomeHeads row per assessee and year when the insert
        ' below runs.
        strSql = "Delete from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.Replace("'", "''") & "'"
        RunSql(strSql)
        strSql = "Insert into IncomeHeads (AssesseeNo,AY,Sal,HP,BP,CG,OS)" & "values(@AssesseeNo,@AY,@Sal,@HP,@BP,@CG,@OS)"
        If blnIsMySql = False Then
            ' The shared connection is opened only if needed and is closed after the insert, so it
            ' ends closed either way.
            If Not cnTpit.State = ConnectionState.Open Then cnTpit.Open()
            Dim cmd As New SqlCommand(strSql, cnTpit)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY)
            ' Each income-head checkbox is stored as 1 when ticked and 0 otherwise. The same five
            ' values are sent on the MySQL branch.
            cmd.Parameters.AddWithValue("@Sal", IIf(frmIncomeHead.chkSalary.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@HP", IIf(frmIncomeHead.chkHP.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@BP", IIf(frmIncomeHead.chkBP.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@CG", IIf(frmIncomeHead.chkCG.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@OS", IIf(frmIncomeHead.chkOS.Checked = True, 1, 0))
            cmd.ExecuteNonQuery()
            cnTpit.Close()

        Else '20220507
            If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmd As New MySqlCommand(strSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
            cmd.Parameters.AddWithValue("@AY", strAY)
            cmd.Parameters.AddWithValue("@Sal", IIf(frmIncomeHead.chkSalary.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@HP", IIf(frmIncomeHead.chkHP.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@BP", IIf(frmIncomeHead.chkBP.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@CG", IIf(frmIncomeHead.chkCG.Checked = True, 1, 0))
            cmd.Parameters.AddWithValue("@OS", IIf(frmIncomeHead.chkOS.Checked = True, 1, 0))
            cmd.ExecuteNonQuery()
            cnTPITMysql.Close()
        End If

    End Sub

    Private Sub frmAssesseeIndex_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' The label's left margin is reset to 400 on every resize.
        ToolStripLabel5.Margin = New Padding(400, 1, 0, 2)
    End Sub

    Private Sub btnShoNoofAssessee_Click(sender As Object, e As EventArgs) Handles btnShoNoofAssessee.Click
        If lblNoofAssessee.Visible = False Then
            lblNoofAssessee.Visible = True
            lblNoofAssessee.Location = New Point(29, 11)
            lblNoofAssessee.Size = New Point(340, 21)
            lblNoofAssessee.BringToFront()
            ' Shows the list count, the returns-filed total from dblReturnFile and the current
            ' assessee number. A second click hides the label again.
            lblNoofAssessee.Text = " Assessee(s) - " + Val(lstAssessee.Items.Count).ToString + ", Return(s) Filed-" + dblReturnFile.ToString + ",(Assessee No. " + intAssesseeNo.ToString + " )"
        Else
            lblNoofAssessee.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' On the Access/SQL Server path, closes the connection and starts the backup utility with the
    ''' "BackUp" argument if its executable exists. The End statement then ends the process at once,
    ''' whether or not the utility was found. On the MySQL path, runs the in-app backup instead.
    ''' </summary>
    Private Sub picAutoBackup_Click(sender As Object, e As EventArgs) Handles picAutoBackup.Click
        If blnIsMySql = False Then
            Dim responce As MsgBoxResult = MsgBox("You need to close TaxPro IT Software before starting Backup & Restore Utility." +
                          "Click Yes to close application Or No to run  backup at later time.", CType(MsgBoxStyle.Information + MsgBoxStyle.YesNo, MsgBoxStyle))

            If responce = vbNo Then
                Exit Sub
            End If
            cnTPIT.Close()
            If File.Exists(Application.StartupPath + "\BriteRexBackup.exe") Then
                Shell(Application.StartupPath + "\BriteRexBackup.exe BackUp")
            End If
            End
        Else '20220505
            MySqlDBBacupu()
        End If
    End Sub

    Private Sub MySqlDBBacupu()
        Dim strPath As String
        ' Needs a ServerType row in dtOption. A "CloudServer" value, or a client machine, skips
        ' the backup entirely.
        If dtOption.Select("KeyName = 'ServerType'")(0)("KeyValue").ToString = "CloudServer" Then
        Else

            If blnClient = False Then
                ' The backup folder is the "path" column of the first row in the auto-backup XML
                ' file in the startup folder.
                If Dir(Application.StartupPath + "\taxpro it 2015 auto backup.xml") <> "" Then
                    Dim ds As New DataSet
                    ds.ReadXml(Application.StartupPath + "\taxpro it 2015 auto backup.xml")
                    If ds.Tables(0).Rows.Count > 0 Then
                        strPath = ds.Tables(0).Rows(0).Item("path").ToString
                    End If
                End If

                ' When the folder does not exist, CreateBackSettingFile runs instead of the
                ' backup.
                If Directory.Exists(strPath) Then
                    Dim MySD As New MySqlDBBackup.clsMysqlBackup
                    ' Passes the folder and strRegConnectionString to clsMysqlBackup. Its Boolean
                    ' result picks the success or error message.
                    If MySD.MysqlTakeBackup(strPath, strRegConnectionString) Then
                        ShowMessage("TaxPro IT Backup Done Successfully in " + strPath.ToString)
                    Else
                        ShowErrorMessage("TaxPro IT Error found while Backup in. ")
                    End If
                Else
                    CreateBackSettingFile()
                End If

            End If

        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' The search runs only when at least one income-head box is ticked. blnIncomeHeadSearch is
        ' set before the list reloads.
        If chkSalary.Checked = True Or chkHP.Checked = True Or chkCG.Checked = True Or chkBP.Checked = True Or chkOS.Checked = True Then
            blnIncomeHeadSearch = True
            LoadAssesseeList()
        End If
    End Sub

    Private Sub picReturnFileDetails_Click(sender As Object, e As EventArgs) Handles picReturnFileDetails.Click
        ReturnFileDetails()
        ' Calls the change handler directly with Nothing for both arguments, so that handler must
        ' not depend on its sender or event data.
        sprReturnDetails_Change(Nothing, Nothing)
    End Sub
End Class
