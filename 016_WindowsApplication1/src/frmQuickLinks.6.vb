' Drives a web browser through the income tax e-filing portal and the refund status site on behalf
' of the assessee shown on the form. Each link handler follows the same three-way choice. If
' strWebBrowser is set, it automates the site, either directly or through QuickLinkUtility.
' Otherwise, if the PAN, DOB and e-filing password are filled in, it opens frmUtility in
' my-account mode; failing both, it asks for a PAN. Automation steps wait on the browser's Url in
' polling loops and pump Application.DoEvents so the form stays responsive, and an empty Url ends
' the procedure. The strWebBrowser value these handlers test is set and cleared by the browser
' check boxes, such as chkEdge.
imports system.Threading.Thread
Imports System.IO
Imports Microsoft.Office.Interop
Partial Public Class frmQuickLinks
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the portal's forgot-password flow for the PAN in txtPAN: enter the PAN, continue to
    ''' the password page, follow its link, then enter the PAN again on the forgot-password form and
    ''' submit. Each page change is confirmed by a Url fragment before the next element is touched.
    ''' If the Url comes back empty, the procedure exits and the driver is left undisposed.
    ''' </summary>
    Private Sub Forgotpass(ByVal strlogin As String)
        Dim dbOBJ As New DriverforAutomation(strWebBrowser)
        dbOBJ.Navigate(strlogin)
        dbOBJ.PerformsendKeysById("panAdhaarUserId", txtPAN.Text)
        ' Short pause so the continue button is present before it is clicked by its absolute
        ' XPath.
        System.Threading.Thread.Sleep(300)
        dbOBJ.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' Spins until the Url contains "password", which marks arrival on the password page; an
        ' empty Url means the browser is gone and the procedure ends.
        Do
            If dbOBJ.Url.Contains("password") Then
                Exit Do
            End If
            If dbOBJ.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        System.Threading.Thread.Sleep(300)
        ' The absolute XPath is tied to the page's current layout, so any change to the portal's
        ' markup breaks this click.
        dbOBJ.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[4]/div[3]/a")
        System.Threading.Thread.Sleep(300)
        Do
            If dbOBJ.Url.Contains("forgotPassword") Then
                Exit Do
            End If
            If dbOBJ.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        System.Threading.Thread.Sleep(300)
        ' The PAN is typed a second time because the forgot-password form has its own input field.
        dbOBJ.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-login/div/app-forgot-password/div/aw-wizard/div/aw-wizard-step[1]/app-forgot-password-page/form/div/div[1]/div[1]/mat-form-field/div/div[1]/div[3]/input", txtPAN.Text)

        dbOBJ.ClickByXpath("//*[@id='forgotPassword']/div/aw-wizard-step[1]/app-forgot-password-page/form/div/div[1]/div[1]/div[2]/button")
        ' The driver is released only on this success path.
        dbOBJ.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Logs in through LoginMyAcc with the "EriLogin" mode when a browser is chosen. Without one,
    ''' it falls back to frmUtility when the PAN, password and a filled DOB are present. The DOB
    ''' test compares against the empty mask text "  /  /", so a DOB box showing only separators
    ''' counts as blank.
    ''' </summary>
    Private Sub lblEriLogin_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblEriLogin.LinkClicked
        ' Any runtime error jumps to ErrorHandler, which logs it under a fixed label, reports it
        ' and resumes at Proc_Exit so the click returns normally.
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "EriLogin")
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            ' The flag must be set before Show so frmUtility opens in my-account mode.
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            ' Shown when no browser is selected and any of PAN, DOB or password is missing,
            ' although the message names only the PAN.
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Checks whether the PAN in txtPAN is linked to the Aadhaar number in txtAadharNo. It fills
    ''' both fields on the pre-login status page and clicks the submit button. With no browser
    ''' selected, nothing happens.
    ''' </summary>
    Private Sub lblLinkaadharStatus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblLinkaadharStatus.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim objBrowser As New DriverforAutomation(strWebBrowser)
            objBrowser.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Services/AadhaarPreloginStatus.html")
            objBrowser.PerformsendKeysById("ViewAadhaarLinkStatus_panNo", txtPAN.Text)
            objBrowser.PerformsendKeysById("aadhaarNo", txtAadharNo.Text)
            objBrowser.PerformButtonClickById("aadhaarbtn")
            ' A positive result ticks the Aadhaar-link box on frmAssesseeIndex; a negative result
            ' leaves that box as it was rather than clearing it.
            If objBrowser.AadhaarLinked = True Then
                frmAssesseeIndex.chkAAdharlink.Checked = True
            End If
            objBrowser.DisposeForDriver()
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnITRParticular_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Passes the "DownloadAcknowledgment" action name, the browser, the PAN and the password to
    ''' QuickLinkUtility. The same handler shape is repeated below with a different action name each
    ''' time.
    ''' </summary>
    Private Sub lblAckReturnForm_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblAckReturnForm.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.Quicklinks("DownloadAcknowledgment", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Opens the refund status page through LoginNSDL when a browser is chosen; otherwise it
    ''' follows the same frmUtility or PAN-message fallback as the other links.
    ''' </summary>
    Private Sub lblNDSL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblNDSL.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            LoginNSDL("https://tin.tin.nsdl.com/oltas/refund-status-pan.html")
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub
    ''' <summary>
    ''' Opens the given address in a new automated browser, waits until the Url is exactly the
    ''' refund-status-pan page, then fills the "pannum" field with the PAN and the "year" field with
    ''' strAY. Both branches of the address test run the same wait and fill steps.
    ''' </summary>
    Private Sub LoginNSDL(ByVal strlogin As String)
        Dim dbOBJ As New DriverforAutomation(strWebBrowser)
        dbOBJ.Navigate(strlogin)
        If strlogin = "https://tin.tin.nsdl.com/oltas/refundstatuslogin.html" Then
            ' One second of slack before polling, so the first Url read comes after navigation has
            ' begun.
            System.Threading.Thread.Sleep(1000)
            Do
                ' The match is an exact string comparison, so a query string or trailing change in
                ' the Url keeps the loop waiting.
                If dbOBJ.Url = "https://tin.tin.nsdl.com/oltas/refund-status-pan.html" Then
                    Exit Do
                End If
                ' An empty Url is treated as the browser having closed, and the procedure leaves
                ' without filling anything.
                If dbOBJ.Url = "" Then
                    Exit Sub
                End If
                Application.DoEvents()
            Loop
            dbOBJ.PerformsendKeysById("pannum", txtPAN.Text)
            ' strAY is passed as it stands, so its text must be in the form the site's year field
            ' accepts.
            dbOBJ.PerformsendKeysById("year", strAY)
        Else
            System.Threading.Thread.Sleep(1000)
            Do
                If dbOBJ.Url = "https://tin.tin.nsdl.com/oltas/refund-status-pan.html" Then
                    Exit Do
                End If
                If dbOBJ.Url = "" Then
                    Exit Sub
                End If
                Application.DoEvents()
            Loop
            dbOBJ.PerformsendKeysById("pannum", txtPAN.Text)
            dbOBJ.PerformsendKeysById("year", strAY)
        End If
    End Sub

    ''' <summary>
    ''' Opens the "Myprofile" action through QuickLinkUtility using the PAN and e-filing password
    ''' from this form.
    ''' </summary>
    Private Sub lblMyprofile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblMyprofile.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.Quicklinks("Myprofile", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Opens the "ChangePassword" action through QuickLinkUtility; the password passed is the one
    ''' currently typed in txtEFillingPassword.
    ''' </summary>
    Private Sub lblChangePassword_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChangePassword.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.Quicklinks("ChangePassword", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Opens the "UploadedITR" action through QuickLinkUtility with the current PAN and password.
    ''' </summary>
    Private Sub lblUploadedITR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblUploadedITR.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.Quicklinks("UploadedITR", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Although the method is named for the vault, it handles lblJson and requests the
    ''' "UploadedJSON" action.
    ''' </summary>
    Private Sub lblEfillingVault_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblJson.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.Quicklinks("UploadedJSON", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Logs in through LoginMyAcc with the "prevalidate" mode, then follows the usual fallback.
    ''' </summary>
    Private Sub lblprevalidate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblprevalidate.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "prevalidate")
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Logs in through LoginMyAcc with the "DematAccount" mode, then follows the usual fallback.
    ''' </summary>
    Private Sub lblDematAccount_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblDematAccount.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            LoginMyAcc("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html", "DematAccount")
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Requests the "outstanding_demand" action through QuickLinkUtility.
    ''' </summary>
    Private Sub lbloOtstandingTaxDemand_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbloOtstandingTaxDemand.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.Quicklinks("outstanding_demand", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        ElseIf txtPAN.Text <> "" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Uses the entry that needs no login: it passes an empty string in place of credentials, so
    ''' the PAN and password boxes play no part when a browser is chosen.
    ''' </summary>
    Private Sub lblEverifywithoughtpass_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblEverifywithoughtpass.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.QuicklinsWithoughtLogin("Everifywithoughtpass", strWebBrowser, "")
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Requests the "26ASPdf" action through QuickLinkUtility with the current PAN and password.
    ''' </summary>
    Private Sub lbl26ASPdf_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl26ASPdf.LinkClicked
        On Error GoTo ErrorHandler
        If strWebBrowser <> "" Then
            Dim ObjQuickLinks As New QuickLinkUtility
            ObjQuickLinks.Quicklinks("26ASPdf", strWebBrowser, txtPAN.Text, txtEFillingPassword.Text)
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEFillingPassword.Text <> "" Then
            frmUtility.blnMyAccount = True
            frmUtility.Show()
        Else
            MessageBox.Show("PAN is mandatory")
            Exit Sub
        End If
Proc_Exit:
        Exit Sub
ErrorHandler:
        ClsError.LogError("frmQuickLinks - btnMyAcc_Click")
        ClsError.ReportErrors
        Resume Proc_Exit
    End Sub

    ''' <summary>
    ''' Downloads the assessee's filed returns into a desktop folder named after AssesseeName. The
    ''' steps are: clear old PDFs, log in with the PAN and password from the first dtAssessee row,
    ''' open the returns list, and for each listed return download two PDFs and move each under a
    ''' name built from the PAN, year link text and mode. This handler always uses Chrome, whatever
    ''' strWebBrowser holds, and has no error handler, so a runtime error here propagates to the
    ''' caller.
    ''' </summary>
    Private Sub lnkITR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkITR.LinkClicked
        Dim icntr As Short = 1
        Dim strFileName As String
        Dim strPath As String = My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dtAssessee.Rows(0).Item("AssesseeName").ToString
        ' Stale PDFs are deleted first, because the download wait below treats any PDF in the
        ' Download folder as the new file.
        If System.IO.Directory.Exists(Application.StartupPath & "\Download") Then
            Dim FilePath As String
            For Each FilePath In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Download", FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(FilePath)
            Next
        Else
            Dim strPathAultr As String = Application.StartupPath & "\Download"
            Dim diAcknoldement As New IO.DirectoryInfo(strPathAultr)
        End If
        ' PDFs already in the assessee's desktop folder are removed as well, so the moves below do
        ' not meet an existing file of the same name.
        If System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dtAssessee.Rows(0).Item("AssesseeName").ToString) Then
            Dim FilePath As String
            For Each FilePath In My.Computer.FileSystem.GetFiles(strPath, FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(FilePath)
            Next
        End If
        ' Chrome is started with the Download folder as its download target, which is where the
        ' polling below looks for finished files.
        Dim objBrowser As New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")

        Dim strPathIs As String = Application.StartupPath & "\Download\"
        objBrowser.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        ' Runs a page script that closes the "#pmgky" dialog, so it does not cover the login
        ' buttons clicked next.
        objBrowser.PerformScript("$('#pmgky').dialog('close');")
        System.Threading.Thread.Sleep(1000)
        objBrowser.ClickOnCssClassMul_Link("sec_btn")
        System.Threading.Thread.Sleep(1000)
        objBrowser.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")
        ' Waits for the login page with the lang=eng query before the credential fields are
        ' filled.
        Do
            If objBrowser.Url = "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng" Then
                Exit Do
            End If
            If objBrowser.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        'enter the Pan Number and Password 
        objBrowser.PerformsendKeysById("Login_userName", dtAssessee.Rows(0).Item("PAN").ToString)
        objBrowser.PerformsendKeysById("Login_password", dtAssessee.Rows(0).Item("eFilePwd").ToString)
        ' Waits for any of several post-login pages: the account home, home with an ID, or
        ' skip-address-update with an ID. On the address-update details page, the script returns
        ' to the dashboard and the wait ends without checking where that lands.
        Do
            If objBrowser.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html") Then
                Exit Do
            End If
            If objBrowser.Url = "" Then
                Exit Sub
            End If
            If objBrowser.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") = True Then
                objBrowser.PerformScript("backToDashboard();")
                Exit Do
            End If
            If objBrowser.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                Exit Do
            End If
            If objBrowser.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") = True Then
                Exit Do
            End If
            Application.DoEvents()
        Loop
        ' A two-second pause lets the post-login redirect settle before the Url is tested again.
        System.Threading.Thread.Sleep(2000)
        ' While on the home page, it keeps opening the top menu and clicking the View Returns link
        ' until the Url shows ViewReturnsFormsLink.html. The inner loop also stops once the
        ' "a.top" control disappears.
        Do While objBrowser.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID")
            Do While objBrowser.CheckForControl("a[class='top']")
                objBrowser.PerformLinkByCssSelector("a[class='top']")
                System.Threading.Thread.Sleep(50)
                objBrowser.PerformLinkByCssSelector("[href*='ViewReturnsFormsLink.html']")
                If objBrowser.Url.Contains("ViewReturnsFormsLink.html") Then
                    Exit Do
                End If
            Loop
        Loop
        ' The same menu walk, for a session that landed on the skip-address-update page.
        Do While objBrowser.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID")
            Do While objBrowser.CheckForControl("a[class='top']")
                objBrowser.PerformLinkByCssSelector("a[class='top']")
                System.Threading.Thread.Sleep(50)
                objBrowser.PerformLinkByCssSelector("[href*='ViewReturnsFormsLink.html']")
                If objBrowser.Url.Contains("ViewReturnsFormsLink.html") Then
                    Exit Do
                End If
            Loop
        Loop
        ' Picks "ViewMyReturnsITR" in the category list and submits it, then waits for the returns
        ' table page.
        objBrowser.PerformDropdownselectByValueById("category", "ViewMyReturnsITR")
        objBrowser.PerformButtonClickById("UpdateContactDtls_0")
        Do
            If objBrowser.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewMyReturnsITR.html?ID") Then
                Exit Do
            End If
            If objBrowser.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        ' The row count comes from the table's tbody rows. XPath indexes start at 1 and the loop
        ' starts at 2, so the first row is never processed; a count of 3 visits rows 2 and 3.
        Dim icnt As Integer = objBrowser.GetCountByxPath("//*[@id='ViewMyReturnsITR']/table[2]/tbody/tr")
        Dim ivar As Integer
        For ivar = 2 To icnt
            ' Column 2 gives the mode and the link text in column 7 gives the year; both go into
            ' the saved file names.
            Dim strmode As String = objBrowser.GetStringbyPath("//*[@id='ViewMyReturnsITR']/table[2]/tbody/tr[" & ivar.ToString & "]/td[2]")
            Dim strYearOfAssement As String = objBrowser.GetStringbyPath("//*[@id='ViewMyReturnsITR']/table[2]/tbody/tr[" & ivar.ToString & "]/td[7]/a")
            ' Opens that row's detail view, whose first and third links in the second table each
            ' start a PDF download.
            objBrowser.ClickByXpath("//*[@id='ViewMyReturnsITR']/table[2]/tbody/tr[" & ivar.ToString & "]/td[7]/a")
            Application.DoEvents()
            objBrowser.ClickByXpath("//*[@id='dynamicContent']/div[2]/div[1]/table[2]/tbody/tr[2]/td[3]/a[1]")
            Application.DoEvents()
            ' Busy-waits with no timeout until at least one PDF appears in the top level of the
            ' Download folder.
            Dim sArray = Directory.GetFiles(Application.StartupPath & "\Download", "*.pdf", SearchOption.TopDirectoryOnly)
            While sArray.Length <= 0
                sArray = Directory.GetFiles(Application.StartupPath & "\Download", "*.pdf", SearchOption.TopDirectoryOnly)
            End While
            If System.IO.Directory.Exists(Application.StartupPath & "\Download") Then
                Dim FilePath1 As String
                For Each FilePath1 In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Download", FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                    ' For example, with txtPAN "X1", year text "Y1" and mode "M1", the file
                    ' becomes Desktop\<AssesseeName>\X1-Y1_M1.pdf. Trim acts on the whole path
                    ' before ".pdf" is added, and the PAN comes from frmAssesseeIndex, not
                    ' dtAssessee.
                    strFileName = Trim(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "\" & frmAssesseeIndex.txtPAN.Text.ToString & "-" & strYearOfAssement.ToString & "_" & strmode.ToString) & ".pdf"
                    My.Computer.FileSystem.MoveFile(FilePath1, strFileName)
                Next
            End If
            ' The second download is the third link in the same cell. Moving the first PDF out
            ' earlier leaves the folder empty, so the next wait sees only this new file.
            objBrowser.ClickByXpath("//*[@id='dynamicContent']/div[2]/div[1]/table[2]/tbody/tr[2]/td[3]/a[3]")
            Application.DoEvents()
            sArray = Directory.GetFiles(Application.StartupPath & "\Download", "*.pdf", SearchOption.TopDirectoryOnly)
            While sArray.Length <= 0
                sArray = Directory.GetFiles(Application.StartupPath & "\Download", "*.pdf", SearchOption.TopDirectoryOnly)
            End While
            If System.IO.Directory.Exists(Application.StartupPath & "\Download") Then
                Dim FilePath1 As String
                For Each FilePath1 In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Download", FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                    ' Saved with an "ITR_" prefix, e.g. ITR_X1-Y1_M1.pdf, to tell it apart from
                    ' the first PDF of the same row.
                    strFileName = Trim(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "\" & "ITR_" & frmAssesseeIndex.txtPAN.Text.ToString & "-" & strYearOfAssement.ToString & "_" & strmode.ToString) & ".pdf"
                    My.Computer.FileSystem.MoveFile(FilePath1, strFileName)
                Next
            End If
            ' Clicks the back button on the detail view so the next row's XPath again points at
            ' the returns table.
            objBrowser.ClickByXpath("//*[@id='dynamicContent']/div[2]/div[2]/table/tbody/tr/td/div/a/input")
            Application.DoEvents()
        Next ivar
        ' Opens the assessee's desktop folder in the shell once every row has been processed.
        Process.Start(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "\")
    End Sub

    ''' <summary>
    ''' Opens the e-PAN page in the system's default browser through Process.Start, without
    ''' automation and whatever strWebBrowser holds.
    ''' </summary>
    Private Sub lblNewPANAllotment_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblNewPANAllotment.LinkClicked
        Dim strlink As String = "https://www.incometaxindiaefiling.gov.in/e-PAN/index.html?lang=eng"
        Process.Start(strlink)
    End Sub

    ''' <summary>
    ''' Makes Edge the automation browser and saves it as the "DefaultWebBrowser" setting. It
    ''' unticks the Chrome, Firefox and IE boxes so only one browser stays selected.
    ''' </summary>
    Private Sub chkEdge_CheckedChanged(sender As Object, e As EventArgs) Handles chkEdge.CheckedChanged
        If chkEdge.Checked = True Then
            AddUpdateApplicationSetting("DefaultWebBrowser", "Edge")
            chkChrome.Checked = False
            chkMozila.Checked = False
            chkIE.Checked = False
            strWebBrowser = "Edge"
        Else
            ' Unticking clears strWebBrowser, so every link handler that tests it takes its
            ' non-automated fallback. The saved setting is left unchanged.
            strWebBrowser = ""
        End If
    End Sub
End Class
