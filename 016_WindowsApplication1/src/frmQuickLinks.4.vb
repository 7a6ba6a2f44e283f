' Automates a web browser through the income-tax portal for the assessee shown on this form, using
' a new DriverforAutomation built from strWebBrowser for each run. LoginMyAcc logs in with the PAN
' and e-filing password unless the requested link is a public pre-login page, then follows a click
' sequence chosen by link name and closes the driver. The PAN registration helpers fill the
' portal's registration forms from this form's text boxes and the first row of dtAssessee, and
' btnSubmit_Click stores the chosen security questions in PANRegQuestion before registration
' starts. Timing depends on fixed sleeps and on loops that poll the driver's URL while pumping
' Application.DoEvents so the form stays responsive.
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient
Partial Public Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The strlogin argument is overwritten before use, so only linkname decides what happens. A
    ''' linkname that matches no Case below leaves the browser wherever the login ends, which is the
    ''' dashboard.
    ''' </summary>
    Public Sub LoginMyAcc(strlogin As String, linkname As String)
        ' With On Error Resume Next, an exception from any driver call is skipped and the next
        ' step still runs, so a run can carry on even when an element was not found.
        On Error Resume Next
        strlogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        Dim driver = New DriverforAutomation(strWebBrowser)
        ' These five link names open public pre-login pages, so the credential login is skipped
        ' for them and control goes straight to the Select Case.
        If linkname <> "Everifywithoughtpass" And linkname <> "LinkAadhar" And linkname <> "LinkAadharStatus" And linkname <> "KnowYourAO" And linkname <> "ITRStatus" Then
            strlogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"
            driver.Navigate(strlogin)
            Application.DoEvents()
            ' Short pause so the login page can render before the PAN is typed.
            System.Threading.Thread.Sleep(400)

            driver.PerformsendKeysById("panAdhaarUserId", txtPAN.Text)
            ' Clicks the continue button under the user ID field. The portal then moves to its
            ' password step.
            driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/section/section[2]/section[1]/section[2]/button")
            ' Polls until the URL contains "password". An empty Url is treated as a closed browser
            ' and ends the sub; DoEvents keeps the form painting while it waits.
            While driver.Url.Contains("password") = False
                If driver.Url = "" Then Exit Sub
                Application.DoEvents()
            End While

            ' Ticks the checkbox on the password step, then types the password. The pauses give
            ' the page time to react between steps.
            driver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
            System.Threading.Thread.Sleep(300)
            driver.PerformsendKeysById("loginPasswordField", txtEFillingPassword.Text)
            System.Threading.Thread.Sleep(1500)
            ' Submits the login by sending Enter to the password field instead of clicking a
            ' button.
            driver.SelectAndSendEnterkey("loginPasswordField")
            System.Threading.Thread.Sleep(500)

            ' Waits for the dashboard and clears two interstitials on each pass: the
            ' active-session popup, where its second button is clicked, and the welcome screen,
            ' where its first button is clicked. Without these branches the loop would never reach
            ' a dashboard URL.
            While driver.Url.Contains("dashboard") = False
                If driver.GetContent("body").ToString().Contains("session is currently active") Then
                    driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                End If

                If driver.Url.Contains("welcomeScreen") Then
                    driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                End If

                If driver.Url = "" Then Exit Sub
                Application.DoEvents()
            End While
        End If

        Select Case linkname

            ' "login" needs only the login above, so nothing more is done.
            Case "login"
            ' Opens the navigation bar, and a Right-arrow keystroke moves into its menu. SendKeys
            ' types into the active window, so the browser must have focus. The sequence then
            ' clicks the fourth menu entry, accepts the disclaimer and switches to tab index 1,
            ' which the portal opens for the 26AS site.
            Case "26ASTextfile"
                System.Threading.Thread.Sleep(400)
                driver.PerformLinkByCssSelector("a[id='navBar']")
                System.Threading.Thread.Sleep(400)
                System.Windows.Forms.SendKeys.Send("{RIGHT}")
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='cdk-overlay-4']/div/div/span[4]/span/button")
                System.Threading.Thread.Sleep(600)
                driver.ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")
                System.Threading.Thread.Sleep(500)
                driver.SwitchToTab(1)
                ' Waits until the new tab reaches the 26AS welcome page, then confirms the two
                ' prompts on that page.
                While driver.Url.Contains("welcome26AS.xhtml") = False
                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(1000)
                driver.PerformRadioClickById("Details")
                driver.PerformRadioClickById("btn")
                driver.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
                ' After the link click, the view page is also loaded directly. Then strAY is
                ' chosen as the assessment year, "Text" as the view type, and the form is
                ' submitted.
                driver.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
                driver.PerformsendKeysById("AssessmentYearDropDown", strAY)
                driver.PerformsendKeysById("viewType", "Text")
                driver.PerformButtonClickByXpath("btnSubmit")

            ' Same path as the text-file case, but "HTML" is chosen as the view type and the
            ' sequence ends there.
            Case "26ASPdf"
                System.Threading.Thread.Sleep(400)
                driver.PerformLinkByCssSelector("a[id='navBar']")
                System.Threading.Thread.Sleep(400)
                System.Windows.Forms.SendKeys.Send("{RIGHT}")
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='cdk-overlay-4']/div/div/span[4]/span/button")
                System.Threading.Thread.Sleep(600)
                driver.ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")
                System.Threading.Thread.Sleep(500)
                driver.SwitchToTab(1)
                While driver.Url.Contains("welcome26AS.xhtml") = False
                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(1000)
                driver.PerformRadioClickById("Details")
                driver.PerformRadioClickById("btn")
                driver.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
                driver.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
                driver.PerformsendKeysById("AssessmentYearDropDown", strAY)
                driver.PerformsendKeysById("viewType", "HTML")
            ' Clicks the file-return button on the dashboard card and waits for the
            ' fileIncomeTaxReturn route. It then picks an entry from the filter dropdown,
            ' continues, picks a radio option and presses the next button.
            Case "UploadITR"
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/div[1]/div/div[2]/app-return-file-And-status/mat-card/mat-card-content/button")
                While driver.Url.Contains("fileIncomeTaxReturn") = False
                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")
                driver.ClickByXpath("//*[@id='mat-option-9']")
                ' Passes the string "100", which VB converts implicitly to the Integer 100, so
                ' this is a 100 ms pause.
                Threading.Thread.Sleep("100")

                driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-return/div/div[3]/button")

                driver.ClickByXpath(" //*[@id='mat-radio-6']/label/div[1]")

                driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-return/app-itr-online-offline-selection/div/div/mat-card/mat-card-content/div[2]/button")
            ' Uses the second menu entry to reach the ITR status page and waits for the itrStatus
            ' route.
            Case "DownloadAcknowledgment"
                System.Threading.Thread.Sleep(400)
                driver.PerformLinkByCssSelector("a[id='navBar']")
                System.Threading.Thread.Sleep(400)
                System.Windows.Forms.SendKeys.Send("{RIGHT}")
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='cdk-overlay-4']/div/div/span[2]/span/button")
                While driver.Url.Contains("itrStatus") = False
                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                End While
                System.Threading.Thread.Sleep(500)
                ' Reads two labels from the first status card and shows each one in a MsgBox.
                ' MsgBox blocks, so the card's button is clicked only after the user closes both
                ' boxes.
                Dim str As String = driver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[1]/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
                MsgBox(str)
                str = driver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[1]/mat-card/div/div/div[3]/div[2]/mat-label[2]")
                MsgBox(str)
                driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[1]/mat-card/div/div/div[4]/div[4]/button")
            ' Myprofile and ChangePassword both open the user-profile dropdown. Myprofile then
            ' picks its first option, and ChangePassword its second.
            Case "Myprofile"
                driver.ClickByXpath("//*[@id='userProfile']/div/div[1]/div")
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='mat-option-1']")
            Case "ChangePassword"
                driver.ClickByXpath("//*[@id='userProfile']/div/div[1]/div")
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='mat-option-2']")
            ' Goes through the navigation menu to its third entry.
            Case "EVerifyReturn"
                System.Threading.Thread.Sleep(400)
                driver.PerformLinkByCssSelector("a[id='navBar']")
                System.Threading.Thread.Sleep(400)
                System.Windows.Forms.SendKeys.Send("{RIGHT}")
                System.Threading.Thread.Sleep(200)
                driver.ClickByXpath("//*[@id='cdk-overlay-4']/div/div/span[3]/span/button")

            ' The pre-login cases navigate straight to their route with no credentials.
            Case "Everifywithoughtpass"
                driver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/eVerifyReturn-bl")
            ' After a short pause for the page, types the PAN and the Aadhaar number into the
            ' first two inputs. The user finishes the form.
            Case "LinkAadhar"
                driver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/bl-link-aadhaar")
                System.Threading.Thread.Sleep(600)
                Application.DoEvents()
                driver.PerformsendKeysById("mat-input-0", txtPAN.Text)
                driver.PerformsendKeysById("mat-input-1", txtAadharNo.Text)

            Case "LinkAadharStatus"
                driver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/link-aadhaar-status")
                System.Threading.Thread.Sleep(600)
                Application.DoEvents()
                driver.PerformsendKeysById("mat-input-0", txtPAN.Text)
                driver.PerformsendKeysById("mat-input-1", txtAadharNo.Text)
            Case "ITRStatus"
                driver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/itrStatus")

            Case "KnowYourAO"
                driver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/knowYourAO")

        End Select
        ' Closes the browser session for every path that reaches the end of the Select.
        driver.DisposeForDriver()

    End Sub

    ''' <summary>
    ''' Matches the FileSystemWatcher Created signature but ignores e. It checks a fixed path
    ''' instead: the Download folder under the startup path plus "&lt;PAN&gt;_ITR_Status.xlsx",
    ''' where PAN comes from the first row of dtAssessee.
    ''' </summary>
    Public Sub fswTDS_OnCreated(sender As Object, e As FileSystemEventArgs)
        Dim str As String = Application.StartupPath & "\Download"
        Dim fname As String = System.IO.Path.GetFileName(str)
        ' One-second wait so the file being created can finish appearing before the existence
        ' check.
        System.Threading.Thread.Sleep(1000)
        ' dtAssessee must hold at least one row; otherwise Rows(0) throws.
        fname = str & "\" & dtAssessee.Rows(0)("PAN").ToString() & "_ITR_Status.xlsx"
        If File.Exists(fname) = True Then
            MsgBox("get the file")
        End If
    End Sub

    ''' <summary>
    ''' Deletes every file under the user's temp folder, including subfolders. Directories
    ''' themselves stay in place. A file that cannot be deleted, for example one in use, throws; the
    ''' empty Catch ignores it and the loop goes on to the next file.
    ''' </summary>
    Private Sub btnAudit_Click(sender As Object, e As EventArgs) Handles btnAudit.Click
        Me.Cursor = Cursors.WaitCursor

        Dim di As String = System.IO.Path.GetTempPath()
        Dim files As String() = Directory.GetFiles(di, "*.*", SearchOption.AllDirectories)
        For Each fileName As String In files
            Try
                IO.File.Delete(fileName)
            Catch excep As Exception
            End Try
        Next
        ShowMessage("Done")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Logs in to the e-Filing portal at its LoginHome page with PAN, password and date of birth,
    ''' then opens the tax credit mismatch page.
    ''' </summary>
    Private Sub LoginTaxCreditMismatch()
        Dim driver = New DriverforAutomation(strWebBrowser)
        driver.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        driver.PerformsendKeysById("Login_userName", txtPAN.Text)
        driver.PerformsendKeysById("Login_password", txtPassword.Text)
        driver.PerformsendKeysById("dateField", txtDOB.Text)
        ' The loop body ends on its first pass in every case. An empty URL ends the sub. The
        ' address-update page runs the page's backToDashboard script before leaving the loop. Any
        ' other non-empty URL leaves the loop.
        While Not driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
            If driver.Url = "" Then Exit Sub
            If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                driver.PerformScript("backToDashboard();")
                Exit While
            ElseIf driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
                Exit While
            ElseIf driver.Url <> "" Then
                Exit While
            End If
        End While
        ' While the top menu links exist, clicks "My Account" among them and then the tax mismatch
        ' link. It stops once the URL shows TaxMismatchLink.html, or ends the sub if the URL is
        ' empty.
        While driver.CheckForControl("a[class='top']")
            driver.ClickElementFromMulti("a[class='top']", "My Account")
            driver.PerformLinkByCssSelector("[href*='TaxMismatchLink.html']")
            If driver.Url = "" Then Exit Sub
            If driver.Url.Contains("TaxMismatchLink.html") Then
                Exit While
            End If
        End While
        driver.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Same login steps as LoginTaxCreditMismatch, with no navigation afterwards. The driver is
    ''' disposed once the login loop ends.
    ''' </summary>
    Private Sub LoginRefundCheck()
        Dim driver = New DriverforAutomation(strWebBrowser)
        driver.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        driver.PerformsendKeysById("Login_userName", txtPAN.Text)
        driver.PerformsendKeysById("Login_password", txtPassword.Text)
        driver.PerformsendKeysById("dateField", txtDOB.Text)
        While Not driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
            If driver.Url = "" Then Exit Sub
            If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                driver.PerformScript("backToDashboard();")
                Exit While
            ElseIf driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
                Exit While
            ElseIf driver.Url <> "" Then
                Exit While
            End If
        End While
        driver.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Hover and leave are wired to btnAudit, whatever the method names say, and hand the button to
    ''' the shared MouseHoverEvent and MouseLeaveEvent routines.
    ''' </summary>
    Private Sub btn26ASPDF_MouseHover(sender As Object, e As EventArgs) Handles btnAudit.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btn26ASPDF_MouseLeave(sender As Object, e As EventArgs) Handles btnAudit.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Acts only when rdb3 is checked. A positive intRegSrNo updates that existing PANRegQuestion
    ''' row; otherwise a new row is inserted for IntAssesseeNoQuick. Single quotes are doubled so
    ''' the text stays inside the SQL string literals, for example it's becomes 'it''s'.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        If rdb3.Checked = True Then
            If intRegSrNo > 0 Then
                StrSql = "Update PANRegQuestion set PriQue ='" & Replace(cboq1.Text, "'", "''") & "',PriAns ='" & Replace(txtAns1.Text, "'", "''") & "',SecQue ='" & Replace(cboq2.Text, "'", "''") & "',SecAns ='" & Replace(txtAns2.Text, "'", "''") & "' where RowID=" & intRegSrNo.ToString
            Else
                StrSql = "Insert Into PANRegQuestion" & _
                                "(" & _
                                "AssPAN," & _
                                "PriQue," & _
                                "PriAns," & _
                                "SecQue," & _
                                "SecAns," & _
                                "AssesseeNo" & _
                                ")" & _
                                "values('" & _
                                Replace(txtUID.Text, "'", "''") & "','" & _
                                Replace(cboq1.Text, "'", "''") & "','" & _
                                Replace(txtAns1.Text, "'", "''") & "','" & _
                                Replace(cboq2.Text, "'", "''") & "','" & _
                                Replace(txtAns2.Text, "'", "''") & "'," & _
                                IntAssesseeNoQuick.ToString & ")"
            End If
            ' The row is written before either registration route starts. With a browser
            ' configured, QuickLinkUtility runs the RegisterPAN quick link. Without one,
            ' frmUtility is flagged with blnRegPan and shown.
            Connect.RunSql(StrSql)
            If strWebBrowser <> "" Then
                Dim objQuickLinkUtility As QuickLinkUtility = New QuickLinkUtility()
                objQuickLinkUtility.QuicklinsWithoughtLogin("RegisterPAN", strWebBrowser, "")
            Else
                frmUtility.blnRegPan = True
                frmUtility.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks user-type index 3. Mid is 1-based, so the fourth character of txtUID is checked: for
    ''' "XYZA…" it is "A", and the sub-type dropdown is then set to value "36".
    ''' </summary>
    Private Sub PanRegistratiionForAOP(driver As DriverforAutomation)
        driver.PerformDropdownselectByIndexById("userTypeSel", 3)
        If UCase(Mid(txtUID.Text, 4, 1)) = "A" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "36")
        End If
        driver.PerformButtonClickById("UpdateContactDtls_0")
        driver.PerformsendKeysByName("userProfile.userId", txtUID.Text)
        driver.PerformsendKeysByName("userProfile.orgName", txtSname.Text)
        driver.PerformsendKeysByName("userProfile.dateOfIncorporation", txtDOB1.Text)
        driver.PerformButtonClickById("continue")
        driver.PerformsendKeysById("password", txtPassword.Text)
        driver.PerformsendKeysByName("userProfile.userMiscDetails.confirmPassword", txtPassword.Text)
        ' The primary question is selected by the value GetQuestionValue returns for the combo
        ' text.
        driver.PerformDropdownselectByValueById("primaryQuestionSec", GetQuestionValue(cboq1.Text))

        driver.PerformsendKeysByName("userProfile.userMiscDetails.secretAnswerPri", txtAns1.Text)
        ' One-second pause between the two secret answers.
        System.Threading.Thread.Sleep(1000)
        driver.PerformsendKeysByName("userProfile.userMiscDetails.secretAnswerSec", txtAns2.Text)
        ' Authorised-person details come from the AuthPAN, AuthCap, AuthName and AuthDOB columns
        ' of dtAssessee's first row.
        driver.PerformsendKeysByName("userProfile.contactPanNo", dtAssessee.Rows(0)("AuthPAN").ToString())
        driver.PerformsendKeysByName("userProfile.contactDesignation", dtAssessee.Rows(0)("AuthCap").ToString())
        driver.PerformsendKeysByName("userProfile.userPersonalDetails.surName", dtAssessee.Rows(0)("AuthName").ToString())
        driver.PerformsendKeysByName("userProfile.userPersonalDetails.dateOfBirth", dtAssessee.Rows(0)("AuthDOB").ToString())
        ' A status of "Resident" in frmAssesseeIndex clicks contact_nriFlagY; any other status
        ' clicks contact_nriFlagN.
        If frmAssesseeIndex.cboStatus.Text = "Resident" Then
            driver.PerformRadioClickById("contact_nriFlagY")
        Else
            driver.PerformRadioClickById("contact_nriFlagN")
        End If
        driver.PerformsendKeysByName("contactMobNo", dtAssessee.Rows(0)("PAMobileNo").ToString())
        ' Index 1 is chosen for both the mobile and the email "belongs to" dropdowns.
        driver.PerformDropdownselectByIndexByName("userProfile.userContactDetails.mobNumBlgsTo", 1)
        driver.PerformsendKeysByName("userProfile.userContactDetails.emailId", dtAssessee.Rows(0)("eFileMail").ToString())
        driver.PerformDropdownselectByIndexByName("userProfile.userContactDetails.emailIdBlgsTo", 1)
        driver.PerformsendKeysById("cur_country", "India")

        driver.PerformsendKeysByName("userAddressDtls.userAddress.doorNumber", dtAssessee.Rows(0)("PAFlat").ToString())
        driver.PerformsendKeysByName("userAddressDtls.userAddress.locality", dtAssessee.Rows(0)("PAArea").ToString())
        driver.PerformsendKeysByName("userAddressDtls.userAddress.pinCode", dtAssessee.Rows(0)("PAPin").ToString())
        driver.PerformDropdownselectByIndexById("city", 1)
        ' Disposes the driver it was given, so the caller must not use that driver afterwards.
        driver.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Picks user-type index 2. Contact-person details come from the frmAssesseeDetails text boxes,
    ''' and the address comes from dtAssessee's first row. The driver is disposed at the end.
    ''' </summary>
    Private Sub PanRegistrationForHUF(driver As DriverforAutomation)
        driver.PerformDropdownselectByIndexById("userTypeSel", 2)
        driver.PerformButtonClickById("UpdateContactDtls_0")
        driver.PerformsendKeysByName("userProfile.userId", txtUID.Text)
        driver.PerformsendKeysByName("userProfile.orgName", txtSname.Text)
        driver.PerformsendKeysByName("userProfile.dateOfIncorporation", txtDOB1.Text)
        driver.PerformButtonClickById("RegistrationHufValidation_0")
        driver.PerformsendKeysByName("userMiscDetails.password", txtPassword.Text)
        driver.PerformsendKeysByName("regAdditionalDetails.confirmPassword", txtPassword.Text)
        driver.PerformDropdownselectByValueById("primaryQuestionSec", GetQuestionValue(cboq1.Text))

        driver.PerformsendKeysByName("userProfile.userMiscDetails.secretAnswerPri", txtAns1.Text)
        ' The second question is selected by option text, using the string GetQuestionValue
        ' returns. Its answer goes into the field named
        ' userProfile.userMiscDetails.secretQuestionSec.
        driver.PerformDropdownselectByTextById("secretQuestionSec", GetQuestionValue(cboq2.Text))

        driver.PerformsendKeysByName("userProfile.userMiscDetails.secretQuestionSec", txtAns2.Text)
        ' The father-name text box supplies the surname field.
        driver.PerformsendKeysByName("userNameDetails.surName", frmAssesseeDetails.txtFatherName.Text)
        driver.PerformsendKeysByName("corporateUserOthDetails.contactPersPAN", frmAssesseeDetails.txtPAN.Text)
        driver.PerformsendKeysByName("corporateUserOthDetails.contactPersDOB", frmAssesseeDetails.txtDOB.Text)
        driver.PerformsendKeysByName("userContactDetails.mobileNumber", frmAssesseeDetails.txtPhone.Text)
        driver.PerformsendKeysByName("userContactDetails.emailId", frmAssesseeDetails.txteMail.Text)
        driver.PerformsendKeysByName("userAddressDetails.doorNumber", dtAssessee.Rows(0)("PAFlat").ToString())
        driver.PerformsendKeysByName("userAddressDetails.streetName", dtAssessee.Rows(0)("PARoad").ToString())
        driver.PerformsendKeysByName("userAddressDetails.locality", dtAssessee.Rows(0)("PAArea").ToString())
        driver.PerformsendKeysByName("userAddressDetails.city", dtAssessee.Rows(0)("PATown").ToString())
        driver.PerformsendKeysByName("userAddressDetails.pinCode", dtAssessee.Rows(0)("PAPin").ToString())
        driver.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Picks user-type index 1 and types the trimmed surname, first name and middle name. A
    ''' residential status of "Non-Resident" clicks contact_nriFlagY; anything else clicks
    ''' contact_nriFlagN.
    ''' </summary>
    Private Sub PanRegistrationForIndividual(driver As DriverforAutomation)
        driver.PerformDropdownselectByIndexById("userTypeSel", 1)
        driver.PerformButtonClickById("UpdateContactDtls_0")
        driver.PerformsendKeysById("RegistrationInvidualValidation_userProfile_userId", txtUID.Text)
        driver.PerformsendKeysById("RegistrationInvidualValidation_userProfile_userPersonalDetails_surName", txtSname.Text.Trim)
        driver.PerformsendKeysById("RegistrationInvidualValidation_userProfile_userPersonalDetails_firstName", txtFname.Text.Trim)
        driver.PerformsendKeysById("RegistrationInvidualValidation_userProfile_userPersonalDetails_middleName", txtMname.Text.Trim)
        driver.PerformsendKeysById("dateField", txtDOB1.Text)
        If frmAssesseeIndex.txtResStatus.Text = "Non-Resident" Then
            driver.PerformRadioClickById("contact_nriFlagY") 'yes
        Else
            driver.PerformRadioClickById("contact_nriFlagN") 'no
        End If
        ' Continue moves to the form's second page. There the password is typed into both the
        ' password and the confirmation fields, and each question is selected by its
        ' GetQuestionValue value.
        driver.PerformButtonClickById("continue")
        driver.PerformsendKeysById("password", txtPassword.Text)
        driver.PerformsendKeysById("passwordConf", txtPassword.Text)
        driver.PerformDropdownselectByValueById("primaryQuestionSec", GetQuestionValue(cboq1.Text))
        driver.PerformsendKeysById("SecInput1", txtAns1.Text)
        driver.PerformDropdownselectByValueById("secretQuestionSec", GetQuestionValue(cboq2.Text))
        driver.PerformsendKeysById("SecInput", txtAns2.Text)
        driver.PerformsendKeysById("contactMobNo", dtAssessee.Rows(0)("PAMobileNo").ToString())
        driver.PerformDropdownselectByValueById("RegistrationIndividual_userProfile_userContactDetails_mobNumBlgsTo", "1")
        driver.PerformsendKeysById("emailId", dtAssessee.Rows(0)("eFileMail").ToString())
        driver.PerformDropdownselectByValueById("RegistrationIndividual_userProfile_userContactDetails_emailIdBlgsTo", "1")
        driver.PerformsendKeysById("doorNumber", dtAssessee.Rows(0)("PAFlat").ToString())
        driver.PerformsendKeysById("streetName", dtAssessee.Rows(0)("PARoad").ToString())
        driver.PerformsendKeysById("locality", dtAssessee.Rows(0)("PAArea").ToString())
        driver.PerformsendKeysById("pinCode", dtAssessee.Rows(0)("PAPin").ToString())
        ' Disposes the caller's driver, as the other registration helpers do.
        driver.DisposeForDriver()
    End Sub

End Class
