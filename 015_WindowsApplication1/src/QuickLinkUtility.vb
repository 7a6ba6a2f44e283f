' Drives a browser through the income-tax e-filing portal and related tax sites for the current
' assessee, then hands any downloaded file to the program's importers. The login routines share
' one pattern: clear stale prefill JSON from the application's Download folder, type the PAN and
' password, poll the page until the dashboard or a blocking message appears, then branch on a link
' name and click through to the requested page. File watchers and their handlers finish the
' download flows. The prefill handler moves the portal's JSON into the Download folder and imports
' it, the AIS handler waits until the report file is fully written and imports it under a lock,
' and the acknowledgment handler moves a downloaded PDF into the shared folder. The strPAN field
' ties these together: it is set during login and later used to name and find downloaded files, so
' a handler that runs before any login or AIS file-name lookup sees it unset.
Imports System.IO


''' <summary>
''' Keeps its state in instance fields (watchers, strPAN, blnR, FileNo), so the watcher handlers
''' only see the PAN and flags set on the same instance that ran the browser flow.
''' </summary>
Public Class QuickLinkUtility
    ''' <summary>
    ''' Appended to the acknowledgment PDF name in fswAck_OnCreated, after the assessee number and
    ''' the AY; callers set it before the acknowledgment arrives, and if it is left unset the name
    ''' ends with the AY.
    ''' </summary>
    Public FileNo As String
    ''' <summary>
    ''' True selects the revised-return handling. fswAck_OnCreated then adds " Revised" to the PDF
    ''' name and updates the revised label, and the DownloadAcknowledgment, UploadedJSON and
    ''' UploadedITR cases click a card button only while it is False.
    ''' </summary>
    Public blnR As Boolean
    ''' <summary>
    ''' Nothing in this class sets its path or attaches a handler to it; fswAck_OnCreated has the
    ''' FileSystemEventHandler shape for its Created events.
    ''' </summary>
    Public fswAck As New System.IO.FileSystemWatcher
    ''' <summary>
    ''' One watcher shared by every Prefil run. Each Prefil case points it at the Download folder,
    ''' includes subfolders, enables events and attaches fswPrefill_Created to Created.
    ''' </summary>
    Public fswPrefill As New System.IO.FileSystemWatcher
    ''' <summary>
    ''' Created anew for each AIS_REPORT run of QuicklinksFileDownload. fswAISReport_OnChanged
    ''' detaches itself from this instance's Changed event once the report file exists.
    ''' </summary>
    Public fswAISReport As System.IO.FileSystemWatcher
    ''' <summary>
    ''' PAN used to build download file names. Both login routines set it from the login PAN before
    ''' the password step, and AISReportFileName overwrites it from dtAssessee. fswPrefill_Created
    ''' and TracesPANReg only read it, so at least one of those must have run first.
    ''' </summary>
    Dim strPAN As String
    ''' <summary>
    ''' Serialises AIS imports, so a watcher event and the direct handler calls from
    ''' QuicklinksFileDownload never run the import body at the same moment.
    ''' </summary>
    Private ReadOnly _importLock As New Object()

    ''' <summary>
    ''' Logs in with the browser's download directory set to the application's Download folder, then
    ''' runs one of two download flows, AIS_REPORT or Prefil, and triggers the matching import. The
    ''' method returns without any message when a wait loop sees the driver closed, blnChromeNothing
    ''' set, the URL empty, or a blocking account message. The password typed in comes from the
    ''' first row of dtAssessee, not from strLoginPwd.
    ''' </summary>
    Sub QuicklinksFileDownload(ByVal linkname As String, ByVal strWebBrowser As String, ByVal strLoginPAN As String, ByVal strLoginPwd As String)
        Dim strDownloadDir As String = Application.StartupPath & "\Download"
        'Portal login
        'Remove previous download json which have existed in Download folder
        If Directory.Exists(strDownloadDir) Then
            Dim folder As String = strDownloadDir
            For Each _file As String In Directory.GetFiles(folder, strLoginPAN & "-Prefill*.json")
                File.Delete(_file)
            Next
        End If
        ' The second constructor argument points the browser's downloads at the same Download
        ' folder that the watchers below observe. The driver lives for the whole With block, and
        ' every later step uses it through the leading dot.
        With New DriverforAutomation(strWebBrowser, Application.StartupPath & "\Download")
            ' When strFixedLoginIssue holds the text "True", the login page is reached by way of
            ' the portal's home page, with pauses between the navigations. Any other value opens
            ' the login page directly.
            If strFixedLoginIssue = "True" Then
                .Navigate("https://www.incometax.gov.in/iec/foportal/")
                Threading.Thread.Sleep(1000)
                .ClickByXpath("/html/body/div[2]/div/div[1]/div/div[2]/div/section[3]/div/div/ul/li[5]/div/a")
                Threading.Thread.Sleep(500)
                .Navigate("https://eportal.incometax.gov.in/iec/foservices/login")
                Threading.Thread.Sleep(200)
                .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
            Else
                .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
            End If

            ' DoEvents lets the form repaint and handle input while the page loads. The fixed
            ' sleeps throughout this class give the single-page portal time to render before the
            ' next lookup; shortening them can make a click run before its element exists.
            Application.DoEvents()
            Threading.Thread.Sleep(400)
            strPAN = strLoginPAN
            ' Waits for the PAN field, passing 30 as the wait limit, then clicks the field, types
            ' the PAN and presses Continue by XPath. strPAN is stored just before this so later
            ' file handlers can find files named after this login.
            .WaitForElementById("panAdhaarUserId", 30)
            Threading.Thread.Sleep(100)
            .ClickById("panAdhaarUserId")
            .PerformsendKeysById("panAdhaarUserId", strLoginPAN)
            .ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
            ' Polls until the URL reaches the password step. An unknown-PAN, locked or deactivated
            ' message, a closed driver, blnChromeNothing or an empty URL ends the whole method at
            ' once, so the caller gets no import and no message.
            Do
                If .DriverClose Then Exit Sub
                If blnChromeNothing Then Exit Sub
                If .GetContent("body").ToString.Contains("PAN does not exist") Then
                    Exit Sub
                End If
                If .GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                    Exit Sub
                End If
                If .GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                    Exit Sub
                End If
                If .Url = "" Then
                    Exit Sub
                End If
                Application.DoEvents()
            Loop Until .Url.Contains("password") = True
            ' Clicks the checkbox beside the password field first, then types the password. The
            ' field gets 1.5 s before Enter submits the form, and the same order is kept in
            ' Quicklinks.
            .ClickByXpath("//*[@id='passwordCheckBox']/div/div")
            Threading.Thread.Sleep(500)
            .PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString)
            Threading.Thread.Sleep(1500)
            .SelectAndSendEnterkey("loginPasswordField")
            Threading.Thread.Sleep(500)

            ' Waits for the dashboard while handling two interstitials on every pass. The "session
            ' is currently active" dialog is answered with its second button and the welcome
            ' screen with its first button. Both checks repeat on each iteration, so a dialog that
            ' reappears is clicked again.
            Do While .Url.Contains("dashboard") = False
                If blnChromeNothing Then Exit Sub
                If .Url = "" Then Exit Sub
                Application.DoEvents()
                If .GetContent("body").ToString.Contains("session is currently active") Then
                    .ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                End If
                If .Url.Contains("welcomeScreen") Then
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                End If
            Loop
            Threading.Thread.Sleep(100)

            ' The dashboard URL can appear while the content still shows "Loading". This loop
            ' waits for that text to clear before the page is scrolled to the top, the same step
            ' every flow here starts from.
            Do While (.GetContent("body").ToString.Contains("Loading"))
                If blnChromeNothing Then Exit Sub
                If .Url = "" Then Exit Sub
                Application.DoEvents()
                If .DriverClose Then Exit Sub
            Loop
            .PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            Threading.Thread.Sleep(100)
            ' linkname picks the download flow; any other value ends the method with the browser
            ' left on the dashboard.
            Select Case linkname
                Case "AIS_REPORT"
                    ' Deletes today's report file first, so the existence check in
                    ' fswAISReport_OnChanged only passes once the new download lands. The name
                    ' depends on the PAN, strFinancialYear and the current date (see
                    ' AISReportFileName).
                    If System.IO.File.Exists(AISReportFileName()) Then
                        System.IO.File.Delete(AISReportFileName())
                    End If
                    ' Watches the Download folder and its subfolders for changes. Events come on a
                    ' background thread, which fswAISReport_OnChanged handles by marshalling onto
                    ' frmImportAISFiles before touching any form.
                    fswAISReport = New FileSystemWatcher()
                    fswAISReport.Path = (Application.StartupPath & "\Download")
                    fswAISReport.EnableRaisingEvents = True
                    fswAISReport.IncludeSubdirectories = True
                    AddHandler fswAISReport.Changed, New System.IO.FileSystemEventHandler(AddressOf fswAISReport_OnChanged)
                    ' Direct call with Nothing arguments. The handler never reads sender or e, so
                    ' this runs the same existence check right away. The file was deleted just
                    ' above, so this call normally finds nothing and returns.
                    fswAISReport_OnChanged(Nothing, Nothing)
                    Do
                        If .DriverClose Then Exit Sub
                        If blnChromeNothing Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url.Contains("dashboard")
                    Threading.Thread.Sleep(400)
                    ' The AIS entry opens in a second tab. SwitchToTab(1) moves the driver there,
                    ' and the loop waits for an "instructions" URL before clicking the dashboard
                    ' tab.
                    .ClickByXpath("//*[@id='AIS']/span")
                    .ClickByXpath("//*[@id='AIS']")
                    Threading.Thread.Sleep(500)
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]")
                    Threading.Thread.Sleep(1000)
                    .SwitchToTab(1)
                    Threading.Thread.Sleep(500)
                    Do
                        If .DriverClose Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url.Contains("instructions")
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
                    Threading.Thread.Sleep(300)
                    'CLick for AY
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[1]/div[2]/div[1]/app-dropdown-btn/div/button")
                    Threading.Thread.Sleep(300)
                    If strAY = "2026-27" Then
                        .ClickByXpath("//button[contains(@class,'dropdown-item') and normalize-space()='F.Y. 2025-26']")
                        Threading.Thread.Sleep(300)
                    ElseIf strAY = "2025-26" Then
                        .ClickByXpath("//button[contains(@class,'dropdown-item') and normalize-space()='F.Y. 2024-25']")
                        Threading.Thread.Sleep(300)
                    ElseIf strAY = "2024-25" Then
                        .ClickByXpath("//button[contains(@class,'dropdown-item') and normalize-space()='F.Y. 2023-24']")
                        Threading.Thread.Sleep(300)
                    ElseIf strAY = "2023-24" Then
                        .ClickByXpath("//button[contains(@class,'dropdown-item') and normalize-space()='F.Y. 2022-23']")
                        Threading.Thread.Sleep(300)
                    ElseIf strAY = "2022-23" Then
                        .ClickByXpath("//button[contains(@class,'dropdown-item') and normalize-space()='F.Y. 2021-22']")
                        Threading.Thread.Sleep(300)
                    End If
                    Threading.Thread.Sleep(300)

                    ' Opens the AIS card, then its download button, then the JSON download button
                    ' in the dialog, with 500 ms between the steps. The driver is disposed after
                    ' the last pause.
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div")

                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[2]/div[2]/button")
                    Threading.Thread.Sleep(500)

                    .ClickByXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[2]/div[2]/div/div[2]/button")
                    Threading.Thread.Sleep(500)
                    .DisposeForDriver()
                    Threading.Thread.Sleep(1000)
                    ' Second direct call, one second after the driver is disposed. If the report
                    ' file exists by now, the handler waits up to 15 s for it to be fully written
                    ' and then imports it, whether or not the watcher event has fired.
                    fswAISReport_OnChanged(Nothing, Nothing)

                ' Attaches fswPrefill_Created to Created events in the Download folder, then goes
                ' from the dashboard through the e-File menu to the prefill download page.
                Case "Prefil"
                    With fswPrefill
                        .Path = Application.StartupPath & "\Download"
                        .EnableRaisingEvents = True
                        .IncludeSubdirectories = True
                        AddHandler fswPrefill.Created, New System.IO.FileSystemEventHandler(AddressOf fswPrefill_Created)
                    End With
                    Do While .Url.Contains("dashboard") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                        If .DriverClose Then Exit Sub
                    Loop
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[6]")
                    Threading.Thread.Sleep(300)
                    If dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    Else
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    End If

                    ' Waits for the prefill download page. Then it picks the second entry of the
                    ' chip filter, presses the first download button, and opens the header menu to
                    ' choose its third entry.
                    Do While .Url.Contains("downloadPreFilledData") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                    Loop
                    .ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-download-prefilled-data/div/div[3]/div[1]/div/button[1]")

                    Threading.Thread.Sleep(1500)
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
                    Threading.Thread.Sleep(500)

                    ' Runs the prefill handler directly so the import happens even if no Created
                    ' event has fired yet. It first moves any "<PAN>-Prefill*.json" from the
                    ' user's Downloads folder into the Download folder, then imports the first
                    ' match. The message that follows is shown after that call returns.
                    fswPrefill_Created(Nothing, Nothing)
                    ShowMessage("Prefil file Data Imported Successfull... ")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns the position of strFinancialYear's first four characters in a descending year count
    ''' that starts at 2024. "2024..." gives 1, "2023..." gives 2 and "2020..." gives 5. A year
    ''' outside that range also ends the loop with 5, because the count stops after intfy drops
    ''' below 2020. strFinancialYear must have at least four characters, or Substring throws.
    ''' </summary>
    Private Function GetFYIndex() As Integer
        Dim ii As Short
        Dim intfy As Integer = 2024
        Do
            ii = ii + 1
            If strFinancialYear.Substring(0, 4) = intfy.ToString Then
                Exit Do
            End If
            intfy += -1
        Loop Until intfy < 2020
        Return ii
    End Function
    ''' <summary>
    ''' Logs in with the given PAN and password, using a driver created with only the browser name,
    ''' then runs the flow named by linkname. Unlike QuicklinksFileDownload, its password-step loop
    ''' also exits on the Aadhaar OTP message, and it presses the login button and the
    ''' active-session dialog once each instead of polling for them. Some flows dispose the driver
    ''' at the end; the others leave the browser on their last page.
    ''' </summary>
    Sub Quicklinks(ByVal linkname As String, ByVal strWebBrowser As String, ByVal strLoginPAN As String, ByVal strLoginPwd As String)
        Dim strDownloadDir As String = Application.StartupPath & "\Download"
        'Portal login
        'Remove previous download json which have existed in Download folder
        If Directory.Exists(strDownloadDir) Then
            Dim folder As String = strDownloadDir
            For Each _file As String In Directory.GetFiles(folder, strLoginPAN & "-Prefill*.json")
                File.Delete(_file)
            Next
        End If
        ' The driver is kept in a named variable because ForceClickByXpath and the challan helpers
        ' take the instance as an argument.
        Dim driver As New DriverforAutomation(strWebBrowser)
        With driver
            ' With strFixedLoginIssue set to "True", cookies are cleared and the login page is
            ' reached by way of the home page. Otherwise the login page is opened directly.
            If strFixedLoginIssue = "True" Then
                .Manage.Cookies.DeleteAllCookies()
                .Navigate("https://www.incometax.gov.in/")
                Threading.Thread.Sleep(1000)
                .ClickByXpath("/html/body/div[2]/div/div[1]/div/div[2]/div/section[3]/div/div/ul/li[5]/div/a")
                Threading.Thread.Sleep(1500)
                .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
            Else
                .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
            End If

            Application.DoEvents()
            Threading.Thread.Sleep(800)
            strPAN = strLoginPAN

            .WaitForElementById("panAdhaarUserId", 30)
            Threading.Thread.Sleep(100)
            .ClickById("panAdhaarUserId")
            .PerformsendKeysById("panAdhaarUserId", strLoginPAN)
            Threading.Thread.Sleep(500)
            ' Clicks the Continue button and then its container, so one of the two locators
            ' triggers the move to the password step.
            .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
            .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-login-page/div/div[2]/div[1]/div[2]")
            ' Polls until the exact password-step URL appears. Any account message (unknown PAN,
            ' Aadhaar OTP, locked, deactivated), a closed driver or an empty URL ends the method
            ' before the password is typed.
            Do
                If .DriverClose Then Exit Sub
                If .GetContent("body").ToString.Contains("PAN does not exist") = True Then
                    Exit Sub
                End If
                If .GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") = True Then
                    Exit Sub
                End If
                If .GetContent("body").ToString.Contains("Your e-filing account has been locked") = True Then
                    Exit Sub
                End If
                If .GetContent("body").ToString.Contains("Your e-filing account has been deactivated") = True Then
                    Exit Sub
                End If
                If .Url = "" Then
                    Exit Sub
                End If
                Application.DoEvents()
            Loop Until .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/login/password") = True
            Threading.Thread.Sleep(100)
            .ClickByXpath("//*[@id='passwordCheckBox']/div/div")

            Threading.Thread.Sleep(500)
            .PerformsendKeysById("loginPasswordField", strLoginPwd)
            Threading.Thread.Sleep(1500)
            .SelectAndSendEnterkey("loginPasswordField")
            Threading.Thread.Sleep(100)
            ' The login button and the second button of the active-session dialog are clicked once
            ' each, 100 ms and 200 ms after Enter. Unlike the polling loop in
            ' QuicklinksFileDownload, these clicks run once whether or not the dialog is on
            ' screen.
            .ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
            Threading.Thread.Sleep(200)
            .ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            Threading.Thread.Sleep(200)
            ' Waits for the "Loading" text to clear before any flow starts. This loop checks only
            ' the URL and the driver, not blnChromeNothing.
            Do While (.GetContent("body").ToString.Contains("Loading"))
                If .Url = "" Then Exit Sub
                Application.DoEvents()
                If .DriverClose Then Exit Sub
            Loop
            Threading.Thread.Sleep(500)
            .PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            Threading.Thread.Sleep(300)
            Select Case linkname
                ' Opens the fourth navbar menu, its challan-correction entry, and then the first
                ' action button on the correction page, with one-second pauses between the clicks.
                Case "ChallanCorrection"
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[4]")
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[4]/span/div[2]/button")
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-challan-correction/div[1]/div[1]/div[2]/button")
                ' Unlike most cases here, this one waits for the URL to contain the login page
                ' address rather than the dashboard, before opening e-File and the second entry of
                ' its first submenu.
                Case "ITRStatus"
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/login") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")
                ' Searches the forms list for "Form 10BD" and goes on only when the first result's
                ' category label reads "Tax Exemptions and Reliefs". If it does not, the case ends
                ' with the search results on screen. Each later step waits for its URL fragment
                ' (selectForm, arnGenerate10BD, instructionScreen, F10BD) before the next click.
                Case "Form10BD"
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")
                    Do While .Url.Contains("fileIncomeTaxForm") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[3]/div")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/div/div[1]/div[2]/div/mat-icon")
                    Threading.Thread.Sleep(200)
                    .PerformsendKeysById("search-form", "Form 10BD")
                    .EnterKeyFire("search-form")
                    If .getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[3]/div/div/div/mat-card/div/div/mat-card/mat-card-content/div/div[1]/span[1]") = "Tax Exemptions and Reliefs" Then
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[3]/div/div/div/mat-card")
                        Do While .Url.Contains("selectForm") = False
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                            If .DriverClose = True Then Exit Sub
                        Loop
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                        Threading.Thread.Sleep(200)
                        .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option")
                        Threading.Thread.Sleep(200)
                        .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
                        Do While .Url.Contains("arnGenerate10BD") = False
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                            If .DriverClose = True Then Exit Sub
                        Loop
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-arngenerate10-bd/div[2]/div[2]/div[2]/mat-accordion/div[3]/mat-expansion-panel")
                        Do While .Url.Contains("instructionScreen") = False
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                            If .DriverClose = True Then Exit Sub
                        Loop
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/button[2]")
                        Do While .Url.Contains("F10BD") = False
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                            If .DriverClose = True Then Exit Sub
                        Loop
                    End If


                ' "login" stops on the dashboard after login, while an empty linkname leaves the
                ' method at once.
                Case "login"
                Case ""
                    Exit Sub
                ' Goes through e-File to the return-status page and waits for the itrStatus URL
                ' and for "Loading" to clear. It then clicks the intimation field of the first
                ' card, once by absolute path and once by the maincontentid path.
                Case "Intimationdownload"
                    Do While (.GetContent("body").ToString.Contains("Loading"))
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                        If .DriverClose Then Exit Sub
                    Loop
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
                    Do While .Url.Contains("itrStatus") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Do While .GetContent("body").ToString.Contains("Loading")
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                    Threading.Thread.Sleep(700)

                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/section/div[1]/div/mat-card/div/div[3]/div[6]/app-field-map/div[6]/div/div/div/div/span")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[1]/div/mat-card/div/div[3]/div[6]/app-field-map/div[6]/div/div/div/div/span")
                    Threading.Thread.Sleep(300)
                    'Validate AY and select value for original or revised
                    Dim currentPath As String
                    ' Scans up to seven status cards for one titled "A.Y. " plus the AY chosen in
                    ' frmQuickLinks, for example "A.Y. 2024-25". The first matching card marked
                    ' "Original" gets its seventh field-map entry clicked. The loops then wait for
                    ' "Loading" and "Something went wrong" to clear, and Exit For stops the scan.
                    ' A matching card that is not Original is passed over. If no card matches,
                    ' nothing is clicked and the driver is still disposed below.
                    For i As Integer = 1 To 7
                        currentPath = .getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
                        If currentPath = "A.Y. " & frmQuickLinks.cboAY.Text Then
                            currentPath = .getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                            If currentPath = "Original" Then
                                .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[3]/div[6]/app-field-map/div[7]/div/div/div/div")
                                Do While (.GetContent("body").ToString.Contains("Loading"))
                                    ' Inside these Do loops, Exit For leaves the enclosing For, so
                                    ' a closed driver ends the scan but still reaches
                                    ' DisposeForDriver.
                                    If .DriverClose Then Exit For
                                    If blnChromeNothing Then Exit Sub
                                    If .Url = "" Then Exit Sub
                                    Application.DoEvents()
                                Loop
                                Do While (.GetContent("body").ToString.Contains("Something went wrong"))
                                    If .DriverClose Then Exit For
                                    If blnChromeNothing Then Exit Sub
                                    If .Url = "" Then Exit Sub
                                    Application.DoEvents()
                                Loop
                                Application.DoEvents()
                                Threading.Thread.Sleep(500)
                                Exit For
                            End If
                        End If
                    Next
                    .DisposeForDriver()
                ' Same menu path as the Prefil flow of QuicklinksFileDownload. Here the driver is
                ' created without a download directory, and fswPrefill_Created also searches the
                ' user profile's Downloads folder and moves a match into the Download folder
                ' before importing.
                Case "Prefil"
                    With fswPrefill
                        .Path = Application.StartupPath & "\Download"
                        .EnableRaisingEvents = True
                        .IncludeSubdirectories = True
                        AddHandler fswPrefill.Created, New System.IO.FileSystemEventHandler(AddressOf fswPrefill_Created)
                    End With
                    Do While .Url.Contains("dashboard") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                        If .DriverClose Then Exit Sub
                    Loop
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("//*[@id='mat-menu-panel-22']/div/span[1]/span/div/button/span/span")
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[6]")
                    Threading.Thread.Sleep(500)
                    If dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    Else
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                    End If
                    Threading.Thread.Sleep(500)
                    Do While .Url.Contains("downloadPreFilledData") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                    Loop
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[2]")
                    Threading.Thread.Sleep(400)
                    ' Chrome options for custom download directory
                    Dim options As New OpenQA.Selenium.Chrome.ChromeOptions()
                    options.AddUserProfilePreference("download.default_directory", fswPrefill.Path)
                    options.AddUserProfilePreference("download.prompt_for_download", False)

                    options.AddUserProfilePreference("download.directory_upgrade", True)
                    ' The XPath begins with a space before the double slash. The click presses the
                    ' first download button on the prefill page, and the header-menu clicks that
                    ' follow match the other Prefil flow.
                    .ClickByXpath(" //*[@id='maincontentid']/app-dashboard/app-download-prefilled-data/div/div[3]/div[1]/div/button[1]")

                    Threading.Thread.Sleep(1500)
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
                    Threading.Thread.Sleep(500)
                    .DisposeForDriver()
                ' Goes through e-File to the income-tax forms list, searches "Form 10-IB", and
                ' goes on only if the first card's second label reads "(Form 10-IB)". It then
                ' waits for the selectForm, instructionScreen and F10-IB URLs in turn, picking the
                ' single dropdown option on the select-form page.
                Case "10IB"
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard") = False
                    Loop
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button/span")
                    Do While .Url.Contains("fileIncomeTaxForm") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop

                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
                    Threading.Thread.Sleep(200)
                    .PerformsendKeysById("search-form", "Form 10-IB")
                    .EnterKeyFire("search-form")

                    If .getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div/div/mat-card/mat-card-content/div/div[1]/span[2]") = "(Form 10-IB)" Then
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div/div/mat-card")
                        Do While .Url.Contains("selectForm") = False
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                        Loop
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                        Threading.Thread.Sleep(400)
                        .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option")
                        Threading.Thread.Sleep(300)

                        .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
                        Do While .Url.Contains("instructionScreen") = False
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                        Loop

                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")

                        Do While .Url.Contains("F10-IB") = False
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                        Loop
                    End If
                ' Like 10IB, but it opens the first search result for "Form 10-IC" without
                ' checking its label, and it clicks the instruction-screen button after a fixed
                ' 300 ms pause instead of waiting for an instructionScreen URL.
                Case "10IC"
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")
                    Do While .Url.Contains("fileIncomeTaxForm") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/div/div[1]/div[2]/div/mat-icon")
                    Threading.Thread.Sleep(200)
                    .PerformsendKeysById("search-form", "Form 10-IC")
                    .EnterKeyFire("search-form")
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div")
                    Do While .Url.Contains("selectForm") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-Select-form-details/div[3]/div[1]/div[3]/div[2]/button")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
                    Do While .Url.Contains("F10-IC") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                ' Opens AIS in the second tab, moves from the instructions page to the home tab,
                ' and clicks the download icon on the AIS card. It then polls until the dialog
                ' title reads "Download" before pressing the dialog's download button. No watcher
                ' or import is set up on this path, and the driver stays open.
                Case "AIS_REPORT"
                    Do
                        If .DriverClose Then Exit Sub
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url.Contains("dashboard")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='AIS']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[5]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
                    Threading.Thread.Sleep(1000)
                    .SwitchToTab(1)
                    Threading.Thread.Sleep(4000)
                    Do
                        If .DriverClose Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url().Contains("instructions") = True
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
                    Do
                        If .DriverClose Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url().Contains("home") = True
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")
                    Do
                        If .DriverClose Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .getInnerTextbyXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[1]") = "Download"

                    .ClickByXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[2]/div[2]/div/div[2]/button")

                ' Follows the same path as AIS_REPORT but presses the other download button in the
                ' dialog. When the dialog then offers "Go To Activity History", it follows that
                ' link, waits for the activity-history URL, and clicks the link in the first row
                ' of the activity grid. The driver is disposed either way.
                Case "AIS_REPORT_PDF"
                    Do
                        If .DriverClose Then Exit Sub
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url.Contains("dashboard")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='AIS']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[5]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
                    Threading.Thread.Sleep(1000)
                    .SwitchToTab(1)
                    Threading.Thread.Sleep(4000)
                    Do
                        If .DriverClose Then Exit Sub
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url().Contains("instructions") = True
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
                    Do
                        If .DriverClose Then Exit Sub
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url().Contains("home") = True
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[2]/button")
                    Threading.Thread.Sleep(300)
                    If .getInnerTextbyXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[3]/button") = "Go To Activity History" Then
                        Threading.Thread.Sleep(300)
                        .ClickByXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[3]/button")
                        Threading.Thread.Sleep(300)
                        Do
                            If .DriverClose Then Exit Sub
                            If blnChromeNothing Then Exit Sub
                            If .Url = "" Then Exit Sub
                            Application.DoEvents()
                        Loop Until .Url.Contains("activity-history")
                        .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-activity-history/div/div/div[2]/div/div/div/div[3]/div/app-activity-grid/div/table/tbody/tr[1]/td[8]/span[2]/a")
                    End If
                    .DisposeForDriver()
                ' Opens the AIS reports page in the new tab and picks the assessment year from the
                ' dropdown by position. "2025-26" maps to the first button through "2022-23" to
                ' the fourth, and any other AY, for example "2021-22", falls to the fifth. The
                ' report button and a button in the follow-up dialog are then pressed.
                Case "AIS_TaxpaymentT_REPORT"
                    Do
                        If .DriverClose Then Exit Sub
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url.Contains("dashboard")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='AIS']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[5]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
                    Threading.Thread.Sleep(2000)
                    .ClickByXpath("/html/body/app-root/app-index/div/app-nav-bar/nav/div/ul/li[5]/a/span")
                    Threading.Thread.Sleep(300)
                    ' ForceClickByXpath receives the driver explicitly and locates the "Reports"
                    ' link by its text instead of by absolute path.
                    .ForceClickByXpath(driver, "//a[text()='Reports']")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-reports/div/div/div[2]/div/div/div/div[2]/div[3]/app-dropdown-btn/div/button")
                    Threading.Thread.Sleep(1000)

                    If strAY = "2025-26" Then
                        .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-reports/div/div/div[2]/div/div/div/div[2]/div[3]/app-dropdown-btn/div/div/button[1]")
                    ElseIf strAY = "2024-25" Then
                        .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-reports/div/div/div[2]/div/div/div/div[2]/div[3]/app-dropdown-btn/div/div/button[2]")
                    ElseIf strAY = "2023-24" Then
                        .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-reports/div/div/div[2]/div/div/div/div[2]/div[3]/app-dropdown-btn/div/div/button[3]")
                    ElseIf strAY = "2022-23" Then
                        .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-reports/div/div/div[2]/div/div/div/div[2]/div[3]/app-dropdown-btn/div/div/button[4]")
                    Else
                        .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-reports/div/div/div[2]/div/div/div/div[2]/div[3]/app-dropdown-btn/div/div/button[5]")
                    End If
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/app-root/app-index/div/div/div/app-reports/div/div/div[2]/div/div/div/div[2]/div[2]/div/button")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[3]/div/div[6]/button[3]")
                ' Opens the pre-login TDS cash-withdrawal form, fills the PAN and mobile number
                ' from the first dtAssessee row, and presses the form's first button.
                Case "tdscashwithdraw"
                    .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/tds")
                    Threading.Thread.Sleep(400)
                    .PerformsendKeysById("panNumber", dtAssessee.Rows(0).Item("PAN").ToString)
                    Threading.Thread.Sleep(400)
                    .PerformsendKeysById("phone", dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-tds-cash-withdrawal/div/form/aw-wizard/div/aw-wizard-step[1]/div[2]/button[1]")
                ' After the dashboard appears, opens the Pending Actions menu and clicks the
                ' second and then the third submenu entries, 100 ms apart.
                Case "outstanding_demand"
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(800)
                    .ClickByXpath("//*[@id='Pending Actions']")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[6]/span[1]")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div/button")
                ' Reaches the 26AS download through the e-File menu and the disclaimer dialog,
                ' which opens the TRACES site in a second tab. The loop waits for the welcome
                ' page. If the third-party view page shows up first, one click and GoTo L1 skip
                ' the welcome-page steps and go straight to the year and format fields.
                Case "26ASTextfile"
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button")
                    Threading.Thread.Sleep(300)
                    If dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    Else
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    End If
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")
                    Threading.Thread.Sleep(400)
                    .SwitchToTab(1)
                    Application.DoEvents()
                    Threading.Thread.Sleep(200)
                    Do Until .Url.Contains("welcome26AS.xhtml") = True
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        If .Url.Contains("view26ASThrdPrty.xhtml") = True Then

                            .ClickByXpath("/html/body/div[1]/div[9]/form/input[1]")
                            GoTo L1
                        End If
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(1000)
                    .PerformRadioClickById("Details")
                    .PerformRadioClickById("btn")
                    .PerformLinkByCssSelector("[href*='view26AS.xhtml']")
                    .Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")

L1:
                    ' Types the AY into the year dropdown and "Text" into the view type, submits,
                    ' and presses the export input, then disposes the driver.
                    .PerformsendKeysById("AssessmentYearDropDown", strAY)
                    .PerformsendKeysById("viewType", "Text")
                    .PerformButtonClickByXpath("btnSubmit")
                    .ClickByXpath("/html/body/div[1]/div[4]/form/div[2]/div[2]/div[2]/input[1]")
                    .DisposeForDriver()
                ' Goes through e-File to the forms list, opens the second tab's first card, and
                ' steps through the selectForm, instructionScreen and F10E URLs. Before each
                ' Continue click it waits until PageSource_disblecont returns True. On the form it
                ' ticks the arrear flag and moves to the second wizard step.
                Case "10E"
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard") = False
                    Loop
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[2]")
                    .ClickByXpath("//*[@id='mat-tab-content-0-1']/div/div/div/mat-card/div/div/mat-card/mat-card-content/div")
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm/selectForm") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]")
                    Do While .PageSource_disblecont = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm/instructionScreen") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/button[2]")
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm/simple-forms-2/F10E") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("//*[@id='arrearFlag']/label")

                    Do While .PageSource_disblecont = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("//*[@id='wizardHidden']/div/aw-wizard-step[1]/div/div[2]/button")
                    Threading.Thread.Sleep(300)

                    .ClickByXpath("//*[@id='mat-expansion-panel-header-10']/span[1]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='wizardHidden']/div/aw-wizard-step[2]/div[2]/mat-accordion/div/div[2]/button")
                    .DisposeForDriver()
                ' Goes from the dashboard into the forms list, changes the paginator's page size
                ' to its third option, searches "Form 10IE", and clicks the tenth card by more
                ' than one container path. It then waits for the instructionScreen and F10IE URLs
                ' before opening the first expansion panels of the form.
                Case "10IE"
                    Do While .Url.Contains("dashboard") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button/span")
                    Threading.Thread.Sleep(700)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[1]/div")

                    Threading.Thread.Sleep(1500)
                    .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div")
                    .ClickByXpath("")
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[3]/span")
                    Threading.Thread.Sleep(700)
                    .PerformsendKeysById("search-form", "Form 10IE")
                    .EnterKeyFire("search-form")
                    Threading.Thread.Sleep(2000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div[10]/div/mat-card/mat-card-content/div")
                    .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/div[1]/div[2]/div/div/mat-form-field/div/div[1]/div[3]/input")
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div[10]")
                    .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/div[3]/mat-card/div[2]/div/mat-card/div[1]/div/div")
                    Threading.Thread.Sleep(2000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div[10]/div/mat-card/mat-card-content/div")
                    Threading.Thread.Sleep(2000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div")
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-Option/span")
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")

                    Do While .Url.Contains("instructionScreen") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
                    Do While .Url.Contains("F10IE") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    .ClickByXpath("//*[@id='mat-expansion-panel-header-10']/span[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-form10ie/div[1]/div[2]/div[3]/mat-accordion/div[1]/div/div[2]/button")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("//*[@id='mat-expansion-panel-header-11']/span[1]")
                ' From the dashboard, opens Pending Actions and its third submenu entry.
                Case "e_Proceeding"
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='Pending Actions']")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[6]/span[1]")
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button/span")
                    Threading.Thread.Sleep(100)
                ' From the dashboard, opens the Services menu, its third entry, and the first item
                ' of that submenu.
                Case "RectificationRequest"
                    Do While .Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop

                    Threading.Thread.Sleep(400)

                    .ClickByXpath("//*[@id='Services']/span[2]")
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div/button")
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")
                    Threading.Thread.Sleep(100)
                ' Same path to the TRACES welcome page as 26ASTextfile, without the third-party
                ' shortcut. It fills the AY and the "HTML" view type and stops there, with no
                ' submit and no dispose.
                Case "26ASPdf"
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Threading.Thread.Sleep(300)
                    If dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    ElseIf dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    Else
                        .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                    End If

                    Threading.Thread.Sleep(200)
                    .ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")
                    Threading.Thread.Sleep(500)
                    .SwitchToTab(1)
                    Do Until .Url.Contains("welcome26AS.xhtml") = True
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop

                    Threading.Thread.Sleep(1000)
                    .PerformRadioClickById("Details")
                    .PerformRadioClickById("btn")
                    .PerformLinkByCssSelector("[href*='view26AS.xhtml']")
                    .Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
                    .PerformsendKeysById("AssessmentYearDropDown", strAY)
                    .PerformsendKeysById("viewType", "HTML")
                ' Goes through e-File to the file-return page and waits for the
                ' fileIncomeTaxReturn URL. It then sets the filter chip, the radio options and the
                ' dropdowns, picks the ITR form by position, and presses the continue button on
                ' the online/offline selection card.
                Case "UploadITR"
                    .PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                    Threading.Thread.Sleep(600)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button/span")
                    Do
                        If .DriverClose Then Exit Sub
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop Until .Url.Contains("fileIncomeTaxReturn")

                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[2]")
                    .ClickByXpath("//*[@id='mat-Option-25']")

                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='mat-radio-3']/label")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='myPanelClassItr']")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                    Threading.Thread.Sleep(500)
                    .PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div/div[2]/form/div/div[2]/div/mat-form-field/div/div[1]/div[3]/mat-select/div")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='mat-radio-6']/label/div[1]")
                    ' The ITR form comes from the first row, third column of the assessee's
                    ' return-details sheet, with spaces removed. For example, "ITR - 4" becomes
                    ' "ITR-4" and selects the fifth option, and an empty cell defaults to "ITR-2".
                    ' Any value outside ITR-1 to ITR-5 selects no form.
                    Dim strITRForm As String = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(0, 2).Text)
                    If strITRForm = "" Then
                        strITRForm = "ITR-2"
                    Else
                        strITRForm = strITRForm.Replace(" ", "").Trim
                    End If

                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div/div[2]/form/div/div[4]/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                    Threading.Thread.Sleep(400)
                    Select Case strITRForm
                        Case "ITR-1"
                            .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]")
                        Case "ITR-2"
                            .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[3]/span")
                        Case "ITR-3"
                            .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")

                        Case "ITR-4"
                            .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[5]/span")
                        Case "ITR-5"
                            .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[6]/span")
                    End Select
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-return/app-itr-online-offline-selection/div/div/mat-card/mat-card-content/div[2]/button")
                    ' The string "200" is converted to the integer 200 by Visual Basic's implicit
                    ' conversion before Sleep runs.
                    Threading.Thread.Sleep("200")
                ' These three link names share one path to the return-status page and differ only
                ' in which card button is clicked below.
                Case "DownloadAcknowledgment", "UploadedJSON", "UploadedITR"

                    Threading.Thread.Sleep(100)
                    .PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
                    Do While .Url.Contains("itrStatus") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Do While (.GetContent("body").ToString.Contains("Loading"))
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        Application.DoEvents()
                        If .DriverClose Then Exit Sub
                    Loop
                    .PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                    Threading.Thread.Sleep(700)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[1]/div/mat-card/div/div[4]/div[2]/div[3]/button")
                    Threading.Thread.Sleep(300)
                    Dim currentPath As String
                    ' Scans up to eight status cards for one titled "A.Y. " plus the chosen AY.
                    ' While blnR is False, the first matching card gets its acknowledgment
                    ' (div[2]), JSON (div[3]) or return (div[1]) button clicked, and the loop ends
                    ' after "Loading" clears. When blnR is True, nothing is clicked for any card.
                    ' The second label read into currentPath is not used in this check.
                    For i As Integer = 1 To 8
                        currentPath = .getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
                        If currentPath = "A.Y. " & frmQuickLinks.cboAY.Text Then
                            currentPath = .getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                            If blnR = False Then

                                If linkname = "DownloadAcknowledgment" Then
                                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                                ElseIf linkname = "UploadedJSON" Then
                                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[ " & i.ToString & "]/div/mat-card/div/div[4]/div[2]/div[3]/button")
                                ElseIf linkname = "UploadedITR" Then
                                    .ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[4]/div[2]/div[1]/button")
                                End If
                                Do While (.GetContent("body").ToString.Contains("Loading"))
                                    If blnChromeNothing Then Exit Sub
                                    If .Url = "" Then Exit Sub
                                    If .DriverClose Then Exit Sub
                                    Application.DoEvents()
                                Loop
                                Application.DoEvents()
                                Threading.Thread.Sleep(500)
                                Exit For
                            End If
                        End If
                    Next

                ' Opens the profile menu and its first entry, then writes the values ClickByXpath
                ' returns for two profile fields into the last-name and date-of-birth boxes of
                ' frmAssesseeDetails.
                Case "LoadMyProfile"
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div[2]/button")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[1]/span")
                    Threading.Thread.Sleep(100)
                    frmAssesseeDetails.txtLastName.Text = .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-profile-detail/div[1]/div/div[2]/div[2]/app-view/mat-card[1]/mat-card-content/div/div/div[1]/div[1]/div[2]")
                    Threading.Thread.Sleep(200)
                    frmAssesseeDetails.txtDOB.Text = .ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-profile-detail/div[1]/div/div[2]/div[2]/app-view/mat-card[1]/mat-card-content/div/div/div[1]/div[2]/div[2]")
                    Threading.Thread.Sleep(200)
                ' Opens the profile menu and its first entry, leaving the profile page on screen.
                Case "Myprofile"
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div[2]/button")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[1]")
                ' Opens the header menu and picks its second entry.
                Case "ChangePassword"
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[2]/span")
                ' Goes through e-File to the third entry of the first submenu, waits for the
                ' eVerifyReturn-al URL, and presses the fourth action button on the e-verify
                ' dashboard.
                Case "EVerifyReturn"
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("//*[@id='e-File']/span")
                    .ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
                    Threading.Thread.Sleep(200)
                    Do While .Url.Contains("eVerifyReturn-al") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        If .DriverClose Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(400)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-e-verify-return-home/div/app-post-login-return/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-dashboard/div[1]/section/div/div[2]/div/div[2]/div/div[4]/button")
                ' Opens the reporting portal from the fifth navbar menu in a second tab and waits
                ' for the showSFTRegChoice URL. It then chooses form type "T" and fills the
                ' address fields from the first dtAssessee row. The state is uppercased so that it
                ' matches the dropdown's option text.
                Case "ReportingPortal"
                    .ClickByXpath("//html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[5]")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[1]/button")
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("//*[@id='reportingPortal']/div/div/div[3]/button[2]")
                    Threading.Thread.Sleep(200)
                    .SwitchToTab(1)
                    Do While .Url.Contains("showSFTRegChoice") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        If .DriverClose Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("/html/body/div/section/div/div/form/div[4]/div/div/div[3]/button")
                    .PerformDropdownselectByValueById("selectFormId", "T")
                    .ClickByXpath("//*[@id='formTypeNextBtn']")
                    Application.DoEvents()
                    .PerformsendKeysByName("buildingName", dtAssessee.Rows(0).Item("PAFlat").ToString)
                    .PerformsendKeysByName("streetName", dtAssessee.Rows(0).Item("PARoad").ToString)
                    .PerformsendKeysByName("locality", dtAssessee.Rows(0).Item("PAArea").ToString)
                    .PerformsendKeysByName("city", dtAssessee.Rows(0).Item("PATown").ToString)
                    .PerformsendKeysByName("pincode", dtAssessee.Rows(0).Item("PAPin").ToString)
                    .PerformsendKeysByName("pincode", dtAssessee.Rows(0).Item("PAPin").ToString)
                    .PerformDropdownselectByTextById("state2", dtAssessee.Rows(0).Item("PAState").ToString.ToUpper)
                    .ClickByXpath("/html/body/section/section/div/div/div[2]/div[3]/div[1]/div[3]/form[3]/div/div[10]/div[2]/select/option[2]")
                ' The challan cases hand the logged-in driver to clsChallanFill, which carries on
                ' from the dashboard.
                Case "280"
                    Dim challan280 As New clsChallanFill
                    challan280.Challan280(driver)
                Case "281"
                    Dim challan281 As New clsChallanFill
                    challan281.Challan281(driver)
                ' The single-space link name passes the same space on as linkname to
                ' DownloadChallanFile, with Nothing as the third argument.
                Case " "
                    Dim clsClen As New clsChallanFill
                    clsClen.DownloadChallanFile(driver, linkname, Nothing)
                    Threading.Thread.Sleep(500)
                    End Select
        End With
    End Sub
    ''' <summary>
    ''' Opens portal pages that need no login and pre-fills them from the first row of dtAssessee
    ''' and from the forms. The driver is created with only the browser name, and only the e-verify
    ''' case disposes it. strCboAY is not read in the cases shown.
    ''' </summary>
    Sub QuicklinsWithoughtLogin(ByVal linkname As String, ByVal strWebBrowser As String, Optional ByVal strCboAY As String = "")
        With New DriverforAutomation(strWebBrowser)
            Select Case linkname
                Case "tdscashwithdraw"
                    .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/tds")
                    Threading.Thread.Sleep(400)
                    .PerformsendKeysById("panNumber", dtAssessee.Rows(0).Item("PAN").ToString)
                    .PerformsendKeysById("phone", dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                ' Fills the pre-login e-verify form. The AY dropdown option is chosen by matching
                ' frmQuickLinks.cboAY against four fixed years; any other year selects nothing.
                ' The next field is filled from the return-details sheet.
                Case "Everifywithoughtpass"
                    .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/eVerifyReturn-bl")
                    Application.DoEvents()
                    Do While .Url.Contains("eVerifyReturn-bl") = False

                    Loop
                    Threading.Thread.Sleep(100)
                    .PerformsendKeysById("mat-input-0", dtAssessee.Rows(0).Item("PAN").ToString)
                    Threading.Thread.Sleep(300)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-e-verify-return/div/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-form/div[1]/div/div[2]/div/div[1]/form/div[1]/div[3]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]/div")
                    If frmQuickLinks.cboAY.Text = "2019-20" Then
                        .ClickByXpath("//*[@id='mat-option-3']/span")
                    ElseIf frmQuickLinks.cboAY.Text = "2021-22" Then
                        .ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]")
                    ElseIf frmQuickLinks.cboAY.Text = "2022-23" Then
                        .ClickByXpath("//*[@id='mat-option-2']")
                    ElseIf frmQuickLinks.cboAY.Text = "2020-21" Then
                        .ClickByXpath("//*[@id='mat-option-4']")
                    End If
                    Threading.Thread.Sleep(300)
                    'Validate AY and select value for original or revised
                    For i As Integer = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                        If Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 0).Text) = frmQuickLinks.cboAY.Text And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 3).Text) = "Original" Then
                            .PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-e-verify-return/div/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-form/div[1]/div/div[2]/div/div[1]/form/div[1]/div[4]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 4).Text))

                        End If
                    Next
                    .PerformsendKeysById("phone", dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-e-verify-return/div/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-form/div[1]/div/div[2]/div/div[1]/form/div[2]/button[1]/span[1]")
                    .DisposeForDriver()
                Case "ITRStatus"
                    .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/itrStatus")
                Case "KnowYourAO"
                    .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/knowYourAO")
                    Application.DoEvents()
                    .PerformsendKeysById("panNumber", dtAssessee.Rows(0).Item("PAN").ToString)
                    .PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/mat-card/div[2]/div/div[2]/ngx-intl-tel-input/div/input", dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/div[3]/button[1]")
                Case "VerifyPAN"
                    .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/verifyYourPAN")
                    Application.DoEvents()
                    .PerformsendKeysById("pan", dtAssessee.Rows(0).Item("PAN").ToString)
                    .PerformsendKeysById("fullName", dtAssessee.Rows(0).Item("AssesseeName").ToString)
                    .PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-verify-your-pan/div/form/div/aw-wizard/div/aw-wizard-step[1]/mat-card/div[3]/div/mat-form-field/div", dtAssessee.Rows(0).Item("DOB").ToString)

                    .PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/mat-card/div[2]/div/div[2]/ngx-intl-tel-input/div/input", dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/div[3]/button[1]")
                ' Fills the registration wizard. The PAN goes in first, then the taxpayer
                ' category: "Individual" picks the first radio and any other status the second.
                ' Name, date of birth, sex and residential status follow. After the contact tab
                ' shows "Primary Mobile Number", the mobile, email and address fields are filled
                ' in.
                Case "RegisterPAN"
                    .Navigate("https://eportal.incometax.gov.in/iec/foservices/#/register-home")
                    Application.DoEvents()
                    Threading.Thread.Sleep(500)
                    .WaitForElementById("mat-input-0", 30)
                    Threading.Thread.Sleep(500)
                    .PerformsendKeysById("mat-input-0", dtAssessee.Rows(0).Item("PAN").ToString)
                    Threading.Thread.Sleep(1000)
                    .PerformScript("window.scrollBy(0,350)")
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("//*[@id='register']/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[2]/div[2]/div[2]")
                    Threading.Thread.Sleep(100)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[2]/div[2]/div[2]/button")
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[2]/div[6]/fieldset/mat-radio-group/mat-radio-button[1]")
                    Threading.Thread.Sleep(1000)
                    If dtAssessee.Rows(0).Item("status").ToString = "Individual" Then
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[2]/div[6]/fieldset/mat-radio-group/mat-radio-button[1]/div/div/input")
                    Else
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[2]/div[6]/fieldset/mat-radio-group/mat-radio-button[2]/div/label")
                    End If
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[3]/section[1]/button")
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("//*[@id='mat-mdc-checkbox-1-input']")
                    Threading.Thread.Sleep(500)
                    .PerformsendKeysById("lastName", dtAssessee.Rows(0).Item("LastName").ToString)
                    .PerformsendKeysById("middleName", dtAssessee.Rows(0).Item("MiddleName").ToString)
                    .PerformsendKeysById("firstName", dtAssessee.Rows(0).Item("FirstName").ToString)

                    ' Only a value that IsDate accepts is typed in, formatted as day, three-letter
                    ' month and four-digit year joined by hyphens. Otherwise the date field is
                    ' left untouched.
                    If IsDate(dtAssessee.Rows(0).Item("DOB").ToString) Then .PerformsendKeysById("registerdate", CDate(dtAssessee.Rows(0).Item("DOB")).ToString("dd-MMM-yyyy"))
                    ' A sex value other than Male, Female or Transgender clicks no radio button.
                    If dtAssessee.Rows(0).Item("Sex").ToString = "Male" Then
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[2]/div[2]/div/div/div[2]/fieldset/mat-radio-group/mat-radio-button[1]/label/div[1]")
                    ElseIf dtAssessee.Rows(0).Item("Sex").ToString = "Female" Then
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[2]/div[2]/div/div/div[2]/fieldset/mat-radio-group/mat-radio-button[2]/label/div[1]")
                    ElseIf dtAssessee.Rows(0).Item("Sex").ToString = "Transgender" Then
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[2]/div[2]/div/div/div[2]/fieldset/mat-radio-group/mat-radio-button[3]/label/div[1]")
                    End If
                    Threading.Thread.Sleep(200)

                    If dtAssessee.Rows(0).Item("ResidentialStatus").ToString = "Resident" Then
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[3]/div/fieldset/mat-radio-group/mat-radio-button[1]/label/div[1]/div[1]")
                    Else
                        .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[3]/div/fieldset/mat-radio-group/mat-radio-button[2]/label/div[1]/div[1]")
                    End If
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/div[2]/div/button")
                    Threading.Thread.Sleep(500)
                    Do While .GetContent("body").ToString.Contains("Primary Mobile Number") = False
                        If blnChromeNothing Then Exit Sub
                        If .Url = "" Then Exit Sub
                        If .DriverClose Then Exit Sub
                        Application.DoEvents()
                    Loop
                    Threading.Thread.Sleep(500)
                    .PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[1]/div[1]/div[1]/div[1]/div[2]/ngx-intl-tel-input/div/input", dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                    Threading.Thread.Sleep(500)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[1]/div[1]/div[1]/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div")
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
                    Threading.Thread.Sleep(1000)
                    .PerformXPathSendKey("//*[@id='mat-input-6']", dtAssessee.Rows(0).Item("eFileMail").ToString)
                    Threading.Thread.Sleep(1000)
                    .ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[1]/div[1]/div[2]/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div")
                    Threading.Thread.Sleep(200)
                    .ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
                    Threading.Thread.Sleep(1000)
                    .PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[3]/div[3]/div[1]/mat-form-field/div/div[1]/div[3]/input", dtAssessee.Rows(0).Item("PAFlat").ToString)
                    .PerformsendKeysById("road", dtAssessee.Rows(0).Item("PARoad").ToString)
                    .PerformsendKeysById("pincode", dtAssessee.Rows(0).Item("PAPin").ToString)
                ' These cases open the licensing site's login or storefront, passing LicenseUserId
                ' and LicensePWD in the query string. The return address chooses the renewal page
                ' or the client profile.
                Case "CRMLogin"
                    .Navigate("https://crm.vendor.example/CRM/Account/Login?username=" & LicenseUserId & "&UserPassword=" & LicensePWD & "&Returnurl=https://products.vendor.example/user/renewalrequest")
                    Application.DoEvents()
                Case "CRMMyaccLogin"
                    .Navigate("https://crm.vendor.example/CRM/Account/Login?username=" & LicenseUserId & "&UserPassword=" & LicensePWD & "&Returnurl=https://crm.vendor.example/User/ClientProfile")
                Case "CRMLoginUsingGateway"
                    .Navigate("https://ecom.vendor.example/")
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Imports the prefill JSON for the PAN in strPAN. It takes two steps: first the first
    ''' "&lt;PAN&gt;-Prefill*.json" in the user profile's Downloads folder is moved to
    ''' "&lt;PAN&gt;-Prefill.json" in the application's Download folder. Then the Download folder is
    ''' searched again and the first match is imported. Event arguments are ignored, so a direct
    ''' call with Nothing works the same as a watcher event.
    ''' </summary>
    Sub fswPrefill_Created(sender As Object, e As System.IO.FileSystemEventArgs)
        Dim strDownloadDir As String = Application.StartupPath & "\Download"
        Dim strNewPrefillFileName As String = strDownloadDir & "\" & strPAN & "-Prefill.json"
        Dim StrFileName As String
        Dim dirInfo As DirectoryInfo = New DirectoryInfo(strDownloadDir)
        'Check file in download which is already available
        Dim pathUserProfile As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        Dim pathDownloadFolder As String = pathUserProfile + "\Downloads"
        Dim dirInfoDown As DirectoryInfo = New DirectoryInfo(pathDownloadFolder)
        ' File.Move throws if "<PAN>-Prefill.json" already exists in the Download folder. The
        ' login routines delete such files before each run, so a single prefill download moves
        ' cleanly.
        Dim filesDWN As FileInfo() = dirInfoDown.GetFiles()
        For Each file As FileInfo In filesDWN
            If file.FullName.Contains(strPAN & "-Prefill") And file.Extension = ".json" Then
                StrFileName = file.FullName
                System.IO.File.Move(StrFileName, strNewPrefillFileName)
                Exit For
            End If
        Next

        ' Whether or not a file was moved, the first matching JSON in the Download folder becomes
        ' the file to import. A file the browser saved there directly under its own name is found
        ' this way too.
        For Each file As FileInfo In dirInfo.GetFiles()
            If file.FullName.Contains(strPAN & "-Prefill") And file.Extension = ".json" Then
                strNewPrefillFileName = file.FullName
                Exit For
            End If
        Next
        ' Hands the path to frmAssesseeDetails.importprefilauto. When no file exists, the handler
        ' does nothing and reports nothing.
        If System.IO.File.Exists(strNewPrefillFileName) Then
            frmAssesseeDetails.importprefilauto(strNewPrefillFileName)
            Exit Sub

        End If
    End Sub
    ''' <summary>
    ''' Builds today's expected AIS JSON path and, as a side effect, sets strPAN from the first
    ''' dtAssessee row. Characters at positions 0, 1, 2 and 9 of the PAN become "X", so "ABCDE1234F"
    ''' becomes "XXXDE1234X". The name then adds strFinancialYear, "AIS" and today's date as eight
    ''' digits (day, month, year) with the slashes removed.
    ''' </summary>
    Private Function AISReportFileName() As String
        strPAN = dtAssessee.Rows(0).Item("PAN").ToString
        Dim PANFileName As String, i As Integer
        For i = 0 To strPAN.Length - 1
            If i = 0 Or i = 1 Or i = 2 Or i = 9 Then
                PANFileName = PANFileName & "X"
            Else
                PANFileName = PANFileName & strPAN.Chars(i)
            End If
        Next i

        AISReportFileName = Application.StartupPath & "\Download\" & PANFileName & "_" & strFinancialYear & "_" & "AIS" & "_" & Format(Date.Now, "dd/MM/yyyy").Replace("/", "") & ".json"
    End Function
    ''' <summary>
    ''' Imports the AIS report once its file exists and is fully written. It can be reached from the
    ''' watcher's Changed event or by direct calls with Nothing, and both take the same path.
    ''' </summary>
    Public Sub fswAISReport_OnChanged(sender As Object, e As System.IO.FileSystemEventArgs)

        ' Watcher events arrive on a background thread. Invoke re-enters this method on
        ' frmImportAISFiles' UI thread, with the same arguments, so the import and the form
        ' refresh run there.
        If frmImportAISFiles.InvokeRequired Then
            frmImportAISFiles.Invoke(New System.IO.FileSystemEventHandler(AddressOf fswAISReport_OnChanged), sender, e)
            Return
        End If

        ' The file name is rebuilt under the lock, so a run that starts on a later day looks for
        ' that day's file.
        SyncLock _importLock
            Dim toimpAISfile As String = AISReportFileName()
            If Not File.Exists(toimpAISfile) Then Exit Sub

            ' Detaches the handler from the current watcher as soon as the file exists. Later
            ' changes to the folder no longer trigger an import; only direct calls can run it
            ' again.
            RemoveHandler fswAISReport.Changed, AddressOf fswAISReport_OnChanged

            ' Check file is fully written and closed before reading
            If Not WaitForFileReady(toimpAISfile, 15000) Then
                ShowMessage("File is still being downloaded/written or is locked — import failed.")
                Exit Sub
            End If

            ' ImportAISJsonData reports success as a Boolean. The form is refreshed either way,
            ' and only success records the work item for intAssesseeNo and strAY. Any exception
            ' from the import or the refresh is shown as a message instead of propagating.
            Try
                Dim clsAIS As New clsAISImport()
                Dim blnAISImported As Boolean = clsAIS.ImportAISJsonData(toimpAISfile)
                frmImportAISFiles.FillFromAISReport()
                If blnAISImported Then
                    ShowMessage("File Imported Successfully... please Open the Import AIS Report...")
                    WorkDoneTriggered("AISReport Downloaded", intAssesseeNo, strAY)
                Else
                    ShowMessage("Import FAILED - JSON parse/data issue. File: " & toimpAISfile)
                End If
            Catch ex As Exception
                ShowMessage("Import me error: " & ex.Message)
            End Try
        End SyncLock

    End Sub

    ''' <summary>
    ''' Returns True once the file can be opened with FileShare.None and has a non-zero length.
    ''' Exclusive opening fails while the browser still holds the file. An IOException, which
    ''' includes a missing file, is retried every 300 ms until timeoutMs passes; other exceptions
    ''' propagate. With 15000 the loop makes roughly fifty attempts before returning False.
    ''' </summary>
    Private Function WaitForFileReady(path As String, timeoutMs As Integer) As Boolean
        Dim sw As New Stopwatch()
        sw.Start()
        While sw.ElapsedMilliseconds < timeoutMs
            Try
                Using fs = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.None)
                    If fs.Length > 0 Then Return True
                End Using
            Catch ex As IOException
                ' still locked
            End Try
            Threading.Thread.Sleep(300)
        End While
        Return False
    End Function

    ''' <summary>
    ''' Files a downloaded acknowledgment PDF into the shared "e-Return Ack" folder under a name
    ''' built from the assessee number, AY and FileNo, then updates the matching label on
    ''' frmAssesseeIndex. The one-second sleep gives the download time to finish before the folder
    ''' is scanned.
    ''' </summary>
    Public Sub fswAck_OnCreated(sender As Object, e As System.IO.FileSystemEventArgs)
        Threading.Thread.Sleep(1000)
        Dim iAccess As Integer = intAssesseeNo
        Dim strDownloadDir As String = Application.StartupPath & "\Download"
        Dim directoryNameDown As String = Path.GetFileName(strDownloadDir)
        Dim fNew As String

        ' Creates the shared target folder on first use, so the Move below has somewhere to go.
        If Not System.IO.Directory.Exists(strSharedFolderPath & "\e-Return Ack\") Then
            System.IO.Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack\")
        End If

        Dim strDownloadFolder As String = Application.StartupPath & "\Download\"
        Dim infoDown As New DirectoryInfo(strDownloadFolder)
        Dim filesDown As FileInfo() = infoDown.GetFiles()
        Dim strPDFFilename As String = ""
        ' Each .pdf overwrites strPDFFilename, so the last PDF in GetFiles order is the one moved.
        ' The extension test is case-sensitive, so a file ending in ".PDF" is not picked.
        For Each fileDown As FileInfo In filesDown
            If fileDown.Extension = ".pdf" Then
                strPDFFilename = System.IO.Path.GetFullPath(fileDown.FullName)
            End If
        Next

        ' The name is trimmed before the suffix is added. For example, assessee 12, AY "2024-25"
        ' and FileNo "A1" give "12 2024-25 A1.pdf", or "12 2024-25 A1 Revised.pdf" when blnR is
        ' True. Any existing file of that name is deleted first, because File.Move does not
        ' overwrite.
        If strPDFFilename.EndsWith(".pdf") = True Then
            fNew = strPDFFilename
            Dim f2 As String = ""
            If blnR Then
                If fNew <> "" Then
                    f2 = Trim(strSharedFolderPath & "\e-Return Ack\" & iAccess.ToString & " " & strAY.ToString & " " & FileNo) & " Revised.pdf"
                    If File.Exists(f2) Then File.Delete(f2)
                    System.IO.File.Move(fNew, f2)
                End If
            Else
                If fNew <> "" Then
                    f2 = Trim(strSharedFolderPath & "\e-Return Ack\" & iAccess.ToString & " " & strAY.ToString & " " & FileNo) & ".pdf"
                    If File.Exists(f2) Then File.Delete(f2)
                    System.IO.File.Move(fNew, f2)
                End If
            End If
            ' Waits three more seconds if the moved file is not visible yet, before the labels are
            ' updated.
            If Not File.Exists(f2) Then
                Threading.Thread.Sleep(3000)
            End If
            If blnR Then
                frmAssesseeIndex.Label20.Text = "Open Ack (R)"
            Else
                frmAssesseeIndex.Label19.Text = "Open Ack (O)"
            End If

            ' After a successful move the source no longer exists, so this delete runs only if the
            ' PDF is still in the Download folder.
            If System.IO.File.Exists(fNew) Then
                Threading.Thread.Sleep(1000)
                File.Delete(fNew)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the TRACES site, goes to its registration form, and fills the user id, password and
    ''' the PAN held in strPAN before submitting. strPAN must have been set by a login or by
    ''' AISReportFileName on this instance first.
    ''' </summary>
    Sub TracesPANReg(ByVal strUID As String, ByVal strPwd As String, ByVal strWebBrowser As String)
        With New DriverforAutomation(strWebBrowser)
            .Navigate("https://contents.tdscpc.gov.in/")
            Threading.Thread.Sleep(1000)
            Application.DoEvents()
            Threading.Thread.Sleep(400)
            .ClickByXpath("/html/body/div/div[5]/div[2]/div/div/input")
            Threading.Thread.Sleep(500)
            .ClickByXpath("/html/body/div/div[2]/div/div[1]/div[1]/div[2]/a")
            Threading.Thread.Sleep(300)
            .ClickByXpath("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[3]/table/tbody/tr/td[2]/input")
            Threading.Thread.Sleep(300)
            .PerformXPathSendKey("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[4]/p[2]/input", strUID)
            Threading.Thread.Sleep(300)
            .PerformXPathSendKey("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[6]/p[2]/input", strPwd)
            Threading.Thread.Sleep(300)
            .PerformXPathSendKey("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[8]/p[4]/input[3]", strPAN)
            Threading.Thread.Sleep(300)
            .ClickByXpath("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[12]/p[2]/input")
        End With
    End Sub
End Class
