' Keeps a grid of assessees in step with the UpdateReturnStatus table and drives a web browser
' through the income-tax e-filing portal for each unfinished row. The grid columns are the check
' flag, the assessee number, the name, the PAN, the password, the group, and a remark or update
' time. LoadSaveDetails fills the grid from the table, falling back to loadAssesseeDetails, which
' seeds it from AssesseeInfo. btndelete_Click starts the background worker. Its DoWork logs in row
' by row, passes scraped page arrays to clsReturnFileDetails, writes a status or timestamp into
' column 6 and finishes by calling btnSave_Click. btnSave_Click writes the grid back, and
' sprDeleteAssesseeReport_Change recounts the checked rows.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Public Class frmDITLoginAssessee
    ''' <summary>
    ''' Count of rows whose column 0 is True, despite the Str prefix; it is reset to 0 and rebuilt
    ''' by the Change handler and by chkSelectALL before each label update.
    ''' </summary>
    Dim StrSelectedAssessee As Int32 = 0

    Private Sub frmDITLoginAssessee_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Column 4 holds the e-filing password, so it starts hidden; the hide/unhide menu later
        ' toggles it together with column 5.
        sprDeleteAssesseeReport_Sheet1.Columns(4).Visible = False
        MouseLeaveEvent(btndelete)
        MouseLeaveEvent(btnSave)
        TextBackColor(Panel1)
        TextBackColor(Panel2)
        ' The group combo must be bound first, because LoadSaveDetails reads cboGroup.Text to
        ' decide whether to filter by group.
        Call LoadGroupName()
        ' LoadSaveDetails is an Async Sub that returns at its first Await, so the next line runs
        ' before any rows have been filled.
        Call LoadSaveDetails()
        SetSpreadAlternatingRowColor(sprDeleteAssesseeReport_Sheet1)
    End Sub
    Private Sub LoadGroupName()
        ' DISTINCT lists each group once, and only groups already saved in UpdateReturnStatus
        ' appear; groups that exist only in AssesseeInfo are not offered.
        StrSql = "Select DISTINCT GroupName from UpdateReturnStatus"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        cboGroup.DataSource = dt
        cboGroup.DisplayMember = "GroupName"
    End Sub
    ''' <summary>
    ''' Filters the grid in place by hiding rows; rows past NonEmptyRowCount are never touched.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' Any error is logged and reported through ClsError, and Resume L0 then leaves the handler
        ' without retrying.
        On Error GoTo L1
        ' i is Int16, so the loops here can address at most 32767 rows.
        Dim i As Int16
        If txtSearch.Text <> "" Then
            For i = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                ' Column 1 (assessee number) must match the search text whole, ignoring case,
                ' while name and PAN match on any substring. Searching "abc" shows a row named
                ' "ABC Traders" but hides one whose number is "ABC1".
                If UCase(sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text) = UCase(txtSearch.Text) Or UCase(sprDeleteAssesseeReport_Sheet1.Cells(i, 2).Text).Contains(UCase(txtSearch.Text)) Or UCase(sprDeleteAssesseeReport_Sheet1.Cells(i, 3).Text).Contains(UCase(txtSearch.Text)) Then
                    sprDeleteAssesseeReport_Sheet1.Rows(i).Visible = True
                Else
                    sprDeleteAssesseeReport_Sheet1.Rows(i).Visible = False
                End If
            Next
        Else
            ' Clearing the search box makes every filled row visible again.
            For i = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                sprDeleteAssesseeReport_Sheet1.Rows(i).Visible = True
            Next
        End If
L0:     Exit Sub
L1:
        Call ClsError.LogError("frmDITLoginAssessee - txtSearch_TextChanged")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub btndelete_Click(sender As Object, e As EventArgs) Handles btndelete.Click

        ' Any error from the dialog or from starting the worker is discarded, so the click does
        ' nothing further.
        On Error Resume Next
        If ShowDialogMSG("Are you sure want to Update Return Details for All Assessee (from DIT).?") = System.Windows.Forms.DialogResult.No Then Exit Sub
        ' CancelAsync only raises a cancellation request. If the worker is still busy,
        ' RunWorkerAsync throws InvalidOperationException, which On Error Resume Next swallows, so
        ' the running pass carries on alone.
        If bgWorkReturnFileDtls.IsBusy Then bgWorkReturnFileDtls.CancelAsync()
        bgWorkReturnFileDtls.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread. It processes each eligible grid row in turn, going from
    ''' login to ITR status to filed forms. Control jumps to L1 to move to the next row and to L3 to
    ''' stop and save. Some Exit Sub paths leave without saving.
    ''' </summary>
    Private Sub bgWorkReturnFileDtls_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgWorkReturnFileDtls.DoWork
        Dim obj As New clsReturnFileDetails
        Dim wdManager As DriverforAutomation
        ' The browser comes from the DefaultWebBrowser key in the application settings. "FireFox"
        ' selects Firefox; "Chrome", any other value, or a missing key all fall back to Chrome.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim DefaultBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
            Select Case DefaultBrowser
                Case "Chrome"
                    wdManager = New DriverforAutomation("Chrome")
                Case "FireFox"
                    wdManager = New DriverforAutomation("FireFox")
                Case Else
                    wdManager = New DriverforAutomation("Chrome")
            End Select
        Else
            wdManager = New DriverforAutomation("Chrome")
        End If
        ' A row is processed when column 0 is False or column 6 is empty. A checked row whose
        ' remark reads "Invalid Password" is skipped. A checked row with an empty remark is
        ' processed again.
        For i As Int16 = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
            If sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = False Or sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "" Then
                ' The row is flagged and turned pink before login, so a login failure that jumps
                ' to L1 leaves it checked and pink with the message in column 6. Both eligibility
                ' tests then fail, so the next run skips it unless the remarks are cleared.
                sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = Color.LightPink
                ' The site root is loaded before the login route, with short sleeps so each page
                ' can start rendering.
                wdManager.Navigate("https://eportal.incometax.gov.in")
                Threading.Thread.Sleep(500)
                wdManager.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
                Threading.Thread.Sleep(500)
                Application.DoEvents()
                ' Blocks until the user-id field exists, using the limit of 30 passed to
                ' WaitForElementById.
                wdManager.WaitForElementById("panAdhaarUserId", 30)
                Threading.Thread.Sleep(100)
                wdManager.ClickById("panAdhaarUserId")
                Threading.Thread.Sleep(100)
                ' The PAN from column 3, trimmed and upper-cased, is typed as the user id.
                wdManager.PerformsendKeysById("panAdhaarUserId", UCase(sprDeleteAssesseeReport_Sheet1.Cells(i, 3).Text.Trim))
                Threading.Thread.Sleep(100)
                wdManager.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                ' Polls the page body for known rejection texts. On the first match the text is
                ' copied into column 6 and control jumps to L1 for the next row. Otherwise the
                ' loop keeps pumping messages until the URL contains "password", meaning the
                ' portal accepted the user id.
                Do
                    ' When DriverClose reports true, control goes to L3, which abandons the
                    ' remaining rows but still saves the grid.
                    If wdManager.DriverClose Then GoTo L3
                    If wdManager.GetContent("body").ToString().Contains("Error : Invalid User ID, Please Retry.") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Invalid User ID,Please Retry."
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("This is a Mandatory Field") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "This is a Mandatory Field"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Login using OTP") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Login using OTP"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("PAN does not exist") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "PAN does not exist"
                        GoTo L1

                    ElseIf wdManager.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "OTP on mobile number registered with Aadhaar"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Your e-filing account has been locked"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Your e-filing account has been deactivated"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Your e-filing account has been locked due to security reasons, to unlock your account") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Your e-filing account has been locked due to security reasons, to unlock your account"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Error : Your e-filing account has been locked/deactivated, Please contact e-filing helpdesk: 1800 103 0025 or 08046122000.") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Error : Your e-filing account has been locked/deactivated, Please contact e-filing helpdesk: 1800 103 0025 or 08046122000."
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Error : The PAN entered is inactive. Please contact your Assessing Officer to activate the PAN.") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Error : The PAN entered is inactive. Please contact your Assessing Officer to activate the PAN."
                        GoTo L1
                    Else
                        Application.DoEvents()
                    End If
                Loop Until wdManager.Url.Contains("password")
                ' Ticks the confirmation box on the password page, then types the password from
                ' column 4 and submits with Enter and a button click.
                wdManager.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
                Threading.Thread.Sleep(100)
                wdManager.PerformsendKeysById("loginPasswordField", sprDeleteAssesseeReport_Sheet1.Cells(i, 4).Text)
                Threading.Thread.Sleep(100)
                wdManager.SelectAndSendEnterkey("loginPasswordField")
                Threading.Thread.Sleep(100)
                wdManager.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button/span/span[1]")
                ' Waits for the dashboard. "Invalid Password" and "Request is not authenticated"
                ' are both recorded as "Invalid Password". An already-active-session pop-up is
                ' dismissed through its second button, and a welcome screen is skipped, before
                ' polling continues.
                Do
                    If wdManager.DriverClose Then GoTo L3
                    If wdManager.GetContent("body").ToString().Contains("Login using OTP") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Login using OTP"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Invalid Password") Or wdManager.GetContent("body").ToString().Contains("Request is not authenticated") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Invalid Password"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("Something seems to have gone wrong while") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "Something seems to have gone wrong while"
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("This is a Mandatory Field.") Then
                        sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = "This is a Mandatory Field."
                        GoTo L1
                    ElseIf wdManager.GetContent("body").ToString().Contains("session is currently active") Then
                        wdManager.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                    ElseIf wdManager.Url.Contains("welcomeScreen") Then
                        wdManager.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                    End If
                    Application.DoEvents()
                Loop Until wdManager.Url.Contains("dashboard")
                ' The dashboard shows "Loading" while fetching data, and clicks made before that
                ' text disappears could hit elements that are not yet there.
                Do While wdManager.GetContent("body").ToString().Contains("Loading")
                    If wdManager.DriverClose Then GoTo L3
                    Application.DoEvents()
                Loop
                ' Login succeeded, so the row turns green. Its remark is still empty here and is
                ' filled with a timestamp only after the filed-forms step.
                sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = Color.LightGreen
                Threading.Thread.Sleep(1000)
                ' Scrolls to the top so the e-File menu in the toolbar can be clicked.
                wdManager.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                Threading.Thread.Sleep(500)
                wdManager.ClickByXpath("//*[@id='e-File']/span")
                Threading.Thread.Sleep(500)
                wdManager.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                Threading.Thread.Sleep(500)
                wdManager.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                Threading.Thread.Sleep(500)
                ' The menu offers a different item when the page mentions "Company", so the
                ' ITR-status entry sits at span[3] instead of span[2].
                If wdManager.GetContent("Body").ToString().Contains("Company") Then
                    wdManager.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button")
                Else
                    wdManager.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")
                End If
                Application.DoEvents()
                Threading.Thread.Sleep(500)
                Do
                    ' From here on, a closed driver or an empty URL exits the whole Sub. Unlike
                    ' the GoTo L3 used during login, this skips the save, so results of this pass
                    ' stay only in the grid.
                    If wdManager.DriverClose Then Exit Sub
                    If wdManager.Url = "" Then Exit Sub
                    Application.DoEvents()
                Loop Until wdManager.Url.Contains("itrStatus")
                Do While wdManager.GetContent("body").ToString().Contains("Loading")
                    If wdManager.Url = "" Then Exit Sub
                    Application.DoEvents()
                    If wdManager.DriverClose Then Exit Sub
                Loop
                Threading.Thread.Sleep(700)
                ' Opens the status drop-down, picks its third option, then presses the search
                ' button through both a relative and an absolute XPath.
                wdManager.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select/div/div[2]/div/svg")
                Threading.Thread.Sleep(700)
                wdManager.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[3]/span")
                wdManager.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[7]/div[2]/button")
                wdManager.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[7]/div[2]/button")
                Threading.Thread.Sleep(800)
                ' The dashboard content is scraped into an array and handed with the assessee
                ' number from column 1 to clsReturnFileDetails, which stores the return-filing
                ' details.
                Dim arr = wdManager.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
                Dim objReturnFileDetails As New clsReturnFileDetails
                objReturnFileDetails.PopulateReturnFileDtlsAllAssessee(arr, sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text)
                wdManager.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                Threading.Thread.Sleep(200)
                Threading.Thread.Sleep(200)
                ' Navigates through the e-File menu to the list of filed forms and waits until the
                ' URL contains "viewFiledForms".
                wdManager.ClickByXpath("//*[@id='e-File']/span")
                Threading.Thread.Sleep(500)
                wdManager.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                Threading.Thread.Sleep(500)
                wdManager.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")
                Threading.Thread.Sleep(500)
                wdManager.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                Threading.Thread.Sleep(500)
                wdManager.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")
                Do
                    If wdManager.DriverClose Then Exit Sub
                Loop Until wdManager.Url.Contains("viewFiledForms")
                Do While wdManager.GetContent("body").ToString().Contains("Loading")
                    If wdManager.Url = "" Then Exit Sub
                    Application.DoEvents()
                    If wdManager.DriverClose Then Exit Sub
                Loop
                Threading.Thread.Sleep(1000)
                ' Searches the filed forms for each form name in turn: 3CA, 3CB, 10B, 29B, 10BB,
                ' 29C, 3CEB and 10BD. The first name for which nomatchfound is False jumps to L2.
                ' Otherwise backspaces erase the term before the next one is typed.
                wdManager.PerformsendKeysById("searchFiledForm", "3CA")
                wdManager.EnterKeyFire("searchFiledForm")
                If wdManager.nomatchfound = True Then
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                Else
                    If wdManager.nomatchfound = False Then
                        GoTo L2
                    End If
                End If
                wdManager.PerformsendKeysById("searchFiledForm", "3CB")
                wdManager.EnterKeyFire("searchFiledForm")
                If wdManager.nomatchfound = True Then
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                Else
                    If wdManager.nomatchfound = False Then
                        GoTo L2
                    End If
                End If

                wdManager.PerformsendKeysById("searchFiledForm", "10B")
                wdManager.EnterKeyFire("searchFiledForm")
                If wdManager.nomatchfound = True Then
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                Else
                    If wdManager.nomatchfound = False Then
                        GoTo L2
                    End If
                End If

                wdManager.PerformsendKeysById("searchFiledForm", "29B")
                wdManager.EnterKeyFire("searchFiledForm")
                If wdManager.nomatchfound = True Then
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                Else
                    If wdManager.nomatchfound = False Then
                        GoTo L2
                    End If
                End If
                ' 10BB has four characters, so four backspaces follow it instead of the three used
                ' after the three-character names.
                wdManager.PerformsendKeysById("searchFiledForm", "10BB")
                wdManager.EnterKeyFire("searchFiledForm")
                If wdManager.nomatchfound = True Then
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                Else
                    If wdManager.nomatchfound = False Then
                        GoTo L2
                    End If
                End If
                wdManager.PerformsendKeysById("searchFiledForm", "29C")
                wdManager.EnterKeyFire("searchFiledForm")
                If wdManager.nomatchfound = True Then
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                Else
                    If wdManager.nomatchfound = False Then
                        GoTo L2
                    End If
                End If
                wdManager.PerformsendKeysById("searchFiledForm", "3CEB")
                wdManager.EnterKeyFire("searchFiledForm")
                If wdManager.nomatchfound = True Then
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                    wdManager.BackspaceKeyFire("searchFiledForm")
                Else
                    If wdManager.nomatchfound = False Then
                        GoTo L2
                    End If
                End If
                wdManager.PerformsendKeysById("searchFiledForm", "10BD")
                wdManager.EnterKeyFire("searchFiledForm")
                ' The last name falls through to L2 whether or not it matched; a miss only adds a
                ' 500 ms pause.
                If wdManager.nomatchfound = False Then

                Else
                    Threading.Thread.Sleep(500)
                End If
' Reached after the first matching form name or after all names have been tried. It opens the form
' card, waits for loading, scrolls down and sets the paginator and the filter drop-down to their
' fourth options before scraping.
L2:
                Threading.Thread.Sleep(1500)
                wdManager.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div[1]/mat-card/mat-card-content/div[3]/div[2]")
                Do While wdManager.GetContent("body").ToString().Contains("Loading")
                    If wdManager.Url = "" Then Exit Sub
                    Application.DoEvents()
                    If wdManager.DriverClose Then Exit Sub
                Loop
                Threading.Thread.Sleep(300)
                wdManager.PerformScript("window.scrollBy(0,1500)")
                Threading.Thread.Sleep(100)
                wdManager.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/div[2]/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div/mat-select/div")
                Threading.Thread.Sleep(300)
                wdManager.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
                Threading.Thread.Sleep(300)
                wdManager.ClickByXpath("//*[@id='marginBottom24']/mat-card-content/div[3]/div[2]/span")
                Threading.Thread.Sleep(400)
                wdManager.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
                Threading.Thread.Sleep(100)
                wdManager.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
                Threading.Thread.Sleep(300)
                Application.DoEvents()
                ' Column 6 gets the current time in the local culture's format. LoadSaveDetails
                ' later accepts it through IsDate, and the Change handler shows it when it
                ' contains "/".
                sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = Date.Now.ToString
                Dim arr1 = wdManager.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
                Dim objReturnFileDetails1 As New clsReturnFileDetails
                ' The scraped filed-forms page is passed with the assessee number to
                ' clsReturnFileDetails for the audit-report details.
                objReturnFileDetails1.PopulateAuditReportFileDtlsAllAssessee(arr1, sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text)
                wdManager.DriverClose()
            End If
' Target of every per-row failure jump, so processing resumes with the next grid row.
L1:
        Next
' Reached after the loop ends or when the driver closes during login. It returns the browser to
' the portal home and saves the grid, including remarks and timestamps, through btnSave_Click.
L3:
        wdManager.Navigate("https://eportal.incometax.gov.in")
        btnSave_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Chooses between updating and inserting by comparing the table's row count with the grid's
    ''' filled rows. With 50 stored rows and 45 grid rows, 45 UPDATEs keyed on AssesseeNo are run.
    ''' With 40 stored rows and 45 grid rows, only grid rows 40 to 44 are appended and none are
    ''' updated.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim lngNewRow As Int16
        lngNewRow = sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount
        StrSql = "Select * from UpdateReturnStatus"
        Dim dRow As DataRow
        Dim dt As DataTable = Connect.GetTable(StrSql)
        If dt.Rows.Count >= lngNewRow Then
            For i As Int16 = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                ' The check flag is stored as the text "True" or "False", which LoadSaveDetails
                ' compares against "True". The text fields pass through MySqlHelper.EscapeString
                ' before being joined into the statement.
                StrSql = "Update UpdateReturnStatus set CheckSatus = '" + IIf(sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True, "True", "False") + _
                    "',Name = '" + MySqlHelper.EscapeString(sprDeleteAssesseeReport_Sheet1.Cells(i, 2).Text) + _
                    "',PAN = '" + MySqlHelper.EscapeString(sprDeleteAssesseeReport_Sheet1.Cells(i, 3).Text) + _
                    "',PWD = '" + MySqlHelper.EscapeString(sprDeleteAssesseeReport_Sheet1.Cells(i, 4).Text) + _
                    "',GroupName = '" + MySqlHelper.EscapeString(sprDeleteAssesseeReport_Sheet1.Cells(i, 5).Text) + _
                    "',UpdateDate = '" + MySqlHelper.EscapeString(sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text) + _
                    "' where AssesseeNo = '" + MySqlHelper.EscapeString(sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text) + "'"
                Call Connect.RunSql(StrSql)
            Next
        Else
            lngNewRow = dt.Rows.Count
            ' Starts at the table's row count, assuming earlier grid rows already exist in the
            ' table; new rows from loadAssesseeDetails or AddAssessee sit after them.
            For i As Int16 = lngNewRow To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                dRow = dt.NewRow()
                dRow("CheckSatus") = IIf(sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True, "True", "False")
                dRow("AssesseeNo") = sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text
                dRow("Name") = sprDeleteAssesseeReport_Sheet1.Cells(i, 2).Text
                dRow("PAN") = sprDeleteAssesseeReport_Sheet1.Cells(i, 3).Text
                dRow("PWD") = sprDeleteAssesseeReport_Sheet1.Cells(i, 4).Text
                dRow("GroupName") = sprDeleteAssesseeReport_Sheet1.Cells(i, 5).Text
                dRow("UpdateDate") = sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text
                dt.Rows.Add(dRow)
            Next
            ' StrSql still holds the Select * assigned above, because only the other branch
            ' reassigns it. UpdateDataSet therefore receives that query together with the table
            ' containing the added rows.
            Connect.UpdateDataSet(StrSql, dt)
        End If
        dt.Clear()
        Call ShowMessage("Data Saved Successfully.")
        ' Recounts the selection and refreshes both labels after saving.
        sprDeleteAssesseeReport_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Checks every filled row and turns it green, or unchecks every row and turns it pink. Because
    ''' the counter was just reset to 0, unchecking shows a count of 0.
    ''' </summary>
    Private Sub chkSelectALL_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectALL.CheckedChanged
        StrSelectedAssessee = 0
        For i As Int32 = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
            If chkSelectALL.Checked = True Then
                lblmsg.Text = "Total Selected Assessee : " & sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount.ToString
                sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = Color.LightGreen
            Else
                lblmsg.Text = "Total Selected Assessee : " & StrSelectedAssessee.ToString
                sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = False
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = Color.LightPink
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the checked count on every cell change. Checked rows turn green, but unchecked rows
    ''' keep their current colour. With 3 of 10 rows checked, the label reads "Total Selected
    ''' Assessee : 3/10".
    ''' </summary>
    Private Sub sprDeleteAssesseeReport_Change(sender As Object, e As ChangeEventArgs) Handles sprDeleteAssesseeReport.Change
        StrSelectedAssessee = 0
        For i As Int16 = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
            If sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True Then
                StrSelectedAssessee = StrSelectedAssessee + 1
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = Color.LightGreen
            End If
            Application.DoEvents()
            ' Each row whose remark contains "/" overwrites the label, so it ends up showing the
            ' last such row in grid order.
            If sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text.Contains("/") Then
                lblUpdateMsg.Text = "Updated on -" & sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text
            End If
        Next
        lblmsg.Text = "Total Selected Assessee : " & StrSelectedAssessee.ToString & "/" & sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount.ToString
    End Sub

    ''' <summary>
    ''' The DELETE statement runs through GetTable and the grid is left as it is. Only a Yes answer
    ''' refills the grid from AssesseeInfo, writing rows from index 0.
    ''' </summary>
    Private Sub DeleteAllDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllDataToolStripMenuItem.Click
        StrSql = "Delete from UpdateReturnStatus "
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Call ShowMessage("Data Deleted Successfully.")
        If ShowDialogMSG("Do you want to fill data from Assessee Index") = Windows.Forms.DialogResult.Yes Then
            loadAssesseeDetails()
        End If
    End Sub

    Private Sub sprDeleteAssesseeReport_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeleteAssesseeReport.MouseDown
        ' Records which spread was clicked last so the context-menu row deletion acts on it.
        activeSpread = sprDeleteAssesseeReport
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowToolStripMenuItem.Click
        DeleteRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Password and group columns are toggled together. If either one is visible both are hidden,
    ''' otherwise both are shown.
    ''' </summary>
    Private Sub HideUndidePwdToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideUndidePwdToolStripMenuItem.Click
        If sprDeleteAssesseeReport_Sheet1.Columns(4).Visible = True Or sprDeleteAssesseeReport_Sheet1.Columns(5).Visible = True Then
            sprDeleteAssesseeReport_Sheet1.Columns(4).Visible = False
            sprDeleteAssesseeReport_Sheet1.Columns(5).Visible = False
        Else
            sprDeleteAssesseeReport_Sheet1.Columns(4).Visible = True
            sprDeleteAssesseeReport_Sheet1.Columns(5).Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Emptying column 6 makes every row eligible again for the background pass, since an empty
    ''' remark alone qualifies a row.
    ''' </summary>
    Private Sub DeteteRemarksToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeteteRemarksToolStripMenuItem.Click
        If ShowDialogMSG("Do you want to delete all remarks ?") = DialogResult.Yes Then
            For i As Int16 = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                sprDeleteAssesseeReport_Sheet1.Cells(i, 6).Text = ""
            Next
        End If
    End Sub

    Private Sub sprDeleteAssesseeReport_AutoFilteredColumn(sender As Object, e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprDeleteAssesseeReport.AutoFilteredColumn

    End Sub

    ''' <summary>
    ''' Reloads the grid for whatever group is currently in the combo.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        LoadSaveDetails()
    End Sub

    ''' <summary>
    ''' Appends active AssesseeInfo entries that have a PAN and password and are missing from
    ''' UpdateReturnStatus. They are added unchecked after the last filled grid row. They reach the
    ''' table only on save, where a grid longer than the table sends them through the insert branch.
    ''' </summary>
    Private Sub AddAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddAssesseeToolStripMenuItem.Click
        If ShowDialogMSG("Do you want to add the assessees that are not in this list?") = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        StrSql = "SELECT AssesseeNo,
       AssesseeName,
       PAN,
       eFilePwd,
       Assessee_Group,
       HideStatus
FROM AssesseeInfo
WHERE PAN <> ''
  AND eFilePwd <> ''
  AND HideStatus IS NULL
  AND AssesseeNo NOT IN (
        SELECT AssesseeNo
        FROM UpdateReturnStatus
      )
ORDER BY AssesseeNo;"

        Dim dNewTable = Connect.GetTable(StrSql)

        Dim lngNewRow As Int16 = sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount

        For Each objRow In dNewTable.Rows
            ' Keeps one spare row at the end. With RowCount 10, writing index 9 first raises
            ' RowCount to 11.
            If (lngNewRow >= sprDeleteAssesseeReport_Sheet1.RowCount - 1) Then
                sprDeleteAssesseeReport_Sheet1.RowCount += 1
            End If

            sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 0).Value = False
            sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 1).Text = Convert.ToString(objRow("AssesseeNo"))
            sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 2).Text = Convert.ToString(objRow("AssesseeName"))
            sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 3).Text = Convert.ToString(objRow("PAN"))
            sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 4).Text = Convert.ToString(objRow("eFilePwd"))
            sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 5).Text = Convert.ToString(objRow("Assessee_Group"))

            sprDeleteAssesseeReport_Sheet1.Rows(lngNewRow).BackColor = Color.White

            Application.DoEvents()
            lblmsg.Text = "Load Assessee : " & (lngNewRow + 1).ToString
            lngNewRow += 1
        Next

        ShowMessage("New Assessee Added Successfully.")
    End Sub

    ''' <summary>
    ''' Await Task.Delay(500) hands control back to the caller, so the grid fills about half a
    ''' second later. With a group chosen, the grid is cleared and filtered by that group. Without
    ''' one, all rows are loaded from index 0 over the existing cells without clearing first.
    ''' </summary>
    Private Async Sub LoadSaveDetails()
        Await Task.Delay(500)
        If cboGroup.Text.Trim <> "" Then
            sprDeleteAssesseeReport_Sheet1.ClearRange(0, 0, sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount, sprDeleteAssesseeReport_Sheet1.ColumnCount, True)
            StrSql = "Select * from UpdateReturnStatus where GroupName='" & MySqlHelper.EscapeString(cboGroup.Text.Trim) & "' order by AssesseeNo"
        Else
            StrSql = "Select * from UpdateReturnStatus order by AssesseeNo"
        End If
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim lngNewRow As Integer = 0
        Dim strLastUpdateDate As String = ""
        If dt.Rows.Count > 0 Then
            For Each objrow As DataRow In dt.Rows
                If lngNewRow >= sprDeleteAssesseeReport_Sheet1.RowCount - 1 Then
                    sprDeleteAssesseeReport_Sheet1.RowCount += 1
                End If
                ' The stored text is compared with "True", so any other value loads as unchecked.
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 0).Value = If(objrow("CheckSatus") = "True", True, False)
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 1).Text = Convert.ToString(objrow("AssesseeNo"))
                ' Apostrophes are stripped from names when they are loaded into the grid.
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 2).Text = Convert.ToString(objrow("Name").ToString.Replace("'", ""))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 3).Text = Convert.ToString(objrow("PAN"))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 4).Text = Convert.ToString(objrow("PWD"))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 5).Text = Convert.ToString(objrow("GroupName"))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 6).Text = Convert.ToString(objrow("UpdateDate"))
                strLastUpdateDate = sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 6).Text
                ' A row turns green only when it is checked and its remark parses as a date. A
                ' checked row holding an error message such as "Invalid Password" stays pink.
                If sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 0).Value = True And IsDate(strLastUpdateDate) Then
                    sprDeleteAssesseeReport_Sheet1.Rows(lngNewRow).BackColor = Color.LightGreen
                    strLastUpdateDate = sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 6).Text
                Else
                    sprDeleteAssesseeReport_Sheet1.Rows(lngNewRow).BackColor = Color.LightPink
                End If
                Application.DoEvents()
                ' strLastUpdateDate is set from every row, so the label ends on the last row's
                ' column 6 even when that is an error text.
                lblUpdateMsg.Text = "Updated on -" & strLastUpdateDate
                lblmsg.Text = "Total Assessee : " & (lngNewRow + 1).ToString & " / " & dt.Rows.Count.ToString
                lngNewRow = lngNewRow + 1
            Next
        Else
            ' An empty result for the chosen filter seeds the grid from AssesseeInfo instead.
            Call loadAssesseeDetails()
        End If

    End Sub
    ''' <summary>
    ''' Fills the grid from AssesseeInfo with every row unchecked and white; nothing reaches
    ''' UpdateReturnStatus until the user saves. When no assessee qualifies, the grid is reset to 10
    ''' empty rows. The completion message appears in both cases.
    ''' </summary>
    Private Async Sub loadAssesseeDetails()
        Await Task.Delay(500)
        StrSql = "select AssesseeNo,AssesseeName,PAN,eFilePwd,Assessee_Group,HideStatus from AssesseeInfo where PAN <>'' and eFilePwd <>'' and HideStatus Is null order by AssesseeNo "
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim lngNewRow As Integer = 0
        If dt.Rows.Count > 0 Then
            For Each objrow As DataRow In dt.Rows
                If lngNewRow >= sprDeleteAssesseeReport_Sheet1.RowCount - 1 Then
                    sprDeleteAssesseeReport_Sheet1.RowCount += 1
                End If
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 0).Value = False
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 1).Text = Convert.ToString(objrow("AssesseeNo"))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 2).Text = Convert.ToString(objrow("AssesseeName"))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 3).Text = Convert.ToString(objrow("PAN"))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 4).Text = Convert.ToString(objrow("eFilePwd"))
                sprDeleteAssesseeReport_Sheet1.Cells(lngNewRow, 5).Text = Convert.ToString(objrow("Assessee_Group"))
                sprDeleteAssesseeReport_Sheet1.Rows(lngNewRow).BackColor = System.Drawing.Color.White
                Application.DoEvents()
                lblmsg.Text = "Load Assessee : " & (lngNewRow + 1).ToString & " / " & dt.Rows.Count.ToString
                lngNewRow = lngNewRow + 1
            Next
        Else
            sprDeleteAssesseeReport_Sheet1.RowCount = 0
            sprDeleteAssesseeReport_Sheet1.RowCount = 10
        End If
        Call ShowMessage("Data Loaded Successfully from Assessee Index")
    End Sub

End Class
