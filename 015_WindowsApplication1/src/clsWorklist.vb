' Drives a Chrome browser through the income-tax e-filing portal for a chosen set of assessees,
' and stores scraped results in the local DemadStatus and tblProceedings tables. Each automation
' routine first builds its assessee list through the shared StrSql string and Connect helper. It
' then logs each assessee in with PAN and stored password, polls URL or page text until the
' expected page appears, navigates, and logs out before the next row. The Save routines turn
' scraped table cells or page text into rows and replace an assessee's existing rows with them.
' Waits are busy loops that call Application.DoEvents so the Windows Forms message queue keeps
' running.
Imports System.Data.OleDb
Imports System.Web

Imports System.Text.RegularExpressions

Imports DITUtility.DateTime
Imports System.Threading
Public Class clsWorklist

    ''' <summary>
    ''' Logs each selected assessee into the older portal login, opens the pending-actions page, and
    ''' walks the e-assessment list when the demand check gives False. DemandCase picks the source:
    ''' "DemandALL" resumes above the saved eProcessUpto setting, "DemandGroup" uses the group typed
    ''' in frmAssesseeIndex.cboGroup, and "DemandIndividual" copies dtAssessee. Any other value
    ''' leaves an empty table, so the browser opens and closes with no rows processed.
    ''' </summary>
    Public Sub OutStandingDemand(ByVal DemandCase As String)

        ' Starts at 0, so the eProcessUpto test in the DemandALL case passes whenever the setting
        ' exists; inside the loop it is reassigned to each row's number.
        Dim AssesseeNo As Long

        ' These hold cell text from the current e-assessment table row and are overwritten on
        ' every row.
        Dim strDemandYear As String = ""
        Dim strSectionCode As String = ""

        Dim strDIN As String = ""
        Dim dtDemandDate As String = ""
        Dim strDemandAmount As String = ""
        Dim strDue As String = ""

        Dim dttempAssessee As New DataTable


        Dim Automation As DriverforAutomation

        Select Case DemandCase
            Case "DemandALL"
                ' KeyValue is converted implicitly to Long, so a non-numeric stored value throws
                ' here. Example: eProcessUpto = 250 makes the query below start at assessee 251.
                If dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'").Length > 0 And AssesseeNo = 0 Then AssesseeNo = dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'")(0)("KeyValue")
                ' Picks assessees that have a stored password, have no DemadStatus rows yet, and
                ' are numbered above the resume point, in ascending number order.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus) and AssesseeNo>" + AssesseeNo.ToString + " order by AssesseeNo"
                dttempAssessee = Connect.GetTable(StrSql)
            Case "DemandGroup"
                ' Single quotes in the group name are doubled, so a name like A'B stays one SQL
                ' string literal. This case has no resume bound and no ordering.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and Assessee_Group='" + frmAssesseeIndex.cboGroup.Text.Replace("'", "''") + "' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus)"
                dttempAssessee = Connect.GetTable(StrSql)

            Case "DemandIndividual"
                ' DataTable.Copy clones structure and rows, so the run works on a snapshot of
                ' dtAssessee.
                dttempAssessee = dtAssessee.Copy
        End Select

        ' One browser session serves every assessee in the list and is disposed after the loop.
        Automation = New DriverforAutomation("Chrome")
        ' Row index that the For loop restarts from after a jump to CallAgain. It becomes i + 1
        ' when an assessee's login shows the outstanding-demand page, so that assessee is skipped.
        Dim zzz As Integer = 0
' Re-entered by GoTo after an expired session or a skipped assessee. It reloads the login home
' page and falls through into the For loop, which restarts at row zzz.
CallAgain:
        Automation.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")

        ' Runs page script to close the jQuery UI dialog that can cover the login page, then waits
        ' a second before clicking the sec_btn links.
        Automation.PerformScript("$('#pmgky').dialog('close');")
        Thread.Sleep(1000)
        Automation.ClickOnCssClassMul_Link("sec_btn")

        ' If the portal reports an expired session, its link back to LoginHome.html is followed
        ' before the login button is pressed.
        If Automation.GetContent("body").ToString().Contains("Session has expired!") Then
            Automation.PerformLinkByCssSelector("[href*='LoginHome.html']")
        End If
        Thread.Sleep(1000)
        Automation.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")

        ' Per-assessee steps: wait for the login page, enter credentials, wait for the account
        ' home, open pending actions, read demands, then log out.
        For i As Integer = zzz To dttempAssessee.Rows.Count - 1

            ' Polls until the URL is the login home page or a login page carrying a jsessionid. An
            ' empty URL from the driver returns from the whole method at once.
            While (Not Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html"))
                If Automation.Url() = "" Then Exit Sub

                If Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/Login.html;jsessionid=") Then
                    Exit While
                End If
                Application.DoEvents()
            End While

            ' Fills the user-name and password fields from the row's PAN and eFilePwd columns.
            Automation.PerformsendKeysById("Login_userName", dttempAssessee.Rows(i)("PAN").ToString)
            Automation.PerformsendKeysById("Login_password", dttempAssessee.Rows(i)("eFilePwd").ToString)
            ' Val reads leading digits and gives 0 for text that does not start with a number.
            AssesseeNo = Val(dttempAssessee.Rows(i)("AssesseeNo").ToString)
            If Automation.GetContent("body").ToString().Contains("Session has expired!") Then
                GoTo CallAgain
            End If
            ' Waits for the account home. Three URLs end the wait early: the address-update page
            ' (backToDashboard is run first), MyAccountHome with an ID query, and
            ' SkipAddressUpdate with an ID query. If PageSource_OutStanding returns True, zzz
            ' moves past this row and the login restarts for the next assessee.
            While (Not Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html"))
                If Automation.Url() = "" Then Exit Sub
                If Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                    Automation.PerformScript("backToDashboard();")
                    Exit While
                ElseIf Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
                    Exit While
                ElseIf Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") Then
                    Exit While
                ElseIf Automation.PageSource_OutStanding() Then
                    zzz = i + 1
                    GoTo CallAgain
                End If

                Application.DoEvents()
            End While

            ' Two-second pause before the URL checks below.
            Thread.Sleep(2000)

            ' While the URL stays on the account home, it keeps clicking the seventh header menu
            ' item and the ViewPendingAct link as long as an a.top anchor is found. Reaching
            ' ViewPendingAct.html ends the inner loop, and the changed URL ends the outer one.
            While Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID")
                While Automation.CheckForControl("a[class='top']")
                    Automation.ClickByXpath("//*[@id='header']/div[2]/ul/li[7]/p/a")
                    Thread.Sleep(50)
                    Automation.PerformLinkByCssSelector("[href*='ViewPendingAct.html']")
                    If Automation.Url().Contains("ViewPendingAct.html") Then
                        Exit While
                    End If
                End While
            End While

            ' Same navigation for sessions that land on the skip-address-update page instead of
            ' the account home.
            While Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID")
                While Automation.CheckForControl("a[class='top']")
                    Automation.ClickByXpath("//*[@id='header']/div[2]/ul/li[7]/p/a")
                    Thread.Sleep(50)
                    Automation.PerformLinkByCssSelector("[href*='ViewPendingAct.html']")
                    If Automation.Url().Contains("ViewPendingAct.html") Then
                        Exit While
                    End If
                End While
            End While

            ' Final wait for the pending-actions page, for the case where neither redirect loop
            ' ran.
            While (Not Automation.Url().Contains("ViewPendingAct.html"))
                If Automation.Url() = "" Then Exit Sub
                Application.DoEvents()
            End While

            If Automation.Url().Contains("ViewPendingAct.html") Then
                ' DemandStatus returns text, and the comparison with False below converts it. Only
                ' a value that compares equal to False leads into the e-assessment list.
                Dim DemandStatus As String = Automation.DemandStatus()

                If DemandStatus = False Then
                    ' Opens the first heading link in the dynamic content area; the list is
                    ' processed only if the browser then reaches eAssessmentHomeIND.html.
                    Automation.ClickByXpath("//*[@id='dynamicContent']/div[2]/div[1]/h3/a")
                    Application.DoEvents()

                    If Automation.Url().Contains("eAssessmentHomeIND.html") Then
                        ' Clears this assessee's tblProceedings rows once, before the e-assessment
                        ' table is walked.
                        StrSql = "delete from tblProceedings where AssesseeNo=" + dttempAssessee.Rows(i)("AssesseeNo").ToString + " "
                        Connect.RunSql(StrSql)

                        Dim counter As Integer
                        ' Counts the table's rows, and the loop starts at 2, skipping the first.
                        ' Example: a count of 4 visits rows 2, 3 and 4, while a count of 0 or 1
                        ' visits none.
                        counter = Automation.GetCountByxPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr")
                        For j As Integer = 2 To counter

                            ' The previous row's click left the list for the details page, so each
                            ' row first waits to be back on eAssessmentHomeIND.html.
                            While (Not Automation.Url().Contains("eAssessmentHomeIND.html"))
                                If Automation.Url() = "" Then Exit Sub
                                Application.DoEvents()
                            End While

                            ' Reads cells 1 to 4, 6, 7 and 8 of row j; cell 5 is not read.
                            strSectionCode = Automation.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[1]")
                            strDemandYear = Automation.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[2]")
                            strDIN = Automation.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[3]")
                            dtDemandDate = Automation.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[4]")
                            strDemandAmount = Automation.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[6]")
                            strDue = Automation.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[7]")


                            Dim uploadBy As String = Automation.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[8]")

                            ' Clicks the link in the row's third cell, waits until
                            ' eAssessmentDetails.html loads, then clicks the eAssessmentDetails_0
                            ' element.
                            Automation.ClickByXpath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" + j.ToString() + "]/td[3]/a")

                            While (Not Automation.Url().Contains("eAssessmentDetails.html"))
                                If Automation.Url() = "" Then Exit Sub
                                Application.DoEvents()
                            End While
                            Automation.ClickByXpath("//*[@id='eAssessmentDetails_0']")
                        Next
                    End If
                End If
            End If
            ' Logs out so the next assessee starts from the login page. The loop below clicks the
            ' agree button for as long as the URL still shows Logout.html.
            Automation.ClickByXpath("//*[@id='header']/div[1]/div[2]/div/input") ' Logout Click button.

            While Automation.Url().Contains("Logout.html")
                Automation.ClickByXpath("//*[@id='staticContentsUrl']/div/div[3]/div/a")
                'Agree Button Click for Logout
            End While

            ' Short pause before the next row waits for the login page.
            Thread.Sleep(500)

        Next
        ' Reached only when the For loop finishes; the Exit Sub paths above return before this
        ' line.
        Automation.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Logs each selected assessee into the newer portal login, opens the pending-actions menu, and
    ''' logs out; nothing is read or saved here. Assessee choice follows OutStandingDemand, except
    ''' that the exclusion uses tblProceedings. intReturnUpdate is the lowest assessee number
    ''' processed, and the stored eProcessUpto replaces it only when 0 is passed.
    ''' </summary>
    Public Sub Eprocedding(ByVal DemandCase As String, ByVal intReturnUpdate As Integer)

        Dim dttempAssessee As New DataTable
        Dim Automation As DriverforAutomation


        Select Case DemandCase
            Case "DemandALL"
                ' Example: called with 0 and eProcessUpto = 120, the query starts above 120.
                ' Called with 75, the setting is ignored and the query starts above 75.
                If dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'").Length > 0 And intReturnUpdate = 0 Then intReturnUpdate = dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'")(0)("KeyValue")
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and AssesseeNo not in (Select Distinct AssesseeNo from tblProceedings) and AssesseeNo>" + intReturnUpdate.ToString + " order by AssesseeNo"
                dttempAssessee = Connect.GetTable(StrSql)
            Case "DemandGroup"
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and Assessee_Group='" + frmAssesseeIndex.cboGroup.Text.Replace("'", "''") + "' and AssesseeNo not in (Select Distinct AssesseeNo from tblProceedings)"
                dttempAssessee = Connect.GetTable(StrSql)

            Case "DemandIndividual"
                dttempAssessee = dtAssessee.Copy
        End Select

        Automation = New DriverforAutomation("Chrome")
        Dim zzz As Integer = 0
        Dim myUrl As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        For i As Integer = zzz To dttempAssessee.Rows.Count - 1
            ' In the DemandALL case every row already passes this test. For group or individual
            ' lists, rows numbered below intReturnUpdate are skipped; with 0 passed, every row
            ' passes.
            If Val(dttempAssessee.Rows(i)("Assesseeno").ToString) >= intReturnUpdate Then
                If DemandCase = "DemandALL" Then
                    ' Saves the resume point before work on the row starts, so a restarted
                    ' DemandALL run begins after this assessee even if this one did not finish.
                    AddUpdateApplicationSetting("eProcessUpto", dttempAssessee.Rows(i)("Assesseeno").ToString)
                    Connect.WorkDoneTriggered("eProcess", Val(dttempAssessee.Rows(i)("Assesseeno").ToString), strAY)
                End If

                Thread.Sleep(800)
                Automation.Navigate(myUrl)

                ' If a logout question left over from the previous session is shown, it clicks the
                ' popup's first button, spins while the URL shows sessionExpired, and reloads the
                ' login page until the question is gone. Each DriverClose check here and below
                ' leaves the For loop, skipping the remaining rows but still reaching
                ' DisposeForDriver.
                While Automation.GetContent("body").ToString().Contains("Are you sure you want to Logout?")
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    Thread.Sleep(500)
                    Automation.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                    While Automation.Url().Contains("sessionExpired")
                    End While
                    Automation.Navigate(myUrl)
                End While
                Application.DoEvents()
                Thread.Sleep(400)
                ' Waits for the PAN/Aadhaar input, passing 30 as the wait limit, before clicking
                ' it and typing the row's PAN.
                Automation.WaitForElementById("panAdhaarUserId", 30)
                Thread.Sleep(100)
                Automation.ClickById("panAdhaarUserId")
                Automation.PerformsendKeysById("panAdhaarUserId", dttempAssessee.Rows(i)("PAN").ToString)
                Automation.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

                ' After the PAN is submitted, polls until the URL contains "password". Any listed
                ' page message (OTP login, unknown PAN, Aadhaar OTP, locked or deactivated
                ' account, empty mandatory field) abandons this assessee through Continue For
                ' without a logout.
                Do
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Login using OTP") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("PAN does not exist") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("This is a Mandatory Field") Then
                        Continue For
                    End If
                    If Automation.Url() = "" Then Exit Sub
                    Application.DoEvents()
                Loop While (Not Automation.Url().Contains("password"))

                Thread.Sleep(400)

                ' Ticks the checkbox on the password page, then types the stored eFilePwd after a
                ' pause.
                Automation.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
                Thread.Sleep(500)
                Automation.PerformsendKeysById("loginPasswordField", dttempAssessee.Rows(i)("eFilePwd").ToString)

                Thread.Sleep(1500)
                ' Submits with Enter, then also clicks the password page's button and the second
                ' button of the max-attempts popup.
                Automation.SelectAndSendEnterkey("loginPasswordField")

                Thread.Sleep(500)
                Automation.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")

                Thread.Sleep(200)
                Automation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")


                ' Waits for the dashboard. An active-session notice is answered with the popup's
                ' second button, checked twice on each pass. OTP, invalid-password or
                ' unauthenticated messages skip to the next assessee. A welcome screen is
                ' dismissed with its first button.
                While (Not Automation.Url().Contains("dashboard"))
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    If Automation.GetContent("body").ToString().Contains("session is currently active") Then
                        Automation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                    End If
                    If Automation.GetContent("body").ToString().Contains("Login using OTP") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Invalid Password") Or Automation.GetContent("body").ToString().Contains("Request is not authenticated") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("session is currently active") Then
                        Automation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                    End If
                    If Automation.Url().Contains("welcomeScreen") Then
                        Automation.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                    End If
                    Application.DoEvents()
                End While


                ' Spins while the page body contains the word "Loading", so clicks below run only
                ' after the dashboard has rendered.
                While (Automation.GetContent("body").ToString().Contains("Loading"))
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    Application.DoEvents()
                End While

                Thread.Sleep(100)
                Automation.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                Thread.Sleep(500)

                ' Opens Pending Actions from the dashboard and the navbar, then clicks an entry in
                ' the overlay menu. The absolute XPaths tie these steps to the current page
                ' layout.
                Automation.ClickByXpath("//*[@id='Pending Actions']")

                Automation.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[6]/span[1]")
                Thread.Sleep(500)

                Automation.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button/span")

                Thread.Sleep(500)

                ' Second loading wait, after the pending-actions entry has been opened.
                While (Automation.GetContent("body").ToString().Contains("Loading"))
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    Application.DoEvents()
                End While

                Automation.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

                Application.DoEvents()
                Thread.Sleep(400)

                ' Last closed-browser check before the logout clicks.
                If Automation.DriverClose = True Then
                    Exit For
                End If

                ' Logs out through the header profile menu: the profile button, the third item of
                ' its menu, then the confirm button on the logout page.
                Automation.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span/span[1]/span")
                Thread.Sleep(500)

                Automation.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]")
                Thread.Sleep(500)

                Automation.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-logout/div/div[2]/div[2]/div/div[1]/button")

                Thread.Sleep(500)

                ' Spins until the URL no longer shows sessionExpire and then until it contains
                ' foservices, so the next row starts from the portal's own pages.
                Do
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                Loop While (Automation.Url().Contains("sessionExpire"))

                Do
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                Loop While (Not Automation.Url().Contains("foservices"))

            End If
        Next


        ' Reached after the loop ends normally or after any Exit For, but not after the Exit Sub
        ' in the PAN wait.
        Automation.DisposeForDriver()

    End Sub
    ''' <summary>
    ''' Runs the same newer-portal login, pending-actions and logout steps as Eprocedding, and is
    ''' the routine the e-proceeding form calls. The one difference is that the DemandALL query also
    ''' requires a non-empty PAN.
    ''' </summary>
    Public Sub eProceeding(ByVal DemandCase As String, ByVal intReturnUpdate As Integer)

        Dim dttempAssessee As New DataTable
        Dim Automation As DriverforAutomation


        Select Case DemandCase
            Case "DemandALL"
                If dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'").Length > 0 And intReturnUpdate = 0 Then intReturnUpdate = dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'")(0)("KeyValue")
                ' Besides the password and PAN filters, this excludes assessees already in
                ' tblProceedings and those at or below the resume point.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and PAN <> '' and AssesseeNo not in (Select Distinct AssesseeNo from tblProceedings) and AssesseeNo>" + intReturnUpdate.ToString + " order by AssesseeNo"
                dttempAssessee = Connect.GetTable(StrSql)
            Case "DemandGroup"
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and Assessee_Group='" + frmAssesseeIndex.cboGroup.Text.Replace("'", "''") + "' and AssesseeNo not in (Select Distinct AssesseeNo from tblProceedings)"
                dttempAssessee = Connect.GetTable(StrSql)

            Case "DemandIndividual"
                dttempAssessee = dtAssessee.Copy
        End Select

        Automation = New DriverforAutomation("Chrome")
        Dim zzz As Integer = 0
        Dim myUrl As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        For i As Integer = zzz To dttempAssessee.Rows.Count - 1
            ' For group or individual runs started from the form, intReturnUpdate is 0, so every
            ' row passes.
            If Val(dttempAssessee.Rows(i)("Assesseeno").ToString) >= intReturnUpdate Then
                If DemandCase = "DemandALL" Then
                    ' The resume point is stored before this row's login, so a restarted
                    ' all-assessee run skips it.
                    AddUpdateApplicationSetting("eProcessUpto", dttempAssessee.Rows(i)("Assesseeno").ToString)
                    Connect.WorkDoneTriggered("eProcess", Val(dttempAssessee.Rows(i)("Assesseeno").ToString), strAY)
                End If

                Thread.Sleep(800)
                Automation.Navigate(myUrl)

                While Automation.GetContent("body").ToString().Contains("Are you sure you want to Logout?")
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    Thread.Sleep(500)
                    Automation.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                    While Automation.Url().Contains("sessionExpired")
                    End While
                    Automation.Navigate(myUrl)
                End While
                Application.DoEvents()
                Thread.Sleep(400)
                Automation.WaitForElementById("panAdhaarUserId", 30)
                Thread.Sleep(100)
                Automation.ClickById("panAdhaarUserId")
                Automation.PerformsendKeysById("panAdhaarUserId", dttempAssessee.Rows(i)("PAN").ToString)
                Automation.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

                ' Any listed portal message moves on to the next assessee with Continue For; an
                ' empty URL returns from the method without disposing the browser.
                Do
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Login using OTP") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("PAN does not exist") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("This is a Mandatory Field") Then
                        Continue For
                    End If
                    If Automation.Url() = "" Then Exit Sub
                    Application.DoEvents()
                Loop While (Not Automation.Url().Contains("password"))

                Thread.Sleep(400)

                Automation.ClickByXpath("//*[@id='passwordCheckBox']/div/div")

                Thread.Sleep(500)
                Automation.PerformsendKeysById("loginPasswordField", dttempAssessee.Rows(i)("eFilePwd").ToString)

                Thread.Sleep(1500)
                Automation.SelectAndSendEnterkey("loginPasswordField")

                Thread.Sleep(500)
                Automation.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")

                Thread.Sleep(200)
                Automation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")


                ' Same dashboard wait as Eprocedding: the session popup is answered, the welcome
                ' screen is dismissed, and login failures skip the row.
                While (Not Automation.Url().Contains("dashboard"))
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    If Automation.GetContent("body").ToString().Contains("session is currently active") Then
                        Automation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                    End If
                    If Automation.GetContent("body").ToString().Contains("Login using OTP") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("Invalid Password") Or Automation.GetContent("body").ToString().Contains("Request is not authenticated") Then
                        Continue For
                    End If
                    If Automation.GetContent("body").ToString().Contains("session is currently active") Then
                        Automation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                    End If
                    If Automation.Url().Contains("welcomeScreen") Then
                        Automation.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                    End If
                    Application.DoEvents()
                End While


                While (Automation.GetContent("body").ToString().Contains("Loading"))
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    Application.DoEvents()
                End While

                Thread.Sleep(100)
                Automation.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                Thread.Sleep(500)

                Automation.ClickByXpath("//*[@id='Pending Actions']")

                Automation.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[6]/span[1]")
                Thread.Sleep(500)

                Automation.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button/span")

                Thread.Sleep(500)

                While (Automation.GetContent("body").ToString().Contains("Loading"))
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                    Application.DoEvents()
                End While

                Automation.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

                Application.DoEvents()
                Thread.Sleep(400)

                If Automation.DriverClose = True Then
                    Exit For
                End If

                ' Logs out through the header profile menu, the third menu item, and the confirm
                ' button.
                Automation.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span/span[1]/span")
                Thread.Sleep(500)

                Automation.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]")
                Thread.Sleep(500)

                Automation.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-logout/div/div[2]/div[2]/div/div[1]/button")

                Thread.Sleep(500)

                ' Both loops spin without DoEvents until the URL leaves sessionExpire and then
                ' shows foservices.
                Do
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                Loop While (Automation.Url().Contains("sessionExpire"))

                Do
                    If Automation.DriverClose = True Then
                        Exit For
                    End If
                Loop While (Not Automation.Url().Contains("foservices"))

            End If
        Next


        Automation.DisposeForDriver()

    End Sub

    ''' <summary>
    ''' Replaces the assessee's tblProceedings rows with one row built from the arguments, with
    ''' every date and id column set to an empty string. On Error Resume Next sends any failing
    ''' step, such as a missing column, straight on to the next statement.
    ''' </summary>
    Public Sub SaveWorklistProceding(ByVal AssesseeNo As String, ByVal PAN As String, ByVal Name As String, ByVal WorklistAY As String, _
                                     proceedingname As String, ByVal proceedingNotice As String, ByVal proceedingStatus As String)

        On Error Resume Next

        StrSql = "Delete from tblProceedings where AssesseeNo=" + AssesseeNo.ToString() & ""
        Connect.RunSql(StrSql)

        ' The select runs right after the delete, so it returns an empty table that still carries
        ' the column schema; NewRow then has every column, and UpdateDataSet gets the same SQL.
        StrSql = "Select * from tblProceedings where AssesseeNo=" + AssesseeNo.ToString() & ""
        Dim dr As New DataTable
        dr = Connect.GetTable(StrSql)


        Dim dNewRow As DataRow = dr.NewRow()

        dNewRow("AssesseeNo") = AssesseeNo.ToString
        dNewRow("AssesseeName") = Name
        dNewRow("AssesseePAN") = PAN

        dNewRow("AY") = WorklistAY


        dNewRow("ProceedingName") = proceedingname
        dNewRow("Noticeus") = proceedingNotice
        dNewRow("ProceedingStatus") = proceedingStatus

        dNewRow("LimitationDt") = ""
        dNewRow("ClosureDt") = ""
        dNewRow("NoticeID") = ""
        dNewRow("ProceedingOpt") = ""
        dNewRow("Description") = ""
        dNewRow("Issueon") = ""
        dNewRow("DocumentID") = ""
        dNewRow("serveOn") = ""
        dNewRow("ResponceDt") = ""
        dr.Rows.Add(dNewRow)
        Connect.UpdateDataSet(StrSql, dr)

    End Sub
    ''' <summary>
    ''' Parses a proceedings page's text, split on line feeds, into one clsE_ProceedingModule per
    ''' "Assessment Year :" block. It then replaces the assessee's tblProceedings rows with those
    ''' records; nothing is deleted when no record is found.
    ''' </summary>
    Public Sub SaveWorklistProceding(ByVal AssesseeNo As String, ByVal PAN As String, ByVal Name As String, ByVal strF As String)

        Dim lstProceedings As New List(Of clsE_ProceedingModule)

        ' Splitting on "\n" leaves any carriage return at the end of each line, which is why
        ' several values are stripped of vbCr and vbLf.
        Dim strtemp() As String = Regex.Split(strF, "\n")

        ' Index of the line being examined, kept alongside the For Each so that the following line
        ' can be read as a value.
        Dim intTest As Int16 = 0

        Dim eProModel As New clsE_ProceedingModule

        For Each strString As String In strtemp

            If intTest > 6 Then

                ' Labels whose value sits on the next line read strtemp(intTest + 1). A label on
                ' the final line makes that index one past the end, which throws
                ' IndexOutOfRangeException.
                If Regex.IsMatch(strString.ToString(), "Proceeding Name :") = True Then
                    eProModel.ProceedingName = Trim(strtemp(intTest + 1).ToString).Replace(vbCr, "").Replace(vbLf, "")
                End If
                If Regex.IsMatch(strString.ToString(), "Assessment Year :") = True Then
                    If intTest > 13 Then
                        lstProceedings.Add(eProModel)
                        eProModel = New clsE_ProceedingModule
                    End If
                    eProModel.AY = Trim(strString.Replace("Assessment Year :", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If

                If Regex.IsMatch(strString.ToString(), "Name of Assessee") = True Then
                    eProModel.AsseesseeName = Trim(strtemp(intTest + 1).ToString)
                End If

                ' IsMatch finds "PAN" anywhere in the line, so any line containing those letters
                ' overwrites PAN with the next line's text.
                If Regex.IsMatch(strString.ToString(), "PAN") = True Then
                    eProModel.PAN = Trim(strtemp(intTest + 1).ToString)
                End If

                If Regex.IsMatch(strString.ToString(), "Proceeding Status") = True Then
                    eProModel.ProceedingStatus = Trim(strtemp(intTest + 1).ToString)
                End If

                If Regex.IsMatch(strString.ToString(), "Notice u/s :") = True Then
                    eProModel.NoticeUS = Trim(strString.Replace("Notice u/s :", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If

            End If

            ' After the last line, the open record is added only if a PAN was set. Records closed
            ' by a later year line are added whether or not they have a PAN.
            intTest = intTest + 1
            If strtemp.Length = intTest Then

                If Not IsNothing(eProModel.PAN) Then
                    lstProceedings.Add(eProModel)
                End If

            End If

        Next

        If lstProceedings.Count > 0 Then

            ' The old rows are removed only when at least one record was parsed.
            StrSql = "Delete from tblProceedings where AssesseeNo=" + AssesseeNo.ToString() & " "
            Connect.RunSql(StrSql)

            StrSql = "Select * from tblProceedings where AssesseeNo=" + AssesseeNo.ToString() & ""
            Dim dr As New DataTable
            dr = Connect.GetTable(StrSql)


            ' One row per parsed record. AssesseeNo comes from the argument, not from the parsed
            ' text, and the date and id columns are empty strings.
            For intT As Int16 = 0 To lstProceedings.Count - 1

                Dim dNewRow As DataRow = dr.NewRow()

                dNewRow("AssesseeNo") = AssesseeNo.ToString
                dNewRow("AssesseeName") = lstProceedings(intT).AsseesseeName
                dNewRow("AssesseePAN") = lstProceedings(intT).PAN

                dNewRow("AY") = lstProceedings(intT).AY


                dNewRow("ProceedingName") = lstProceedings(intT).ProceedingName
                dNewRow("Noticeus") = lstProceedings(intT).NoticeUS
                dNewRow("ProceedingStatus") = lstProceedings(intT).ProceedingStatus

                dNewRow("LimitationDt") = ""
                dNewRow("ClosureDt") = ""
                dNewRow("NoticeID") = ""
                dNewRow("ProceedingOpt") = ""
                dNewRow("Description") = ""
                dNewRow("Issueon") = ""
                dNewRow("DocumentID") = ""
                dNewRow("serveOn") = ""
                dNewRow("ResponceDt") = ""
                dr.Rows.Add(dNewRow)
            Next

            Connect.UpdateDataSet(StrSql, dr)

        End If

    End Sub
    ''' <summary>
    ''' Parses and stores exactly as the four-argument SaveWorklistProceding does: a line-by-line
    ''' scan from index 7, one record per assessment-year block, then tblProceedings rows replaced
    ''' only if records were found.
    ''' </summary>
    Public Sub SavedData(ByVal AssesseeNo As String, ByVal PAN As String, ByVal Name As String, ByVal strF As String)

        Dim lstProceedings As New List(Of clsE_ProceedingModule)

        Dim strtemp() As String = Regex.Split(strF, "\n")

        Dim intTest As Int16 = 0

        Dim eProModel As New clsE_ProceedingModule

        For Each strString As String In strtemp

            If intTest > 6 Then

                If Regex.IsMatch(strString.ToString(), "Proceeding Name :") = True Then
                    eProModel.ProceedingName = Trim(strtemp(intTest + 1).ToString).Replace(vbCr, "").Replace(vbLf, "")
                End If
                ' Past index 13, a new year line stores the current record and starts a fresh
                ' clsE_ProceedingModule.
                If Regex.IsMatch(strString.ToString(), "Assessment Year :") = True Then
                    If intTest > 13 Then
                        lstProceedings.Add(eProModel)
                        eProModel = New clsE_ProceedingModule
                    End If
                    eProModel.AY = Trim(strString.Replace("Assessment Year :", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If

                If Regex.IsMatch(strString.ToString(), "Name of Assessee") = True Then
                    eProModel.AsseesseeName = Trim(strtemp(intTest + 1).ToString)
                End If

                If Regex.IsMatch(strString.ToString(), "PAN") = True Then
                    eProModel.PAN = Trim(strtemp(intTest + 1).ToString)
                End If

                If Regex.IsMatch(strString.ToString(), "Proceeding Status") = True Then
                    eProModel.ProceedingStatus = Trim(strtemp(intTest + 1).ToString)
                End If

                If Regex.IsMatch(strString.ToString(), "Notice u/s :") = True Then
                    eProModel.NoticeUS = Trim(strString.Replace("Notice u/s :", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If

            End If

            intTest = intTest + 1
            If strtemp.Length = intTest Then

                ' The record still open at the end is kept only if it has a PAN.
                If Not IsNothing(eProModel.PAN) Then
                    lstProceedings.Add(eProModel)
                End If

            End If

        Next

        If lstProceedings.Count > 0 Then

            StrSql = "Delete from tblProceedings where AssesseeNo=" + AssesseeNo.ToString() & " "
            Connect.RunSql(StrSql)

            ' Empty table with the tblProceedings schema, used to build the new rows saved by
            ' UpdateDataSet.
            StrSql = "Select * from tblProceedings where AssesseeNo=" + AssesseeNo.ToString() & ""
            Dim dr As New DataTable
            dr = Connect.GetTable(StrSql)


            For intT As Int16 = 0 To lstProceedings.Count - 1

                Dim dNewRow As DataRow = dr.NewRow()

                dNewRow("AssesseeNo") = AssesseeNo.ToString
                dNewRow("AssesseeName") = lstProceedings(intT).AsseesseeName
                dNewRow("AssesseePAN") = lstProceedings(intT).PAN

                dNewRow("AY") = lstProceedings(intT).AY


                dNewRow("ProceedingName") = lstProceedings(intT).ProceedingName
                dNewRow("Noticeus") = lstProceedings(intT).NoticeUS
                dNewRow("ProceedingStatus") = lstProceedings(intT).ProceedingStatus

                dNewRow("LimitationDt") = ""
                dNewRow("ClosureDt") = ""
                dNewRow("NoticeID") = ""
                dNewRow("ProceedingOpt") = ""
                dNewRow("Description") = ""
                dNewRow("Issueon") = ""
                dNewRow("DocumentID") = ""
                dNewRow("serveOn") = ""
                dNewRow("ResponceDt") = ""
                dr.Rows.Add(dNewRow)
            Next

            Connect.UpdateDataSet(StrSql, dr)

        End If

    End Sub
    ''' <summary>
    ''' Reads the demand table inside the ssss element of the driver's current page and replaces the
    ''' assessee's DemadStatus rows with one row for each table row after the first. The delete
    ''' happens before any cell is read, so a throw part-way, for example on a bad date, leaves the
    ''' assessee with no DemadStatus rows.
    ''' </summary>
    Public Sub SaveOutstandingDeemand(ByVal driver As DriverforAutomation, ByVal AssesseeNo As String, ByVal PAN As String, ByVal Name As String)

        Dim rowcount = driver.GetCountByxPath("//*[@id='ssss']/table/tbody/tr")


        StrSql = "delete from DemadStatus where AssesseeNo=" + AssesseeNo.ToString + " "
        Connect.RunSql(StrSql)

        ' Selecting after the delete gives an empty table with the DemadStatus columns to add rows
        ' to.
        StrSql = "Select * from DemadStatus where AssesseeNo=" + AssesseeNo.ToString & ""
        Dim dr As New DataTable
        dr = Connect.GetTable(StrSql)

        Dim dNewRow As DataRow

        Dim strDemandYear As String = ""

        Dim strDemandAmount As String = ""

        Dim strSectionCode As String = ""
        Dim loop2 As Integer

        Dim strDIN As String = ""
        Dim dtDemandDate As String = ""

        Dim struploadBy As String = ""
        Dim strRectifictionRights As String = ""

        ' Starts at row 2, skipping the first. Example: a count of 3 reads rows 2 and 3.
        For loop2 = 2 To rowcount

            ' Cells 1 to 7 map in order to year, section, DIN, date, amount, uploaded-by and
            ' rectification rights.
            strDemandYear = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" + loop2.ToString() + "]/td[1]")
            strSectionCode = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" + loop2.ToString() + "]/td[2]")
            strDIN = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" + loop2.ToString() + "]/td[3]")
            dtDemandDate = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" + loop2.ToString() + "]/td[4]")
            strDemandAmount = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" + loop2.ToString() + "]/td[5]")
            struploadBy = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" + loop2.ToString() + "]/td[6]")
            strRectifictionRights = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" + loop2.ToString() + "]/td[7]")

            dNewRow = dr.NewRow()

            dNewRow("AssesseeNo") = AssesseeNo.ToString
            dNewRow("DemandYear") = strDemandYear
            dNewRow("SectionCode") = strSectionCode
            dNewRow("DIN") = strDIN
            ' CDate parses the cell using the current culture, and the value is stored as
            ' dd/MM/yyyy text. An unparseable date throws and stops the save.
            dNewRow("DemandDate") = CDate(dtDemandDate).ToString("dd/MM/yyyy")

            dNewRow("DemandAmount") = strDemandAmount


            dNewRow("uploadBy") = struploadBy
            dNewRow("RectifictionRights") = strRectifictionRights
            dNewRow("AssesseeName") = Name
            dNewRow("AssesseePAN") = PAN

            dr.Rows.Add(dNewRow)

        Next

        ' Writes all added rows in one call with the same select SQL.
        Connect.UpdateDataSet(StrSql, dr)

    End Sub
    ''' <summary>
    ''' Logs the current assessee, row 0 of dtAssessee, into the older portal and navigates to the
    ''' bank-account prevalidation page. It then fills the page's form from the active row of the
    ''' bank grid on frmAssesseeIndex and disposes the browser.
    ''' </summary>
    Public Sub PreValidateBank()
        Dim Automation As New DriverforAutomation("Chrome")
        Automation.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")

        Automation.PerformScript("$('#pmgky').dialog('close');")
        Thread.Sleep(1000)
        Automation.ClickOnCssClassMul_Link("sec_btn")

        If Automation.GetContent("body").ToString().Contains("Session has expired!") Then
            Automation.PerformLinkByCssSelector("[href*='LoginHome.html']")
        End If
        Thread.Sleep(1000)
        Automation.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")
        While (Not Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html"))
            If Automation.Url() = "" Then Exit Sub
            Application.DoEvents()
        End While

        Automation.PerformsendKeysById("Login_userName", dtAssessee.Rows(0)("PAN").ToString)
        Automation.PerformsendKeysById("Login_password", dtAssessee.Rows(0)("eFilePwd").ToString)

        Dim PGEScreen As String = Automation.GetContent("body").ToString()
        If Automation.GetContent("body").ToString().Contains("Session has expired!") Then
        End If
        ' Waits for the account home, accepting the address-update page (after backToDashboard) or
        ' either URL with an ID query as the end of the wait.
        While (Not Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html"))
            If Automation.Url() = "" Then Exit Sub
            If Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                Automation.PerformScript("backToDashboard();")
                Exit While
            ElseIf Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
                Exit While
            ElseIf Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") Then
                Exit While
            End If

            Application.DoEvents()
        End While

        Thread.Sleep(2000)

        While Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID")
            While Automation.CheckForControl("a[class='top']")
                ' Uses the eighth header menu item, where OutStandingDemand uses the seventh, and
                ' then follows the PrevalidateLink link.
                Automation.ClickByXpath("//*[@id='header']/div[2]/ul/li[8]/p/a")
                Automation.PerformLinkByCssSelector("[href*='PrevalidateLink.html']")

                If Automation.Url().Contains("PrevalidateLink.html") Then
                    Exit While
                End If
            End While
        End While

        While Automation.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID")
            While Automation.CheckForControl("a[class='top']")
                Automation.ClickByXpath("//*[@id='header']/div[2]/ul/li[8]/p/a")
                Automation.PerformLinkByCssSelector("[href*='PrevalidateLink.html']")

                If Automation.Url().Contains("PrevalidateLink.html") Then
                    Exit While
                End If
            End While
        End While

        ' Final wait for PrevalidateLink.html; an empty URL returns without disposing the browser.
        While (Not Automation.Url().Contains("PrevalidateLink.html"))
            If Automation.Url() = "" Then Exit Sub
            Application.DoEvents()
        End While

        ' Fields are filled only when PrevalidateBankAccount returns True. Grid columns 3, 4, 8
        ' and 1 of the active row go to account number, type, IFSC and branch, plus the assessee's
        ' PAMobileNo.
        Dim Valid As Boolean = Automation.PrevalidateBankAccount()
        If Valid = True Then

            Automation.PerformsendKeysById("PrevalidateBankDetails_ditRequest_bankAccountNumber", frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 3).Text)

            Dim strBankAcType As String = frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 4).Text

            ' "Savings" from the grid becomes the dropdown text "Saving"; other types pass
            ' unchanged.
            Automation.PerformDropdownselectByTextById("PrevalidateBankDetails_bankAccountType", IIf(strBankAcType = "Savings", "Saving", strBankAcType))
            Automation.PerformsendKeysById("PrevalidateBankDetails_ditRequest_ifsc", frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 8).Text)
            Automation.PerformsendKeysById("PrevalidateBankDetails_bankBranch", frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 1).Text)
            Automation.PerformsendKeysById("PrevalidateBankDetails_ditRequest_mobileNumber", dtAssessee.Rows(0)("PAMobileNo").ToString)
        End If

        Automation.DisposeForDriver()
    End Sub
End Class
