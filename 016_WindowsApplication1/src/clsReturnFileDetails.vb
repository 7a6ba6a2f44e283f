' Automates the income tax e-filing portal through a DriverforAutomation browser. It reads
' filed-return status, PAN–Aadhaar link status and return acknowledgements, and moves the results
' into the assessee grids and the ReturnInfo and AuditReportInfo tables. The batch methods read
' assessees from the database, resume after a checkpoint kept in the application settings, log in
' with each stored PAN and password, and read the ITR status page as one newline-separated string.
' That text goes to PopulateReturnFileDtls, which fills the return grid for SaveReturnDetails, or
' to PopulateReturnFileDtlsAllAssessee, which saves each assessment-year block through
' SaveReturnDetailsAll. SaveAcknowledgment downloads an acknowledgement PDF, and fswAck_Created,
' fired by the watcher or called directly, moves it to the shared folder under a name built from
' blnR and FileNo.
Imports RestSharp.Extensions
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading
Public Class clsReturnFileDetails
    ''' <summary>
    ''' SaveAcknowledgment points this watcher at the Download folder under the startup path and
    ''' adds fswAck_Created as its Created handler, so a newly downloaded acknowledgement starts the
    ''' move into the shared folder.
    ''' </summary>
    Public fswAck As New FileSystemWatcher
    ''' <summary>
    ''' Appended to the acknowledgement file name in fswAck_Created. The name is trimmed before the
    ''' extension is added, so an empty value leaves just the assessee number and the assessment
    ''' year.
    ''' </summary>
    Public FileNo As String
    ''' <summary>
    ''' True when the acknowledgement being fetched belongs to a revised return. SaveAcknowledgment
    ''' sets it, and fswAck_Created reads it to pick the ' Revised' file name and the label to
    ''' update.
    ''' </summary>
    Public blnR As Boolean
    ''' <summary>
    ''' Works through assessees in AssesseeNo order after the ListUpdateUpto checkpoint. For each
    ''' one it logs in with the stored PAN and password, opens the ITR status page, reads its text
    ''' and saves every assessment-year block through PopulateReturnFileDtlsAllAssessee. Each
    ''' handled row ends with GoTo Nextval, which lies after the loop, so one call handles at most
    ''' one assessee and then closes the browser. The checkpoint is saved before the login, so the
    ''' next call moves on to the following assessee.
    ''' </summary>
    Public Sub ReturnFileDetailsAll18Aug2018(strAssNo As String)
        ' Any statement that throws is skipped and execution continues with the next statement, so
        ' a missing page element or a failed setting lookup does not stop the run.
        On Error Resume Next
        Dim intCurAss As Long = intAssesseeNo
        Dim intFileNo As Integer = 1, arr
        Dim blnFullList As Boolean
        Dim intLastUpdatedAssessee As Long
        ' blnFullList is a local that is never assigned, so only the presence of the
        ' ListUpdateUpto setting decides whether the checkpoint is loaded. Without that setting
        ' the run starts from 0.
        If dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length > 0 And blnFullList = False Then
            intLastUpdatedAssessee = CLng(dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0).Item("KeyValue"))
        End If

        Dim drv As DriverforAutomation

        ' The DefaultWebBrowser setting picks the driver. 'FireFox' gets that driver, and any
        ' other value, or no setting at all, falls back to 'Chrome'.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim strWebBrowser As String = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
            Select Case strWebBrowser
                Case "Chrome"
                    drv = New DriverforAutomation("Chrome")
                Case "FireFox"
                    drv = New DriverforAutomation("FireFox")
                Case Else
                    drv = New DriverforAutomation("Chrome")
            End Select
        Else
            drv = New DriverforAutomation("Chrome")
        End If

        ' A non-empty strAssNo limits the query to those assessees that have an IncomeHeads row
        ' for the shared strAY, and it resets the checkpoint to 0 so every listed assessee
        ' qualifies. Everything except digits and commas is stripped first, so ' 12, 15a' becomes
        ' '12,15'.
        If strAssNo <> "" Then
            StrSql = "select A.AssesseeNo,A.PAN,A.eFilePwd from AssesseeInfo as A,IncomeHeads as I where A.PAN<>'' AND A.eFilePwd<>'' and I.AY='" & strAY.ToString & "'AND A.AssesseeNo=I.AssesseeNo and A.AssesseeNo in (" & Regex.Replace(strAssNo, "[^0-9,]", "") & ") ORDER BY AssesseeNo"
            intLastUpdatedAssessee = 0
        Else
            ' Without a list, every assessee that has both a PAN and an e-filing password is
            ' taken. The rows are sorted by AssesseeNo so the checkpoint comparison below can skip
            ' the earlier ones.
            StrSql = "select AssesseeNo,PAN,eFilePwd from AssesseeInfo where PAN<>'' AND eFilePwd<>'' ORDER BY AssesseeNo"
        End If

        Dim strEServicesURL = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        Dim dtEricNo As DataTable = GetTable(StrSql)
        If dtEricNo.Rows.Count > 0 Then
            ' A checkpoint at or past the highest AssesseeNo returned means every row has been
            ' handled. For example, a checkpoint of 120 with a maximum of 120 asks the user: Yes
            ' restarts from 0, and No returns at once.
            If intLastUpdatedAssessee >= dtEricNo.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee Information Checked Successfully. Do you want to check again..") = Windows.Forms.DialogResult.Yes Then
                    intLastUpdatedAssessee = 0
                Else
                    Exit Sub
                End If
            End If

            For iR As Integer = 0 To dtEricNo.Rows.Count - 1
                ' A HideStatus of 1 jumps to Nextval, which closes the browser and ends the method
                ' rather than moving on to the next row.
                If Val(dtEricNo.Rows(iR).Item("HideStatus").ToString) = 1 Then
                    GoTo Nextval
                End If
                ' Rows at or below the checkpoint are passed over. The first row above it becomes
                ' the new checkpoint: with a checkpoint of 40 and rows 38, 41 and 45, row 41 is
                ' taken.
                If Val(dtEricNo.Rows(iR).Item("AssesseeNo").ToString) > intLastUpdatedAssessee Then
                    intLastUpdatedAssessee = dtEricNo.Rows(iR).Item("AssesseeNo").ToString
                    WorkDoneTriggered("Return Details", intLastUpdatedAssessee, strAY)
                    ' The checkpoint is stored only for full-list runs, and before the login. A
                    ' skipped or failed login therefore still moves the next run past this
                    ' assessee.
                    If strAssNo = "" Then
                        AddUpdateApplicationSetting("ListUpdateUpto", intLastUpdatedAssessee.ToString)
                    End If
                    Thread.Sleep(600)
                    drv.Navigate(strEServicesURL)
                    ' A logout confirmation left over from an earlier session is confirmed, and
                    ' the code then waits for the URL to leave the session-expired page and
                    ' reloads the login page. This repeats until the prompt no longer appears.
                    While drv.GetContent("body").ToString().Contains("Are you sure you want to Logout?")
                        Thread.Sleep(500)
                        drv.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                        ' Busy-waits, with no pause and no exit, while the URL contains
                        ' sessionExpire.
                        While drv.Url.Contains("sessionExpire")
                        End While
                        Thread.Sleep(400)
                        drv.Navigate(strEServicesURL)
                    End While
                    Application.DoEvents()
                    Thread.Sleep(500)
                    ' Types the row's PAN into the user-id field and presses the continue button
                    ' that leads to the password step.
                    drv.PerformsendKeysById("panAdhaarUserId", dtEricNo.Rows(iR).Item("PAN").ToString)
                    drv.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                    ' Polls until the URL reaches the password step. Any of the listed messages
                    ' (OTP-only login, unknown PAN, locked or deactivated account) jumps to
                    ' Nextval and ends the run. A closed driver or an empty URL returns straight
                    ' away, without passing through Nextval.
                    Do
                        If drv.DriverClose Then Exit Sub
                        If drv.GetContent("body").ToString().Contains("Login using OTP") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("PAN does not exist") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("Your e-filing account has been locked due to security reasons, to unlock your account") Then GoTo Nextval
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until drv.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/login/password")
                    Thread.Sleep(500)
                    ' Clicks the checkbox inside passwordCheckBox, types the stored password,
                    ' sends Enter in the field and then clicks the login button. The fixed sleeps
                    ' between these steps give the page time to react to each one.
                    drv.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
                    Thread.Sleep(500)
                    drv.PerformsendKeysById("loginPasswordField", dtEricNo.Rows(iR).Item("eFilePwd").ToString)
                    Thread.Sleep(1500)
                    drv.SelectAndSendEnterkey("loginPasswordField")
                    Thread.Sleep(100)
                    drv.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")

                    ' Waits for a dashboard URL. An active-session prompt is answered with its
                    ' second button, and a welcome screen is dismissed with its first button. An
                    ' empty URL ends the method.
                    While Not (drv.Url.Contains("dashboard"))
                        If drv.GetContent("body").ToString().Contains("session is currently active") Then
                            drv.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                        End If
                        If drv.Url.Contains("welcomeScreen") Then
                            drv.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                        End If
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    End While
                    Thread.Sleep(500)
                    ' Scrolls back to the top of the page, then opens the first navigation menu
                    ' and clicks its first item, with half-second pauses between the clicks.
                    drv.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

                    Thread.Sleep(500)
                    drv.PerformLinkByCssSelector("#navBar-\ 1")
                    Thread.Sleep(500)
                    drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Thread.Sleep(500)
                    ' Busy-waits for the dashboard route and then for the 'Loading' text to
                    ' disappear. A closed driver or an empty URL ends the method.
                    Do
                        If drv.DriverClose Then Exit Sub
                        Application.DoEvents()

                    Loop Until drv.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")
                    While drv.GetContent("body").ToString().Contains("Loading")
                        If drv.DriverClose Then Exit Sub
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    End While
                    Thread.Sleep(100)
                    ' The menu entry depends on the status held in the first row of dtAssessee,
                    ' not on the row being processed. A status containing 'Company' clicks the
                    ' third entry, while 'AOP(Trust)' and every other status click the second.
                    If dtAssessee.Rows(0).Item("status").ToString.Contains("Company") Then
                        drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
                    Else
                        If dtAssessee.Rows(0).Item("status").ToString.Contains("AOP(Trust)") Then
                            drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
                        Else
                            drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
                        End If
                    End If
                    Application.DoEvents()
                    ' Waits for the itrStatus route, opens the filter drop-down and picks its
                    ' fourth option before the page text is read.
                    Do
                        If drv.DriverClose Then Exit Sub
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until drv.Url.Contains("itrStatus")
                    Thread.Sleep(700)
                    drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                    Thread.Sleep(500)
                    drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                    Thread.Sleep(500)
                    ' The whole dashboard text is read as one newline-separated string. A fresh
                    ' instance parses it and writes each assessment-year block under this row's
                    ' AssesseeNo.
                    arr = drv.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
                    Dim cRet As New clsReturnFileDetails
                    cRet.PopulateReturnFileDtlsAllAssessee(arr, dtEricNo.Rows(iR).Item("AssesseeNo").ToString)
                    Thread.Sleep(500)
                    drv.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                    Application.DoEvents()
                    Thread.Sleep(500)
                    ' Opens the header menu and clicks its third button. The code then waits for
                    ' the URL to pass sessionExpire and then foportal; these loops have no pause
                    ' and end early only if the driver closes.
                    drv.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span/span[1]/span[1]")
                    Thread.Sleep(500)
                    drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
                    Thread.Sleep(500)
                    Do
                        If drv.DriverClose Then Exit Sub
                    Loop Until drv.Url.Contains("sessionExpire")
                    Do
                        If drv.DriverClose Then Exit Sub
                    Loop Until drv.Url.Contains("foportal")
                    ' Ends the run after a single assessee; the next call resumes after the
                    ' checkpoint saved above.
                    GoTo Nextval
                End If
            Next iR
' Reached when the loop runs out of rows without any jump, so the method returns here and the
' driver calls at Nextval do not run on this path.
s:          Exit Sub
        End If
' Every jump lands here, and so does a query that returned no rows. The driver is disposed and the
' browser quit.
Nextval:    drv.DisposeForDriver()
        drv.QuitForDriver()
    End Sub

    ''' <summary>
    ''' Runs the same checkpointed, one-assessee-per-call batch as the first batch method, with a
    ''' different login sequence. The password step also stops on invalid-password, error and
    ''' mandatory-field messages, and the menu entry is chosen from the page text. The scraped
    ''' status is saved only if the assessee open in the program has not changed during the run. The
    ''' cleanup at Nextval only disposes the driver.
    ''' </summary>
    Public Sub ReturnFileDetailsAll(strAssNo As String)
        On Error Resume Next
        ' Records which assessee was open at the start. The scraped result is saved only if
        ' intAssesseeNo still equals this value once the page has been read.
        Dim intCurAss As Long = intAssesseeNo
        Dim intFileNo As Integer = 1, arr
        Dim blnFullList As Boolean
        Dim intLastUpdatedAssessee As Long
        ' blnFullList is never assigned here either, so the checkpoint is loaded whenever the
        ' ListUpdateUpto setting exists.
        If dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length > 0 And blnFullList = False Then
            intLastUpdatedAssessee = CLng(dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0).Item("KeyValue"))
        End If

        Dim drv As DriverforAutomation

        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim strWebBrowser As String = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
            Select Case strWebBrowser
                Case "Chrome"
                    drv = New DriverforAutomation("Chrome")
                Case "FireFox"
                    drv = New DriverforAutomation("FireFox")
                Case Else
                    drv = New DriverforAutomation("Chrome")
            End Select
        Else
            drv = New DriverforAutomation("Chrome")
        End If

        ' A list in strAssNo is filtered down to digits and commas, restricted to the current
        ' strAY, and resets the checkpoint to 0. Without a list, every assessee with a PAN and a
        ' password is taken in AssesseeNo order.
        If strAssNo <> "" Then
            StrSql = "select A.AssesseeNo,A.PAN,A.eFilePwd from AssesseeInfo as A,IncomeHeads as I where A.PAN<>'' AND A.eFilePwd<>'' and I.AY='" & strAY.ToString & "'AND A.AssesseeNo=I.AssesseeNo and A.AssesseeNo in (" & Regex.Replace(strAssNo, "[^0-9,]", "") & ") ORDER BY AssesseeNo"
            intLastUpdatedAssessee = 0
        Else
            StrSql = "select AssesseeNo,PAN,eFilePwd from AssesseeInfo where PAN<>'' AND eFilePwd<>'' ORDER BY AssesseeNo"
        End If

        Dim strEServicesURL = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        Dim dtEricNo As DataTable = GetTable(StrSql)
        If dtEricNo.Rows.Count > 0 Then
            ' Same 'all done' test against the highest AssesseeNo: Yes restarts from 0, and No
            ' returns.
            If intLastUpdatedAssessee >= dtEricNo.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee Information Checked Successfully. Do you want to check again..") = Windows.Forms.DialogResult.Yes Then
                    intLastUpdatedAssessee = 0
                Else
                    Exit Sub
                End If
            End If

            For iR As Integer = 0 To dtEricNo.Rows.Count - 1
                If Val(dtEricNo.Rows(iR).Item("HideStatus").ToString) = 1 Then
                    GoTo Nextval
                End If
                ' The checkpoint is written before the login, and only for full-list runs, so the
                ' next call does not retry this assessee even if its login fails.
                If Val(dtEricNo.Rows(iR).Item("AssesseeNo").ToString) > intLastUpdatedAssessee Then
                    intLastUpdatedAssessee = dtEricNo.Rows(iR).Item("AssesseeNo").ToString
                    WorkDoneTriggered("Return Details", intLastUpdatedAssessee, strAY)
                    If strAssNo = "" Then
                        AddUpdateApplicationSetting("ListUpdateUpto", intLastUpdatedAssessee.ToString)
                    End If
                    Thread.Sleep(600)
                    drv.Navigate(strEServicesURL)
                    ' Confirms any leftover logout prompt, waits for the session-expired page to
                    ' pass and reloads the login page until the prompt is gone.
                    While drv.GetContent("body").ToString().Contains("Are you sure you want to Logout?")
                        Thread.Sleep(500)
                        drv.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                        While drv.Url.Contains("sessionExpire")
                        End While
                        Thread.Sleep(400)
                        drv.Navigate(strEServicesURL)
                    End While

                    Application.DoEvents()
                    Thread.Sleep(500)
                    drv.PerformsendKeysById("panAdhaarUserId", dtEricNo.Rows(iR).Item("PAN").ToString)
                    drv.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                    ' Waits for the password step. OTP-only, unknown-PAN, locked and deactivated
                    ' messages jump to Nextval and end the run.
                    Do
                        If drv.DriverClose Then Exit Sub
                        If drv.GetContent("body").ToString().Contains("Login using OTP") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("PAN does not exist") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("Your e-filing account has been locked due to security reasons, to unlock your account") Then GoTo Nextval
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until drv.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/login/password")
                    Thread.Sleep(100)

                    ' Enters the password with shorter pauses than the first batch method, sends
                    ' Enter and clicks the login button, which is found by a full path from the
                    ' document root.
                    drv.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
                    Thread.Sleep(100)
                    drv.PerformsendKeysById("loginPasswordField", dtEricNo.Rows(iR).Item("eFilePwd").ToString)
                    Thread.Sleep(100)
                    drv.SelectAndSendEnterkey("loginPasswordField")
                    drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button/span/span[1]")

                    ' Polls until a dashboard URL appears. OTP-only, invalid password, generic
                    ' error or empty mandatory field messages jump to Nextval and end the run. An
                    ' active-session prompt is answered with its second button; otherwise a
                    ' welcome screen, if shown, is dismissed with its first button.
                    Do
                        If drv.DriverClose Then Exit Sub
                        If drv.GetContent("body").ToString().Contains("Login using OTP") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("Invalid Password") Then GoTo Nextval

                        If drv.GetContent("body").ToString().Contains("Something seems to have gone wrong while") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("This Is A Mandatory Field.") Then GoTo Nextval
                        If drv.GetContent("body").ToString().Contains("session is currently active") Then
                            drv.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                        Else

                            If drv.Url.Contains("welcomeScreen") Then
                                drv.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")

                            End If
                        End If
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until drv.Url.Contains("dashboard")

                    ' Waits for the dashboard's 'Loading' text to clear before scrolling and
                    ' opening the menu.
                    While drv.GetContent("body").ToString().Contains("Loading")
                        If drv.DriverClose Then Exit Sub
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    End While
                    Thread.Sleep(500)
                    drv.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

                    Thread.Sleep(500)
                    drv.PerformLinkByCssSelector("#navBar-\ 1")
                    Thread.Sleep(500)
                    drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Thread.Sleep(500)
                    ' Here the menu entry is chosen from the page itself: body text containing
                    ' 'Company' clicks the third entry, and any other text clicks the second.
                    If drv.GetContent("Body").ToString.Contains("Company") Then
                        drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button")
                    Else
                        drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")
                    End If

                    Thread.Sleep(500)
                    ' Busy-waits for the dashboard route, then for 'Loading' to clear, then for
                    ' the itrStatus route. A closed driver or an empty URL ends the method.
                    Do
                        If drv.DriverClose Then Exit Sub
                    Loop Until drv.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")

                    While drv.GetContent("body").ToString().Contains("Loading")
                        If drv.DriverClose Then Exit Sub
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    End While
                    Application.DoEvents()

                    Do
                        If drv.DriverClose Then Exit Sub
                        If drv.Url() = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until drv.Url.Contains("itrStatus")
                    Thread.Sleep(700)
                    ' Picks the fourth option of the filter drop-down so the page shows the
                    ' filings before its text is read.
                    drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                    Thread.Sleep(500)
                    drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                    Thread.Sleep(500)

                    arr = drv.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
                    ' Saves only while the open assessee is the same one as at the start. If the
                    ' user switched assessees during the run, the scraped text is dropped.
                    If intAssesseeNo = intCurAss Then
                        Dim cRet As New clsReturnFileDetails
                        cRet.PopulateReturnFileDtlsAllAssessee(arr, dtEricNo.Rows(iR).Item("AssesseeNo").ToString)
                    End If
                    Thread.Sleep(500)
                    drv.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                    Application.DoEvents()
                    Thread.Sleep(500)
                    ' Logs out through the header menu's third button and waits for the URL to
                    ' pass sessionExpire and then foportal.
                    drv.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span/span[1]/span[1]")
                    Thread.Sleep(500)
                    drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
                    Thread.Sleep(500)
                    Do
                        If drv.DriverClose Then Exit Sub
                    Loop Until drv.Url.Contains("sessionExpire")
                    Do
                        If drv.DriverClose Then Exit Sub
                    Loop Until drv.Url.Contains("foportal")
                    GoTo Nextval
                End If
            Next iR
s:          Exit Sub

        End If
' Every jump, and a query with no rows, ends here; only DisposeForDriver is called.
Nextval:
        drv.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Parses the ITR status text of the open assessee into sprReturnDetails_Sheet1, one grid row
    ''' per assessment year, for SaveReturnDetails to store later. It reads the text line by line,
    ''' keeps the current row in iAY and puts each labelled value in a fixed column. The columns
    ''' are: 0 year, 1 filing date, 2 ITR, 3 filing type, 4 acknowledgement number, 5 first status,
    ''' 6 filing section, 7 EVC line, 8 EVC date and 9 later status history.
    ''' </summary>
    Public Sub PopulateReturnFileDtls(strFile As String)
        WorkDoneTriggered("Return Details", intAssesseeNo, strAY)
        Dim arrF() As String
        ' Splitting on line feeds leaves any carriage return at the end of each line, which is why
        ' values are stripped of vbCr and vbLf before they are stored.
        arrF = Regex.Split(strFile, "\n")
        Dim iAY As Short = 0
        Dim intlinecntr As Short = 0
        Dim i As Integer
        Dim strelement As String
        ' The grid is reset to 15 rows. Columns 5 and 9 are cleared for the rows that already hold
        ' data, because column 5 is tested for emptiness and column 9 is appended to below.
        frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount = 15
        For i = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 5).Text = ""
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 9).Text = ""
        Next i
        For Each element As String In arrF

            ' The first four lines are skipped, but they are still counted by intlinecntr.
            If intlinecntr > 3 Then

                If Regex.IsMatch(element.ToString, "A.Y.") Then

                    If intlinecntr > 9 Then
                        iAY = iAY + 1
                        If iAY >= frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount Then
                            frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount += 1
                        End If
                    Else
                        If iAY >= frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount Then
                            frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount += 1
                        End If
                    End If
                    ' The year is the line with 'A.Y.' and the line breaks removed, so 'A.Y.
                    ' 2023-24' gives '2023-24'.
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 0).Text = Trim(element.Replace("A.Y.", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If
                If element.StartsWith("Filing Date") Then
                    ' Drops the 11-character 'Filing Date' label and any colons. The rest is
                    ' stored as dd/MM/yyyy only if IsDate accepts it; otherwise the cell is left
                    ' as it was.
                    strelement = Trim(Replace(element.Substring(11, element.Length - 11), ":", ""))
                    If IsDate(strelement) Then
                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 1).Text = CDate(strelement).ToString("dd/MM/yyyy")
                    End If
                End If
                ' Any line that holds both 'ITR' and a colon sets the ITR column, with the 'ITR :'
                ' prefix and the line breaks removed.
                If element.Contains("ITR") And element.Contains(":") Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 2).Text = Trim(element.Replace("ITR :", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If

                If element.StartsWith("Filing Section") Then
                    ' Drops the 14-character 'Filing Section' label and any colons.
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 6).Text = Trim(Replace(element.Substring(14, element.Length - 14), ":", ""))
                End If

                If element.StartsWith("Filing Type") Then
                    ' The filing type value sits on the line after its label, so the next array
                    ' element is read.
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 3).Text = Trim(arrF(intlinecntr + 1).ToString.Replace(vbCr, "").Replace(vbLf, ""))
                End If
                If element.StartsWith("EVC") Then
                    ' The EVC line itself goes to column 7. The following line goes to column 8 as
                    ' dd/MM/yyyy, but only if it reads as a date.
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 7).Text = Trim(element.ToString)
                    strelement = Trim(arrF(intlinecntr + 1).ToString)
                    If IsDate(strelement) Then
                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 8).Text = CDate(Trim(arrF(intlinecntr + 1).ToString)).ToString("dd/MM/yyyy")
                    End If
                End If

                If element.StartsWith("Acknowledgement") Then
                    ' Everything after the first 19 characters, with colons removed, is taken as
                    ' the acknowledgement number.
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 4).Text = Trim(Replace(element.Substring(19, element.Length - 19), ":", ""))
                End If

                ' A 'done' line is followed by its status text. The first one in a row fills
                ' column 5, and each later one appends '(next line, the line after)' to column 9;
                ' for example, next lines 'A' and 'B' add '(A B)'.
                If element.StartsWith("done") And frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 5).Text = "" Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 5).Text = Trim(arrF(intlinecntr + 1).ToString.ToString.Replace(vbCr, "").Replace(vbLf, ""))
                Else
                    If element.StartsWith("done") Then
                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 9).Text = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(iAY, 9).Text & "(" & Trim(arrF(intlinecntr + 1).ToString.Replace(vbCr, "").Replace(vbLf, "")) & " " & Trim(arrF(intlinecntr + 2).ToString.Replace(vbCr, "").Replace(vbLf, "")) & ")"
                    End If

                End If


            End If
            ' Every line is counted, skipped ones included, so arrF(intlinecntr + 1) is always the
            ' line after the current element.
            intlinecntr = intlinecntr + 1

        Next element

    End Sub
    ''' <summary>
    ''' Parses ITR status text for the assessee intAss and writes it straight to ReturnInfo, without
    ''' touching the grid. Values for one assessment-year block are collected in local strings. The
    ''' next year heading saves that block through SaveReturnDetailsAll and clears the strings, and
    ''' the last block is saved after the loop.
    ''' </summary>
    Public Sub PopulateReturnFileDtlsAllAssessee(strFile As String, intAss As Long)
        Dim arrF() As String
        arrF = Regex.Split(strFile, "\n")
        Dim iAY As Short = 0
        Dim intlinecntr As Short = 0
        WorkDoneTriggered("Return Details", intAss, strAY)
        Dim strAssAY, strDateFiled, strITR, strEFile, strQtrType, strEVCDate, strAckNo, strstatus, strRetFileSec, stWithinDueDate, strElement As String
        For Each element As String In arrF

            If intlinecntr > 3 Then

                If Regex.IsMatch(element.ToString, "A.Y.") Then
                    If intlinecntr > 5 Then
                        SaveReturnDetailsAll(intAss, Trim(strAssAY), Trim(strDateFiled), Trim(strITR), Trim(strEFile), Trim(strAckNo), Trim(strstatus), Trim(strRetFileSec), Trim(stWithinDueDate))
                        strAssAY = ""
                        strDateFiled = ""
                        strQtrType = ""
                        strEFile = ""
                        strEVCDate = ""
                        strITR = ""
                        strAckNo = ""
                        strstatus = ""
                        strRetFileSec = ""
                        stWithinDueDate = ""
                        iAY = iAY + 1
                    End If
                    ' Takes eight characters from index 4 and trims them: 'A.Y. 2023-24' gives '
                    ' 2023-24' and then '2023-24'.
                    strAssAY = Trim(element.Substring(4, 8))
                End If

                If element.StartsWith("Filing Date") Then
                    strElement = Trim(Replace(element.Substring(11, element.Length - 11), ":", ""))
                    If IsDate(strElement) Then
                        strDateFiled = (CDate(strElement)).ToString("dd/MM/yyyy")
                    End If
                End If
                ' Six characters from index 5, with colons removed, are tested for digits in the
                ' order shown, and the first match is replaced by an 'ITR- n' label. For example,
                ' 'ITR : ITR-3' yields ' ITR-3', which holds no 1 or 2 but a 3, giving 'ITR- 3'.
                ' If no test matches, the raw text is kept.
                If Regex.IsMatch(element.ToString, "ITR :") And element.Length >= 8 Then
                    strITR = Trim(Replace(element.Substring(5, 6), ":", ""))
                    If strITR.Contains("1") Then
                        strITR = "ITR- 1"
                    ElseIf strITR.Contains("2") Then
                        strITR = "ITR- 2"
                    ElseIf strITR.Contains("2A") Then
                        strITR = "ITR- 2A"
                    ElseIf strITR.Contains("3") Then
                        strITR = "ITR- 3"
                    ElseIf strITR.Contains("4") Then
                        strITR = "ITR- 4"
                    ElseIf strITR.Contains("4s") Then
                        strITR = "ITR- 4s"
                    ElseIf strITR.Contains("5") Then
                        strITR = "ITR- 5"
                    ElseIf strITR.Contains("6") Then
                        strITR = "ITR- 6"
                    ElseIf strITR.Contains("7") Then
                        strITR = "ITR- 7"
                    End If

                End If

                If element.StartsWith("Filing Section") Then
                    ' Drops the 14-character 'Filing Section' label, any colons and the line
                    ' breaks.
                    strRetFileSec = Trim(Replace(element.Substring(14, element.Length - 14), ":", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If

                If element.StartsWith("Filing Type") Then
                    ' The filing type value is on the line after its label.
                    strEFile = Trim(arrF(intlinecntr + 1).ToString.Replace(vbCr, "").Replace(vbLf, ""))
                End If

                If element.StartsWith("EVC") Then
                    strQtrType = Trim(element.ToString)
                    strElement = Trim(arrF(intlinecntr + 1).ToString)
                    If IsDate(strElement) Then
                        strEVCDate = (CDate(Trim(arrF(intlinecntr + 1).ToString))).ToString("dd/MM/yyyy")
                    End If
                End If

                If element.StartsWith("Acknowledgement") Then
                    ' Everything after the first 19 characters, without colons or line breaks,
                    ' becomes the acknowledgement number.
                    strAckNo = Trim(Replace(element.Substring(19, element.Length - 19), ":", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If

                ' The line after the first 'done' becomes the status. Every 'done' line, the first
                ' one included, also appends '(next line, the line after)' to the within-due-date
                ' text, with line breaks removed.
                If element.StartsWith("done") And strstatus = "" Then
                    strstatus = Trim(arrF(intlinecntr + 1).ToString.ToString.Replace(vbCr, "").Replace(vbLf, ""))
                End If
                If element.StartsWith("done") Then
                    If IsNothing(stWithinDueDate) Then stWithinDueDate = ""
                    stWithinDueDate = stWithinDueDate.ToString & "(" & Trim(arrF(intlinecntr + 1).ToString).ToString & " " & Trim(arrF(intlinecntr + 2).ToString).ToString & ")"
                    stWithinDueDate = stWithinDueDate.Replace(vbCr, "").Replace(vbLf, "")
                End If


            End If
            intlinecntr = intlinecntr + 1

        Next element
        ' Saves the last block, which no following heading saved. The values are passed here
        ' without the Trim calls used in the loop.
        If strAssAY <> "" Then SaveReturnDetailsAll(intAss, strAssAY, strDateFiled, strITR, strEFile, strAckNo, strstatus, strRetFileSec, stWithinDueDate)

    End Sub


    ''' <summary>
    ''' Replaces the ReturnInfo row for one assessee, year, ITR and filing type: it deletes any
    ''' matching row, then inserts the new values. SQL Server or MySQL is used depending on
    ''' blnIsMySql. An empty year does nothing. The shared connection is opened if needed and left
    ''' open afterwards.
    ''' </summary>
    Private Sub SaveReturnDetailsAll(intAss As Long, strSAY As String, strFilledOn As String, strITR As String, strType As String, strAckNo As String, strstatus As String, strRetFileSec As String, strWithinDueDate As String)

        If strSAY <> "" Then
            ' The assessee number is concatenated into the text, while year, ITR and type are
            ' parameters. An ITR or type of Nothing is matched as empty text.
            StrSql = "Delete from ReturnInfo where AssesseeNo=" & intAss.ToString & " and AY=@AY and ITR=@ITR and Type=@Type"
            If blnIsMySql = False Then
                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnTPIT)
                cmdDelete.Parameters.AddWithValue("@AY", strSAY)
                cmdDelete.Parameters.AddWithValue("@ITR", If(strITR, ""))
                cmdDelete.Parameters.AddWithValue("@Type", If(strType, ""))
                cmdDelete.ExecuteNonQuery()
            Else
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                Dim cmdDeleteMsql As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                cmdDeleteMsql.Parameters.AddWithValue("@AY", strSAY)
                cmdDeleteMsql.Parameters.AddWithValue("@ITR", If(strITR, ""))
                cmdDeleteMsql.Parameters.AddWithValue("@Type", If(strType, ""))
                cmdDeleteMsql.ExecuteNonQuery()
            End If

            If blnIsMySql = False Then
                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                StrSql = "Insert Into ReturnInfo (AssesseeNo,AY,FilledOn,ITR,Type,AckNo,status,RetFileSec,WithinDueDate)" &
          "values(@AssesseeNo,@AY,@FilledOn,@ITR,@Type,@AckNo,@status,@RetFileSec,@WithinDueDate)"
                Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)

                cmd.Parameters.AddWithValue("@AssesseeNo", intAss.ToString())
                cmd.Parameters.AddWithValue("@AY", strSAY)
                cmd.Parameters.AddWithValue("@FilledOn", strFilledOn)
                cmd.Parameters.AddWithValue("@Type", strType)
                cmd.Parameters.AddWithValue("@ITR", strITR)
                cmd.Parameters.AddWithValue("@AckNo", strAckNo)
                cmd.Parameters.AddWithValue("@status", strstatus)
                cmd.Parameters.AddWithValue("@RetFileSec", strRetFileSec)
                ' WithinDueDate is cut to at most 199 characters: 250 characters keep the first
                ' 199, 40 characters keep all 40, and empty text is passed unchanged.
                Dim shIndex As Int16 = 199
                If strWithinDueDate.Length < 199 Then shIndex = strWithinDueDate.Length
                If strWithinDueDate <> "" Then
                    cmd.Parameters.AddWithValue("@WithinDueDate", strWithinDueDate.Substring(0, shIndex))
                Else
                    cmd.Parameters.AddWithValue("@WithinDueDate", strWithinDueDate)
                End If

                cmd.ExecuteNonQuery()
            Else
                ' The MySQL branch builds the same insert, with the same parameters and the same
                ' 199-character limit.
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                StrSql = "Insert Into ReturnInfo (AssesseeNo,AY,FilledOn,ITR,Type,AckNo,status,RetFileSec,WithinDueDate)" &
          "values(@AssesseeNo,@AY,@FilledOn,@ITR,@Type,@AckNo,@status,@RetFileSec,@WithinDueDate)"
                Dim cmdMsql As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                cmdMsql.Parameters.AddWithValue("@AssesseeNo", intAss.ToString())
                cmdMsql.Parameters.AddWithValue("@AY", strSAY)
                cmdMsql.Parameters.AddWithValue("@FilledOn", strFilledOn)
                cmdMsql.Parameters.AddWithValue("@ITR", strITR)
                cmdMsql.Parameters.AddWithValue("@Type", strType)
                cmdMsql.Parameters.AddWithValue("@AckNo", strAckNo)
                cmdMsql.Parameters.AddWithValue("@status", strstatus)
                cmdMsql.Parameters.AddWithValue("@RetFileSec", strRetFileSec)
                Dim shIndex As Int16 = 199
                If strWithinDueDate.Length < 199 Then shIndex = strWithinDueDate.Length
                If strWithinDueDate <> "" Then
                    cmdMsql.Parameters.AddWithValue("@WithinDueDate", strWithinDueDate.Substring(0, shIndex))
                Else
                    cmdMsql.Parameters.AddWithValue("@WithinDueDate", strWithinDueDate)
                End If

                cmdMsql.ExecuteNonQuery()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Rewrites all ReturnInfo rows of the open assessee from sprReturnDetails_Sheet1. It deletes
    ''' those rows, reads the now-empty selection to get the table's columns, adds one row per
    ''' non-empty grid row, and hands the table and the select text to UpdateDataSet.
    ''' </summary>
    Public Sub SaveReturnDetails()
        Dim dtrReturnDetailsTable As DataRow

        ' AssesseeNo is compared as quoted text in both the delete and the select.
        StrSql = "Delete from ReturnInfo where AssesseeNo='" & intAssesseeNo.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from ReturnInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"

        Dim dtReturnDetailsTable As New DataTable
        dtReturnDetailsTable = GetTable(StrSql)

        ' NonEmptyRowCount bounds the loop, so grid rows past the last filled one are not saved.
        For ichecklistCntr As Int16 = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1

            dtrReturnDetailsTable = dtReturnDetailsTable.NewRow
            dtrReturnDetailsTable("AssesseeNo") = intAssesseeNo.ToString
            dtrReturnDetailsTable("AY") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 0).Text)
            dtrReturnDetailsTable("FilledOn") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 1).Text)
            dtrReturnDetailsTable("ITR") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 2).Text)
            dtrReturnDetailsTable("Type") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 3).Text)
            dtrReturnDetailsTable("AckNo") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 4).Text)
            ' Status and WithinDueDate keep at most 19 characters. 'Return Processed Successfully'
            ' (29 characters) becomes 'Return Processed Su', while 'Verified' (8) is kept whole.
            Dim shIndex As Int16 = 19
            If frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 5).Text.Length < shIndex Then dtrReturnDetailsTable("Status") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 5).Text) Else dtrReturnDetailsTable("Status") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 5).Text.Substring(0, shIndex))
            dtrReturnDetailsTable("RetFileSec") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 6).Text)
            ' Columns 7 and 8, the EVC line and its date, are saved as ReceiptNo and ReceiptDate,
            ' and column 10 is saved as Audited.
            dtrReturnDetailsTable("ReceiptNo") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 7).Text)
            dtrReturnDetailsTable("ReceiptDate") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 8).Text)
            If frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 9).Text.Length < shIndex Then dtrReturnDetailsTable("WithinDueDate") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 9).Text) Else dtrReturnDetailsTable("WithinDueDate") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 9).Text.Substring(0, shIndex))
            dtrReturnDetailsTable("Audited") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(ichecklistCntr, 10).Text)

            dtReturnDetailsTable.Rows.Add(dtrReturnDetailsTable)
        Next ichecklistCntr


        UpdateDataSet(StrSql, dtReturnDetailsTable)
    End Sub
    ''' <summary>
    ''' Checks PAN–Aadhaar link status on the portal's pre-login page for each assessee whose
    ''' Aadhaar number is not yet marked linked, after the AadharUpdatedUpto checkpoint. When the
    ''' driver reports a link, it sets AadharLinkStatus to 'True'. Unlike the return-status runs, it
    ''' keeps going through every qualifying row and reloads the form after each one. A comma list
    ''' in strAssNo limits it to those assessees.
    ''' </summary>
    Public Sub AadhaarLinkStatusAll(ByVal strAssNo As String)
        Dim bln As Boolean
        Dim dtLinkAadhaar As DataTable
        Dim intLastUpdatedAssessee As Long
        ' bln is never assigned, so the checkpoint is loaded whenever the AadharUpdatedUpto
        ' setting exists.
        If dsApplicationSetting.Tables(0).Select("KeyName ='AadharUpdatedUpto'").Length > 0 And bln = False Then intLastUpdatedAssessee = dsApplicationSetting.Tables(0).Select("KeyName ='AadharUpdatedUpto'")(0).Item("KeyValue")
        Dim intTryCntr As Short

        Dim drv As DriverforAutomation
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim strWebBrowser As String = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
            Select Case strWebBrowser
                Case "Chrome"
                    drv = New DriverforAutomation("Chrome")
                Case "FireFox"
                    drv = New DriverforAutomation("FireFox")
                Case Else
                    drv = New DriverforAutomation("Chrome")
            End Select
        Else
            drv = New DriverforAutomation("Chrome")
        End If
        ' The status form is opened before the query so it is ready for the first row.
        drv.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/link-aadhaar-status")
        If strAssNo = "" Then
            StrSql = "select AssesseeNo,PAN,AadharNo from AssesseeInfo where AadharNo<>'' and ( AadharLinkStatus<>'True' or AadharLinkStatus is null ) order by AssesseeNo"

        Else
            ' An explicit list resets the checkpoint and skips the 'all done' prompt below. This
            ' query has no ORDER BY, so rows come in whatever order the database returns them.
            StrSql = "select AssesseeNo,PAN,AadharNo from AssesseeInfo where AadharNo<>'' and ( AadharLinkStatus<>'True' or AadharLinkStatus is null )  and AssesseeNo in (" & Regex.Replace(strAssNo, "[^0-9,]", "") & ")"
            intLastUpdatedAssessee = 0
        End If
        dtLinkAadhaar = GetTable(StrSql)
        If strAssNo = "" Then

            ' In a full run, a checkpoint at or past the highest AssesseeNo asks the user whether
            ' to start over from 0.
            If intLastUpdatedAssessee >= dtLinkAadhaar.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee's Aadhar Checked Successfully. Do you want to check again..") = Windows.Forms.DialogResult.Yes Then
                    intLastUpdatedAssessee = 0
                Else
                    Exit Sub
                End If
            End If
        End If
        intTryCntr = 0
        For iR As Integer = 0 To dtLinkAadhaar.Rows.Count - 1
            ' A row runs if it is past the checkpoint or if the checkpoint is 0. Each processed
            ' row moves the checkpoint to its own number and saves it at once, list runs included.
            If Val(dtLinkAadhaar.Rows(iR).Item("AssesseeNo").ToString) > intLastUpdatedAssessee Or intLastUpdatedAssessee = 0 Then
                intLastUpdatedAssessee = dtLinkAadhaar.Rows(iR).Item("AssesseeNo").ToString
                AddUpdateApplicationSetting("AadharUpdatedUpto", intLastUpdatedAssessee)
                Thread.Sleep(500)
                ' Fills the PAN and Aadhaar inputs by full path, with pauses between entries.
                drv.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[2]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", dtLinkAadhaar.Rows(iR).Item("PAN").ToString())
                Thread.Sleep(500)
                drv.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[3]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", dtLinkAadhaar.Rows(iR).Item("AadharNo").ToString())
                Thread.Sleep(1000)
                ' Runs the page's ymCloseNotification function before pressing the first form
                ' button.
                drv.PerformScript("window.ymCloseNotification(event);")
                Thread.Sleep(500)


                drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[2]/div/button[1]")
                Thread.Sleep(500)
                ' Busy-waits, with no pause, while the result text reads that the PAN is already
                ' linked to the given Aadhaar.
                While drv.getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[3]/div/div/div[1]/div/span") = "Your PAN is already linked to given Aadhaar."

                End While
                Thread.Sleep(300)
                intTryCntr = 0
                ' Polls the body up to 50 times for the word 'link' and goes on either way. The
                ' outcome itself is read from drv.AadhaarLinked.
                Do
                    intTryCntr = intTryCntr + 1
                    If intTryCntr > 50 Then Exit Do
                Loop Until (drv.GetContent("body").ToString().Contains("link"))
                If drv.AadhaarLinked = True Then
                    StrSql = ""
                    StrSql = "update AssesseeInfo set AadharLinkStatus='True' where AssesseeNo=" & intLastUpdatedAssessee.ToString & ""
                    RunSql(StrSql)
                End If

                WorkDoneTriggered("AadharLinkStatus", intLastUpdatedAssessee, strAY)
                ' Waits for 'Loading' to clear, ending the method if the URL is empty or the
                ' driver closes, then reloads the form for the next row.
                While drv.GetContent("body").ToString().Contains("Loading")
                    If drv.Url() = "" Then Exit Sub
                    Application.DoEvents()
                    If drv.DriverClose Then Exit Sub
                End While
                drv.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/link-aadhaar-status")

            End If
        Next iR
    End Sub
    ''' <summary>
    ''' Runs the single-assessee form of the link-status check: it checks the given PAN and Aadhaar
    ''' number and, if the driver reports a link, marks the open assessee (intAssesseeNo) as linked.
    ''' It has no checkpoint and no loop.
    ''' </summary>
    Public Sub AadhaarLinkStatus(ByVal strAPAN As String, strAadhaar As String)

        Dim drv As DriverforAutomation
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim strWebBrowser As String = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
            Select Case strWebBrowser
                Case "Chrome"
                    drv = New DriverforAutomation("Chrome")
                Case "FireFox"
                    drv = New DriverforAutomation("FireFox")
                Case Else
                    drv = New DriverforAutomation("Chrome")
            End Select
        Else
            drv = New DriverforAutomation("Chrome")
        End If
        drv.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/link-aadhaar-status")
        drv.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[2]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", strAPAN)
        drv.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[3]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", strAadhaar)
        Thread.Sleep(1000)
        drv.PerformScript("window.ymCloseNotification(event);")
        Thread.Sleep(500)


        drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[2]/div/button[1]")
        Thread.Sleep(500)
        ' Busy-waits with no pause while the 'already linked' message is shown, then polls the
        ' body up to 50 times for 'link'.
        While drv.getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[3]/div/div/div[1]/div/span") = "Your PAN is already linked to given Aadhaar."

        End While
        Thread.Sleep(300)
        Dim intTryCntr As Short = 0
        Do
            intTryCntr = intTryCntr + 1
            If intTryCntr > 50 Then Exit Do
        Loop Until (drv.GetContent("body").ToString().Contains("link"))
        If drv.AadhaarLinked = True Then
            StrSql = "update AssesseeInfo set AadharLinkStatus='True' where AssesseeNo=" & intAssesseeNo.ToString & ""
            RunSql(StrSql)
        End If


        WorkDoneTriggered("LinkAadhar", intAssesseeNo, strAY)

    End Sub
    ''' <summary>
    ''' Opens the portal's pre-login link-Aadhaar page, fills in the PAN and the Aadhaar number,
    ''' presses the first form button and then the error dialog's footer button, and disposes the
    ''' driver.
    ''' </summary>
    Public Sub AadhaarLink(ByVal strAPAN As String, strAadhaar As String, strAName As String, strmob As String)

        Dim drv As DriverforAutomation
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            Dim strWebBrowser As String = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
            Select Case strWebBrowser
                Case "Chrome"
                    drv = New DriverforAutomation("Chrome")
                Case "FireFox"
                    drv = New DriverforAutomation("FireFox")
                Case Else
                    drv = New DriverforAutomation("Chrome")
            End Select
        Else
            drv = New DriverforAutomation("Chrome")
        End If
        drv.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/bl-link-aadhaar")
        ' Busy-waits, with no pause and no limit, until the page body contains 'PAN', so that the
        ' inputs exist before they are filled.
        Do
        Loop Until (drv.GetContent("body").ToString().Contains("PAN"))
        drv.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhar-pre-login-stepper/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-link-aadhar-pre-login-aadhar-verify/div[1]/form/div[1]/div/div[2]/div[1]/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", strAPAN)
        drv.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhar-pre-login-stepper/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-link-aadhar-pre-login-aadhar-verify/div[1]/form/div[1]/div/div[2]/div[1]/div[2]/div/div[3]/mat-form-field/div/div[1]/div[3]/input", strAadhaar)

        Thread.Sleep(200)
        drv.ClickByXpath("//*[@id='maincontentid']/app-link-aadhar-pre-login-stepper/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-link-aadhar-pre-login-aadhar-verify/div[1]/form/div[2]/div/div/button[1]")
        Thread.Sleep(500)
        drv.ClickByXpath("//*[@id='errorHandlerFooterBtn']")
        drv.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Parses audit report filing text into sprAuditReport_Sheet1, one row per assessment-year
    ''' heading. The columns are: 0 year, 1 filed by, 2 filing date, 3 form, 4 acknowledgement
    ''' number, 5 status and 6 filing type. The form name comes from the most recent form heading
    ''' seen on any line, the skipped first lines included.
    ''' </summary>
    Public Sub PopulateAuditReportFileDtls(strFile As String)

        Dim arrF() As String
        arrF = Regex.Split(strFile, "\n")
        Dim iAY As Short = 0
        Dim intlinecntr As Short = 0

        frmAssesseeIndex.sprAuditReport_Sheet1.RowCount = 15
        Dim strElement, strForm As String
        For Each element As String In arrF
            ' 'Form 10BB' is tested before 'Form 10B' because StartsWith('Form 10B') is also true
            ' for a 10BB line.
            If element.StartsWith("Form 3CA-3CD") Then
                strForm = "Form 3CA/3CD"
            ElseIf element.StartsWith("Form 3CB-3CD") Then
                strForm = "Form 3CB/3CD"
            ElseIf element.StartsWith("Form 29B") Then
                strForm = "Form 29B"
            ElseIf element.StartsWith("Form 10BB") Then
                strForm = "Form 10BB"
            ElseIf element.StartsWith("Form 10B") Then
                strForm = "Form 10B"
            ElseIf element.StartsWith("Form 3CEB") Then
                strForm = "Form 3CEB"
            End If
            ' The first two lines are skipped for row data, but they are still counted and still
            ' checked for form headings.
            If intlinecntr > 1 Then
                If Regex.IsMatch(element.ToString, "A.Y.") Then
                    If intlinecntr > 5 Then
                        iAY = iAY + 1
                        If iAY >= frmAssesseeIndex.sprAuditReport_Sheet1.RowCount Then
                            frmAssesseeIndex.sprAuditReport_Sheet1.RowCount += 1
                        End If
                    End If
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 0).Text = Trim(element.Substring(4, 7))
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 3).Text = Trim(strForm)
                End If
                If element.StartsWith("Filed By") Then
                    ' The filed-by value is the second colon-separated part of the line.
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 1).Text = Trim(element.Split(":")(1))
                End If
                If element.StartsWith("Filing Date") Then
                    ' The filing date is on the line after its label and is stored as dd/MM/yyyy
                    ' only if it reads as a date.
                    strElement = Trim(arrF(intlinecntr + 1).ToString)
                    If IsDate(strElement) Then
                        frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 2).Text = (CDate(strElement)).ToString("dd/MM/yyyy")

                    End If
                End If
                If element.StartsWith("Acknowledgement No") Then
                    ' Everything after the first 19 characters, without colons, is the
                    ' acknowledgement number.
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 4).Text = Trim(Replace(element.Substring(19, element.Length - 19), ":", ""))
                End If
                ' Only the first status line of each row is kept; later ones are ignored while
                ' column 5 is filled.
                If element.StartsWith("Status") And frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 5).Text = "" Then
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 5).Text = Trim(element.Split(":")(1))
                End If
                If element.StartsWith("Filing Type") Then
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(iAY, 6).Text = Trim(element.Split(":")(1))
                End If
            End If

            intlinecntr = intlinecntr + 1

        Next element

    End Sub

    ''' <summary>
    ''' Rewrites all AuditReportInfo rows of the open assessee from sprAuditReport_Sheet1, using the
    ''' same delete, select-for-columns, add-rows and UpdateDataSet steps as SaveReturnDetails. Only
    ''' the year is trimmed, and no field is shortened.
    ''' </summary>
    Public Sub SaveAuditReportDetails()
        Dim dtrAuditReportTable As DataRow

        StrSql = "Delete from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"

        Dim dtAuditReportTable As New DataTable
        dtAuditReportTable = GetTable(StrSql)

        For ichecklistCntr As Int16 = 0 To frmAssesseeIndex.sprAuditReport_Sheet1.NonEmptyRowCount - 1

            dtrAuditReportTable = dtAuditReportTable.NewRow
            dtrAuditReportTable("AssesseeNo") = intAssesseeNo.ToString
            dtrAuditReportTable("AY") = Trim(frmAssesseeIndex.sprAuditReport_Sheet1.Cells(ichecklistCntr, 0).Text)
            dtrAuditReportTable("FilledBy") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(ichecklistCntr, 1).Text
            dtrAuditReportTable("Filledon") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(ichecklistCntr, 2).Text
            dtrAuditReportTable("Form") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(ichecklistCntr, 3).Text
            dtrAuditReportTable("AckNo") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(ichecklistCntr, 4).Text

            dtrAuditReportTable("Status") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(ichecklistCntr, 5).Text


            dtrAuditReportTable("FillingType") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(ichecklistCntr, 6).Text

            dtAuditReportTable.Rows.Add(dtrAuditReportTable)
        Next ichecklistCntr


        UpdateDataSet(StrSql, dtAuditReportTable)
    End Sub
    ''' <summary>
    ''' Logs in as the open assessee, using the first row of dtAssessee, and finds the ITR status
    ''' card for assessment year cboAY. It clicks that card's download button for the original
    ''' return, or for the revised return when blnRevised is set. Then it reads the status page into
    ''' the return grid, saves it, and moves the downloaded PDF through fswAck_Created.
    ''' </summary>
    Public Sub SaveAcknowledgment(cboAY As String, txtFileNo As String, ByVal blnRevised As Boolean)
        Dim drv As DriverforAutomation
        blnR = blnRevised

        ' Points the watcher at the Download folder, subfolders included, and attaches
        ' fswAck_Created, so a new file there triggers the move as well as the direct call at the
        ' end.
        fswAck.Path = Application.StartupPath & "\Download"
        fswAck.EnableRaisingEvents = True
        fswAck.IncludeSubdirectories = True
        AddHandler fswAck.Created, AddressOf fswAck_Created
        ' Deletes every PDF already in the Download folder and its subfolders, so the PDF found
        ' afterwards is the new download.
        If System.IO.Directory.Exists(Application.StartupPath & "\Download") Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Download", FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(foundFile)
            Next
        End If
        Dim iCurAss As Integer = intAssesseeNo
        Dim strEServicesURL = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim strWebBrowser As String = "Chrome"
        ' Here the driver is given the Download folder. 'Edge' is also recognised, and any unknown
        ' name falls back to 'IE'.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strWebBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
            Select Case strWebBrowser
                Case "Chrome"
                    drv = New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")
                Case "FireFox"
                    drv = New DriverforAutomation("FireFox", Application.StartupPath & "\Download\")
                Case "Edge"
                    drv = New DriverforAutomation("Edge", Application.StartupPath & "\Download\")
                Case Else
                    drv = New DriverforAutomation("IE", Application.StartupPath & "\Download\")
            End Select
        Else
            drv = New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")
        End If

        drv.Navigate(strEServicesURL)

        Application.DoEvents()
        Thread.Sleep(400)
        drv.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0).Item("PAN").ToString)
        Thread.Sleep(200)
        drv.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/section/section[2]/section[1]/section[2]/button")
        ' Waits, without a pause, until the URL reaches the password step; an empty URL ends the
        ' method.
        Do Until drv.Url.Contains("password")
            If drv.Url() = "" Then Exit Sub
            Application.DoEvents()

        Loop
        drv.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
        Thread.Sleep(300)
        drv.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString)
        Thread.Sleep(1500)
        drv.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)

        ' Waits for the dashboard, answering an active-session prompt with its second button and
        ' dismissing a welcome screen with its first.
        Do Until drv.Url.Contains("dashboard")
            If drv.GetContent("body").ToString().Contains("session is currently active") Then
                drv.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If drv.Url.Contains("welcomeScreen") Then
                drv.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If drv.Url() = "" Then Exit Sub
            Application.DoEvents()

        Loop
        Thread.Sleep(400)
        ' Opens the navigation bar and clicks the menu items that lead to the itrStatus page.
        drv.PerformLinkByCssSelector("a[id='navBar']")
        Thread.Sleep(400)
        drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button")
        Thread.Sleep(400)
        drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")

        Do Until drv.Url.Contains("itrStatus")
            If drv.Url() = "" Then Exit Sub
            Application.DoEvents()

        Loop
        Thread.Sleep(300)
        ' This local strAY shadows the shared one inside the method. It holds card label text,
        ' while fswAck_Created still names the file from the shared strAY.
        Dim strAY As String
        ' Checks the first five year cards. On a card titled 'A.Y. ' & cboAY, the card's
        ' filing-type label is read. 'Original', when blnR is False, clicks the download button at
        ' two alternative paths and stops the loop. 'Revised' clicks its two paths but keeps
        ' scanning the remaining cards.
        For i As Integer = 1 To 5
            strAY = drv.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & i.ToString & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
            If strAY = "A.Y. " & cboAY Then
                strAY = drv.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & i.ToString & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                If Not blnR Then
                    If strAY = "Original" Then
                        drv.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & i.ToString & "]/div/mat-card/div/div[4]/div[2]/div[2]/button")

                        drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div[" & i.ToString & "]/mat-card/div/div/div[4]/div[2]/div[2]/button")

                        Application.DoEvents()
                        Thread.Sleep(500)
                        Exit For
                    End If
                Else
                    If strAY = "Revised" Then
                        drv.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & i.ToString & "]/div/mat-card/div/div/div[4]/div[3]/button")
                        drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div[" & i.ToString & "]/div/mat-card/div/div/div[4]/div[2]/div[2]/button")
                        Application.DoEvents()
                        Thread.Sleep(500)

                    End If
                End If

            End If
        Next
        ' Sets the filter to its fourth option, reads the page text and closes the browser. The
        ' text then goes to PopulateReturnFileDtls and SaveReturnDetails for the open assessee.
        drv.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
        drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
        Thread.Sleep(300)

        Dim arr As String
        arr = drv.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        drv.DisposeForDriver()
        Dim clsRF As New clsReturnFileDetails
        clsRF.PopulateReturnFileDtls(arr)
        clsRF.SaveReturnDetails()
        ' Called directly with no arguments. If the watcher has already moved the file, no PDF
        ' remains and this call does nothing.
        fswAck_Created(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Moves a downloaded PDF from the top level of the Download folder into the shared 'e-Return
    ''' Ack' folder, naming it from the open assessee, the shared strAY and FileNo. It then updates
    ''' the acknowledgement label on frmAssesseeIndex. It ignores sender and e, so both the watcher
    ''' and SaveAcknowledgment can call it.
    ''' </summary>
    Public Sub fswAck_Created(sender As Object, e As FileSystemEventArgs)
        ' Waits a second before reading the folder, giving a file that is still being written time
        ' to complete.
        Thread.Sleep(1000)
        Dim iCurAss As Integer = intAssesseeNo
        Dim SelectedFolder As String = Application.StartupPath & "\Download"
        Dim DirectoryName As String = Path.GetFileName(SelectedFolder)
        ' Creates the shared acknowledgement folder if it does not exist, so the move below has a
        ' target.
        If System.IO.Directory.Exists(strSharedFolderPath & "\e-Return Ack\") = False Then
            System.IO.Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack\")
        End If
        Dim folder As String = Application.StartupPath & "\Download\"
        Dim dirInfo As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(folder)
        Dim fileNames As System.IO.FileInfo() = dirInfo.GetFiles()
        Dim strFName As String = ""
        Dim filex As FileInfo
        ' Only the top level of the folder is listed. When several PDFs are present, the last one
        ' in the listing is used.
        For Each filex In fileNames
            If filex.Extension = ".pdf" Then
                strFName = IO.Path.GetFullPath(filex.FullName)
            End If
        Next

        ' Nothing happens if no PDF was found, because strFName stays empty.
        If strFName.EndsWith(".pdf") Then
            Dim strFilex As String = strFName
            Dim strNewFile As String = ""
            If blnR = True Then
                If strFilex <> "" Then
                    ' Name example: assessee 57, AY '2023-24' and FileNo '12' give '57 2023-24 12
                    ' Revised.pdf'. With an empty FileNo the trailing space is trimmed away,
                    ' giving '57 2023-24 Revised.pdf'.
                    strNewFile = Trim(strSharedFolderPath & "\e-Return Ack\" & iCurAss.ToString & " " & strAY.ToString & " " & FileNo) & " Revised.pdf"
                    ' An existing file with that name is deleted first, because File.Move throws
                    ' when the target already exists.
                    If IO.File.Exists(strNewFile) = True Then
                        IO.File.Delete(strNewFile)
                    End If

                    IO.File.Move(strFilex, strNewFile)
                End If
            Else

                If strFilex <> "" Then
                    ' Same naming rule without the suffix: assessee 57, AY '2023-24' and FileNo
                    ' '12' give '57 2023-24 12.pdf'.
                    strNewFile = Trim(strSharedFolderPath & "\e-Return Ack\" & iCurAss.ToString & " " & strAY.ToString & " " & FileNo) & ".pdf"
                    If IO.File.Exists(strNewFile) = True Then
                        IO.File.Delete(strNewFile)
                    End If

                    IO.File.Move(strFilex, strNewFile)
                End If
            End If
            ' If the target still does not exist after the move, the method waits three seconds
            ' before continuing.
            If IO.File.Exists(strNewFile) = False Then
                Thread.Sleep(3000)
            End If

            ' The revised-return label reads 'Open Ack (R)' and the original-return label reads
            ' 'Open Ack (O)'.
            If blnR = True Then
                frmAssesseeIndex.Label20.Text = "Open Ack (R)"
            Else
                frmAssesseeIndex.Label19.Text = "Open Ack (O)"
            End If
            Application.DoEvents()

            ' Deletes the downloaded file, after a one-second pause, if it is still in the
            ' Download folder.
            If IO.File.Exists(strFilex) Then
                Thread.Sleep(1000)
                IO.File.Delete(strFilex)
            End If
        End If

    End Sub
End Class
