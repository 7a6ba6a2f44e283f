' Automates the income-tax e-filing portal in Chrome to collect filed-return and audit-report
' details for the selected assessee, and handles a set of smaller events on the assessee index
' form. ReturnFileDetails logs in with the assessee's PAN and the stored e-filing password, then
' opens the return status page and the filed forms page. From each page it reads the dashboard's
' content as one string and passes it to clsReturnFileDetails for parsing and saving. The other
' handlers cover hover highlights, two scrolling-label timers, copying acknowledgement PDFs into
' the shared folder, working out the assessment year, per-computer record locking in
' ITAssesseeLocking, a birthday query and return-status menu items. They share values such as
' intAssesseeNo, strAY, strSharedFolderPath, StrSql and Connect, and the fetch relies on the first
' row of BriteRexMain.dtAssessee.
Imports System.IO
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Net.Mail
Imports System.ServiceProcess
Imports System.Security.Cryptography
Imports OpenQA.Selenium.Support.UI
Imports ElvaTec
Imports DITUtility.TaxProDatabase
Imports DITUtility.TaxProUI
Imports System.Threading

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Public Sub ReturnFileDetails()
        ' The assessee selected when the fetch starts is kept here. The wait loops call
        ' Application.DoEvents, so the user can switch assessee meanwhile. Results are saved only
        ' if BriteRexMain.intAssesseeNo still equals this number.
        Dim intAssesseeNumber As Long
        intAssesseeNumber = BriteRexMain.intAssesseeNo
        ' A browser is opened for each call. Every wait loop below returns from the method as soon
        ' as DriverClose reports true or the URL reads empty, so closing the browser window
        ' cancels the fetch at whichever step it has reached.
        Dim objTaxProDriver As New DriverforAutomation("Chrome")
        objTaxProDriver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
        Application.DoEvents()
        Threading.Thread.Sleep(400)
        ' Only the PAN from txtPAN is entered at this point. The continue button must be clicked
        ' before the portal shows its password step.
        objTaxProDriver.PerformsendKeysById("panAdhaarUserId", txtPAN.Text)
        objTaxProDriver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' The loop polls with no timeout until the URL contains "password", pumping messages so
        ' the form stays responsive while the portal validates the user id.
        Do
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
            If objTaxProDriver.Url() = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop Until objTaxProDriver.Url().Contains("password")
        ' The checkbox is ticked and the pauses run before typing, so the password field is ready
        ' when keys are sent. The password comes from column eFilePwd of the first row of
        ' BriteRexMain.dtAssessee, so that table must already hold the selected assessee.
        objTaxProDriver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
        Threading.Thread.Sleep(500)
        objTaxProDriver.PerformsendKeysById("loginPasswordField", BriteRexMain.dtAssessee.Rows(0)("eFilePwd").ToString)
        Thread.Sleep(1500)
        ' Login is submitted by an Enter key sent to the password field rather than by clicking a
        ' button.
        objTaxProDriver.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)
        ' Each pass clears two possible interstitials. If the body mentions an active session, the
        ' second button of the max-attempts popup is clicked; if the URL shows the welcome screen,
        ' its first button is clicked. The loop ends once the URL contains "dashboard".
        Do
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
            If objTaxProDriver.GetContent("body").ToString.Contains("session is currently active") Then
                objTaxProDriver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If objTaxProDriver.Url.Contains("welcomeScreen") Then
                objTaxProDriver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If objTaxProDriver.Url() = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop Until objTaxProDriver.Url().Contains("dashboard")
        ' The loop tests before it runs, so when the body no longer shows "Loading" (or never did)
        ' it falls straight through; otherwise it waits for the spinner text to disappear.
        Do Until objTaxProDriver.GetContent("body").ToString.Contains("Loading") = False
            If objTaxProDriver.Url() = "" Then
                Exit Sub
            End If
            Application.DoEvents()
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
        Loop
        System.Threading.Thread.Sleep(100)
        ' The page is scrolled to the top so the navigation bar can be reached; the CSS selector
        ' escapes the space inside the element id "navBar- 1".
        objTaxProDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(100)
        objTaxProDriver.PerformLinkByCssSelector("#navBar-\ 1")
        System.Threading.Thread.Sleep(100)
        objTaxProDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        System.Threading.Thread.Sleep(200)
        ' The menu entry depends on the status column. A status containing "Company" clicks the
        ' third span; "AOP(Trust)" and every other status click the second span. For example,
        ' status "Individual" takes the final branch and clicks span[2].
        If BriteRexMain.dtAssessee.Rows(0)("status").ToString().Contains("Company") Then
            objTaxProDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
        ElseIf BriteRexMain.dtAssessee.Rows(0)("status").ToString().Contains("AOP(Trust)") Then
            objTaxProDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        Else
            objTaxProDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        End If
        Application.DoEvents()
        Do
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
            If objTaxProDriver.Url() = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop Until objTaxProDriver.Url().Contains("itrStatus")
        Do Until objTaxProDriver.GetContent("body").ToString.Contains("Loading") = False
            If objTaxProDriver.Url() = "" Then
                Exit Sub
            End If
            Application.DoEvents()
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
        Loop
        Thread.Sleep(700)
        ' The select is clicked through two XPaths that differ only in their container and wrapper
        ' indexes, then the fourth mat-option of the overlay panel is chosen. The fixed sleeps
        ' give the overlay time to render before each click.
        objTaxProDriver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
        Thread.Sleep(800)
        objTaxProDriver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div")
        Thread.Sleep(800)
        objTaxProDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
        Thread.Sleep(800)
        ' The whole dashboard subtree is captured as a single string. PopulateReturnFileDtls
        ' parses it and SaveReturnDetails stores it, but only while the assessee number still
        ' matches the one captured at the start.
        Dim strReturnArray As String = objTaxProDriver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        If BriteRexMain.intAssesseeNo = intAssesseeNumber Then
            Dim objReturnFileDetails As New clsReturnFileDetails
            objReturnFileDetails.PopulateReturnFileDtls(strReturnArray)
            objReturnFileDetails.SaveReturnDetails()
        End If
        Thread.Sleep(1000)
        ' The second part of the method opens the second navigation menu and its second item, then
        ' waits for the viewFiledForms page. This wait checks only DriverClose and does not call
        ' DoEvents.
        objTaxProDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(700)
        objTaxProDriver.PerformLinkByCssSelector("#navBar-\ 1")
        Thread.Sleep(300)
        objTaxProDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")
        Thread.Sleep(300)
        objTaxProDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        Do
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
        Loop Until objTaxProDriver.Url().Contains("viewFiledForms")
        Do Until objTaxProDriver.GetContent("body").ToString.Contains("Loading") = False
            If objTaxProDriver.Url() = "" Then
                Exit Sub
            End If
            Application.DoEvents()
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
        Loop
        Thread.Sleep(1000)
        ' Form codes are searched in a fixed order: 3CA, 3CB, 10B, 29B, 10BB, 29C, 3CEB, 10BD. The
        ' first code that returns results jumps to L8. After a miss, one backspace per character
        ' empties the field, so "3CA" gets three backspaces and the field is clear before "3CB" is
        ' typed.
        objTaxProDriver.PerformsendKeysById("searchFiledForm", "3CA")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If

        objTaxProDriver.PerformsendKeysById("searchFiledForm", "3CB")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If
        objTaxProDriver.PerformsendKeysById("searchFiledForm", "10B")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If

        objTaxProDriver.PerformsendKeysById("searchFiledForm", "29B")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If
        ' "10BB" has four characters, so four backspaces are needed here. Three would leave a "1"
        ' in front of the next code, "29C".
        objTaxProDriver.PerformsendKeysById("searchFiledForm", "10BB")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If

        objTaxProDriver.PerformsendKeysById("searchFiledForm", "29C")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
            objTaxProDriver.BackspaceKeyFire("searchFiledForm")
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If

        ' When 3CEB also finds no match, the method returns at this point, so no audit report
        ' details are read or saved.
        objTaxProDriver.PerformsendKeysById("searchFiledForm", "3CEB")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            Exit Sub
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If
        objTaxProDriver.PerformsendKeysById("searchFiledForm", "10BD")
        objTaxProDriver.EnterKeyFire("searchFiledForm")
        If objTaxProDriver.nomatchfound() = True Then
            Exit Sub
        ElseIf objTaxProDriver.nomatchfound() = False Then
            GoTo L8
        End If

        Thread.Sleep(300)
        ''''''''''''''''''''' Click on Acknowledg no'''''''''''
L8:     Thread.Sleep(1500)
        objTaxProDriver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div[1]/mat-card/mat-card-content/div[3]/div[2]")
        Do Until objTaxProDriver.GetContent("body").ToString.Contains("Loading") = False
            If objTaxProDriver.Url() = "" Then
                Exit Sub
            End If
            Application.DoEvents()
            If objTaxProDriver.DriverClose() Then
                Exit Sub
            End If
        Loop
        Thread.Sleep(300)
        ' The page is scrolled 1500 pixels down to the paginator, and the fourth page-size option
        ' is chosen. The acknowledgement cell is then clicked again under the shifted container
        ' index before the content is read.
        objTaxProDriver.PerformScript("window.scrollBy(0,1500)")
        System.Threading.Thread.Sleep(100)
        objTaxProDriver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/div[2]/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div/mat-select/div")
        Thread.Sleep(300)
        objTaxProDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]")
        Thread.Sleep(300)
        objTaxProDriver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div/mat-card/mat-card-content/div[3]/div[2]/span")
        Thread.Sleep(300)
        ' The filed-forms dashboard is captured first, then the browser is disposed. Because
        ' disposal comes before the assessee check, the browser closes even when the user has
        ' switched assessee and nothing is saved.
        Dim strAuditReportArray As String = objTaxProDriver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        objTaxProDriver.DisposeForDriver()
        Dim objAuditReportFileDetails As New clsReturnFileDetails
        ' The audit-report content is parsed and saved through PopulateAuditReportFileDtls and
        ' SaveAuditReportDetails only while the selection still matches the assessee captured at
        ' the start.
        If BriteRexMain.intAssesseeNo = intAssesseeNumber Then
            objAuditReportFileDetails.PopulateAuditReportFileDtls(strAuditReportArray)
            objAuditReportFileDetails.SaveAuditReportDetails()
        End If

    End Sub

    Private Sub lblPlus_Click(sender As System.Object, e As System.EventArgs) Handles lblPlus.Click
        ' The click only sets blnPlusIncomeHead; nothing else on the form changes here.
        blnPlusIncomeHead = True

    End Sub

    Private Sub mnuUnhideAssesseeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnhideAssessee.Click
        frmAssesseeHide.Show()
        frmAssesseeHide.BringToFront()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' The label moves 10 pixels left on each tick. Once its right edge passes the form's left
        ' edge (Left less than minus Width), it is moved back to the form's Width and scrolls in
        ' again. For example, a 200-pixel label resets after Left drops below -200.
        lblUpdateMsg.Left = lblUpdateMsg.Left - 10
        If lblUpdateMsg.Left < 0 Then Timer2.Enabled = True
        If lblUpdateMsg.Left < -lblUpdateMsg.Width Then
            ' On wrap-around this handler turns Timer1 off, and the Timer3 handler below turns
            ' Timer2 off when it wraps.
            Timer1.Enabled = False
            lblUpdateMsg.Left = Width
        End If
        Refresh()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' This works like the Timer2 handler but moves Label1. Timer1 is enabled once Label1
        ' starts leaving the left edge.
        Label1.Left = Label1.Left - 10
        If Label1.Left < 0 Then Timer1.Enabled = True
        If Label1.Left < -Label1.Width Then
            Timer2.Enabled = False
            Label1.Left = Width
        End If
        Refresh()
    End Sub

    Private Sub PicPanSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPanSearch.Click
        ' blnPAN is set before Show so that frmUtility has the flag when it opens.
        frmUtility.blnPAN = True
        frmUtility.Show()
        frmUtility.BringToFront()
    End Sub

    Private Sub picDelete_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDelete.MouseHover
        ' Hovering over a toolbar picture paints the panel behind it with btnViolet's background
        ' image, and leaving clears it again. The same pairing runs for pnlT2 through pnlT11, one
        ' panel per picture.
        pnlT2.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub picDelete_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDelete.MouseLeave
        pnlT2.BackgroundImage = Nothing
    End Sub

    Private Sub PicLock_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLock.MouseHover
        pnlT3.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub PicLock_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicLock.MouseLeave
        pnlT3.BackgroundImage = Nothing
    End Sub

    Private Sub PicStofIncome_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicStofIncome.MouseHover
        pnlT4.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub PicStofIncome_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicStofIncome.MouseLeave
        pnlT4.BackgroundImage = Nothing
    End Sub

    Private Sub PicCalC_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicCalC.MouseHover
        pnlT5.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub PicCalC_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicCalC.MouseLeave
        pnlT5.BackgroundImage = Nothing
    End Sub

    Private Sub PicPai_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPai.MouseHover
        pnlT6.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub PicPai_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPai.MouseLeave
        pnlT6.BackgroundImage = Nothing
    End Sub

    Private Sub picAutoBackup_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAutoBackup.MouseHover
        pnlT7.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub picAutoBackup_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAutoBackup.MouseLeave
        pnlT7.BackgroundImage = Nothing
    End Sub

    Private Sub picAllicationSetting_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAllicationSetting.MouseHover
        pnlT8.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub picAllicationSetting_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picAllicationSetting.MouseLeave
        pnlT8.BackgroundImage = Nothing
    End Sub

    Private Sub picMark_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMark.MouseHover
        pnlT9.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub picMark_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMark.MouseLeave
        pnlT9.BackgroundImage = Nothing
    End Sub

    Private Sub picImportAssessee_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picImportAssessee.MouseHover
        pnlT10.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub picImportAssessee_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picImportAssessee.MouseLeave
        pnlT10.BackgroundImage = Nothing
    End Sub

    Private Sub picMaster_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMaster.MouseHover
        pnlT11.BackgroundImage = btnViolet.BackgroundImage

    End Sub

    Private Sub picMaster_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMaster.MouseLeave
        pnlT11.BackgroundImage = Nothing
    End Sub

    Private Sub btnOtherDetails_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtherDetails.MouseLeave
        ' Nothing happens on leave unless frmAbout is visible. In that case the button keeps the
        ' violet background, and the shared leave routine is also run.
        If frmAbout.Visible = True Then
            btnOtherDetails.BackgroundImage = btnViolet.BackgroundImage
            MouseLeaveEvent(sender)
        End If
    End Sub

    Private Sub btnBusiness_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
        ' Each of these button handlers forwards the sender to the shared MouseHoverEvent or
        ' MouseLeaveEvent, so one routine styles every button it is called for.
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCG_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCG_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnHP_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' The btnOK handlers have no Handles clause, so they run only if attached with AddHandler.
    ''' </summary>
    Private Sub btnOK_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOK_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnTaxDetails_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub picMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMark.Click
        frmCopySQLAssessee.Show()
        frmCopySQLAssessee.BringToFront()
    End Sub

    Private Sub picSaveAckO_Click(sender As System.Object, e As System.EventArgs) Handles picSaveAckO.Click
        ' A shared folder path is required. If it is empty, the settings form is shown and the
        ' method returns without opening a file dialog.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
            Exit Sub
        End If
        ' The text of Label19 serves as the state. "Save Ack (O)" copies a chosen PDF into the
        ' shared folder and switches the label to "Open Ack (O)"; after that, a click opens the
        ' stored file instead.
        If Label19.Text = "Save Ack (O)" Then
            Dim OrginalAckFile As New OpenFileDialog
            Dim strsourcepath, strDestinationPath As String
            Dim strFileName As String
            OrginalAckFile.Filter = "Orignal Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
            OrginalAckFile.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
            OrginalAckFile.Title = "Orignal Acknowledgement"
            If OrginalAckFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The e-Return Ack subfolder is created on first use, so File.Copy always has a
                ' target directory.
                If Not Directory.Exists(strSharedFolderPath & "\e-Return Ack") Then
                    Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack")
                End If
                strFileName = txtPANDOB.Text
                strsourcepath = OrginalAckFile.FileName
                ' The name is built from the assessee number, AY and file number. Trim runs before
                ' ".pdf" is appended, so an empty file number drops the trailing space. For
                ' example, 12, "2023-24" and "F7" give "12 2023-24 F7.pdf", and 12, "2023-24" and
                ' "" give "12 2023-24.pdf".
                strDestinationPath = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf"
                ' File.Copy without an overwrite argument throws if the destination already
                ' exists. The short wait runs only when the copy has not yet appeared.
                File.Copy(strsourcepath, strDestinationPath)
                If Not File.Exists(strDestinationPath) Then
                    Thread.Sleep(3000)
                End If
                Label19.ForeColor = Color.BlueViolet
                Label19.Text = "Open Ack (O)"
            End If
        ElseIf Label19.Text = "Open Ack (O)" Then
            ' Process.Start opens the PDF with the program Windows associates with the file type.
            ' The path must be built exactly as on save for the file to be found.
            Process.Start(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf")
        End If
    End Sub
    Private Sub picSaveAckR_Click(sender As System.Object, e As System.EventArgs) Handles picSaveAckR.Click
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
            Exit Sub
        End If
        ' Label20 holds the state for the revised acknowledgement. It works like Label19 for the
        ' original, but the stored file name ends in " Revised.pdf", so both can sit side by side
        ' for the same assessee, AY and file number.
        If Label20.Text = "Save Ack (R)" Then
            Dim strFileName, strsourcepath, strDestinationPath As String
            Dim RevisedAckFile As New OpenFileDialog
            RevisedAckFile.Filter = "Revised Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
            RevisedAckFile.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)
            RevisedAckFile.Title = "Orignal Acknowledgement"
            If RevisedAckFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                If Not Directory.Exists(strSharedFolderPath & "\e-Return Ack") Then
                    Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack")
                End If
                strFileName = txtPANDOB.Text
                strsourcepath = RevisedAckFile.FileName
                strDestinationPath = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf"
                File.Copy(strsourcepath, strDestinationPath)
                If Not File.Exists(strDestinationPath) Then
                    Thread.Sleep(3000)
                End If
                Label20.ForeColor = Color.BlueViolet
                Label20.Text = "Open Ack (R)"
            End If
        ElseIf Label20.Text = "Open Ack (R)" Then
            Process.Start(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf")
        End If
    End Sub

    Private Function CurrentAY(ByVal dtDate As Date) As String
        '------------------------------------------------
        'Purpose: Get Current AY
        'Input: Current date
        'Output: Current AY
        'Date - 04/11/2005
        '--------------------------------------------
        Dim AY As String
        Dim TPMonth As Integer
        Dim TPYear As String
        TPMonth = dtDate.Month
        TPYear = dtDate.Year

        ' The year runs from April to March. For 15 Feb 2024 the month is 2, so the result is
        ' "2023-24". For 10 Jul 2024 the month is 7, which gives 2024 followed by Val("24")+1,
        ' producing "2024-25".
        If TPMonth <= 3 Then
            AY = CStr((CDbl(TPYear) - 1).ToString + "-" + Strings.Right(TPYear, 2))
        ElseIf TPMonth >= 4 Then
            AY = TPYear.ToString + "-" + (Val(Strings.Right(TPYear, 2)) + 1).ToString
        End If
        Return AY
    End Function

    Private Function Check_LockAssessee() As Boolean
        '*********************************************************
        '* Purpose:  Open Form as read-only if form is locked
        '* Input:    intAssesseeNo and strAY
        '*           strComputerName - Machine Name
        '* Output:
        '*           True then the Assessee Information described below is
        '*                being updated on another machine. Wait a little while
        '*                and then try to open later.
        '*           False then Assessee Information can be updated on your machine.
        '* Date - 04/04/2006
        '**********************************************************
        Dim strResult As String
        ' When blnLockAssessee is set, the lock table is not touched at all; the form goes
        ' read-only and the method returns True.
        If blnLockAssessee Then
            LockAssesseeMsg()
            blnReadOnlyMode = True
            Return True
        End If
        ' All lock rows held by this computer are removed first. After that, any row found for
        ' this assessee and AY must belong to a different machine, and each computer holds at most
        ' one lock at a time.
        StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & Replace(strComputerName, "'", "''") & "' ;"
        Connect.RunSql(StrSql)

        ' Single quotes are doubled in every string value that is concatenated into the SQL, so
        ' names containing an apostrophe still form valid statements.
        StrSql = "Select ComputerName From ITAssesseeLocking Where AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY.ToString, "'", "''") + "';"
        strResult = Connect.GetSqlvalue(StrSql, Nothing).ToString
        ' A non-blank ComputerName means another machine holds the lock: a message names that
        ' computer and the form opens read-only.
        If strResult.Trim <> "" Then
            MsgBox("The Assessee information for '" & strAssesseeName.ToString & "' is being updated on the Computer '" & strResult.ToString & "' please try again later", MsgBoxStyle.Information)
            blnReadOnlyMode = True
            Return True
        Else
            ' With no existing lock, a row is inserted for this assessee, AY and computer, which
            ' claims the record until this computer's rows are deleted again.
            StrSql = "Insert into ITAssesseeLocking (AssesseeNo,AY,ComputerName)values (" & intAssesseeNo.ToString & ",'" & Replace(strAY.ToString, "'", "''") & "','" & Replace(strComputerName.ToString, "'", "''") & "')"
            Connect.RunSql(StrSql)
            blnReadOnlyMode = False
            Return False
        End If
    End Function

    Private Sub PicCalC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicCalC.Click
        ' Shell passes the address to explorer, which opens it in the default browser without
        ' waiting.
        Shell("explorer https://incometaxindia.gov.in/pages/tps/tax-tools.aspx")
    End Sub

    Private Sub ClearLockAssesseeLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLockAssesseeLogToolStripMenuItem.Click
        ' Every row is deleted for every computer, so any assessee locked elsewhere can then be
        ' opened for editing on any machine.
        StrSql = "Delete From ITAssesseeLocking"
        Connect.RunSql(StrSql)
    End Sub

    Private Sub BirthDayReminder()
        On Error GoTo L1
        'Check date
        Dim strBdate As String
        ' The pattern is the day and month of today, each padded to two digits, followed by a
        ' wildcard. On 5 March it becomes "05/03/%", which matches DOB text that starts with
        ' day/month.
        strBdate = DatePart(DateInterval.Day, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1).ToString("D2") & "/" & DatePart(DateInterval.Month, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1).ToString("D2")
        strBdate = strBdate & "/%"
        ' Only assessees whose status is 'Individual' are checked, and frmAssesseeHide is shown
        ' only when at least one birthday matches today.
        StrSql = "Select AssesseeName,PAN,DOB,PAMobileNo,RAMobile from AssesseeInfo where status='Individual' and DOB like '" & strBdate & "'"
        dtBday = Connect.GetTable(StrSql)
        If dtBday.Rows.Count > 0 Then
            frmAssesseeHide.Show()
            frmAssesseeHide.BringToFront()
        End If
        dtBday.Reset()
L0:     Exit Sub

' Any error is logged under this form and method name and reported, and control then resumes at
' L0, which exits.
L1:     LogError("frmAssesseeIndex - BirthDayReminder")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub mnuShowAssesseeLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowAssesseeLog.Click
        ' The report name is set on lblReport1 before Show, so frmReportAssesseeInfo has it when
        ' it opens.
        frmReportAssesseeInfo.lblReport1.Text = "TaxProLog"
        frmReportAssesseeInfo.Show()
        frmReportAssesseeInfo.BringToFront()
    End Sub
    Private Sub btn26AS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn26AS.Click
        Dim TLSBrowser As Boolean
        On Error GoTo L1
        Dim objWebBrowser As clsWebBrowser
        ' A non-empty result from CheckWebBrowser selects the clsWebBrowser route, which downloads
        ' 26AS in text form and skips the PAN, DOB and password checks.
        If CheckWebBrowser() <> "" Then
            TLSBrowser = True
        End If
        If TLSBrowser Then
            objWebBrowser = New clsWebBrowser
            objWebBrowser.Get26ASFile("Text")
        ElseIf txtPAN.Text <> "" And txtDOB.Text <> "  /  /" And txtEfiligpwd.Text <> "" Then
            frmUtility.bln26ASText = True
            frmUtility.Show()
        Else
            ShowErrorMessage("Check PAN /DOB and E-Filing Password is mandatory")
        End If

L0:     Exit Sub

L1:     LogError("frmAssesseeIndex - btn26AS_Click")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub ReturnShifted_Click(sender As System.Object, e As System.EventArgs) Handles ReturnShifted.Click
        ' The status item's text and back colour are copied to lblReturn before AssignReturnStatus
        ' is called. The same order is used by all four return-status items.
        lblReturn.Text = ReturnShifted.Text
        lblReturn.BackColor = ReturnShifted.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub ReturnAssesseeDied_Click(sender As System.Object, e As System.EventArgs) Handles ReturnAssesseeDied.Click
        lblReturn.Text = ReturnAssesseeDied.Text
        lblReturn.BackColor = ReturnAssesseeDied.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub ReturnNotInterested_Click(sender As System.Object, e As System.EventArgs) Handles ReturnNotInterested.Click
        lblReturn.Text = ReturnNotInterested.Text
        lblReturn.BackColor = ReturnNotInterested.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub ReturnYettoStarted_Click(sender As System.Object, e As System.EventArgs) Handles ReturnYettoStarted.Click
        lblReturn.Text = ReturnYettoStarted.Text
        lblReturn.BackColor = ReturnYettoStarted.BackColor
        AssignReturnStatus()
    End Sub
End Class
