Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Xml

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Private tm As New System.Windows.Forms.Timer
    Private dtAuditReportFiled As New DataTable
    Private dtAssesseeList As New DataTable
    Private dtNewTaxRegime As New DataTable
    Dim blnR As Boolean = False
    Dim blnSaveForm10IEA As Boolean = False     '2020-06-30
    Public fswPrefill As New System.IO.FileSystemWatcher

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnAdvanceTax_MouseLeave(sender As Object, e As EventArgs) Handles btnAdvanceTax.MouseLeave
        '17.08.2019
        If frmAdvanceTax.Visible = True Then Exit Sub
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnReport_MouseHover(sender As Object, e As EventArgs) Handles btnReport.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnReport_MouseLeave(sender As Object, e As EventArgs) Handles btnReport.MouseLeave
        '28.12.2018
        If frmReport.Visible = True Then Exit Sub
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnRegisterPAN_MouseHover(sender As Object, e As EventArgs) Handles btnRegisterPAN.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnRegisterPAN_MouseLeave(sender As Object, e As EventArgs) Handles btnRegisterPAN.MouseLeave
        '27.12.2018
        If frmAssesseeOthInfo.Visible = True Then Exit Sub
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSuggestion_MouseHover(sender As Object, e As EventArgs) Handles btnAOPTrust.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSuggestion_MouseLeave(sender As Object, e As EventArgs) Handles btnAOPTrust.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOtherDetails_MouseHover(sender As Object, e As EventArgs) Handles btnOtherDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' The settings copy is refreshed on every exit, overwriting the previous one.
        Dim folderPath As String = Path.Combine(Application.StartupPath, "AppSetting")

        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        If Dir(Application.StartupPath + "\ApplicationSetting.xml", vbNormal) <> "" Then
            'created a copy of ApplicationSetting.xml in AppSetting folder if exists
            Dim filePath As String = Application.StartupPath + "\ApplicationSetting.xml"

            ' The copy is made only when the file is non-blank after trimming and its length is
            ' above zero. An empty or whitespace-only settings file never overwrites the existing
            ' copy.
            Dim XMLString As String = File.ReadAllText(filePath).Trim()

            If File.Exists(filePath) Then
                If Not String.IsNullOrWhiteSpace(XMLString) Then
                    ' Check file size is greater than 0 bytes
                    If New FileInfo(filePath).Length > 0 Then
                        ' File exists and forder is created, so copy it
                        File.Copy(filePath, Path.Combine(folderPath, Path.GetFileName(filePath)), True)
                    End If
                End If
            End If
        End If

        If blnClose = False Then
            If blnIsMySql = False Then
                If dtOption.Rows.Count > 0 Then
                    If dtOption.Select("KeyName ='AskBackup'").Length > 0 Then
                        CheckBackUpFolder()
                        Application.Exit()
                        Exit Sub
                    Else
                        Application.Exit()
                    End If
                End If
            Else
                ' The MySQL backup utility is started without waiting, and the application then
                ' exits. The path is joined with the system's separator: the backup program finds its
                ' settings files beside the path it was started by.
                Shell(Path.Combine(Application.StartupPath, "BriteRexMySQLBackup.exe"), AppWinStyle.NormalFocus)
            End If
        End If
        AddUpdateApplicationSetting("LastSeenDateTime", DateTime.Now)
        Application.Exit()
    End Sub

    Private Sub btnCopyData_Click(sender As Object, e As EventArgs) Handles btnCopyData.Click
        '23.02.2017 
        If FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
            ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
        End If
        ' Assessment years are compared as text. This orders correctly for the "YYYY-YY" form,
        ' e.g. "2016-17" > "2015-16". Later years copy through the SQL class, earlier ones through
        ' the Access class.
        If strAY > "2015-16" Then
            Dim clsSQL = New clsCopySqlData
            clsSQL.CopyData()
            clsSQL.CopuResDetails()
        Else
            Dim clsDB = New clsCopyAccessData()
            clsDB.CopyData()
        End If

        ' frmIncomeHead is shown modelessly, so the checkbox values inserted below are the ones it
        ' has when shown, not after the user edits them.
        frmIncomeHead.Visible = True
        Me.Visible = False
        btnCopyData.Enabled = False
        btnCopyData.ForeColor = Color.Violet
        'access incomeheads as per filter assessee no. & ay while copy
        'need default data of incomehead of access in 1415 and onwards to avoid head missing issue
        'for Access User 
        '1415 onwards COPY data from access db, entry of income head copied in access db 
        StrSql = "Delete from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        ' Deleting first leaves exactly one IncomeHeads row for this assessee and AY after the
        ' insert.
        RunSql(StrSql)
        '---end
        StrSql = "Insert into IncomeHeads" & " " & "(AssesseeNo,AY,Sal,HP,BP,CG,OS)values(@AssesseeNo,@AY,@Sal,@HP,@BP,@CG,@OS)"
        ' Both backends run the same insert. Each income head is stored as 1 when its checkbox is
        ' ticked, else 0.
        If blnIsMySql = False Then
            If Not cnTPIT.State = ConnectionState.Open Then cnTPIT.Open()
            Dim ssCommand As SqlCommand = New SqlCommand(StrSql, cnTPIT)
            With ssCommand
                .Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                .Parameters.AddWithValue("@AY", strAY)
                .Parameters.AddWithValue("@Sal", IIf(frmIncomeHead.chkSalary.Checked = True, 1, 0))
                .Parameters.AddWithValue("@HP", IIf(frmIncomeHead.chkHP.Checked = True, 1, 0))
                .Parameters.AddWithValue("@BP", IIf(frmIncomeHead.chkBP.Checked = True, 1, 0))
                .Parameters.AddWithValue("@CG", IIf(frmIncomeHead.chkCG.Checked = True, 1, 0))
                .Parameters.AddWithValue("@OS", IIf(frmIncomeHead.chkOS.Checked = True, 1, 0))
                .ExecuteNonQuery()
            End With
            cnTPIT.Close()
        Else
            If Not cnTPITMysql.State = ConnectionState.Open Then cnTPITMysql.Open()
            Dim ssCommand As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
            With ssCommand
                .Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                .Parameters.AddWithValue("@AY", strAY)
                .Parameters.AddWithValue("@Sal", IIf(frmIncomeHead.chkSalary.Checked = True, 1, 0))
                .Parameters.AddWithValue("@HP", IIf(frmIncomeHead.chkHP.Checked = True, 1, 0))
                .Parameters.AddWithValue("@BP", IIf(frmIncomeHead.chkBP.Checked = True, 1, 0))
                .Parameters.AddWithValue("@CG", IIf(frmIncomeHead.chkCG.Checked = True, 1, 0))
                .Parameters.AddWithValue("@OS", IIf(frmIncomeHead.chkOS.Checked = True, 1, 0))
                .ExecuteNonQuery()
            End With
            cnTPITMysql.Close()
        End If
    End Sub

    Private Sub frmAssesseeIndex_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'on resize set the label to right side tailor
        ToolStripLabel5.Margin = New Padding(400, 1, 0, 2)
    End Sub

    Private Sub btnShoNoofAssessee_Click(sender As Object, e As EventArgs) Handles btnShoNoofAssessee.Click
        ' The text is rebuilt each time the label is shown, so it reflects the current list count
        ' and selected assessee.
        If lblNoofAssessee.Visible = False Then
            lblNoofAssessee.Visible = True
            lblNoofAssessee.Location = New Point(29, 11)
            lblNoofAssessee.Size = New Point(340, 21)
            lblNoofAssessee.BringToFront()
            lblNoofAssessee.Text = " Assessee(s) - " & Val(lstAssessee.Items.Count).ToString & ", Return(s) Filed-" & dblReturnFile.ToString & ",(Assessee No. " & intAssesseeNo.ToString & " )"
        Else
            lblNoofAssessee.Visible = False
        End If
    End Sub

    Private Sub picAutoBackup_Click(sender As Object, e As EventArgs) Handles picAutoBackup.Click
        If Not blnIsMySql Then
            ' For the non-MySQL database, the backup utility needs this application closed. End
            ' stops the process at once, whether or not the backup exe was found, and no form
            ' closing events run.
            If MsgBox("You need to close TaxPro IT Software before starting Backup & Restore Utility.Click Yes to close application Or No to run  backup at later time.", vbYesNo + MsgBoxStyle.Information) = vbNo Then Exit Sub
            cnTPIT.Close()
            If File.Exists(Application.StartupPath + "\BriteRexBackup.exe") Then
                Shell(Application.StartupPath + "\BriteRexBackup.exe BackUp", AppWinStyle.NormalFocus)
            End If
            End
        Else
            frmBackupMySql.Show()
            frmBackupMySql.BringToFront()
        End If
    End Sub

    Private Sub MySqlDBBacupu()
        '26.04.2023 (for MySql Database Backup)
        Dim strPath As String = ""
        ' This needs a ServerType row in dtOption; Select(...)(0) throws if none exists. A cloud
        ' server skips the local backup.
        Dim ServerType As String = dtOption.Select("KeyName = 'ServerType'")(0).Item("KeyValue").ToString
        If ServerType = "CloudServer" Then
            Exit Sub
        End If

        ' The backup runs only when blnClient is False.
        If Not blnClient Then
            If Dir(Application.StartupPath + "\taxpro it 2015 auto backup.xml", vbNormal) <> "" Then
                Dim xmlDatasetPath As New DataSet
                xmlDatasetPath.ReadXml(Application.StartupPath + "\taxpro it 2015 auto backup.xml")
                ' The backup folder comes from the "path" column of the first row. If the XML is
                ' missing or has no rows, strPath stays "", Directory.Exists fails, and
                ' CreateBackSettingFile is called instead.
                If (xmlDatasetPath.Tables(0).Rows.Count > 0) Then strPath = xmlDatasetPath.Tables(0).Rows(0)("path").ToString()
            End If
            If Directory.Exists(strPath) Then
                Dim clsMySqlBackup As New MySqlDBBackup.clsMysqlBackup
                If clsMySqlBackup.MysqlTakeBackup(strPath, strRegConnectionString) Then
                    ShowMessage("TaxPro IT Backup Done Successfully in " & strPath.ToString)
                Else
                    ShowErrorMessage("TaxPro IT Error found while Backup in. ")
                End If
            Else
                CreateBackSettingFile()
            End If

        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        '13.01.2022
        If chkSalary.Checked Or chkHP.Checked Or chkCG.Checked Or chkBP.Checked Or chkOS.Checked Then
            blnIncomeHeadSearch = True
            LoadAssesseeList()
        End If
    End Sub

    Private Sub picReturnFileDetails_Click(sender As Object, e As EventArgs) Handles picReturnFileDetails.Click
        ReturnFileDetails()
        ' The change handler is called with Nothing for sender and e, so it must not use either.
        sprReturnDetails_Change(Nothing, Nothing)
    End Sub

    Private Sub AuditReportDetailsAll()
        ' The assessee number is captured here because the DoEvents calls below let the user
        ' select another assessee while the browser runs; it is compared again before saving.
        Dim intEvaluatedAssesseeNo As Long = intAssesseeNo
        '08.04.2018 
        Dim _Chrome As New DriverforAutomation("Chrome")
        _Chrome.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
        Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        _Chrome.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        _Chrome.ClickById("panAdhaarUserId")
        _Chrome.PerformsendKeysById("panAdhaarUserId", txtPAN.Text)
        _Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")   'Username Next Button
        '09.01.2019 Continue while waiting for next page password is asked on same page
        Do
            If _Chrome.DriverClose = True Then Exit Sub     'exit From Audit Report Filed function if Driver is closed
            If _Chrome.Url = "" Then Exit Sub 'Exit sub if driver windows manually closed while browing the website
            Application.DoEvents()
            '09.01.2019 Now check is for password screen
        Loop Until _Chrome.Url.Contains("password") = True
        _Chrome.ClickByXpath("//*[@id='passwordCheckBox']/div/div")   'password checkbox
        Thread.Sleep(500)
        ' The password is read from the first row of dtAssessee, so that table must hold the
        ' selected assessee.
        _Chrome.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString)
        '09.01.2019session expire error on next screen
        Thread.Sleep(1500)
        _Chrome.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)
        ' Each pass answers the active-session popup and the welcome screen until the dashboard
        ' loads. Invalid password, mandatory-field or unauthenticated messages end the routine
        ' without saving.
        Do While _Chrome.Url.Contains("dashboard") = False
            If _Chrome.GetContent("body").ToString.Contains("session is currently active") = True Then
                '27.08.2018 enter yes key if user is already login on another machine
                _Chrome.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]") 'Yes Button
            End If
            'next welcome screen
            If _Chrome.Url.Contains("welcomeScreen") Then
                _Chrome.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If _Chrome.GetContent("body").ToString.Contains("Invalid Password") = True Then Exit Sub
            If _Chrome.GetContent("body").ToString.Contains("This is a Mandatory Field.") = True Then
                '18.05.2018 exit the function 
                Exit Sub
            End If
            If _Chrome.GetContent("body").ToString.Contains("Error : Request is not authenticated") = True Then
                'Registration may be initiated due to password expire without putting verification code
                'exit the function
                Exit Sub
            End If
            If _Chrome.Url = "" Then 'Exit sub if driver windows manually closed while browing the website
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        ' The page shows "Loading" while data arrives; the menu clicks below would fail on a
        ' half-built page.
        Do While _Chrome.GetContent("body").ToString.Contains("Loading") = True
            If _Chrome.Url = "" Then 'Exit sub if driver windows manually closed while browing the website
                Exit Sub
            End If
            Application.DoEvents()
            If _Chrome.DriverClose = True Then Exit Sub     'exit From Audit Report Filed function if Driver is closed
        Loop
        System.Threading.Thread.Sleep(100)
        ' Scrolling to the top brings the e-File menu back into view before it is clicked.
        _Chrome.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        '27.08.2018
        System.Threading.Thread.Sleep(100)
        _Chrome.ClickByXpath("//*[@id='e-File']/span")    'Windows change e-file menu
        _Chrome.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")  'e-File Report IT NEW ADVISORS
        System.Threading.Thread.Sleep(100)
        'Audit Reports Click to view the list of tax audit reports you have filed.
        _Chrome.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        System.Threading.Thread.Sleep(200)
        ' Company is tested first. AOP(Trust) and all other statuses click the same option.
        If dtAssessee.Rows(0).Item("status").ToString.Contains("Company") Then
            _Chrome.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")     'For Company
        ElseIf dtAssessee.Rows(0).Item("status").ToString.Contains("AOP(Trust)") Then
            _Chrome.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")     'For AOP Trust
        Else
            _Chrome.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")     'Taxpayer
        End If
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(1000)
        _Chrome.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        '27.08.2018
        System.Threading.Thread.Sleep(700)
        ' The menu is opened a second time to reach the filed-forms view.
        _Chrome.ClickByXpath("//*[@id='e-File']/span")    'Windows change e-file menu
        _Chrome.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")  'e-File Report IT NEW ADVISORS
        System.Threading.Thread.Sleep(500)
        'Audit Reports Click to view the list of tax audit reports you have filed.
        _Chrome.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span") 'Other
        System.Threading.Thread.Sleep(500)
        _Chrome.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")      'down arrow click
        System.Threading.Thread.Sleep(500)
        _Chrome.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")          'View Information is in filed form
        ' The only way out of this wait, other than the filed-forms page loading, is the driver
        ' being closed.
        Do
            If _Chrome.DriverClose = True Then Exit Sub     'exit From Audit Report Filed function if Driver is closed
        Loop Until _Chrome.Url.Contains("viewFiledForms") = True
        Do While _Chrome.GetContent("body").ToString.Contains("Loading") = True   'wait until loading finished
            If _Chrome.Url = "" Then     'exit From Audit Report Filed function if loading is stuck
                Exit Sub
            End If
            System.Windows.Forms.Application.DoEvents()
            If _Chrome.DriverClose = True Then Exit Sub     'exit From Audit Report Filed function if Driver is closed
        Loop
        System.Threading.Thread.Sleep(1000)
        ' Each form number is searched in turn and the first match jumps to AuditReportList. On no
        ' match, one backspace per typed character clears the box, so three for "3CA" and four for
        ' "10BB".
        _Chrome.PerformsendKeysById("searchFiledForm", "3CA")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        _Chrome.PerformsendKeysById("searchFiledForm", "3CB")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        _Chrome.PerformsendKeysById("searchFiledForm", "10B")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        _Chrome.PerformsendKeysById("searchFiledForm", "29B")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        _Chrome.PerformsendKeysById("searchFiledForm", "10BB")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        _Chrome.PerformsendKeysById("searchFiledForm", "29C")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
            _Chrome.BackspaceKeyFire("searchFiledForm")
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        ' No match for 3CEB ends the routine, so nothing is saved.
        _Chrome.PerformsendKeysById("searchFiledForm", "3CEB")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            Exit Sub
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        _Chrome.PerformsendKeysById("searchFiledForm", "10BD")
        _Chrome.EnterKeyFire("searchFiledForm")      'search keyword at view filled form
        If _Chrome.nomatchfound = True Then
            Exit Sub
        ElseIf _Chrome.nomatchfound = False Then
            GoTo AuditReportList
        End If
        System.Threading.Thread.Sleep(500)
AuditReportList:
        System.Threading.Thread.Sleep(1500)
        '2023.08.31 Audit 29C/29B/3CD list screen first clicked
        _Chrome.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div[1]/mat-card/mat-card-content/div[3]/div[2]")
        'wait until it loading finished
        Do While _Chrome.GetContent("body").ToString.Contains("Loading") = True   'wait until loading finished
            If _Chrome.Url = "" Then     'exit From Audit Report Filed function if loading is stuck
                Exit Sub
            End If
            Application.DoEvents()
            If _Chrome.DriverClose = True Then Exit Sub     'exit From Audit Report Filed function if Driver is closed
        Loop
        System.Threading.Thread.Sleep(300)
        _Chrome.PerformScript("window.scrollBy(0,1500)")
        System.Threading.Thread.Sleep(100)
        'view all rows and then get the list of audit report 
        _Chrome.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/div[2]/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div/mat-select/div")
        System.Threading.Thread.Sleep(300)
        'view all rows and then get the from Audit report detials
        _Chrome.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")      'for 100 entry
        System.Threading.Thread.Sleep(300)
        '---end--- 14.09.2023 audit report filed
        _Chrome.ClickByXpath("//*[@id='marginBottom24']/mat-card-content/div[3]/div[2]/span") 'Select the filed form(s) -> here auditDetail clicked
        System.Threading.Thread.Sleep(400)
        _Chrome.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
        System.Threading.Thread.Sleep(300)
        ' The page text must be read before the driver is disposed on the next line; it is parsed
        ' only afterwards, by clsReturnFileDetails.
        Dim strAuditData As String = _Chrome.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        _Chrome.DisposeForDriver()
        Dim rfdObj As New clsReturnFileDetails
        '18.01.2021 added the condition to check assessee no. while saving the updated return status
        If intAssesseeNo = intEvaluatedAssesseeNo Then
            rfdObj.PopulateAuditReportFileDtls(strAuditData)
            rfdObj.SaveAuditReportDetails()
        End If
    End Sub

End Class
