' Automates the income tax e-filing portal and related TDS pages through the DriverforAutomation
' browser wrapper, acting for the client in row 0 of BriteRexMain.dtAssessee.
' QuicklinksFileDownload and Quicklinks log in with a PAN and password, wait for the dashboard to
' finish loading, then follow a chain of clicks and address waits chosen by linkname.
' QuicklinsWithoughtLogin and TracesPANReg open pages that need no portal login. Downloads land in
' the Download folder under the startup path, where fswPrefill_Created, fswAISReport_OnChanged and
' fswAck_OnCreated find the file by name or extension and import it or move it to the shared
' folder. The strPAN field connects these steps: login or AISReportFileName sets it, and the
' prefill handler and TracesPANReg read it.
Imports OpenQA.Selenium

''' <summary>
''' Drives the e-filing portal through DriverforAutomation for the client in row 0 of
''' BriteRexMain.dtAssessee. Downloads land in the Download folder under the startup path, where
''' file watchers and direct handler calls pick them up for import.
''' </summary>
Public Class QuickLinkUtility
    ''' <summary>
    ''' Appended to the acknowledgment file name built in fswAck_OnCreated. For example, assessee
    ''' number 12, assessment year text Y and FileNo 7 give '12 Y 7.pdf', or '12 Y 7 Revised.pdf'
    ''' when blnR is True.
    ''' </summary>
    Public FileNo As String
    ''' <summary>
    ''' Selects the revised-return path. fswAck_OnCreated uses it to choose the ' Revised.pdf' name
    ''' and Label20 over the plain name and Label19. In the DownloadAcknowledgment, UploadedJSON and
    ''' UploadedITR branch of Quicklinks, a True value means no download button is clicked on the
    ''' matching card.
    ''' </summary>
    Public blnR As Boolean
    ''' <summary>
    ''' Watcher paired by name with fswAck_OnCreated, the handler that moves a downloaded
    ''' acknowledgment PDF into the shared e-Return Ack folder. No member of this class sets its
    ''' path or attaches that handler.
    ''' </summary>
    Public fswAck As New System.IO.FileSystemWatcher
    ''' <summary>
    ''' A single watcher instance kept for the life of this object. Each Prefil run sets its path to
    ''' the Download folder, turns on events with subfolders included, and attaches
    ''' fswPrefill_Created to its Created event before the download is started.
    ''' </summary>
    Public fswPrefill As New System.IO.FileSystemWatcher
    ''' <summary>
    ''' Rebuilt for every AIS_REPORT run in QuicklinksFileDownload. fswAISReport_OnChanged detaches
    ''' itself from this instance as soon as the expected JSON file exists, so one download leads to
    ''' one import.
    ''' </summary>
    Public fswAISReport As System.IO.FileSystemWatcher

    ''' <summary>
    ''' PAN of the current client. QuicklinksFileDownload sets it from strLoginPAN during login, and
    ''' AISReportFileName sets it from dtAssessee row 0. fswPrefill_Created builds its
    ''' '&lt;PAN&gt;-Prefill' search from it and TracesPANReg types it into a form, so one of the
    ''' setters must run before either of them.
    ''' </summary>
    Private strPAN As String

    ''' <summary>
    ''' Logs into the portal and downloads one file for import: the AIS JSON for 'AIS_REPORT' or the
    ''' prefill JSON for 'Prefil'. The typed password comes from the eFilePwd column of dtAssessee
    ''' row 0, and the strLoginPwd parameter is not read. Any other linkname stops after the login
    ''' and loading waits. Every wait returns silently when the browser closes, the page address
    ''' turns blank or BriteRexMain.blnChromeNothing is True.
    ''' </summary>
    Public Sub QuicklinksFileDownload(ByVal linkname As String, ByVal strWebBrowser As String, ByVal strLoginPAN As String, ByVal strLoginPwd As String)
        Dim strPath As String
        Dim strFiles() As String
        strPath = Application.StartupPath & "\Download"
        If IO.Directory.Exists(strPath) Then
            ' The pattern is built from the login PAN, so for PAN P only files named like
            ' 'P-Prefill*.json' are removed. Clearing them first means the later scan in
            ' fswPrefill_Created cannot pick up a file from an earlier run.
            strFiles = IO.Directory.GetFiles(strPath, strLoginPAN & "-Prefill*.json")
            For Each foundFile As String In strFiles
                IO.File.Delete(foundFile)
            Next
        End If
        ' The second argument is the browser download directory. It must match the folder that the
        ' watchers and fswPrefill_Created / AISReportFileName look in, or downloaded files will
        ' not be found.
        Dim d As DriverforAutomation = New DriverforAutomation(strWebBrowser, Application.StartupPath & "\Download")

        d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
        System.Windows.Forms.Application.DoEvents()
        ' Short pause after navigation so the login form exists before the PAN is typed into
        ' panAdhaarUserId.
        System.Threading.Thread.Sleep(400)
        ' Stored for fswPrefill_Created, which looks for '<PAN>-Prefill' files after the download.
        strPAN = strLoginPAN
        d.PerformsendKeysById("panAdhaarUserId", strLoginPAN)
        ' Submits the PAN step. The portal then moves to a page whose address contains 'password',
        ' and the loop below waits for that page.
        d.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")


        ' Waits for the password page. The method returns without error if the driver reports
        ' closed, the global flag is set, the page says the PAN does not exist or the account is
        ' locked or deactivated, or the address is blank. Because this is a Do…Loop While, these
        ' checks run once even if the address already contains 'password'.
        Do
            If d.DriverClose Then
                Exit Sub
            End If
            If BriteRexMain.blnChromeNothing = True Then
                Exit Sub
            End If
            ' GetContent("body") is read again for each message test, so each check sees the page
            ' text as it is at that moment.
            If d.GetContent("body").ToString.Contains("PAN does not exist") Then
                Exit Sub
            End If
            If d.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                Exit Sub
            End If
            If d.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                Exit Sub
            End If

            ' A blank address is treated as the browser session being gone, and the method returns
            ' at once.
            If d.Url = "" Then
                Exit Sub
            End If
            ' Pumps the form's message queue on each pass so the window stays responsive while
            ' this thread polls. It also lets UI handlers run before the next pass reads
            ' blnChromeNothing.
            System.Windows.Forms.Application.DoEvents()
        Loop While Not d.Url.Contains("password")
        d.ClickByXpath("//*[@id='passwordCheckBox']/label/div")

        ' The checkbox is clicked first. The pauses before and after typing give the page's
        ' scripts time to register the checkbox and the typed password before Enter is sent.
        System.Threading.Thread.Sleep(500)
        ' Password source is the eFilePwd column of dtAssessee row 0, not the method's strLoginPwd
        ' argument.
        d.PerformsendKeysById("loginPasswordField", BriteRexMain.dtAssessee.Rows(0).Item("eFilePwd").ToString)
        System.Threading.Thread.Sleep(1500)

        ' Submits the password by pressing Enter inside the field, not by clicking a button.
        d.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)


        ' Waits for the dashboard address and clears two interstitials on the way. A 'session is
        ' currently active' popup is answered with its second button, and the welcome screen is
        ' passed with its first button. Both checks run on every pass, so the order in which they
        ' appear does not matter.
        While Not d.Url.Contains("dashboard")
            If BriteRexMain.blnChromeNothing = True Then
                Exit Sub
            End If
            If d.Url = "" Then
                Exit Sub
            End If
            System.Windows.Forms.Application.DoEvents()
            If d.GetContent("body").ToString.Contains("session is currently active") Then
                d.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If d.Url.Contains("welcomeScreen") Then
                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
        End While

        System.Threading.Thread.Sleep(100)

        ' Reaching the dashboard address does not mean the content is ready. This loop waits until
        ' the body text no longer contains 'Loading', with the usual exits on flag, blank address
        ' or closed driver.
        While d.GetContent("body").ToString.Contains("Loading")
            If BriteRexMain.blnChromeNothing = True Then
                Exit Sub
            End If
            If d.Url = "" Then
                Exit Sub
            End If
            System.Windows.Forms.Application.DoEvents()
            If d.DriverClose Then
                Exit Sub
            End If
        End While
        ' Scrolls both the body and the document element to the top, so the top navigation used by
        ' the following clicks is in view.
        d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(100)

        ' linkname picks which file to fetch. A value matching neither case leaves the method here
        ' with the driver still open.
        Select Case linkname
            Case "AIS_REPORT"
                ' Deleting today's expected file first means a later hit in fswAISReport_OnChanged
                ' can only come from this download. AISReportFileName also resets strPAN from
                ' dtAssessee row 0 as a side effect.
                If IO.File.Exists(AISReportFileName()) Then IO.File.Delete(AISReportFileName())

                ' A fresh watcher on the Download folder, including subfolders. Each write to a
                ' file there raises Changed, which runs fswAISReport_OnChanged to test for the
                ' expected name.
                fswAISReport = New System.IO.FileSystemWatcher()
                fswAISReport.Path = Application.StartupPath & "\Download"

                fswAISReport.EnableRaisingEvents = True
                fswAISReport.IncludeSubdirectories = True

                AddHandler fswAISReport.Changed, AddressOf fswAISReport_OnChanged
                ' Direct call with no sender or arguments, which the handler does not use. It
                ' checks once for the file, and because the file was just deleted, this call does
                ' not import anything unless the file has reappeared in between.
                fswAISReport_OnChanged(Nothing, Nothing)
                ' Waits for the dashboard before opening the AIS menu, exiting on a closed driver,
                ' the flag or a blank address.
                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If

                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("dashboard")

                System.Threading.Thread.Sleep(400)
                ' The backslash in the selector escapes the space in the element id 'navBar- 4'.
                d.PerformLinkByCssSelector("#navBar-\ 4")
                System.Threading.Thread.Sleep(300)
                ' Opens AIS from the navigation panel. After a pause the driver switches to tab
                ' index 1, where the following steps run, and then waits six seconds before
                ' polling its address.
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")

                System.Threading.Thread.Sleep(1000)
                d.SwitchToTab(1)
                System.Threading.Thread.Sleep(6000)

                ' This loop and the next three check only for a closed driver or a blank address,
                ' not blnChromeNothing.
                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If

                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("instructions")

                ' From the instructions page, clicks the second tab, opens the dropdown button and
                ' picks its second item. The next loop then waits for an address containing
                ' 'home'.
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn/div/button/span")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn/div/div/button[2]")

                System.Threading.Thread.Sleep(500)

                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If

                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("home")

                ' Clicks the second image on the AIS card, which opens a dialog. The loop below
                ' waits until the dialog's first block reads exactly 'Download' before pressing
                ' its button.
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")

                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While d.getInnerTextbyXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[1]") <> "Download"

                ' Starts the download into the folder given to the driver. The watcher raises
                ' Changed as the file is written.
                d.ClickByXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[2]/div[2]/div/div[2]/button")

                System.Threading.Thread.Sleep(500)
                ' The driver is disposed before the second direct handler call. The import is then
                ' attempted once more even if no Changed event reached the handler, and the
                ' watcher stays active for a file that is still being written.
                d.DisposeForDriver()
                fswAISReport_OnChanged(Nothing, Nothing)

            ' Attaches fswPrefill_Created before any navigation, so a prefill file created in the
            ' Download folder starts the import without waiting for the direct call at the end.
            Case "Prefil"
                fswPrefill.Path = Application.StartupPath & "\Download"

                fswPrefill.EnableRaisingEvents = True
                fswPrefill.IncludeSubdirectories = True

                AddHandler fswPrefill.Created, AddressOf fswPrefill_Created


                ' The login wait has already reached the dashboard, so this normally passes at
                ' once. It still returns on the flag, a blank address or a closed driver.
                While Not d.Url.Contains("dashboard")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If d.DriverClose Then
                        Exit Sub
                    End If
                End While


                System.Threading.Thread.Sleep(300)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(300)
                ' Opens the first navigation entry's first submenu. Then dtAssessee row 0's status
                ' is compared with three company types; every branch, including the fallback,
                ' clicks span[5] of the submenu.
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(300)
                If BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                Else
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                End If

                ' Waits for the prefilled-data page. This loop neither pumps messages nor checks
                ' for a closed driver, so only the flag or a blank address can end it early.
                While Not d.Url.Contains("downloadPreFilledData")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                End While
                ' Opens the filter chip and picks its second option. After a pause, the page's
                ' first button starts the prefill download.
                d.ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")

                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath(" //*[@id='maincontentid']/app-dashboard/app-download-prefilled-data/div/div[3]/div[1]/div/button[1]")

                ' After a pause for the download, opens a header menu and clicks its third button.
                ' The driver is then disposed, and the direct handler call imports the file even
                ' if the Created event was missed.
                System.Threading.Thread.Sleep(1500)
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
                System.Threading.Thread.Sleep(500)
                d.DisposeForDriver()
                fswPrefill_Created(Nothing, Nothing)
        End Select

    End Sub
    ''' <summary>
    ''' Maps the first four characters of BriteRexMain.strFinancialYear to a position counted down
    ''' from 2024. For example, '2024…' gives 1, '2023…' gives 2 and '2020…' gives 5. Any year not
    ''' in 2020–2024 also gives 5, because the loop stops when i drops below 2020 after the fifth
    ''' pass. Substring throws if the year text is shorter than four characters.
    ''' </summary>
    Private Function GetFYIndex() As Integer
        Dim j As Short = 0
        Dim i As Integer = 2024
        Do While True
            j = j + 1
            If BriteRexMain.strFinancialYear.Substring(0, 4) = i.ToString Then
                Exit Do
            End If
            i = i - 1
            If i < 2020 Then
                Exit Do
            End If
        Loop

        Return j
    End Function
    ''' <summary>
    ''' Logs into the portal with the given PAN and password, then runs the steps for linkname,
    ''' which either leave a portal page open or start a download. The login matches
    ''' QuicklinksFileDownload, except that the typed password is strLoginPwd, there are no checks
    ''' for unknown, locked or deactivated accounts, and strPAN is not set. Each branch that reaches
    ''' the end of the Select Case has DisposeForDriver called at the bottom, while any Exit Sub
    ''' skips it.
    ''' </summary>
    Public Sub Quicklinks(ByVal linkname As String, ByVal strWebBrowser As String, ByVal strLoginPAN As String, ByVal strLoginPwd As String)
        Dim strPath As String
        Dim strFiles() As String
        strPath = Application.StartupPath & "\Download"
        If IO.Directory.Exists(strPath) Then
            ' Same per-PAN cleanup of old prefill JSON files as in QuicklinksFileDownload.
            strFiles = IO.Directory.GetFiles(strPath, strLoginPAN & "-Prefill*.json")
            For Each foundFile As String In strFiles
                IO.File.Delete(foundFile)
            Next
        End If
        Dim d As DriverforAutomation = New DriverforAutomation(strWebBrowser, Application.StartupPath & "\Download")

        Dim navigateUrl As String

        navigateUrl = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        d.Navigate(navigateUrl)
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        d.PerformsendKeysById("panAdhaarUserId", strLoginPAN)
        d.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")


        ' This wait has no account-error checks. If the portal rejects the PAN, polling continues
        ' until the flag is set or the address turns blank.
        While Not d.Url.Contains("password")
            If BriteRexMain.blnChromeNothing = True Then
                Exit Sub
            End If
            If d.Url = "" Then
                Exit Sub
            End If
            System.Windows.Forms.Application.DoEvents()
        End While
        d.ClickByXpath("//*[@id='passwordCheckBox']/label/div")

        System.Threading.Thread.Sleep(500)
        ' Here the typed password is the strLoginPwd argument.
        d.PerformsendKeysById("loginPasswordField", strLoginPwd)
        System.Threading.Thread.Sleep(1500)

        d.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)


        While Not d.Url.Contains("dashboard")
            If BriteRexMain.blnChromeNothing = True Then
                Exit Sub
            End If
            If d.Url = "" Then
                Exit Sub
            End If
            System.Windows.Forms.Application.DoEvents()
            If d.GetContent("body").ToString.Contains("session is currently active") Then
                d.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If d.Url.Contains("welcomeScreen") Then
                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
        End While

        System.Threading.Thread.Sleep(100)

        While d.GetContent("body").ToString.Contains("Loading")
            If BriteRexMain.blnChromeNothing = True Then
                Exit Sub
            End If
            If d.Url = "" Then
                Exit Sub
            End If
            System.Windows.Forms.Application.DoEvents()
            If d.DriverClose Then
                Exit Sub
            End If
        End While
        d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(100)

        Select Case linkname
            ' Polls until the address contains the login page address, exiting on the flag or a
            ' blank address. It then opens the first navigation entry's first submenu and clicks
            ' its second item.
            Case "ITRStatus"
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/login")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(300)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(500)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
            ' Goes to the form-filing page through the second submenu, opens the third tab and
            ' searches for 'Form 10BD'. The remaining steps run only when the first result's
            ' category label reads 'Tax Exemptions and Reliefs'; otherwise the branch ends and the
            ' bottom DisposeForDriver runs.
            Case "Form10BD"
                d.ClickByXpath("//*[@id='navBar']/span")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")
                While Not d.Url.Contains("fileIncomeTaxForm")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While

                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[3]/div")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/div/div[1]/div[2]/div/mat-icon")
                System.Threading.Thread.Sleep(200)
                d.PerformsendKeysById("search-form", "Form 10BD")
                d.EnterKeyFire("search-form")
                If d.getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[3]/div/div/div/mat-card/div/div/mat-card/mat-card-content/div/div[1]/span[1]") = "Tax Exemptions and Reliefs" Then
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[3]/div/div/div/mat-card")
                    While Not d.Url.Contains("selectForm")
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                        If d.DriverClose Then
                            Exit Sub
                        End If
                    End While
                    ' Chooses the only option of the form's dropdown and presses Continue. Each
                    ' later page is confirmed by a fragment in the address before the next click:
                    ' arnGenerate10BD, then instructionScreen, then F10BD.
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                    System.Threading.Thread.Sleep(200)
                    d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option")
                    System.Threading.Thread.Sleep(200)
                    d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")

                    While Not d.Url.Contains("arnGenerate10BD")
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                        If d.DriverClose Then
                            Exit Sub
                        End If
                    End While
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-arngenerate10-bd/div[2]/div[2]/div[2]/mat-accordion/div[3]/mat-expansion-panel")
                    While Not d.Url.Contains("instructionScreen")
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                        If d.DriverClose Then
                            Exit Sub
                        End If
                    End While
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/button[2]")
                    While Not d.Url.Contains("F10BD")
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                        If d.DriverClose Then
                            Exit Sub
                        End If
                    End While
                End If
            ' Adds no steps, so this linkname only logs in and waits for the dashboard before the
            ' driver is disposed below.
            Case "login"

            ' Reaches the return status page (address containing 'itrStatus') and waits out
            ' loading. It sets the card filter dropdown to its fourth option, then looks for the
            ' card for the year chosen in frmQuickLinks.cboAY.
            Case "Intimationdownload"
                While d.GetContent("body").ToString.Contains("Loading")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If d.DriverClose Then
                        Exit Sub
                    End If
                End While
                System.Threading.Thread.Sleep(300)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")

                While Not d.Url.Contains("itrStatus")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While


                While d.GetContent("body").ToString.Contains("Loading")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                System.Threading.Thread.Sleep(700)

                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/section/div[1]/div/mat-card/div/div[3]/div[6]/app-field-map/div[6]/div/div/div/div/span")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                System.Threading.Thread.Sleep(300)
                Dim i As Integer
                Dim strGetAY As String

                ' Checks up to seven status cards in page order. A card matches when its title
                ' equals 'A.Y. ' followed by the combo text, so combo text Y needs the title 'A.Y.
                ' Y', and its filing type label reads 'Original'. Only the first such card is
                ' used.
                For i = 1 To 7
                    strGetAY = d.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
                    If strGetAY = "A.Y. " & WindowsApplication1.frmQuickLinks.cboAY.Text Then
                        strGetAY = d.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                        If strGetAY = "Original" Then
                            ' Clicks an element in the card's action area, then waits while the
                            ' body shows 'Loading' and then 'Something went wrong'. A closed
                            ' driver leaves the For loop so the driver is still disposed; the flag
                            ' or a blank address ends the method.
                            d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[3]/div[6]/app-field-map/div[7]/div/div/div/div")
                            While d.GetContent("body").ToString.Contains("Loading")
                                If d.DriverClose Then
                                    Exit For
                                End If

                                If BriteRexMain.blnChromeNothing = True Then
                                    Exit Sub
                                End If
                                If d.Url = "" Then
                                    Exit Sub
                                End If
                                System.Windows.Forms.Application.DoEvents()
                            End While

                            While d.GetContent("body").ToString.Contains("Something went wrong")
                                If d.DriverClose Then
                                    Exit For
                                End If
                                If BriteRexMain.blnChromeNothing = True Then
                                    Exit Sub
                                End If
                                If d.Url = "" Then
                                    Exit Sub
                                End If
                                System.Windows.Forms.Application.DoEvents()
                            End While

                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(500)
                            Exit For

                        End If
                    End If
                Next
                d.DisposeForDriver()

            ' Same prefill download as in QuicklinksFileDownload. This method never sets strPAN,
            ' so fswPrefill_Created searches with the PAN left by an earlier call.
            Case "Prefil"
                fswPrefill.Path = Application.StartupPath & "\Download"

                fswPrefill.EnableRaisingEvents = True
                fswPrefill.IncludeSubdirectories = True

                AddHandler fswPrefill.Created, AddressOf fswPrefill_Created

                While Not d.Url.Contains("dashboard")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If d.DriverClose Then
                        Exit Sub
                    End If
                End While


                System.Threading.Thread.Sleep(300)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(300)
                If BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                Else
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[5]/span/button/span")
                End If

                While Not d.Url.Contains("downloadPreFilledData")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                End While
                d.ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")

                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath(" //*[@id='maincontentid']/app-dashboard/app-download-prefilled-data/div/div[3]/div[1]/div/button[1]")

                System.Threading.Thread.Sleep(1500)
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
                System.Threading.Thread.Sleep(500)
                d.DisposeForDriver()
                fswPrefill_Created(Nothing, Nothing)

            ' The dashboard wait here has an empty body, so it neither pumps messages nor checks
            ' the flag. It ends only when the address contains the dashboard address.
            Case "10IB"
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")

                End While
                System.Threading.Thread.Sleep(400)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button/span")

                While Not d.Url.Contains("fileIncomeTaxForm")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While

                ' Clicks a button on the form page, types 'Form 10-IB' into the search box and
                ' fires Enter. The following steps run only when the first result's second label
                ' reads '(Form 10-IB)'.
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
                System.Threading.Thread.Sleep(200)
                d.PerformsendKeysById("search-form", "Form 10-IB")
                d.EnterKeyFire("search-form")
                If d.getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div/div/mat-card/mat-card-content/div/div[1]/span[2]") = "(Form 10-IB)" Then


                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div/div/mat-card")
                    While Not d.Url.Contains("selectForm")
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                    End While

                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")

                    System.Threading.Thread.Sleep(400)
                    d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option")
                    System.Threading.Thread.Sleep(300)
                    d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")

                    ' Each address fragment, instructionScreen and then F10-IB, confirms the page
                    ' that the next click relies on.
                    While Not d.Url.Contains("instructionScreen")
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                    End While
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
                    While Not d.Url.Contains("F10-IB")
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                    End While


                End If


            ' Takes the same route as 10IB but does not check the search result; it clicks the
            ' first result card directly. Between Continue on the select-form page and the
            ' instruction-screen button there is only a 300 ms pause, with no address wait.
            Case "10IC"
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(400)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")
                While Not d.Url.Contains("fileIncomeTaxForm")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While

                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/div/div[1]/div[2]/div/mat-icon")
                System.Threading.Thread.Sleep(200)

                d.PerformsendKeysById("search-form", "Form 10-IC")
                d.EnterKeyFire("search-form")


                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div")
                While Not d.Url.Contains("selectForm")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-Select-form-details/div[3]/div[1]/div[3]/div[2]/button")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
                While Not d.Url.Contains("F10-IC")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While

            ' Follows the AIS route used in QuicklinksFileDownload, but no watcher is attached and
            ' only the second tab is clicked before waiting for 'home'. A file downloaded here is
            ' therefore not imported by this method.
            Case "AIS_REPORT"
                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("dashboard")
                System.Threading.Thread.Sleep(400)
                d.PerformLinkByCssSelector("#navBar-\ 4")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")

                System.Threading.Thread.Sleep(1000)
                d.SwitchToTab(1)
                System.Threading.Thread.Sleep(4000)

                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If

                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("instructions")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")

                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If

                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("home")
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")
                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While d.getInnerTextbyXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[1]") <> "Download"
                d.ClickByXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[2]/div[2]/div/div[2]/button")

            ' Reaches the AIS card the same way, then clicks the first download button in the
            ' dialog. If the third button reads 'Go To Activity History', it follows it, waits for
            ' the activity-history address and clicks the link in the eighth column of the first
            ' table row.
            Case "AIS_REPORT_PDF"
                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("dashboard")
                System.Threading.Thread.Sleep(400)
                d.PerformLinkByCssSelector("#navBar-\ 4")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")

                System.Threading.Thread.Sleep(1000)
                d.SwitchToTab(1)
                System.Threading.Thread.Sleep(4000)

                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("instructions")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")

                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("home")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[2]/button")
                System.Threading.Thread.Sleep(300)
                If d.getInnerTextbyXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[3]/button") = "Go To Activity History" Then
                    System.Threading.Thread.Sleep(300)
                    d.ClickByXpath("/html/body/div[1]/div[2]/div/mat-dialog-container/app-download/div[2]/div[1]/div/div[3]/button")

                    System.Threading.Thread.Sleep(300)
                    Do
                        If d.DriverClose Then
                            Exit Sub
                        End If
                        If BriteRexMain.blnChromeNothing = True Then
                            Exit Sub
                        End If
                        If d.Url = "" Then
                            Exit Sub
                        End If
                        System.Windows.Forms.Application.DoEvents()
                    Loop While Not d.Url.Contains("activity-history")
                    d.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-activity-history/div/div/div[2]/div/div/div/div[3]/div/app-activity-grid/div/table/tbody/tr[1]/td[8]/span[2]/a")
                End If
                d.DisposeForDriver()

            ' Leaves the logged-in pages for the pre-login TDS cash withdrawal form. It fills PAN
            ' and mobile number from dtAssessee row 0 and presses the wizard's first button.
            Case "tdscashwithdraw"
                d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/tds")
                System.Threading.Thread.Sleep(400)
                d.PerformsendKeysById("panNumber", BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString)
                System.Threading.Thread.Sleep(400)
                d.PerformsendKeysById("phone", BriteRexMain.dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-tds-cash-withdrawal/div/form/aw-wizard/div/aw-wizard-step[1]/div[2]/button[1]")

            ' After the dashboard address appears, opens the navigation entry with id 'navBar- 5'
            ' and then its second and third submenu buttons, leaving that page open.
            Case "outstanding_demand"
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(800)
                d.PerformLinkByCssSelector("#navBar-\ 5")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                System.Threading.Thread.Sleep(100)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div/button")


            ' Opens the 26AS item from the first submenu, accepts the disclaimer with its second
            ' button and switches to the new tab. While waiting for welcome26AS.xhtml, a
            ' third-party view page (view26ASThrdPrty.xhtml) is answered by clicking its first
            ' input and jumping straight to access_text_file.
            Case "26ASTextfile"
                System.Threading.Thread.Sleep(100)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(100)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(300)

                If BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                Else
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                End If
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")
                System.Threading.Thread.Sleep(400)
                d.SwitchToTab(1)
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(200)
                While Not d.Url.Contains("welcome26AS.xhtml")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    If d.Url.Contains("view26ASThrdPrty.xhtml") Then
                        d.ClickByXpath("/html/body/div[1]/div[9]/form/input[1]")
                        GoTo access_text_file
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(1000)

                ' On the welcome page, the two radio clicks and the link click lead toward the
                ' view page, which is then also opened directly by address.
                d.PerformRadioClickById("Details")
                d.PerformRadioClickById("btn")

                d.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
                d.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
access_text_file:
                ' Fills the assessment year from BriteRexMain.strAY and the view type 'Text',
                ' submits, and clicks the first input in the result area to start the download.
                d.PerformsendKeysById("AssessmentYearDropDown", BriteRexMain.strAY)
                d.PerformsendKeysById("viewType", "Text")
                d.PerformButtonClickByXpath("btnSubmit")
                d.ClickByXpath("/html/body/div[1]/div[4]/form/div[2]/div[2]/div[2]/input[1]")
                d.DisposeForDriver()


            ' Waits for the dashboard with an empty loop, then opens the form list, its second tab
            ' and the first card, and picks the first dropdown option. d.PageSource_disblecont is
            ' polled until it returns True before Continue is pressed, and again after the arrear
            ' checkbox, before moving through the wizard.
            Case "10E"
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")

                End While
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("//*[@id='navBar']/span")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[2]")
                d.ClickByXpath("//*[@id='mat-tab-content-0-1']/div/div/div/mat-card/div/div/mat-card/mat-card-content/div")
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm/selectForm")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]")

                While Not d.PageSource_disblecont
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If

                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While


                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm/instructionScreen")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/button[2]")
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard/fileIncomeTaxForm/simple-forms-2/F10E")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.ClickByXpath("//*[@id='arrearFlag']/label")
                While Not d.PageSource_disblecont
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If

                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.ClickByXpath("//*[@id='wizardHidden']/div/aw-wizard-step[1]/div/div[2]/button")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("//*[@id='mat-expansion-panel-header-10']/span[1]")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("//*[@id='wizardHidden']/div/aw-wizard-step[2]/div[2]/mat-accordion/div/div[2]/button")
                d.DisposeForDriver()

            ' Works through the form list using fixed pauses instead of address waits. It picks
            ' the first option and first tab, sets the page-size dropdown to its third option,
            ' searches 'Form 10IE' and clicks the card at div[10]. Only after the select-form
            ' Continue do address waits resume: instructionScreen, then F10IE.
            Case "10IE"

                While Not d.Url.Contains("dashboard")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(300)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(500)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")
                System.Threading.Thread.Sleep(500)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button/span")
                System.Threading.Thread.Sleep(700)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]/span")
                d.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[1]")
                System.Threading.Thread.Sleep(1500)
                d.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div")
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[3]/span")
                System.Threading.Thread.Sleep(700)
                d.PerformsendKeysById("search-form", "Form 10IE")
                d.EnterKeyFire("search-form")
                System.Threading.Thread.Sleep(2000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div[10]/div/mat-card/mat-card-content/div")
                System.Threading.Thread.Sleep(1000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div[10]")
                System.Threading.Thread.Sleep(2000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[1]/div/div/div/mat-card/div[10]/div/mat-card/mat-card-content/div")
                System.Threading.Thread.Sleep(2000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[1]/span")

                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-Option/span")
                System.Threading.Thread.Sleep(1000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
                While Not d.Url.Contains("instructionScreen")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
                While Not d.Url.Contains("F10IE")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                d.ClickByXpath("//*[@id='mat-expansion-panel-header-10']/span[2]")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-form10ie/div[1]/div[2]/div[3]/mat-accordion/div[1]/div/div[2]/button")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("//*[@id='mat-expansion-panel-header-11']/span[1]")

            ' After the dashboard appears, opens the 'navBar- 5' entry and the button in the
            ' second div of its third submenu span, leaving that page open.
            Case "e_Proceeding"
                While Not d.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(400)
                d.PerformLinkByCssSelector("#navBar-\ 5")
                System.Threading.Thread.Sleep(100)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button/span")
                System.Threading.Thread.Sleep(100)

            ' Takes the same route as 26ASTextfile, without the shortcut for the third-party view
            ' page. It fills the year and the 'HTML' view type and stops before submitting.
            Case "26ASPdf"
                System.Threading.Thread.Sleep(100)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(100)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(300)

                If BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                Else
                    d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
                End If
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")
                System.Threading.Thread.Sleep(500)
                d.SwitchToTab(1)
                While Not d.Url.Contains("welcome26AS.xhtml")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While

                System.Threading.Thread.Sleep(1000)

                d.PerformRadioClickById("Details")
                d.PerformRadioClickById("btn")

                d.PerformLinkByCssSelector("[href*='view26AS.xhtml']")

                d.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
                d.PerformsendKeysById("AssessmentYearDropDown", BriteRexMain.strAY)
                d.PerformsendKeysById("viewType", "HTML")
            ' Opens the file-return page, picks the second option of the year filter and of the
            ' panel dropdown, then the mode and return-type selectors. The return type follows the
            ' first row of the return-details sheet.
            Case "UploadITR"
                d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                System.Threading.Thread.Sleep(600)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button/span")
                Do
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop While Not d.Url.Contains("fileIncomeTaxReturn")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")

                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("//*[@id='mat-radio-3']/label")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("//*[@id='myPanelClassItr']")
                System.Threading.Thread.Sleep(500)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                System.Threading.Thread.Sleep(500)

                d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                System.Threading.Thread.Sleep(500)

                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div/div[2]/form/div/div[2]/div/mat-form-field/div/div[1]/div[3]/mat-select/div")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("//*[@id='mat-radio-6']/label/div[1]")
                Dim strgetITR As String
                ' ITR type comes from row 0, column 2 of frmAssesseeIndex's return-details sheet.
                ' Empty text falls back to 'ITR-2'; otherwise all spaces are removed, so ' ITR - 4
                ' ' becomes 'ITR-4'.
                strgetITR = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(0, 2).Text)
                If strgetITR = "" Then
                    strgetITR = "ITR-2"
                Else
                    strgetITR = strgetITR.Replace(" ", "").Trim
                End If

                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div/div[2]/form/div/div[4]/div/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                System.Threading.Thread.Sleep(400)
                ' ITR-n maps to mat-option[n+1], for example ITR-3 to option 4. Text outside ITR-1
                ' to ITR-5, such as 'ITR3' or 'ITR-6', clicks no option before the final button is
                ' pressed.
                Select Case strgetITR
                    Case "ITR-1"
                        d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]")
                    Case "ITR-2"
                        d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[3]/span")
                    Case "ITR-3"
                        d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                    Case "ITR-4"
                        d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[5]/span")
                    Case "ITR-5"
                        d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[6]/span")
                End Select
                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-return/app-itr-online-offline-selection/div/div/mat-card/mat-card-content/div[2]/button")
                ' The string argument is converted to the integer 200 at run time.
                System.Threading.Thread.Sleep("200")

            ' All three downloads share the route to the return status page and the card filter,
            ' which is set to its fourth option. They differ only in which button of the matching
            ' card is clicked.
            Case "DownloadAcknowledgment", "UploadedJSON", "UploadedITR"
                System.Threading.Thread.Sleep(100)
                d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                System.Threading.Thread.Sleep(300)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
                While Not d.Url.Contains("itrStatus")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While

                While d.GetContent("body").ToString.Contains("Loading")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If d.DriverClose Then
                        Exit Sub
                    End If
                End While
                d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                System.Threading.Thread.Sleep(700)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                System.Threading.Thread.Sleep(300)
                Dim i As Integer
                Dim strGetAY As String

                ' Scans up to eight cards for a title of 'A.Y. ' plus the cboAY text. With blnR
                ' False, the first match is clicked and the loop ends. With blnR True, nothing is
                ' clicked and every card is read.
                For i = 1 To 8
                    strGetAY = d.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")

                    If strGetAY = "A.Y. " & WindowsApplication1.frmQuickLinks.cboAY.Text Then
                        strGetAY = d.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                        If Not blnR Then
                            If linkname = "DownloadAcknowledgment" Then
                                ' Button position by linkname: div[2] for the acknowledgment,
                                ' div[3] for the uploaded JSON and div[1] for the uploaded return.
                                ' After the click, the loop waits until 'Loading' disappears from
                                ' the body.
                                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                            ElseIf (linkname = "UploadedJSON") Then
                                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[ " & i.ToString & "]/div/mat-card/div/div[4]/div[2]/div[3]/button")
                            ElseIf linkname = "UploadedITR" Then
                                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString & "]/div/mat-card/div/div[4]/div[2]/div[1]/button")
                            End If
                            While d.GetContent("body").ToString.Contains("Loading")
                                If BriteRexMain.blnChromeNothing = True Then
                                    Exit Sub
                                End If
                                If d.Url = "" Then
                                    Exit Sub
                                End If
                                If d.DriverClose Then
                                    Exit Sub
                                End If
                                System.Windows.Forms.Application.DoEvents()
                            End While

                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(500)
                            Exit For
                        End If
                    End If
                Next
            ' Opens a header menu, a button inside it and then the first item of the overlay menu
            ' that appears, leaving that page open.
            Case "Myprofile"
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div[2]/button")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[1]")

            ' Opens the same header menu and clicks the second item of the overlay menu.
            Case "ChangePassword"
                d.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[2]/span")

            ' Opens the third item of the first submenu and waits for an address containing
            ' 'eVerifyReturn-al'. It then clicks a button on the e-verify dashboard after a short
            ' pause.
            Case "EVerifyReturn"
                System.Threading.Thread.Sleep(400)
                d.PerformLinkByCssSelector("#navBar-\ 1")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
                System.Threading.Thread.Sleep(200)
                While Not d.Url.Contains("eVerifyReturn-al")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(400)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-e-verify-return-home/div/app-post-login-return/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-dashboard/div[1]/section/div/div[2]/div/div[2]/div/div[4]/button")

            ' Opens the reporting portal from the toolbar, confirms its dialog and switches to tab
            ' index 1. After showSFTRegChoice loads, it chooses form type value 'T' and fills the
            ' address from the PA* columns of dtAssessee row 0.
            Case "ReportingPortal"
                d.ClickByXpath("//html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[5]")
                System.Threading.Thread.Sleep(500)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[1]/button")
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("//*[@id='reportingPortal']/div/div/div[3]/button[2]")
                System.Threading.Thread.Sleep(200)
                d.SwitchToTab(1)
                While Not d.Url.Contains("showSFTRegChoice")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(100)
                d.ClickByXpath("/html/body/div/section/div/div/form/div[4]/div/div/div[3]/button")
                d.PerformDropdownselectByValueById("selectFormId", "T")
                d.ClickByXpath("//*[@id='formTypeNextBtn']")
                System.Windows.Forms.Application.DoEvents()


                d.PerformsendKeysByName("buildingName", BriteRexMain.dtAssessee.Rows(0).Item("PAFlat").ToString)
                d.PerformsendKeysByName("streetName", BriteRexMain.dtAssessee.Rows(0).Item("PARoad").ToString)
                d.PerformsendKeysByName("locality", BriteRexMain.dtAssessee.Rows(0).Item("PAArea").ToString)
                d.PerformsendKeysByName("city", BriteRexMain.dtAssessee.Rows(0).Item("PATown").ToString)
                d.PerformsendKeysByName("pincode", BriteRexMain.dtAssessee.Rows(0).Item("PAPin").ToString)
                d.PerformsendKeysByName("pincode", BriteRexMain.dtAssessee.Rows(0).Item("PAPin").ToString)

                ' The state dropdown is selected by visible text, so the stored state name is
                ' upper-cased first; for example 'Kerala' is matched as 'KERALA'.
                d.PerformDropdownselectByTextById("state2", BriteRexMain.dtAssessee.Rows(0).Item("PAState").ToString.ToUpper)
                d.ClickByXpath("/html/body/section/section/div/div/div[2]/div[3]/div[1]/div[3]/form[3]/div/div[10]/div[2]/select/option[2]")

            ' Challan 280 entry is handed to clsChallanFill with the logged-in driver. The driver
            ' is disposed below once that call returns.
            Case "280"
                Dim clschallan As New clsChallanFill
                clschallan.Challan280(d)

            Case "281"
                Dim clschallan As New clsChallanFill
                clschallan.Challan281(d)

        End Select

        ' Runs for every branch that reaches this point, including those that already called
        ' DisposeForDriver; a branch that returns through Exit Sub skips it.
        d.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Opens portal pages that need no login and fills them from dtAssessee row 0, or opens the
    ''' licensing site's account pages. The driver is created without a download folder, and only
    ''' the Everifywithoughtpass branch disposes it; the other branches leave the browser open.
    ''' </summary>
    Public Sub QuicklinsWithoughtLogin(ByVal linkname As String, ByVal strWebBrowser As String, Optional ByVal strCboAY As String = "")

        Dim d As DriverforAutomation = New DriverforAutomation(strWebBrowser)

        Select Case linkname
            Case "tdscashwithdraw"
                d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/tds")
                System.Threading.Thread.Sleep(400)
                d.PerformsendKeysById("panNumber", BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString)
                d.PerformsendKeysById("phone", BriteRexMain.dtAssessee.Rows(0).Item("PAMobileNo").ToString)
            Case "Everifywithoughtpass"
                d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/eVerifyReturn-bl")
                System.Windows.Forms.Application.DoEvents()
                ' This wait has an empty body, so it neither pumps messages nor checks the flag
                ' before the PAN is typed.
                While Not d.Url.Contains("eVerifyReturn-bl")
                End While
                System.Threading.Thread.Sleep(100)
                d.PerformsendKeysById("mat-input-0", BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString)
                System.Threading.Thread.Sleep(300)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-e-verify-return/div/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-form/div[1]/div/div[2]/div/div[1]/form/div[1]/div[3]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]/div")
                ' The cboAY text picks the year option in the dropdown. Only four year texts are
                ' mapped; any other text leaves the year unselected.
                If WindowsApplication1.frmQuickLinks.cboAY.Text = "2019-20" Then
                    d.ClickByXpath("//*[@id='mat-option-3']/span")
                ElseIf WindowsApplication1.frmQuickLinks.cboAY.Text = "2021-22" Then
                    d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]")
                ElseIf WindowsApplication1.frmQuickLinks.cboAY.Text = "2022-23" Then
                    d.ClickByXpath("//*[@id='mat-option-2']")

                ElseIf WindowsApplication1.frmQuickLinks.cboAY.Text = "2020-21" Then
                    d.ClickByXpath("//*[@id='mat-option-4']")
                End If
                System.Threading.Thread.Sleep(300)
                Dim i As Integer
                ' Looks through every non-empty row of the return-details sheet for the chosen
                ' year in column 0 with 'Original' in column 3. It types that row's column 4 text
                ' into the form, so if several rows match, each one is typed in turn.
                For i = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                    If Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 0).Text) = WindowsApplication1.frmQuickLinks.cboAY.Text And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 3).Text) = "Original" Then
                        d.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-e-verify-return/div/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-form/div[1]/div/div[2]/div/div[1]/form/div[1]/div[4]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(i, 4).Text))

                    End If
                Next
                d.PerformsendKeysById("phone", BriteRexMain.dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-e-verify-return/div/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-e-verify-form/div[1]/div/div[2]/div/div[1]/form/div[2]/button[1]/span[1]")
                d.DisposeForDriver()
            Case "ITRStatus"
                d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/itrStatus")

            ' Fills PAN and mobile number from dtAssessee row 0 and presses the wizard's first
            ' button.
            Case "KnowYourAO"
                d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/knowYourAO")
                System.Windows.Forms.Application.DoEvents()
                d.PerformsendKeysById("panNumber", BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString)
                d.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/mat-card/div[2]/div/div[2]/ngx-intl-tel-input/div/input", BriteRexMain.dtAssessee.Rows(0).Item("PAMobileNo").ToString)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/div[3]/button[1]")
            ' Fills PAN, full name and the DOB text from dtAssessee row 0, then sends the mobile
            ' number and presses a button using XPaths under the know-your-AO component.
            Case "VerifyPAN"
                d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/verifyYourPAN")

                System.Windows.Forms.Application.DoEvents()
                d.PerformsendKeysById("pan", BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString)
                d.PerformsendKeysById("fullName", BriteRexMain.dtAssessee.Rows(0).Item("AssesseeName").ToString)
                d.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-verify-your-pan/div/form/div/aw-wizard/div/aw-wizard-step[1]/mat-card/div[3]/div/mat-form-field/div", BriteRexMain.dtAssessee.Rows(0).Item("DOB").ToString)
                d.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/mat-card/div[2]/div/div[2]/ngx-intl-tel-input/div/input", BriteRexMain.dtAssessee.Rows(0).Item("PAMobileNo").ToString)

                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-know-your-ao/div/form/aw-wizard/div/aw-wizard-step[1]/div[3]/button[1]")

            ' Starts registration with the PAN, then fills the basic details tab from dtAssessee
            ' row 0: name parts, birth date, sex and residential status. After 'Primary Mobile
            ' Number' appears, it fills the contact tab with mobile, e-mail and address fields.
            Case "RegisterPAN"
                d.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/register-home")

                System.Windows.Forms.Application.DoEvents()
                d.PerformsendKeysById("mat-input-0", BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString)
                System.Threading.Thread.Sleep(1000)
                d.PerformScript("window.scrollBy(0,350)")
                System.Threading.Thread.Sleep(1000)


                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[2]/div[2]/div[2]/button")
                System.Threading.Thread.Sleep(1000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[2]/div[6]/fieldset/mat-radio-group/mat-radio-button[1]")
                System.Threading.Thread.Sleep(1000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[1]/div/div/app-registration-home/div/div[1]/div[3]/div[1]/form/div[3]/section[1]/button")
                While Not d.Url.Contains("register")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While

                System.Threading.Thread.Sleep(1000)
                d.PerformsendKeysById("lastName", BriteRexMain.dtAssessee.Rows(0).Item("LastName").ToString)
                d.PerformsendKeysById("middleName", BriteRexMain.dtAssessee.Rows(0).Item("MiddleName").ToString)
                d.PerformsendKeysById("firstName", BriteRexMain.dtAssessee.Rows(0).Item("FirstName").ToString)
                ' The birth date is typed only when the DOB value parses as a date, and it is
                ' formatted as day, three-letter month and four-digit year joined by dashes.
                If IsDate(BriteRexMain.dtAssessee.Rows(0).Item("DOB").ToString) Then d.PerformsendKeysById("registerdate", CDate(BriteRexMain.dtAssessee.Rows(0).Item("DOB")).ToString("dd-MMM-yyyy"))

                ' Sex picks the first, second or third radio button. Any other value selects none.
                If BriteRexMain.dtAssessee.Rows(0).Item("Sex").ToString = "Male" Then
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[2]/div[2]/div/div/div[2]/fieldset/mat-radio-group/mat-radio-button[1]/label/div[1]")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("Sex").ToString = "Female" Then
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[2]/div[2]/div/div/div[2]/fieldset/mat-radio-group/mat-radio-button[2]/label/div[1]")
                ElseIf BriteRexMain.dtAssessee.Rows(0).Item("Sex").ToString = "Transgender" Then
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[2]/div[2]/div/div/div[2]/fieldset/mat-radio-group/mat-radio-button[3]/label/div[1]")
                End If
                System.Threading.Thread.Sleep(200)
                ' Any value other than 'Resident' selects the second residential status option.
                If BriteRexMain.dtAssessee.Rows(0).Item("ResidentialStatus").ToString = "Resident" Then
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[3]/div/fieldset/mat-radio-group/mat-radio-button[1]/label/div[1]/div[1]")
                Else
                    d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[1]/div/app-registration-basic-contact/div[1]/div[3]/div/fieldset/mat-radio-group/mat-radio-button[2]/label/div[1]/div[1]")
                End If
                System.Threading.Thread.Sleep(500)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/div[2]/div/button")
                System.Threading.Thread.Sleep(500)


                ' Waits for the contact tab's text before its fields are filled, exiting on the
                ' flag, a blank address or a closed driver.
                While Not d.GetContent("body").ToString.Contains("Primary Mobile Number")
                    If BriteRexMain.blnChromeNothing = True Then
                        Exit Sub
                    End If
                    If d.Url = "" Then
                        Exit Sub
                    End If
                    If d.DriverClose Then
                        Exit Sub
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(500)

                d.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[1]/div[1]/div[1]/div[1]/div[2]/ngx-intl-tel-input/div/input", BriteRexMain.dtAssessee.Rows(0).Item("PAMobileNo").ToString)

                System.Threading.Thread.Sleep(500)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[1]/div[1]/div[1]/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div")
                ' Both dropdowns on the contact tab are set to their fourth option.
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                System.Threading.Thread.Sleep(1000)
                d.PerformXPathSendKey("//*[@id='mat-input-6']", BriteRexMain.dtAssessee.Rows(0).Item("eFileMail").ToString)

                System.Threading.Thread.Sleep(1000)
                d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[1]/div[1]/div[2]/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div")
                System.Threading.Thread.Sleep(200)
                d.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")

                System.Threading.Thread.Sleep(1000)
                d.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-registration/div/aw-wizard/div/aw-wizard-step[2]/div/div/mat-tab-group/div/mat-tab-body[2]/div/app-registration-contact/div/div[3]/div[3]/div[1]/mat-form-field/div/div[1]/div[3]/input", BriteRexMain.dtAssessee.Rows(0).Item("PAFlat").ToString)
                d.PerformsendKeysById("road", BriteRexMain.dtAssessee.Rows(0).Item("PARoad").ToString)
                d.PerformsendKeysById("pincode", BriteRexMain.dtAssessee.Rows(0).Item("PAPin").ToString)

            ' Opens the licensing site's login with BriteRexMain.LicenseUserId and LicensePWD in
            ' the query string, returning to the renewal request page.
            Case "CRMLogin"
                d.Navigate("https://crm.vendor.example/CRM/Account/Login?username=" & BriteRexMain.LicenseUserId & "&UserPassword=" & BriteRexMain.LicensePWD & "&Returnurl=https://products.vendor.example/user/renewalrequest")
                System.Windows.Forms.Application.DoEvents()

            ' Same login, with the client profile page as the return address.
            Case "CRMMyaccLogin"
                d.Navigate("https://crm.vendor.example/CRM/Account/Login?username=" & BriteRexMain.LicenseUserId & "&UserPassword=" & BriteRexMain.LicensePWD & "&Returnurl=https://crm.vendor.example/User/ClientProfile")

        End Select
    End Sub

    ''' <summary>
    ''' Imports the downloaded prefill JSON into the assessee details form. It runs both as the
    ''' Created handler of fswPrefill and as a direct call after the download, and it ignores both
    ''' arguments. It depends on strPAN having been set earlier.
    ''' </summary>
    Public Sub fswPrefill_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        Dim strPath As String
        Dim strFilename As String
        strPath = Application.StartupPath & "\Download"
        ' Default name, kept only if the directory scan below finds no match.
        strFilename = strPath & "\" & strPAN & "-Prefill.json"
        Dim d As New IO.DirectoryInfo(strPath)
        Dim aryFI() As IO.FileInfo

        aryFI = d.GetFiles()
        Dim fi As IO.FileInfo
        ' Replaces the default with the first file in directory order whose full path contains
        ' '<PAN>-Prefill' and whose extension is exactly '.json'. A name such as '<PAN>-Prefill
        ' (1).json' therefore also matches.
        For Each fi In aryFI
            If fi.FullName.Contains(strPAN & "-Prefill") And fi.Extension = ".json" Then
                strFilename = fi.FullName
                Exit For
            End If
        Next

        ' Imports only when the chosen file exists, so a direct call made before the download
        ' arrives does nothing.
        If IO.File.Exists(strFilename) Then
            frmAssesseeDetails.importprefilauto(strFilename)
        End If

    End Sub

    ''' <summary>
    ''' Builds the expected path of today's AIS JSON and refreshes strPAN from dtAssessee row 0.
    ''' Positions 0, 1, 2 and 9 of the PAN become 'X', so 'ABCDE1234F' becomes 'XXXDE1234X'. A PAN
    ''' shorter than ten characters keeps its ninth position unmasked. The result is the Download
    ''' folder plus the masked PAN, '_', strFinancialYear, '_AIS_', today's date as day, month and
    ''' year digits, and '.json'.
    ''' </summary>
    Private Function AISReportFileName() As String
        strPAN = BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString
        Dim strAISReportName As String
        For i As Integer = 0 To strPAN.Length - 1
            ' Checks the character index, not its value, so the masking depends only on the PAN's
            ' length.
            If i = 0 Or i = 1 Or i = 2 Or i = 9 Then
                strAISReportName += "X"
            Else
                strAISReportName += strPAN(i)
            End If
        Next
        strAISReportName = Application.StartupPath & "\Download\" & strAISReportName & "_" & BriteRexMain.strFinancialYear & "_AIS_" & Format(Date.Now, "dd/MM/yyyy").Replace("/", "") & ".json"

        Return strAISReportName
    End Function
    ''' <summary>
    ''' Imports the AIS JSON once it exists under the name from AISReportFileName. It runs as the
    ''' watcher's Changed handler and is also called directly with Nothing arguments, which it does
    ''' not use. Because the name includes today's date, a file from another day is not picked up.
    ''' </summary>
    Public Sub fswAISReport_OnChanged(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        Dim AISfilename As String

        AISfilename = AISReportFileName()
        If IO.File.Exists(AISfilename) Then
            ' Detached before importing, so further Changed events raised while the same file is
            ' written do not start a second import.
            RemoveHandler fswAISReport.Changed, AddressOf fswAISReport_OnChanged

            Dim clsAIS As New clsAISImport
            Dim blnAISImportDone As Boolean = clsAIS.ImportAISJsonData(AISfilename)
            ' The import form is refreshed whether or not the import succeeded. Only success shows
            ' the message and records the work entry; failure returns before the record step.
            If blnAISImportDone = True Then
                frmImportAISFiles.FillFromAISReport()
                Call BriteRexMain.ShowMessage("File Imported Successfully please Open the Import AIS Report...")
            Else
                frmImportAISFiles.FillFromAISReport()
                Exit Sub
            End If
            ' Records the finished download against the current assessee number and assessment
            ' year.
            Connect.WorkDoneTriggered("AISReport Downloaded", BriteRexMain.intAssesseeNo, BriteRexMain.strAY)

        End If
    End Sub

    ''' <summary>
    ''' Moves a downloaded acknowledgment PDF from the Download folder into the shared e-Return Ack
    ''' folder. The new name is built from the assessee number, strAY and FileNo, with ' Revised'
    ''' added when blnR is True. It then updates the matching label on frmAssesseeIndex. It ignores
    ''' both event arguments.
    ''' </summary>
    Public Sub fswAck_OnCreated(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        ' Gives the browser a second to finish writing before the folder is listed.
        System.Threading.Thread.Sleep(1000)
        Dim intAssesseeNo As Integer
        intAssesseeNo = BriteRexMain.intAssesseeNo
        Dim strPath As String
        strPath = Application.StartupPath & "\Download"
        Dim pathString As String
        Dim getQuickLink As String
        pathString = IO.Path.GetFileName(strPath)

        ' Creates the destination folder under the shared path when it does not exist yet, so
        ' File.Move has a target.
        If Not IO.Directory.Exists(BriteRexMain.strSharedFolderPath & "\e-Return Ack\") Then
            IO.Directory.CreateDirectory(BriteRexMain.strSharedFolderPath & "\e-Return Ack\")
        End If
        Dim NewFilename As String
        Dim strFilename As String
        Dim strpdffilename As String = ""
        strPath = Application.StartupPath & "\Download" & "\"
        Dim d As New IO.DirectoryInfo(strPath)
        Dim aryFI() As IO.FileInfo

        aryFI = d.GetFiles()
        Dim fi As IO.FileInfo
        ' Keeps overwriting the match, so when several PDFs are present only the last one in
        ' directory listing order is moved.
        For Each fi In aryFI
            If fi.Extension = ".pdf" Then
                strpdffilename = IO.Path.GetFullPath(fi.FullName)
            End If
        Next
        ' With no PDF present, strpdffilename stays empty and the method does nothing.
        If strpdffilename.EndsWith(".pdf") Then
            getQuickLink = strpdffilename
            strFilename = getQuickLink

            NewFilename = ""
            If blnR Then
                If strFilename <> "" Then
                    ' Trim runs before the suffix is added, so an empty FileNo gives '12 Y
                    ' Revised.pdf' rather than a name with a doubled space.
                    NewFilename = Trim(BriteRexMain.strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & BriteRexMain.strAY.ToString & " " & FileNo) & " Revised.pdf"
                    ' File.Move throws when the destination exists, so an earlier acknowledgment
                    ' with the same name is deleted first.
                    If IO.File.Exists(NewFilename) Then IO.File.Delete(NewFilename)
                    IO.File.Move(strFilename, NewFilename)
                End If
            Else
                If strFilename <> "" Then
                    NewFilename = Trim(BriteRexMain.strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & BriteRexMain.strAY.ToString & " " & FileNo) & ".pdf"
                    If IO.File.Exists(NewFilename) Then IO.File.Delete(NewFilename)

                    IO.File.Move(strFilename, NewFilename)
                End If
            End If
            ' Waits three seconds when the moved file is not yet visible at its new name.
            If Not IO.File.Exists(NewFilename) Then System.Threading.Thread.Sleep(3000)

            If blnR Then
                frmAssesseeIndex.Label20.Text = "Open Ack (R)"
            Else
                frmAssesseeIndex.Label19.Text = "Open Ack (O)"
            End If

            ' Removes the source PDF if it is still in the Download folder after the move, so the
            ' next scan does not pick it again.
            If IO.File.Exists(strFilename) Then
                System.Threading.Thread.Sleep(1000)
                IO.File.Delete(strFilename)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the TDS contents site, passes its entry page and fills a form with strUID, strPwd and
    ''' the strPAN field before clicking the last input. strPAN must have been set by an earlier
    ''' login or AISReportFileName call. The driver is not disposed, so the browser stays open on
    ''' the result.
    ''' </summary>
    Public Sub TracesPANReg(ByVal strUID As String, ByVal strPwd As String, ByVal strWebBrowser As String)
        Dim d As DriverforAutomation = New DriverforAutomation(strWebBrowser)

        d.Navigate("https://contents.tdscpc.gov.in/")
        System.Threading.Thread.Sleep(1000)
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        d.ClickByXpath("/html/body/div/div[5]/div[2]/div/div/input")
        System.Threading.Thread.Sleep(500)

        d.ClickByXpath("/html/body/div/div[2]/div/div[1]/div[1]/div[2]/a")
        System.Threading.Thread.Sleep(300)
        d.ClickByXpath("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[3]/table/tbody/tr/td[2]/input")
        System.Threading.Thread.Sleep(300)
        d.PerformXPathSendKey("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[4]/p[2]/input", strUID)
        System.Threading.Thread.Sleep(300)
        d.PerformXPathSendKey("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[6]/p[2]/input", strPwd)
        System.Threading.Thread.Sleep(300)
        d.PerformXPathSendKey("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[8]/p[4]/input[3]", strPAN)
        System.Threading.Thread.Sleep(300)
        d.ClickByXpath("/html/body/div[1]/form/div[2]/div[2]/div[2]/div[2]/div[12]/p[2]/input")

    End Sub

End Class
