' Hosts the main window. On load it reads the financial year, assessee number, form code and
' licence from the command line, derives the assessment year and previous year, loads the assessee
' row and three option keys, and then opens either the audit-report form or the
' financial-statement form. Menu handlers set the shared strForm code and then show or raise the
' matching child form, so strForm is always assigned before that Show. Several handlers drive a
' browser through the income tax e-filing portal login with the PAN and password that Load reads
' from the assessee row, so they depend on Load having run. Closing the window or choosing Exit
' ends the whole process.
Imports System.ComponentModel
Imports DITUtility.clsLogin
Imports System.IO
Public Class frmMainForm

    ''' <summary>
    ''' Set on the first click of the File menu and never cleared here. While it is False,
    ''' MouseLeave restores the white caption; once it is True, only DropDownClosed does.
    ''' </summary>
    Dim blnFileMenuClick As Boolean

    ''' <summary>
    ''' Ends the whole process when this window closes, so any child forms still open go with it.
    ''' End stops execution after Application.Exit has asked the message loops to close.
    ''' </summary>
    Private Sub frmMainForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
        End
    End Sub
    Private Sub frmMainForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The connection is opened first because GetTable below queries AssesseeInfo and
        ' ITOptions.
        MakeConnection()
        ' Needs at least four command-line arguments, in the order FY, assessee number, form code,
        ' licence. With fewer, an index error is thrown before any form shows.
        intAssesseeNo = My.Application.CommandLineArgs(1)
        strForm = My.Application.CommandLineArgs(2)
        strLicense = My.Application.CommandLineArgs(3)
        strFY = My.Application.CommandLineArgs(0)
        ' The assessment year is the financial year shifted by one. For strFY "2023-24", Left
        ' gives "2023" and adding 1 gives 2024; Right gives "24" and adding 1 gives 25; so strAY
        ' is "2024-25". This relies on strFY having the "yyyy-yy" shape.
        strAY = Int(Strings.Left(strFY, 4) + 1).ToString + "-" + Int(Strings.Right(strFY, 2) + 1).ToString
        ' The previous year ends in the last two digits of the current start year. For "2023-24"
        ' this gives 2022 and "23", so strPreFY is "2022-23".
        strPreFY = (Convert.ToDouble(Strings.Left(strFY, 4)) - 1).ToString + "-" + Strings.Right(Strings.Left(strFY, 4), 2)

        ' CLng turns the argument into a whole number before it is spliced into the SQL text, and
        ' throws if the argument isn't numeric.
        StrSql = "Select * from AssesseeInfo where AssesseeNo=" & CLng(intAssesseeNo).ToString() & ""
        dtAssessee = GetTable(StrSql)
        Dim VNo As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString() + "." + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString() + "." + System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString()

        ' Rows(0) assumes the assessee row exists. PAN and eFilePwd become the portal user ID and
        ' password that the login handlers type in.
        strAssesseeUserID = dtAssessee.Rows(0).Item("PAN").ToString
        strAssesseeUserPassword = dtAssessee.Rows(0).Item("eFilePwd").ToString

        ' Only three option keys are read. A key missing from the table leaves its variable at its
        ' earlier value.
        StrSql = "Select * from ITOptions WHERE KeyName in ('SharedFolder','AutoDep','SaveFileDB')"
        Dim dtOptions As DataTable = GetTable(StrSql)
        Dim blnAutoPopulate As Boolean = False
        For r As Int16 = 0 To dtOptions.Rows.Count - 1
            Select Case dtOptions.Rows(r).Item("KeyName").ToString

                Case "SharedFolder"
                    strSharedFolderPath = dtOptions.Rows(r).Item("KeyValue").ToString
                Case "AutoDep"
                    ' Both flags become True only for the exact text "True"; any other value,
                    ' including "true", gives False.
                    blnAutoPopulate = IIf(dtOptions.Rows(r).Item("KeyValue").ToString = "True", True, False)
                Case "SaveFileDB"
                    blnSaveinDB = IIf(dtOptions.Rows(r).Item("KeyValue").ToString = "True", True, False)
            End Select
        Next
        dtOptions.Clear()
        ' If the TaxProAuditReport subfolder isn't found under the configured shared path, the
        ' path is replaced by the startup folder and the subfolder is created there.
        ' CreateDirectory does nothing if the folder already exists.
        If FileIO.FileSystem.DirectoryExists(strSharedFolderPath & "\TaxProAuditReport") = False Then
            strSharedFolderPath = Application.StartupPath
            IO.Directory.CreateDirectory(strSharedFolderPath & "\TaxProAuditReport")
        End If
        ' When the AutoDep option is "True", DonotAutoPopulateDep runs once, before the first
        ' child form opens.
        If blnAutoPopulate = True Then
            DonotAutoPopulateDep()
        End If
        ' Forms 3CA and 3CB both use frm3CB3CD and title the window with the assessment year.
        ' Every other code, such as 29B or 10B, goes to the financial-statement form titled with
        ' the financial year.
        If strForm = "3CA" Or strForm = "3CB" Then
            Me.Text = "Audit Report A.Y. " & strAY.ToString + " Version " + VNo + " " + dtAssessee.Rows(0).Item("AssesseeName").ToString.ToString
            frm3CB3CD.Show()
            frm3CB3CD.BringToFront()
        Else
            Me.Text = "Financial Desktop F.Y. " & strFY.ToString + " " + dtAssessee.Rows(0).Item("AssesseeName").ToString.ToString
            frmBalanceSheet_PL.Show()
            frmBalanceSheet_PL.BringToFront()
        End If
    End Sub

    Private Sub mnu3CA_Click(sender As Object, e As EventArgs) Handles mnu3CA.Click
        ' Closing the visible default instance disposes it. The Show that follows then creates a
        ' fresh frm3CB3CD after strForm has changed to "3CA", rather than reactivating the form
        ' opened for the other code.
        If frm3CB3CD.Visible = True Then
            frm3CB3CD.Close()
        End If
        strForm = "3CA"
        frm3CB3CD.Show()
    End Sub

    ''' <summary>
    ''' Mirrors mnu3CA_Click with the code "3CB".
    ''' </summary>
    Private Sub mnu3CB_Click(sender As Object, e As EventArgs) Handles mnu3CB.Click

        If frm3CB3CD.Visible = True Then
            frm3CB3CD.Close()
        End If
        strForm = "3CB"
        frm3CB3CD.Show()
    End Sub
    ''' <summary>
    ''' This and the other single-form menus assign strForm before Show, so the code is already set
    ''' when the form is created; BringToFront raises an instance that is already open.
    ''' </summary>
    Private Sub mnu29B_Click(sender As Object, e As EventArgs) Handles mnu29B.Click
        strForm = "29B"
        frm29B.Show()
        frm29B.BringToFront()
    End Sub
    Private Sub mnuUpload_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Hovering, opening and clicking turn the File caption black; leaving and closing turn it
    ''' white, subject to blnFileMenuClick.
    ''' </summary>
    Private Sub mnuFile_MouseHover(sender As Object, e As EventArgs) Handles mnuFile.MouseHover
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnuFile_MouseLeave(sender As Object, e As EventArgs) Handles mnuFile.MouseLeave
        If blnFileMenuClick = False Then
            mnuFile.ForeColor = Color.White
        End If
    End Sub

    Private Sub mnuFile_DropDownOpened(sender As Object, e As EventArgs) Handles mnuFile.DropDownOpened
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnuFile_DropDownClosed(sender As Object, e As EventArgs) Handles mnuFile.DropDownClosed
        mnuFile.ForeColor = Color.White

    End Sub

    Private Sub mnuFile_Click(sender As Object, e As EventArgs) Handles mnuFile.Click
        blnFileMenuClick = True
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnu10B_Click(sender As Object, e As EventArgs) Handles mnu10B.Click
        strForm = "10B"
        frm10B.Show()
        frm10B.BringToFront()
    End Sub

    Private Sub mnuDownload_Click(sender As Object, e As EventArgs) Handles mnuDownload.Click
        ' Handing the address to explorer opens it with the system's default handler. Wait is
        ' False, so Shell returns at once.
        Shell("explorer https://products.example/temp/TaxPro 3CD.rar", AppWinStyle.MaximizedFocus, False)
    End Sub

    Private Sub mnuOnline_Click(sender As Object, e As EventArgs) Handles mnuOnline.Click
        Shell("explorer https://products.example/temp/Presentation_CA.ppt", AppWinStyle.MaximizedFocus, False)
    End Sub

    ''' <summary>
    ''' Shows frmHelp without changing strForm.
    ''' </summary>
    Private Sub mnuDataenter_Click(sender As Object, e As EventArgs) Handles mnuDataenter.Click
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub mnu10BB_Click(sender As Object, e As EventArgs) Handles mnu10BB.Click
        strForm = "10BB"
        frm10BB.Show()
        frm10BB.BringToFront()
    End Sub

    Private Sub mnu6B_Click(sender As Object, e As EventArgs) Handles mnu6B.Click
        strForm = "6B"
        frm6B.Show()
        frm6B.BringToFront()
    End Sub

    ''' <summary>
    ''' Drives a browser through the portal login on the UI thread. It enters the PAN and continues,
    ''' waits for the password page, ticks the checkbox, types the password and presses Enter, then
    ''' clicks the follow-up button and popup. DoEvents in each wait loop keeps this window
    ''' painting, and the fixed sleeps let the page render before the next element lookup.
    ''' </summary>
    Private Sub AddCAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddCAToolStripMenuItem.Click
        ' Under On Error Resume Next, a step that fails, such as an element that isn't found, is
        ' skipped and the next statement runs.
        On Error Resume Next
        Dim z As New DriverforAutomation("Chrome")
        Dim link = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        z.Navigate(link)
        Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        ' Waits for the user ID field, with 30 passed as the limit, before clicking and typing
        ' into it.
        z.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        z.ClickById("panAdhaarUserId")
        z.PerformsendKeysById("panAdhaarUserId", strAssesseeUserID)
        z.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        System.Threading.Thread.Sleep(100)
        ' Spins until the URL reaches the password step, with no timeout.
        While z.Url.Contains("password") = False
            Application.DoEvents()
        End While
        z.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        z.PerformsendKeysById("loginPasswordField", strAssesseeUserPassword)
        System.Threading.Thread.Sleep(1500)
        z.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        z.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
        System.Threading.Thread.Sleep(200)
        ' The second button of loginMaxAttemptsPopup is clicked once unconditionally. The loop
        ' below clicks it again whenever the page body says a session is already active.
        z.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
        While z.Url.Contains("dashboard") = False
            Application.DoEvents()
            If z.GetContent("body").ToString.Contains("session is currently active") = True Then
                z.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            ' A welcome screen shown after login is dismissed with its first button, so the loop
            ' can reach the dashboard.
            If z.Url.Contains("welcomeScreen") = True Then
                z.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
        End While
        System.Threading.Thread.Sleep(100)
        ' After the dashboard URL appears, this waits while the body still shows "Loading" and
        ' leaves early if DriverClose is true.
        While z.GetContent("body").ToString.Contains("Loading") = True
            Application.DoEvents()
            If z.DriverClose Then
                Exit Sub
            End If
        End While
        ' Both body and documentElement are scrolled to the top, since either one may be the
        ' scrolling element, depending on document mode.
        z.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(100)
    End Sub

    ''' <summary>
    ''' Fills a login object with the assessee number, assessment year, PAN, password and the task
    ''' "AddCA", then hands off to FinancialDesktopLogin.
    ''' </summary>
    Private Sub bwDitLoginAddCA_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        On Error Resume Next
        Dim DITLogin As New ElvaTec.clsLogin
        DITLogin.intAssesseeNo = intAssesseeNo
        DITLogin.strAY = strAY
        DITLogin.strPAN = strAssesseeUserID
        DITLogin.strPWD = strAssesseeUserPassword
        ' The audited PAN field gets the membership number from txtMembershipNo when blnForm3CB3CD
        ' is True, and from txt3CAMembershipNo otherwise.
        If blnForm3CB3CD = True Then
            DITLogin.strAuditedAssPAN = frm3CB3CD.txtMembershipNo.Text
        Else
            DITLogin.strAuditedAssPAN = frm3CB3CD.txt3CAMembershipNo.Text
        End If
        DITLogin.strWebBrowser = "Chrome"
        DITLogin.strTask = "AddCA"
        DITLogin.FinancialDesktopLogin()
    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
    End Sub

    ''' <summary>
    ''' NavigationVariable is set to 2 before frmUploadReturn is shown.
    ''' </summary>
    Private Sub UploadFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UploadFormToolStripMenuItem.Click
        NavigationVariable = 2
        frmUploadReturn.Show()
        frmUploadReturn.BringToFront()
    End Sub

    ''' <summary>
    ''' Each click starts a new BackgroundWorker, so the login sequence runs off the UI thread. The
    ''' completion handler is empty, so nothing is reported back.
    ''' </summary>
    Private Sub ApproveFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApproveFormToolStripMenuItem.Click
        On Error Resume Next
        Dim bwDitLoginApproveForm As New BackgroundWorker
        AddHandler bwDitLoginApproveForm.DoWork, AddressOf bwDitLoginApproveForm_DoWork
        AddHandler bwDitLoginApproveForm.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwDitLoginApproveForm.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Repeats the login flow of AddCAToolStripMenuItem_Click, but each wait loop also exits when
    ''' the URL comes back empty. After reaching the dashboard it clicks the AIS element and then a
    ''' button in the panel that opens.
    ''' </summary>
    Private Sub bwDitLoginApproveForm_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        On Error Resume Next
        Dim DITLogin As New ElvaTec.clsLogin
        DITLogin.strPAN = strAssesseeUserID
        DITLogin.strPWD = strAssesseeUserPassword
        Dim link = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim z As New DriverforAutomation("Chrome")
        z.Navigate(link)
        Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        z.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        z.ClickById("panAdhaarUserId")
        z.PerformsendKeysById("panAdhaarUserId", strAssesseeUserID)
        z.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        While z.Url.Contains("password") = False
            If z.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While
        z.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        z.PerformsendKeysById("loginPasswordField", strAssesseeUserPassword)
        System.Threading.Thread.Sleep(1500)
        z.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        z.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
        System.Threading.Thread.Sleep(200)
        z.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
        While z.Url.Contains("dashboard") = False
            If z.GetContent("body").ToString.Contains("session is currently active") = True Then
                z.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If z.Url.Contains("welcomeScreen") = True Then
                z.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If z.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While

        ' Half-second pauses around the scroll give the dashboard time to settle before the AIS
        ' clicks look up their elements.
        System.Threading.Thread.Sleep(500)
        z.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(500)
        z.ClickByXpath("//*[@id='AIS']/span")
        System.Threading.Thread.Sleep(500)
        z.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div[2]/button/span")
    End Sub

    Private Sub UploadFormToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles UploadFormToolStripMenuItem1.Click
        frmUploadedReturnLIst.Show()
        frmUploadedReturnLIst.BringToFront()
    End Sub

    Private Sub SendMailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendMailToolStripMenuItem.Click
    End Sub

    Private Sub Form3CEBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Form3CEBToolStripMenuItem.Click
        strForm = "3CEB"
        frm3CEB.Show()
        frm3CEB.BringToFront()
    End Sub

    Private Sub TaxAuditGuidanceNoteToolStripMenuItem_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Reopens the financial-statement form that Load shows for codes other than 3CA and 3CB.
    ''' </summary>
    Private Sub FinancialDesktopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FinancialDesktopToolStripMenuItem.Click
        frmBalanceSheet_PL.Show()
        frmBalanceSheet_PL.BringToFront()
    End Sub

    ''' <summary>
    ''' Same shutdown as closing the main window.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
        End
    End Sub

    Private Sub AckToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AckToolStripMenuItem.Click
        frmReturnDetails.Show()
        frmReturnDetails.BringToFront()
    End Sub

    ''' <summary>
    ''' Same login flow and empty-URL exits as the approve handler, but run on the UI thread. It
    ''' ends on the dashboard scrolled to the top, with no further navigation.
    ''' </summary>
    Private Sub AssesseeLoginIEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AssesseeLoginIEToolStripMenuItem.Click
        On Error Resume Next
        Dim DITLogin As New ElvaTec.clsLogin
        DITLogin.strPAN = strAssesseeUserID
        DITLogin.strPWD = strAssesseeUserPassword
        Dim link = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim z As New DriverforAutomation("Chrome")
        z.Navigate(link)
        Application.DoEvents()
        z.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        z.ClickById("panAdhaarUserId")
        z.PerformsendKeysById("panAdhaarUserId", strAssesseeUserID)
        z.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        While z.Url.Contains("password") = False
            If z.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While
        z.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        z.PerformsendKeysById("loginPasswordField", strAssesseeUserPassword)
        System.Threading.Thread.Sleep(1500)
        z.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        z.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
        System.Threading.Thread.Sleep(200)
        z.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
        While z.Url.Contains("dashboard") = False
            If z.GetContent("body").ToString.Contains("session is currently active") = True Then
                z.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If z.Url.Contains("welcomeScreen") = True Then
                z.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If z.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While

        System.Threading.Thread.Sleep(100)
        z.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
    End Sub

    ''' <summary>
    ''' Starts the jar only if it is in the startup folder. Process.Start passes the file to
    ''' whatever program Windows associates with .jar.
    ''' </summary>
    Private Sub mnuDSCUtility_Click(sender As Object, e As EventArgs)
        If File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub

    Private Sub mnu29C_Click(sender As Object, e As EventArgs) Handles mnu29C.Click
        strForm = "29C"
        frm29C.Show()
        frm29C.BringToFront()
    End Sub

    Private Sub mnuMergeFile_Click(sender As Object, e As EventArgs) Handles mnuMergeFile.Click
        frmMerge.Show()
        frmMerge.BringToFront()
    End Sub

    ''' <summary>
    ''' Unlike mnu10B and mnu10BB, these newer form menus leave strForm unchanged.
    ''' </summary>
    Private Sub Form10NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Form10NewToolStripMenuItem.Click
        frm10BAY2023.Show()
        frm10BAY2023.BringToFront()
    End Sub

    Private Sub Form10BBAY202324OnwardsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Form10BBAY202324OnwardsToolStripMenuItem.Click
        frm10BBAY2023.Show()
        frm10BBAY2023.BringToFront()
    End Sub

    Private Sub FinancialStatementICAIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FinancialStatementICAIToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' The non-corporate and LLP statement menus each open their own form and leave strForm
    ''' untouched.
    ''' </summary>
    Private Sub NonCorporateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NonCorporateToolStripMenuItem.Click
        frmFinStateNCE.Show()
        frmFinStateNCE.BringToFront()
    End Sub

    Private Sub LLPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LLPToolStripMenuItem.Click
        frmFinStateLPP.Show()
        frmFinStateLPP.BringToFront()
    End Sub
End Class
