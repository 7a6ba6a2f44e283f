' Automates tasks on the income-tax e-filing web portal for the assessee chosen on the form, and
' also opens related pages and tools. Most link handlers pass the PAN and e-filing password to
' QuickLinkUtility, LoginMyAcc or Forgotpass with an action key. When no browser has been chosen,
' they instead open frmUtility in its account mode. The three browser check boxes keep
' strWebBrowser and the saved DefaultWebBrowser setting in step, so that value decides which path
' each such link takes. The login and registration code drives a DriverforAutomation wrapper field
' by field, reading credentials from text boxes and contact details from the first row of
' dtAssessee.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports System.ServiceProcess
Imports OpenQA.Selenium
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports RestSharp
Imports System.Web.HttpUtility
Partial Public Class frmQuickLinks
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills a registration form through the driver. The fourth character of txtUID chooses the sub
    ''' user type, the form's text boxes supply login and secret-answer values, and the first row of
    ''' dtAssessee supplies the authorised person's PAN, designation, name, birth date, contact and
    ''' address. dtAssessee must hold at least one row for the Rows(0) reads to succeed.
    ''' </summary>
    Private Sub PanRegistrationForOthersFCT(ByVal driver As DriverforAutomation)
        driver.PerformDropdownselectByIndexById("userTypeSel", 3)
        ' The upper-cased fourth character of txtUID picks the subUserTypeSel value, so a UID
        ' whose fourth character is "f" selects "34". A character other than F, T, C, B, L, J or G
        ' leaves that dropdown as it is.
        If UCase(Mid(txtUID.Text, 4, 1)) = "F" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "34")
        ElseIf UCase(Mid(txtUID.Text, 4, 1)) = "T" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "35")
        ElseIf UCase(Mid(txtUID.Text, 4, 1)) = "C" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "31")
        ElseIf UCase(Mid(txtUID.Text, 4, 1)) = "B" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "32")
        ElseIf UCase(Mid(txtUID.Text, 4, 1)) = "L" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "33")
        ElseIf UCase(Mid(txtUID.Text, 4, 1)) = "J" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "37")
        ElseIf UCase(Mid(txtUID.Text, 4, 1)) = "G" Then
            driver.PerformDropdownselectByValueById("subUserTypeSel", "39")
        End If
        driver.PerformButtonClickById("UpdateContactDtls_0")
        driver.PerformsendKeysByName("userProfile.userId", txtUID.Text)
        driver.PerformsendKeysByName("userProfile.orgName", txtSname.Text)
        driver.PerformsendKeysByName("userProfile.dateOfIncorporation", txtDOB1.Text)
        ' The corporate flag is set to N only when the fourth character is C; every other type
        ' leaves that radio untouched.
        If UCase(Mid(txtUID.Text, 4, 1)) = "C" Then
            driver.PerformRadioClickById("contact_corpFlagN")
        End If
        driver.PerformButtonClickById("RegistrationCorporateValidation_requestId")
        ' The same text box feeds both the password and confirmation fields, so the two always
        ' match.
        driver.PerformsendKeysByName("userProfile.userMiscDetails.password", txtPassword.Text)
        driver.PerformsendKeysByName("userProfile.userMiscDetails.confirmPassword", txtPassword.Text)
        ' GetQuestionValue turns each combo box's question text into the value the dropdown is
        ' selected by.
        driver.PerformDropdownselectByValueById("primaryQuestionSec", GetQuestionValue(cboq1.Text))
        driver.PerformsendKeysByName("userProfile.userMiscDetails.secretAnswerPri", txtAns1.Text)
        driver.PerformDropdownselectByValueById("secretQuestionSec", GetQuestionValue(cboq2.Text))
        driver.PerformsendKeysByName("userProfile.userMiscDetails.secretQuestionSec", txtAns2.Text)
        driver.PerformsendKeysById("contactPAN", dtAssessee.Rows(0).Item("AuthPAN").ToString())
        driver.PerformsendKeysById("designation", dtAssessee.Rows(0).Item("AuthCap").ToString())
        driver.PerformsendKeysByName("userProfile.userPersonalDetails.surName", dtAssessee.Rows(0).Item("AuthName").ToString())
        driver.PerformsendKeysByName("userProfile.userPersonalDetails.dateOfBirth", dtAssessee.Rows(0).Item("AuthDOB").ToString())
        ' The resident status on frmAssesseeDetails decides the NRI radio, not the local data.
        ' Only the exact text "Resident" clicks N; any other value, including empty, clicks Y.
        If frmAssesseeDetails.cboResStatus.Text = "Resident" Then
            driver.PerformRadioClickById("contact_nriFlagN")
        Else
            driver.PerformRadioClickById("contact_nriFlagY")
        End If
        driver.PerformsendKeysByName("userProfile.userContactDetails.mobileNumber", dtAssessee.Rows(0).Item("AuthPhone").ToString())
        ' Index 1 is chosen in both the mobile and the email ownership dropdowns, whatever the
        ' assessee data holds.
        driver.PerformDropdownselectByIndexById("RegistrationCorporate_userProfile_userContactDetails_mobNumBlgsTo", 1)
        driver.PerformsendKeysByName("userProfile.userContactDetails.emailId", dtAssessee.Rows(0).Item("AuthMail").ToString())
        driver.PerformDropdownselectByIndexById("RegistrationCorporate_userProfile_userContactDetails_emailIdBlgsTo", 1)
        ' Country is matched by visible text, so CountryName must equal the dropdown's wording
        ' exactly.
        driver.PerformDropdownselectByTextById("cur_country", dtAssessee.Rows(0).Item("CountryName").ToString())
        driver.PerformsendKeysByName("userAddressDtls.userAddress.doorNumber", dtAssessee.Rows(0).Item("PAFlat").ToString())
        driver.PerformsendKeysByName("userAddressDtls.userAddress.streetName", dtAssessee.Rows(0).Item("PARoad").ToString())
        driver.PerformsendKeysByName("userAddressDtls.userAddress.locality", dtAssessee.Rows(0).Item("PAArea").ToString())
        driver.PerformsendKeysByName("userAddressDtls.userAddress.pinCode", dtAssessee.Rows(0).Item("PAPin").ToString())

        ' The driver is released once the address fields are filled; no driver is handed back to
        ' the caller.
        driver.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Lists assessees whose names start with the search text, showing each number with its name as
    ''' a sub item and selecting the first row. An empty search box leaves the list untouched.
    ''' </summary>
    Private Sub PicPanSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPanSearch.Click
        'Purpose : SEARCH BUTTON FUNCTIONALUTY
        'Created On : AUG-16-2014
        On Error GoTo L1
        If txtSearch.Text <> "" Then
            lstAssessee.Items.Clear()
            ' Single quotes are doubled so the text stays inside the SQL literal, so A'B becomes
            ' A''B. The trailing % makes this a prefix match.
            strSql = "select * from  AssesseeInfo where AssesseeName like '" & Replace(txtSearch.Text, "'", "''") & "%'"
            dtQuiAssessee = New DataTable
            dtQuiAssessee = GetTable(strSql)
            ' totalItemPresent keeps the match count for other code on the form.
            totalItemPresent = dtQuiAssessee.Rows.Count
            If dtQuiAssessee.Rows.Count > 0 Then
                For iIndx As Integer = 0 To dtQuiAssessee.Rows.Count - 1
                    lstAssessee.Items.Add(dtQuiAssessee.Rows(iIndx).Item("AssesseeNo").ToString())
                    lstAssessee.Items(iIndx).SubItems.Add(dtQuiAssessee.Rows(iIndx).Item("AssesseeName").ToString())
                Next
                ' This line runs only when at least one row matched, so Items(0) exists.
                lstAssessee.Items(0).Selected = True

            End If
        End If
L0:
        Exit Sub
' A runtime error is logged and reported, then Resume L0 leaves the handler, so a partly filled
' list can stay on screen.
L1:
        Call ClsError.LogError("frmQuickLinks - PicPanSearch_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'Purpose : CLOSE FORM
        'Created On : AUG-16-2014
        frmAssesseeIndex.btnQuickLink.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
        Me.Close()
    End Sub
    Private Sub LinkLabel17_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked
        'Purpose : Income Tax Return User Manual link
        'Created On : apr-15-2017
        On Error GoTo L1
        Dim link As String
        link = "https://www.incometaxindia.gov.in/Pages/downloads/income-tax-return.aspx"
        ' The page opens through the shell's default handler; if it cannot start, the error goes
        ' to ClsError instead of being raised.
        Process.Start(link)
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - LinkLabel17_LinkClicked")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub cboAssCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAssCategory.SelectedIndexChanged
        ' Any change of category reloads the assessee list through LoadAssesseeInfo with argument
        ' 0.
        Call LoadAssesseeInfo(0)
    End Sub
    Private Sub lstAssessee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstAssessee.KeyPress
        'On pressing key in listview it will find text with the pressed key
        Dim lstItem As ListViewItem
        ' send focus to the list, 
        ' find the item that matches the text, and select it
        ' if it was found, select it, set the focus on the list and send it to eth forefrom
        ' so it is visible.
        lstItem = lstAssessee.FindItemWithText(e.KeyChar)
        ' FindItemWithText returns the first item whose text begins with the pressed character, so
        ' typing a digit jumps to the first assessee number starting with it. Nothing changes when
        ' no item matches.
        If lstItem IsNot Nothing Then
            lstAssessee.Focus()
            lstItem.Selected = True
            lstItem.EnsureVisible()
        End If
    End Sub
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        'Purpose : FormatButton
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        'Purpose : FormatButton CLick Event
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSubmit_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.MouseHover
        'Purpose : FormatButton
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSubmit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSubmit.MouseLeave
        'Purpose : FormatButton CLick Event
        MouseLeaveEvent(sender)
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Shell runs explorer with the address, so the page opens through the system's default
        ' browser handling.
        Shell("explorer https://www.incometaxindia.gov.in/Pages/tools/income-tax-calculator-234ABC.aspx")

    End Sub

    Private Sub lblLinkAadhar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLinkAadhar.LinkClicked
        ' Hands the PAN, Aadhaar number, gpb1's caption and phone number to
        ' clsReturnFileDetails.AadhaarLink, which carries out the linking.
        Dim clsreturn As New clsReturnFileDetails
        clsreturn.AadhaarLink(txtPAN.Text, txtAadharNo.Text, gpb1.Text, txtPhone.Text)

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Shell("explorer https://products.peldedor.com/temp/ReturnMismatchVerification.pdf")
    End Sub

    Private Sub lnkDSCUtility_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDSCUtility.LinkClicked
        ' The utility jar is started from the program folder only when the file exists; otherwise
        ' the click does nothing.
        If File.Exists(Application.StartupPath & "\DSC_MGMT_UTILITY.jar") Then
            Process.Start(Application.StartupPath & "\DSC_MGMT_UTILITY.jar")
        End If
    End Sub

    Private Sub lnkTaxCalculation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTaxCalculation.LinkClicked
        Shell("explorer https://www.incometaxindia.gov.in/Pages/tools/tax-calculator.aspx")
    End Sub

    Private Sub chkChrome_CheckedChanged(sender As Object, e As EventArgs) Handles chkChrome.CheckedChanged
        ' Checking this box unchecks the other two, whose handlers then take their Else branch and
        ' clear strWebBrowser. Assigning strWebBrowser last is what keeps this box's choice.
        ' Unchecking clears only strWebBrowser and leaves the saved DefaultWebBrowser setting as
        ' it was.
        If chkChrome.Checked Then
            AddUpdateApplicationSetting("DefaultWebBrowser", "Chrome")
            chkMozila.Checked = False
            chkIE.Checked = False
            strWebBrowser = "Chrome"
        Else
            strWebBrowser = ""
        End If

    End Sub

    Private Sub chkMozila_CheckedChanged(sender As Object, e As EventArgs) Handles chkMozila.CheckedChanged
        ' Follows the Chrome box's pattern, storing "FireFox" spelt exactly as here in both the
        ' setting and strWebBrowser.
        If chkMozila.Checked Then
            AddUpdateApplicationSetting("DefaultWebBrowser", "FireFox")
            chkChrome.Checked = False
            chkIE.Checked = False
            strWebBrowser = "FireFox"
        Else
            strWebBrowser = ""
        End If
    End Sub

    Private Sub chkIE_CheckedChanged(sender As Object, e As EventArgs) Handles chkIE.CheckedChanged
        ' Follows the same pattern with "IE"; the assignment again comes after the other boxes are
        ' unchecked.
        If chkIE.Checked Then
            AddUpdateApplicationSetting("DefaultWebBrowser", "IE")
            chkChrome.Checked = False
            chkMozila.Checked = False
            strWebBrowser = "IE"
        Else
            strWebBrowser = ""
        End If
    End Sub

    Private Sub cboAuditorName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAuditorName.SelectedIndexChanged
        ' Auditor entries hold hyphen-separated fields. Element 0 is skipped, and elements 1, 2
        ' and 3 fill the user id, password and date of incorporation, so "N-U1-P1-D1" gives U1, P1
        ' and D1. The entry needs at least three hyphens, since this handler has no error trap for
        ' a short split.
        If cboAuditorName.Text.Contains("-") Then
            txtCAUserID.Text = cboAuditorName.Text.Split("-")(1)
            txtCApwd.Text = cboAuditorName.Text.Split("-")(2)
            txtCADOI.Text = cboAuditorName.Text.Split("-")(3)
        End If
    End Sub

    ''' <summary>
    ''' Logs into the e-filing portal with the CA user id and password in the browser held by
    ''' strWebBrowser. It steps past the password page, a session-conflict popup and the welcome
    ''' screen until the dashboard URL appears.
    ''' </summary>
    Private Sub btnCALogin_Click(sender As Object, e As EventArgs) Handles btnCALogin.Click
        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim driver As DriverforAutomation = New DriverforAutomation(strWebBrowser)
        driver.Navigate(strLogin)
        Application.DoEvents()
        ' Pumps window messages and pauses briefly after navigating, before the user id is typed.
        Thread.Sleep(400)


        driver.PerformsendKeysById("panAdhaarUserId", txtCAUserID.Text)
        driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/section/section[2]/section[1]/section[2]/button")
        ' Busy-waits, pumping messages, until the URL shows the password step. An empty URL from
        ' the driver ends the handler.
        While driver.Url().Contains("password") = False
            If driver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While

        ' Ticks the box beside the password field before typing; fixed sleeps space out the click,
        ' the typing and the Enter key.
        driver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
        Thread.Sleep(300)
        driver.PerformsendKeysById("loginPasswordField", txtCApwd.Text)
        Thread.Sleep(1500)
        ' Pressing Enter in the password field submits the login.
        driver.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)


        ' Loops until the dashboard loads. If the page body mentions an active session, it clicks
        ' the popup's second button, and on the welcome screen it clicks that screen's first
        ' button. An empty URL ends the wait, and DoEvents keeps the form responsive meanwhile.
        While driver.Url.Contains("dashboard") = False
            If driver.GetContent("body").ToString().Contains("session is currently active") Then
                driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If driver.Url().Contains("welcomeScreen") Then
                driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If driver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' With a browser selected, QuickLinkUtility runs the "login" action with the PAN and e-filing
    ''' password. Without one, PAN, a filled DOB and the password are all required before frmUtility
    ''' opens in account mode.
    ''' </summary>
    Private Sub lblloginmyaccount_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblloginmyaccount.LinkClicked
        On Error GoTo L1
        If strWebBrowser <> "" Then
            Dim clsQuickLink As New QuickLinkUtility
            clsQuickLink.Quicklinks("login", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        Else
            ' "  /  /" is the DOB text when the masked box is empty, so any typed date passes. And
            ' evaluates all three tests, and a blank in any of them shows the same PAN message.
            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If

L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lbl26ASText_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl26ASText.LinkClicked
        On Error GoTo L1
        ' Same flow as the login link, with the action key "26ASTextfile".
        If strWebBrowser <> "" Then
            Dim clsQuickLink As New QuickLinkUtility
            clsQuickLink.Quicklinks("26ASTextfile", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lblUploadItr_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblUploadItr.LinkClicked
        On Error GoTo L1
        ' Same flow, with the action key "UploadITR".
        If strWebBrowser <> "" Then
            Dim clsQuickLink As New QuickLinkUtility
            clsQuickLink.Quicklinks("UploadITR", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub lblEVerifyReturn_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblEVerifyReturn.LinkClicked
        On Error GoTo L1
        ' Same flow, with the action key "EVerifyReturn".
        If strWebBrowser <> "" Then
            Dim clsQuickLink As New QuickLinkUtility
            clsQuickLink.Quicklinks("EVerifyReturn", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Handles lblForm10IB with the action key "10IB". Its fallback checks only the PAN and
    ''' password, not the DOB.
    ''' </summary>
    Private Sub lbltaxCreditedMismatch_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblForm10IB.LinkClicked
        On Error GoTo L1
        If strWebBrowser <> "" Then
            Dim clsQuickLink As New QuickLinkUtility
            clsQuickLink.Quicklinks("10IB", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        Else
            If txtPAN.Text <> "" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lblChangeSecreteQuestion_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChangeSecreteQuestion.LinkClicked
        On Error GoTo L1
        ' Always runs "e_Proceeding" in Chrome, whatever strWebBrowser holds, and has no
        ' frmUtility fallback.
        Dim clsQuickLink As New QuickLinkUtility
        clsQuickLink.Quicklinks("e_Proceeding", "Chrome", txtPAN.Text, txtEFillingPassword.Text)
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lblUploadOtherForms_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblUploadOtherForms.LinkClicked
        On Error GoTo L1

        ' Goes through LoginMyAcc with the older portal login page and the key "UploadOtherForms"
        ' rather than through QuickLinkUtility; the fallback matches the other links.
        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "UploadOtherForms")
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it responds only when attached with AddHandler. It passes the key
    ''' "downloadPrefieledXml" to LoginMyAcc.
    ''' </summary>
    Private Sub lbldownloadPrefieledXml_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        On Error GoTo L1

        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "downloadPrefieledXml")
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lbleFilldReturn_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbleFilldReturn.LinkClicked
        On Error GoTo L1

        ' LoginMyAcc receives the older login page and the key "eFilldReturn".
        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "eFilldReturn")
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lblGenerateEvc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblGenerateEvc.LinkClicked
        MsgBox("123")
        On Error GoTo L1

        ' LoginMyAcc receives the older login page and the key "GenerateEvc"; the fallback matches
        ' the other links.
        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "GenerateEvc")
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Handles lblAISReport with the action key "AIS_REPORT_PDF". It has no On Error trap, so
    ''' failures are not routed to ClsError, and its fallback skips the DOB check.
    ''' </summary>
    Private Sub lblItr5ReceiptStatus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblAISReport.LinkClicked
        If strWebBrowser <> "" Then
            Dim clsQuickLink As New QuickLinkUtility
            clsQuickLink.Quicklinks("AIS_REPORT_PDF", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        Else
            If txtPAN.Text <> "" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
    End Sub
    Private Sub lblUploadFormBB_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblUploadFormBB.LinkClicked
        On Error GoTo L1
        Dim clsQuickLink As New QuickLinkUtility
        ' Always runs the "10IE" action in Chrome, with no fallback to frmUtility.
        clsQuickLink.Quicklinks("10IE", "Chrome", txtPAN.Text, txtEFillingPassword.Text)
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lblIntiOrd_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblIntiOrd.LinkClicked
        On Error GoTo L1
        ' Acts only when a browser is selected; with none, the click does nothing.
        If strWebBrowser <> "" Then
            Dim clsQuickLink As New QuickLinkUtility
            clsQuickLink.Quicklinks("Intimationdownload", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        End If

L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lblRestification_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblRestification.LinkClicked
        On Error GoTo L1

        ' LoginMyAcc receives the older login page and the key "Rectification".
        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "Rectification")
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub lblForgotPassword_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblForgotPassword.LinkClicked
        On Error GoTo L1

        ' Forgotpass is given the newer portal login page; the fallback matches the other links.
        If strWebBrowser <> "" Then
            Forgotpass("https://eportal.incometax.gov.in/iec/foservices/#/login")
        Else

            If txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
                frmUtility.blnMyAccount = True
                frmUtility.Show()
            Else
                MessageBox.Show("PAN is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        Call ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
