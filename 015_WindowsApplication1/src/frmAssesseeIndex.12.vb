' Handles a group of assessee-index form events: status buttons that set lblReturn, a menu item
' that copies the current assessee into the TDS database over SQL Server or MySQL, SMS menu flags,
' and background workers for return details, audit reports and update checks. AISPdfFiles drives a
' browser through the income-tax e-filing portal login for each listed assessee, opens the AIS
' view and downloads statements, then points fswAISPDF at the startup Download folder.
' fswAISPDF_Created then takes a PDF from that folder and runs an external tool that writes a
' decrypted copy into the shared AIS folder. The methods share form-level state such as
' dtAssessee, strAssNo, strAY, StrSql and blnSingleAssessee rather than passing values between
' them.
Imports System.IO
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports OpenQA.Selenium
Imports System.Security.Cryptography.X509Certificates
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each status button handler follows the same order: lblReturn takes the button's caption and
    ''' colour first, then AssignReturnStatus runs, so anything AssignReturnStatus takes from the
    ''' label reflects the button just clicked.
    ''' </summary>
    Private Sub ReturnShifted_Click(sender As Object, e As EventArgs) Handles ReturnShifted.Click
        lblReturn.Text = ReturnShifted.Text
        lblReturn.BackColor = ReturnShifted.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub ReturnAssesseeDied_Click(sender As Object, e As EventArgs) Handles ReturnAssesseeDied.Click
        lblReturn.Text = ReturnAssesseeDied.Text
        lblReturn.BackColor = ReturnAssesseeDied.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub ReturnNotInterested_Click(sender As Object, e As EventArgs) Handles ReturnNotInterested.Click
        lblReturn.Text = ReturnNotInterested.Text
        lblReturn.BackColor = ReturnNotInterested.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub ReturnYettoStarted_Click(sender As Object, e As EventArgs) Handles ReturnYettoStarted.Click
        lblReturn.Text = ReturnYettoStarted.Text
        lblReturn.BackColor = ReturnYettoStarted.BackColor
        AssignReturnStatus()
    End Sub
    ''' <summary>
    ''' Inserts one new row into TDS_AssesseeInfo in the TDS database, built from the first row of
    ''' dtAssessee. The SQL Server and MySQL branches differ only in their provider classes and the
    ''' case of the master database name.
    ''' </summary>
    Private Sub mnuAddAssesseeeTDS_Click(sender As Object, e As EventArgs) Handles mnuAddAssesseeeTDS.Click
        ' Any failure, including a connection that will not open or a missing dtAssessee row or
        ' column, jumps to Err_Handler, which logs this method's name.
        On Error GoTo Err_Handler
        ' Answering No leaves both databases untouched.
        If MessageBox.Show("Are you sure want to Add Assessee in e-TDS Software.", "TaxPro IT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim strTDSConn As String
        Dim strMasterConn As String

        If blnIsMySql = False Then 'if SQL Server
            ' The TDS database is reached by replacing "BriteRex" in the registered connection
            ' string. If the string lacks that text, it opens the same database.
            strTDSConn = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
            strMasterConn = strRegConnectionString.Replace("BriteRex", "Master")

            Dim cntxDBTDS As New SqlConnection(strTDSConn)
            cntxDBTDS.Open()
            Dim dtTDSAssessee As New DataTable
            ' No assessee is numbered -1, so Fill returns the table's columns with no rows, giving
            ' NewRow the full column layout without loading existing data.
            StrSql = "Select * From TDS_AssesseeInfo Where AssesseeNo=-1"
            Dim daAssessee As New SqlDataAdapter(StrSql, cntxDBTDS)
            daAssessee.Fill(dtTDSAssessee)
            Dim drAssessee As DataRow
            drAssessee = dtTDSAssessee.NewRow
            ' dtAssessee must already hold the selected assessee in row 0; with an empty table the
            ' Rows(0) access fails and control goes to Err_Handler with nothing inserted.
            drAssessee("Name_Prefix") = dtAssessee.Rows(0)!Name_Prefix.ToString
            drAssessee("Assessee_Name") = dtAssessee.Rows(0)!AssesseeName.ToString
            drAssessee("Assessee_Group") = dtAssessee.Rows(0)!Assessee_Group.ToString
            drAssessee("Father_Name") = dtAssessee.Rows(0)!FatherName.ToString
            drAssessee("PAN") = dtAssessee.Rows(0)!PAN.ToString
            drAssessee("TAN") = dtAssessee.Rows(0)!TAN.ToString
            drAssessee("Office_Name") = dtAssessee.Rows(0)!OfficeName.ToString
            drAssessee("Address1") = dtAssessee.Rows(0)!PAFlat.ToString
            drAssessee("Address2") = dtAssessee.Rows(0)!PAPremises.ToString
            drAssessee("City") = dtAssessee.Rows(0)!PATown.ToString
            drAssessee("District") = dtAssessee.Rows(0)!PADistrict.ToString
            drAssessee("State") = dtAssessee.Rows(0)!PAState.ToString
            drAssessee("PIN") = dtAssessee.Rows(0)!PAPin.ToString
            drAssessee("Phone") = dtAssessee.Rows(0)!PAPhone.ToString
            drAssessee("eMail") = dtAssessee.Rows(0)!eFileMail.ToString
            drAssessee("Status") = dtAssessee.Rows(0)!status.ToString
            drAssessee("Residential_Status") = dtAssessee.Rows(0)!ResidentialStatus.ToString
            drAssessee("Date_of_Birth") = dtAssessee.Rows(0)!DOB.ToString
            drAssessee("Ward") = dtAssessee.Rows(0)!Ward.ToString
            ' A Sex value longer than six characters is stored as blank: "Female" (6 characters)
            ' is copied, while a 13-character value such as "Not Specified" becomes "".
            drAssessee("Sex") = If(dtAssessee.Rows(0)!Sex.ToString.Length > 6, "", dtAssessee.Rows(0)!Sex.ToString)
            drAssessee("File_No") = dtAssessee.Rows(0)!File_No.ToString
            drAssessee("Remarks") = ""
            drAssessee("FirstName") = dtAssessee.Rows(0)!FirstName.ToString
            drAssessee("MiddleName") = dtAssessee.Rows(0)!MiddleName.ToString
            drAssessee("LastName") = dtAssessee.Rows(0)!LastName.ToString
            drAssessee("Address3") = dtAssessee.Rows(0)!PARoad.ToString
            drAssessee("Address4") = dtAssessee.Rows(0)!PAArea.ToString
            drAssessee("Fax") = dtAssessee.Rows(0)!PAFax.ToString
            drAssessee("MobileNo") = dtAssessee.Rows(0)!PAMobileNo.ToString
            drAssessee("STDCode") = dtAssessee.Rows(0)!PASTDCode.ToString
            drAssessee("AltSTD") = ""
            drAssessee("AltPhone") = ""
            drAssessee("MobileNo2") = dtAssessee.Rows(0)!RAMobile.ToString
            drAssessee("Email2") = dtAssessee.Rows(0)!eMail2.ToString
            drAssessee("BranchName") = ""
            drAssessee("DeductorType") = ""
            drAssessee("SubGroup") = ""
            drAssessee("Category") = ""
            ' The ID, registration and login or password columns have no source in dtAssessee and
            ' are written as empty strings, not left as DBNull.
            drAssessee("AsdhaarNo") = ""
            drAssessee("TANRegNo") = ""
            drAssessee("ITEfilingPassword") = ""
            drAssessee("NSDLLogin") = ""
            drAssessee("NSDLPassword") = ""
            drAssessee("TRACESLogin") = ""
            drAssessee("TRACESPassword") = ""
            drAssessee("TDSLogin") = ""
            drAssessee("TDSPassword") = ""
            drAssessee("TaxPayerID") = ""
            drAssessee("TaxPayerPassword") = ""

            dtTDSAssessee.Rows.Add(drAssessee)
            Dim cb As New SqlCommandBuilder
            ' The command builder attached to the adapter generates the INSERT command from the
            ' SELECT's columns, and Update needs that command to save the added row.
            cb = New SqlCommandBuilder(daAssessee)
            ' The only row in the table is in the Added state, so Update sends exactly one INSERT.
            daAssessee.Update(dtTDSAssessee)
            ShowMessage("Assessee Added Successfully in e-TDS Software.")
        Else
            ' The MySQL branch builds the same connection strings, but with the lowercase "master"
            ' name.
            strTDSConn = strRegConnectionString.Replace("BriteRex", "TaxProTDS")
            strMasterConn = strRegConnectionString.Replace("BriteRex", "master")

            Dim cntxDBMySqlTDS As New MySqlConnection(strTDSConn)
            cntxDBMySqlTDS.Open()
            Dim dtTDSAssessee As New DataTable
            StrSql = "Select * From TDS_AssesseeInfo Where AssesseeNo=-1"
            ' Same empty-schema query as the SQL Server branch, run through the MySQL adapter.
            Dim daAssessee As New MySqlDataAdapter(StrSql, cntxDBMySqlTDS)
            daAssessee.Fill(dtTDSAssessee)
            Dim drAssessee As DataRow
            drAssessee = dtTDSAssessee.NewRow
            drAssessee("Name_Prefix") = dtAssessee.Rows(0)!Name_Prefix.ToString
            drAssessee("Assessee_Name") = dtAssessee.Rows(0)!AssesseeName.ToString
            drAssessee("Assessee_Group") = dtAssessee.Rows(0)!Assessee_Group.ToString
            drAssessee("Father_Name") = dtAssessee.Rows(0)!FatherName.ToString
            drAssessee("PAN") = dtAssessee.Rows(0)!PAN.ToString
            drAssessee("TAN") = dtAssessee.Rows(0)!TAN.ToString
            drAssessee("Office_Name") = dtAssessee.Rows(0)!OfficeName.ToString
            drAssessee("Address1") = dtAssessee.Rows(0)!PAFlat.ToString
            drAssessee("Address2") = dtAssessee.Rows(0)!PAPremises.ToString
            drAssessee("City") = dtAssessee.Rows(0)!PATown.ToString
            drAssessee("District") = dtAssessee.Rows(0)!PADistrict.ToString
            drAssessee("State") = dtAssessee.Rows(0)!PAState.ToString
            drAssessee("PIN") = dtAssessee.Rows(0)!PAPin.ToString
            drAssessee("Phone") = dtAssessee.Rows(0)!PAPhone.ToString
            drAssessee("eMail") = dtAssessee.Rows(0)!eFileMail.ToString
            drAssessee("Status") = dtAssessee.Rows(0)!status.ToString
            drAssessee("Residential_Status") = dtAssessee.Rows(0)!ResidentialStatus.ToString
            drAssessee("Date_of_Birth") = dtAssessee.Rows(0)!DOB.ToString
            drAssessee("Ward") = dtAssessee.Rows(0)!Ward.ToString
            ' Same six-character rule for Sex as in the SQL Server branch.
            drAssessee("Sex") = If(dtAssessee.Rows(0)!Sex.ToString.Length > 6, "", dtAssessee.Rows(0)!Sex.ToString)
            drAssessee("File_No") = dtAssessee.Rows(0)!File_No.ToString
            drAssessee("Remarks") = ""
            drAssessee("FirstName") = dtAssessee.Rows(0)!FirstName.ToString
            drAssessee("MiddleName") = dtAssessee.Rows(0)!MiddleName.ToString
            drAssessee("LastName") = dtAssessee.Rows(0)!LastName.ToString
            drAssessee("Address3") = dtAssessee.Rows(0)!PARoad.ToString
            drAssessee("Address4") = dtAssessee.Rows(0)!PAArea.ToString
            drAssessee("Fax") = dtAssessee.Rows(0)!PAFax.ToString
            drAssessee("MobileNo") = dtAssessee.Rows(0)!PAMobileNo.ToString
            drAssessee("STDCode") = dtAssessee.Rows(0)!PASTDCode.ToString
            drAssessee("AltSTD") = ""
            drAssessee("AltPhone") = ""
            drAssessee("MobileNo2") = dtAssessee.Rows(0)!RAMobile.ToString
            drAssessee("Email2") = dtAssessee.Rows(0)!eMail2.ToString
            drAssessee("BranchName") = ""
            drAssessee("DeductorType") = ""
            drAssessee("SubGroup") = ""
            drAssessee("Category") = ""
            drAssessee("AsdhaarNo") = ""
            drAssessee("TANRegNo") = ""
            drAssessee("ITEfilingPassword") = ""
            drAssessee("NSDLLogin") = ""
            drAssessee("NSDLPassword") = ""
            drAssessee("TRACESLogin") = ""
            drAssessee("TRACESPassword") = ""
            drAssessee("TDSLogin") = ""
            drAssessee("TDSPassword") = ""
            drAssessee("TaxPayerID") = ""
            drAssessee("TaxPayerPassword") = ""

            dtTDSAssessee.Rows.Add(drAssessee)
            Dim cb As New MySqlCommandBuilder
            ' Generates the MySQL INSERT command that daAssessee.Update below depends on.
            cb = New MySqlCommandBuilder(daAssessee)
            daAssessee.Update(dtTDSAssessee)
            ShowMessage("Assessee Added Successfully in e-TDS Software.")

        End If
        Exit Sub
Err_Handler:
        Dim cn As String = "frmAssesseeIndex - mnuAddAssesseeeTDS_Click"
        ' The location string passed to LogError identifies this form and handler in the error
        ' log.
        ClsError.LogError(cn)
        ClsError.ReportErrors()

    End Sub
    Private Sub cboGroup_TextChanged(sender As Object, e As EventArgs) Handles cboGroup.TextChanged
        ' TextChanged fires for every edit of the combo text, including each typed character, so
        ' the assessee list is reloaded on each one.
        LoadAssesseeList()

    End Sub

    Private Sub btnCustom_Click(sender As Object, e As EventArgs) Handles btnCustom.Click
        frmCustomWorkstatus.Show()
        frmCustomWorkstatus.BringToFront()
    End Sub

    Private Sub mnuSmstoSelectedAssessee_Click(sender As Object, e As EventArgs) Handles mnuSmstoSelectedAssessee.Click

        ' The shared flag is set before frmSmsLogin is shown. It is the only difference between
        ' this item and "send to all in list" below, which sets it to False.
        blnSelectedSMS = True
        frmSmsLogin.Show()
        frmSmsLogin.BringToFront()
    End Sub

    Private Sub mnuSendSMSToAllInList_Click(sender As Object, e As EventArgs) Handles mnuSendSMSToAllInList.Click
        blnSelectedSMS = False
        frmSmsLogin.Show()
        frmSmsLogin.BringToFront()
    End Sub

    ''' <summary>
    ''' If the user's registered short date pattern is not dd/MM/yyyy, switches this thread to an
    ''' en-US culture and writes dd/MM/yyyy as both short and long date patterns for the current
    ''' user. Any error is ignored.
    ''' </summary>
    Private Sub CheckDateFormat(ByVal dtDate As Date)
        On Error GoTo Err_Handler
        Dim strDate As String
        ' Assigning a Date to a String formats it with the thread's current culture.
        strDate = dtDate
        ' GetKeyValue's result for the International key's sShortDate value must be exactly
        ' "dd/MM/yyyy"; any other pattern triggers the rewrite below.
        If GetKeyValue("Control Panel\International", "sShortDate") <> "dd/MM/yyyy" Then
            ' Passing False means the en-US culture ignores the user's overridden regional
            ' settings.
            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US", False)
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd/MM/yyyy")
            ' The long date pattern is set to the same dd/MM/yyyy pattern as the short one.
            Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sLongDate", "dd/MM/yyyy")
        End If

Exit_Handler:
        Exit Sub
Err_Handler:
        ' Errors are swallowed: Resume Exit_Handler clears the error state and leaves the method
        ' quietly.
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' With blnSingleAssessee set, ReturnFileDetails loads the current assessee's details;
    ''' otherwise clsReturnFileDetails loads details for every number in strAssNo. Both paths then
    ''' refresh the grid and set the status to the ReturnIssue caption and colour.
    ''' </summary>
    Private Sub bgWorkReturnFileDtls_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgWorkReturnFileDtls.DoWork
        Dim clsRetFile As New clsReturnFileDetails
        If blnSingleAssessee = True Then
            ReturnFileDetails()
            ' Called directly with Nothing arguments to rerun the grid's change logic on the newly
            ' loaded details.
            sprReturnDetails_Change(Nothing, Nothing)
            lblReturn.Text = ReturnIssue.Text
            lblReturn.BackColor = ReturnIssue.BackColor
            AssignReturnStatus()
        Else
            ' The False argument is passed through to ReturnFileDetailsAll unchanged.
            clsRetFile.ReturnFileDetailsAll(strAssNo, False)
            sprReturnDetails_Change(Nothing, Nothing)
            lblReturn.Text = ReturnIssue.Text
            lblReturn.BackColor = ReturnIssue.BackColor
            AssignReturnStatus()
        End If
    End Sub


    Private Sub bgWorkAuditReportFileDtls_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgWorkAuditReportFileDtls.DoWork
        Dim clsRetFile As New clsReturnFileDetails
        ' Audit report details are fetched for the same strAssNo list that the return worker uses.
        clsRetFile.AuditReportFileDetailsAll(strAssNo)

    End Sub

    Private Sub bgWorkerAISFiles_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgWorkerAISFiles.DoWork
        AISPdfFiles()
    End Sub
    ''' <summary>
    ''' Logs each listed assessee into the e-filing portal in a browser, opens the AIS page, chooses
    ''' the year matching strPrevAY and downloads its statement. Assessee numbers are handled in
    ''' ascending order, and progress is tracked in ListUpdateUpto.
    ''' </summary>
    Public Sub AISPdfFiles()
        ' With Resume Next, a failing browser or data step is skipped and the next statement runs,
        ' so a missing element does not stop the run; only the explicit Exit Sub checks end it.
        On Error Resume Next
        Dim instance As Integer = 1
        Dim drvAutomation As DriverforAutomation
        ' The DefaultWebBrowser setting chooses the driver. "Chrome" and "FireFox" are used as
        ' given, and any other value, or no setting at all, falls back to Chrome.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim defaultBrowser As String = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString
            Select Case defaultBrowser
                Case "Chrome"
                    drvAutomation = New DriverforAutomation("Chrome")
                Case "FireFox"
                    drvAutomation = New DriverforAutomation("FireFox")
                Case Else
                    drvAutomation = New DriverforAutomation("Chrome")
            End Select
        Else
            drvAutomation = New DriverforAutomation("Chrome")
        End If
        ' Highest assessee number handled so far; rows at or below it are skipped in the loop.
        Dim ListUpdateUpto As Long
        If strAssNo <> "" Then
            ' strAssNo is a comma-separated list placed inside IN (...), and this branch keeps
            ' only assessees with an IncomeHeads row for strAY. Single quotes in strAY are doubled
            ' so the AY literal stays intact.
            StrSql = "select A.AssesseeNo,A.PAN,A.eFilePwd from AssesseeInfo as A,IncomeHeads as I where A.PAN<>'' AND A.eFilePwd<>'' and I.AY='" & strAY.ToString.Replace("'", "''") & "'AND A.AssesseeNo=I.AssesseeNo and A.AssesseeNo in (" & strAssNo & ") ORDER BY AssesseeNo"
            ListUpdateUpto = 0
        Else
            ' With no list given, every assessee that has both a PAN and an e-filing password is
            ' included, regardless of year.
            StrSql = "select AssesseeNo,PAN,eFilePwd from AssesseeInfo where PAN<>'' AND eFilePwd<>'' ORDER BY AssesseeNo"
        End If
        Dim strTPSite As String
        strTPSite = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim dtAssesseeList As DataTable = Connect.GetTable(StrSql)
        If dtAssesseeList.Rows.Count > 0 Then
            ' Compares progress with the largest AssesseeNo in the result. For example, with
            ' ListUpdateUpto 0 and a maximum of 57 there is no prompt and the loop starts from the
            ' first row.
            If ListUpdateUpto >= dtAssesseeList.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee Information Checked Successfully. Do you want to check again..") = DialogResult.Yes Then
                    ListUpdateUpto = 0
                Else
                    Exit Sub
                End If
            End If
            For intListCtr As Integer = 0 To dtAssesseeList.Rows.Count - 1
                ' Rows whose HideStatus is 1 are passed over without being logged in.
                If Val(dtAssesseeList.Rows(intListCtr)!HideStatus.ToString) = 1 Then
                    'Skip the invisible Assessees in the List
                Else
                    ' The rows are sorted by AssesseeNo, so raising ListUpdateUpto to each
                    ' processed number means every assessee is handled once, in order.
                    If Val(dtAssesseeList.Rows(intListCtr)!AssesseeNo.ToString) > ListUpdateUpto Then
                        ListUpdateUpto = CLng(dtAssesseeList.Rows(intListCtr)!AssesseeNo.ToString)
                        ' Reports the assessee being processed under the "Return Details" label
                        ' for the current AY before any browser work starts.
                        Connect.WorkDoneTriggered("Return Details", ListUpdateUpto, strAY)
                        If strAssNo = "" Then
                            ' Progress is saved as the ListUpdateUpto application setting only for
                            ' full-list runs, not when strAssNo names specific assessees.
                            AddUpdateApplicationSetting("ListUpdateUpto", ListUpdateUpto.ToString)
                        End If
                        Thread.Sleep(600)
                        drvAutomation.Navigate(strTPSite)
                        ' If the portal opens on its logout confirmation, clicks the popup's first
                        ' button, waits while the URL contains sessionExpire, then reloads the
                        ' login page. This repeats until the confirmation no longer appears.
                        While drvAutomation.GetContent("body").ToString.Contains("Are you sure you want to Logout?")
                            Thread.Sleep(500)
                            drvAutomation.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                            While drvAutomation.Url.Contains("sessionExpire")
                            End While
                            Thread.Sleep(400)
                            drvAutomation.Navigate(strTPSite)
                        End While
                        Application.DoEvents()
                        Thread.Sleep(400)
                        ' Waits for the PAN/Aadhaar user ID box, with a limit of 30 passed to the
                        ' driver helper, before typing into it.
                        drvAutomation.WaitForElementById("panAdhaarUserId", 30)
                        Thread.Sleep(100)
                        drvAutomation.ClickById("panAdhaarUserId")
                        drvAutomation.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0).Item("PAN").ToString)
                        drvAutomation.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                        Do
                            ' Polls until the portal moves to the password page. A closed driver,
                            ' an unknown PAN, an Aadhaar OTP login, a locked or deactivated
                            ' account, or an empty URL ends the whole method, so later assessees
                            ' in the list are not processed.
                            If drvAutomation.DriverClose() Then
                                Exit Sub
                            End If
                            If drvAutomation.GetContent("body").ToString.Contains("PAN does not exist") Then
                                Exit Sub
                            ElseIf drvAutomation.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then
                                Exit Sub
                            ElseIf drvAutomation.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                                Exit Sub
                            ElseIf drvAutomation.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                                Exit Sub
                            End If
                            If drvAutomation.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop While Not drvAutomation.Url.Contains("password")
                        ' Ticks the password-page checkbox before the password field is filled;
                        ' the sleeps give the page time to react between steps.
                        drvAutomation.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
                        Thread.Sleep(500)
                        drvAutomation.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString)
                        Thread.Sleep(1500)
                        drvAutomation.SelectAndSendEnterkey("loginPasswordField")
                        Thread.Sleep(500)
                        drvAutomation.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
                        Thread.Sleep(500)
                        ' Polls until the dashboard loads, dismissing the "session is currently
                        ' active" popup with its second button and the welcome screen with its
                        ' first.
                        Do Until drvAutomation.Url.Contains("dashboard")
                            If drvAutomation.GetContent("body").ToString.Contains("session is currently active") Then
                                drvAutomation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                            End If
                            If drvAutomation.Url.Contains("welcomeScreen") Then
                                drvAutomation.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                            End If
                            ' A wrong password, an empty mandatory field or an empty URL ends the
                            ' whole run, not just this assessee.
                            If drvAutomation.GetContent("body").ToString.Contains("Invalid Password") Then
                                Exit Sub
                            End If
                            If drvAutomation.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then
                                Exit Sub
                            End If
                            If drvAutomation.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop
                        ' Waits until the body text no longer contains "Loading", checking on each
                        ' pass for an empty URL or a closed driver.
                        Do Until Not drvAutomation.GetContent("body").ToString.Contains("Loading")
                            If drvAutomation.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If drvAutomation.DriverClose() Then
                                Exit Sub
                            End If
                        Loop
                        Thread.Sleep(100)
                        ' Scrolls the page to the top before clicking the AIS link in the header.
                        drvAutomation.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                        Thread.Sleep(500)
                        drvAutomation.ClickByXpath("//*[@id='AIS']/span")
                        Thread.Sleep(300)
                        drvAutomation.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
                        Thread.Sleep(1000)
                        ' The AIS view opens in a new tab, so the driver switches to the tab at
                        ' index 1 and then polls until its URL contains "instructions".
                        drvAutomation.SwitchToTab(1)
                        Thread.Sleep(4000)
                        Do
                            If drvAutomation.DriverClose() Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop Until drvAutomation.Url.Contains("instructions")
                        drvAutomation.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
                        Thread.Sleep(300)
                        drvAutomation.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn")
                        Thread.Sleep(900)
                        Dim strPrevYear As String
                        ' Checks the first six entries of the year dropdown and downloads for any
                        ' entry whose text is exactly "F.Y. " followed by strPrevAY. The loop
                        ' keeps going after a match.
                        For i As Integer = 1 To 6 Step 1
                            strPrevYear = drvAutomation.getInnerTextbyXpath("//*[@id='content-page']/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn/div/div/button[" + i.ToString + "]")
                            If strPrevYear = "F.Y. " & strPrevAY Then
                                drvAutomation.ClickByXpath("//*[@id='content-page']/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn/div/div/button[" + i.ToString + "]")
                                ' After a year is picked, waits for a URL containing "home", then
                                ' clicks the card's download icon.
                                Do
                                    If drvAutomation.DriverClose() Then
                                        Exit Sub
                                    End If
                                    Application.DoEvents()
                                Loop Until drvAutomation.Url.Contains("home")
                                drvAutomation.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")
                                Do
                                    If drvAutomation.DriverClose() Then
                                        Exit Sub
                                    End If
                                    Application.DoEvents()
                                Loop Until drvAutomation.getInnerTextbyXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[1]") = "Download"
                                ' Once the dialog header reads "Download", clicks its download
                                ' button, closes the dialog, then clicks the header button.
                                drvAutomation.ClickByXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[2]/div[2]/div/div[2]/button")
                                Thread.Sleep(500)
                                drvAutomation.ClickByXpath("//*[@id='mat-dialog-0']/app-download/div[1]/div[2]")
                                Thread.Sleep(500)
                                drvAutomation.ClickByXpath("/html/body/app-root/app-index/div/app-header/header/div/div/div/button")
                            End If
                        Next
                        ' Points the watcher at the startup Download folder, where
                        ' fswAISPDF_Created handles each newly created file.
                        fswAISPDF.Path = Application.StartupPath + "\Download"

                    End If
                End If
            Next
        End If

        ' Reached when the assessee loop finishes; the Exit Sub paths above return without
        ' reaching it.
        drvAutomation.DisposeForDriver()
        Exit Sub
    End Sub

    Private Sub fswAISPDF_Created(sender As Object, e As System.IO.FileSystemEventArgs) Handles fswAISPDF.Created
        ' The one-second pause gives the browser time to finish writing the download before the
        ' folder is scanned.
        Thread.Sleep(1000)
        ' Reloads dtAssessee for intAssesseeNo, replacing the form's current assessee table; the
        ' PAN and DOB used below come from this reload.
        StrSql = "select * from AssesseeInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        dtAssessee = Connect.GetTable(StrSql)
        Dim strPan, strpwd, strdirectory, strfilename As String
        strPan = dtAssessee.Rows(0).Item("PAN").ToString
        ' The decryption password is the lowercase PAN followed by the DOB without slashes or
        ' double quotes. For example, PAN "ABCDE1234F" with DOB "01/02/1990" gives
        ' "abcde1234f01021990".
        strpwd = (LCase(dtAssessee.Rows(0).Item("PAN").ToString) + Replace(dtAssessee.Rows(0).Item("DOB").ToString, "/", "")).Replace("""", "")
        Dim lngAssesseeNo As Integer = intAssesseeNo
        strdirectory = Application.StartupPath + "\Download"
        strfilename = Path.GetFileName(strdirectory)
        'Check the Shared folder structure
        If Not IO.Directory.Exists(strSharedFolderPath & "\AIS\") Then
            IO.Directory.CreateDirectory(strSharedFolderPath & "\AIS\")
        End If

        ' Scans the download folder for PDFs; if several exist, the last one returned by GetFiles
        ' is used.
        Dim strFolderpath As String
        strFolderpath = Application.StartupPath + "\Download\"
        Dim dir As New IO.DirectoryInfo(strFolderpath)
        Dim files() As IO.FileInfo
        files = dir.GetFiles()
        Dim strFileName1 As String = ""
        For Each File As IO.FileInfo In files
            ' The extension test is case-sensitive, so a file ending in ".PDF" is not picked up.
            If File.Extension = ".pdf" Then
                strFileName1 = IO.Path.GetFullPath(File.FullName)
            End If
        Next
        ' If no PDF was found, strFileName1 stays empty and nothing is run.
        If strFileName1.EndsWith(".pdf") Then
            Dim inputfile As String = strFileName1
            Dim outputfile As String = ""
            ' The output is named PAN_AY_AIS.pdf in the shared AIS folder; Trim applies only to
            ' the part before "_AIS.pdf".
            outputfile = Trim(strSharedFolderPath & "\AIS\" & strPan & "_" & strAY.ToString) + "_AIS.pdf"
            ' Runs TPPDFNew.exe with the input path, output path, the word decrypt, the password
            ' and a fixed numeric argument. Shell returns without waiting for the tool to finish.
            Shell(Application.StartupPath & "\TPPDFNew.exe """ & inputfile & """ """ & outputfile & """ decrypt " & """" & strpwd & """ 10100000 """, AppWinStyle.MinimizedFocus)
            ' Because Shell does not wait, the handler pauses three seconds once if the output
            ' file is not there yet, then returns without checking again.
            If Not System.IO.File.Exists(outputfile) Then
                Thread.Sleep(3000)
            End If
        End If

    End Sub


    Private Sub bgWorkShowUpdateMsg_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgWorkShowUpdateMsg.DoWork
        ' The update check runs only when blnUpdateSW is False.
        If blnUpdateSW = False Then
            clsAutoUpdate.CheckUpdate()
        End If
    End Sub

    Private Sub bgWorkShowUpdateMsg_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgWorkShowUpdateMsg.RunWorkerCompleted

        ' ShowDialog blocks, so BringToFront runs only after the popup closes. The popup is shown
        ' only when both PopupMsg and PopupLink are non-empty.
        If String.IsNullOrEmpty(PopupMsg) = False And String.IsNullOrEmpty(PopupLink) = False Then
            frmPopup.ShowDialog()
            frmPopup.BringToFront()
        End If
        ' The update message is shown modally when blnUpdateSW is True and at least one of the
        ' four clsAutoUpdate strings is non-empty; otherwise the form is closed and focus returns
        ' to cboAY.
        If blnUpdateSW = True And (clsAutoUpdate.strDefaultLink <> "" Or clsAutoUpdate.strDefaultLinkDescription <> "" Or clsAutoUpdate.strDefaultMsg <> "" Or clsAutoUpdate.strUpdateMsg <> "") Then
            frmUpdateMessage.btnClose.Focus()
            frmUpdateMessage.TopMost = True
            frmUpdateMessage.ShowDialog()
            frmUpdateMessage.BringToFront()
        Else
            frmUpdateMessage.Close()
            cboAY.Focus()
        End If
        ' For clients, the four listed license types need no action; any other LicenseType value
        ' opens the registration dialog modally.
        If blnClient = True Then
            If LicenseType = License_Type.LIC_W_EFILING Then

            ElseIf LicenseType = License_Type.LIC_W_EFILING_GL Then

            ElseIf LicenseType = License_Type.LIC_WO_EFILING Then

            ElseIf LicenseType = License_Type.LIC_WO_EFILING_GL Then

            Else
                frmRegistrationNew.ShowDialog()
            End If
        End If
    End Sub
End Class
