' Automates the income tax e-filing portal for the selected assessee and backs the assessee index
' form's toolbar, menus, acknowledgement buttons and scrolling labels. ReturnFileDetails logs in
' through Chrome with the PAN and the stored e-filing password. It then scrapes the ITR status
' page and the filed audit-form list, and hands each page's text to clsReturnFileDetails to parse
' and save. Other handlers keep a per-computer lock row in ITAssesseeLocking, copy and open
' acknowledgement PDFs in the shared folder, and derive the assessment year from a date. Most of
' them read or set shared globals such as intAssesseeNo, strAY, strSharedFolderPath and StrSql.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.ServiceProcess
Imports BriteRexMain
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports Newtonsoft.Json
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one full portal session: login, ITR status scrape and save, then filed-forms search and
    ''' audit report scrape and save. Each wait loop calls DoEvents, so the form stays live. Any
    ''' wait ends the method early when the driver reports closed or returns an empty URL.
    ''' </summary>
    Public Sub ReturnFileDetails()
        Dim lngAssesseeNO As Long
        ' Captured once at the start. Both saves compare it against the global intAssesseeNo, so
        ' data scraped for one assessee is not saved under another the user selected while
        ' DoEvents let the UI run.
        lngAssesseeNO = BriteRexMain.intAssesseeNo
        Dim driver As DriverforAutomation

        driver = New DriverforAutomation("Chrome")

        driver.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")

        ' The pause lets the login page start loading before the element wait begins.
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(400)

        ' Passes 30 as the wait limit for the PAN/Aadhaar field before clicking and typing into
        ' it.
        driver.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        driver.ClickById("panAdhaarUserId")
        ' The PAN comes from this form's txtPAN. The button click that follows moves the portal to
        ' its password step.
        driver.PerformsendKeysById("panAdhaarUserId", txtPAN.Text)
        driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")


        ' Polls until the URL contains "password", the sign that the PAN step was accepted.
        Do
            If driver.DriverClose Then Exit Sub
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()

        Loop Until driver.Url().Contains("password")

        driver.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        ' Assumes dtAssessee holds at least one row. Its eFilePwd column supplies the password
        ' typed after the checkbox is ticked.
        driver.PerformsendKeysById("loginPasswordField", BriteRexMain.dtAssessee.Rows(0).Item("eFilePwd").ToString())
        System.Threading.Thread.Sleep(1500)


        ' Submits the password by sending Enter to the field rather than clicking a login button.
        driver.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)


        ' Handles each interstitial on the way to the dashboard. It dismisses the "session is
        ' currently active" popup with its second button and clicks through the welcome screen. It
        ' gives up on an invalid or empty password or an unauthenticated response.
        Do Until driver.Url().Contains("dashboard")


            If driver.GetContent("body").ToString.Contains("session is currently active") Then
                driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")


            End If

            If driver.Url.Contains("welcomeScreen") Then
                driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If


            If driver.GetContent("body").ToString.Contains("Invalid Password") OrElse driver.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString.Contains("Error : Request is not authenticated") Then
                Exit Sub
            End If
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' The dashboard URL can appear before its content does, so this waits while the page body
        ' still shows "Loading".
        While (driver.GetContent("body").ToString.Contains("Loading"))
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If driver.DriverClose Then Exit Sub
        End While


        System.Threading.Thread.Sleep(100)
        ' Scrolls to the top so the navbar menu items targeted by the absolute XPaths are in view.
        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

        System.Threading.Thread.Sleep(100)
        driver.ClickByXpath("//*[@id='e-File']/span")
        driver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(100)
        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        System.Threading.Thread.Sleep(200)
        ' The last menu choice depends on the assessee status. A status containing "Company" picks
        ' the third entry. "AOP(Trust)" and every other status pick the second.
        If BriteRexMain.dtAssessee.Rows(0).Item("status").ToString.Contains("Company") Then
            driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
        ElseIf BriteRexMain.dtAssessee.Rows(0).Item("status").ToString.Contains("AOP(Trust)") Then
            driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        Else
            driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        End If

        System.Windows.Forms.Application.DoEvents()

        ' Waits for the ITR status route and then for its loading text to clear before touching
        ' the filter.
        Do
            If driver.DriverClose Then Exit Sub
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()

        Loop Until driver.Url().Contains("itrStatus")

        While (driver.GetContent("body").ToString.Contains("Loading"))
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If driver.DriverClose Then Exit Sub
        End While

        System.Threading.Thread.Sleep(700)
        System.Threading.Thread.Sleep(700)

        ' Opens the status filter dropdown and picks its third option. The longer pauses give the
        ' Angular material select time to render its overlay.
        driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select/div/div[2]/div/svg")

        System.Threading.Thread.Sleep(700)

        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[3]/span")

        ' Clicks the search button through a relative XPath and then an absolute one.
        driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[7]/div[2]/button")

        driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[7]/div[2]/button")

        System.Threading.Thread.Sleep(800)

        Dim strContentItrStatus As String


        ' The whole dashboard subtree comes back as one string. clsReturnFileDetails parses that
        ' string, not this method.
        strContentItrStatus = driver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")


        'Return Contents

        If BriteRexMain.intAssesseeNo = lngAssesseeNO Then
            Dim objReturnFileDetails As New clsReturnFileDetails
            objReturnFileDetails.PopulateReturnFileDtls(strContentItrStatus)
            objReturnFileDetails.SaveReturnDetails()
        End If


        System.Threading.Thread.Sleep(1000)


        ' Returns to the top and goes back through the e-File menu, this time to the filed forms
        ' view.
        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

        System.Threading.Thread.Sleep(700)

        driver.ClickByXpath("//*[@id='e-File']/span")

        driver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")

        System.Threading.Thread.Sleep(500)

        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")

        System.Threading.Thread.Sleep(500)

        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")

        System.Threading.Thread.Sleep(500)

        driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")


        ' This wait checks only DriverClose and does not call DoEvents, so the form is not pumped
        ' until the URL contains "viewFiledForms".
        Do
            If driver.DriverClose Then Exit Sub

        Loop Until driver.Url().Contains("viewFiledForms")

        While (driver.GetContent("body").ToString.Contains("Loading"))
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If driver.DriverClose Then Exit Sub
        End While

        System.Threading.Thread.Sleep(1000)

        ' Tries audit form names in order: 3CA, 3CB, 10B, 29B, 10BB, 29C, 3CEB. The first name
        ' that returns results jumps to L1. On no match, the typed name is erased with one
        ' backspace per character before the next name is typed.
        driver.PerformsendKeysById("searchFiledForm", "3CA")
        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
        Else
            ' Re-checks the result and jumps to L1 when the search found something.
            If Not driver.nomatchfound() Then GoTo L1

        End If

        driver.PerformsendKeysById("searchFiledForm", "3CB")

        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
        Else
            If Not driver.nomatchfound() Then GoTo L1

        End If

        driver.PerformsendKeysById("searchFiledForm", "10B")

        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
        Else
            If Not driver.nomatchfound() Then GoTo L1

        End If

        driver.PerformsendKeysById("searchFiledForm", "29B")

        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
        Else
            If Not driver.nomatchfound() Then GoTo L1

        End If

        ' "10BB" has four characters, so this branch sends four backspaces instead of three.
        driver.PerformsendKeysById("searchFiledForm", "10BB")

        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
        Else
            If Not driver.nomatchfound() Then GoTo L1

        End If

        driver.PerformsendKeysById("searchFiledForm", "29C")

        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
            driver.BackspaceKeyFire("searchFiledForm")
        Else
            If Not driver.nomatchfound() Then GoTo L1

        End If

        ' 3CEB is the last name in the chain. No match here ends the method without reading or
        ' saving any audit report data.
        driver.PerformsendKeysById("searchFiledForm", "3CEB")

        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            Exit Sub
        Else
            If Not driver.nomatchfound() Then
                GoTo L1

            End If

        End If
        driver.PerformsendKeysById("searchFiledForm", "10BD")
        driver.EnterKeyFire("searchFiledForm")
        If driver.nomatchfound() Then
            Exit Sub
        Else
            If Not driver.nomatchfound() Then GoTo L1

        End If


        System.Threading.Thread.Sleep(500)


' Reached only after a form search matched. Opens the matched form's card and waits for its
' loading text to clear.
L1:

        System.Threading.Thread.Sleep(1500)
        driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div[1]/mat-card/mat-card-content/div[3]/div[2]")

        While (driver.GetContent("body").ToString.Contains("Loading"))
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If driver.DriverClose Then Exit Sub
        End While
        System.Threading.Thread.Sleep(300)
        ' Scrolls down 1500 pixels to bring the paginator into view, then sets its page size to
        ' the fourth option so more filed entries show.
        driver.PerformScript("window.scrollBy(0,1500)")


        System.Threading.Thread.Sleep(100)
        driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/div[2]/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div/mat-select/div")

        System.Threading.Thread.Sleep(300)

        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")

        System.Threading.Thread.Sleep(300)

        driver.ClickByXpath("//*[@id='marginBottom24']/mat-card-content/div[3]/div[2]/span")



        System.Threading.Thread.Sleep(300)
        Dim strContentAuditReport As String


        ' Captures the filed-forms dashboard as text, the same way the ITR status page was read.
        strContentAuditReport = driver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")

        ' The browser is released before parsing, so the save below does not depend on the driver.
        driver.DisposeForDriver

        Dim objReturnFileDetails1 As New clsReturnFileDetails
        ' Same assessee guard as the ITR status save. Here the audit-report parse and save run on
        ' a fresh clsReturnFileDetails.
        If BriteRexMain.intAssesseeNo = lngAssesseeNO Then
            objReturnFileDetails1.PopulateAuditReportFileDtls(strContentAuditReport)
            objReturnFileDetails1.SaveAuditReportDetails()
        End If


    End Sub


#Region " Plus Sign Button "
    ''' <summary>
    ''' Only raises the shared blnPlusIncomeHead flag for other code to read.
    ''' </summary>
    Private Sub lblPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPlus.Click
        blnPlusIncomeHead = True
    End Sub

#End Region

#Region " Unhide Assessee Hided Assessee Menu"
    ''' <summary>
    ''' The flag is true only while Show runs. A first Show raises Load inside that call, so
    ''' frmAssesseeHide sees the flag during loading; afterwards it is false again.
    ''' </summary>
    Private Sub mnuUnhideAssesseeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnhideAssessee.Click
        blnmnuUnhideAssessee = True
        frmAssesseeHide.Show()
        frmAssesseeHide.BringToFront()
        blnmnuUnhideAssessee = False
    End Sub
#End Region


    ''' <summary>
    ''' Marquee for lblUpdateMsg: each tick moves it 10 pixels left. For a label 200 wide, once Left
    ''' drops below -200 (for example to -210), Timer1 is disabled and the label restarts at the
    ''' form's right edge.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        lblUpdateMsg.Left = lblUpdateMsg.Left - 10
        If lblUpdateMsg.Left < 0 Then
            Timer2.Enabled = True
        End If
        If lblUpdateMsg.Left < 0 - lblUpdateMsg.Width Then
            Timer1.Enabled = False
            lblUpdateMsg.Left = (Me.Width)
        End If
        ' Refresh forces a repaint so each 10-pixel step shows immediately.
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Same marquee for Label1. Once it passes the left edge, Timer1 is enabled; once fully
    ''' off-screen, Timer2 is disabled and the label restarts at the form's width.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Label1.Left = Label1.Left - 10
        If Label1.Left < 0 Then
            Timer1.Enabled = True
        End If
        If Label1.Left < 0 - Label1.Width Then
            Timer2.Enabled = False
            Label1.Left = (Me.Width)
        End If
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Runs the "Prefil" quick link in Chrome with this form's PAN and the password from
    ''' frmAssesseeDetails. It then calls fswPrefill_Created directly with no sender or args to
    ''' import the result. Any exception is caught and discarded, so the success message shows only
    ''' when both calls finish.
    ''' </summary>
    Private Sub PicPanSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPanSearch.Click
        Dim objQuickLinkUtility As New QuickLinkUtility
        Try
            objQuickLinkUtility.Quicklinks("Prefil", "Chrome", txtPAN.Text, frmAssesseeDetails.txtEFilingPWD.Text)
            objQuickLinkUtility.fswPrefill_Created(Nothing, Nothing)
            ShowMessage("Prefil file Data Imported Successful... ")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each picture-box hover pair lights its matching pnlT panel with btnViolet's background image
    ''' and clears it again on leave.
    ''' </summary>
    Private Sub picDelete_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDelete.MouseHover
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

    ''' <summary>
    ''' Restores the violet background and leave styling only while frmAbout is visible. Otherwise,
    ''' leaving the button changes nothing.
    ''' </summary>
    Private Sub btnOtherDetails_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOtherDetails.MouseLeave
        If frmAbout.Visible Then
            btnOtherDetails.BackgroundImage = btnViolet.BackgroundImage
            MouseLeaveEvent(sender)
        End If
    End Sub

    ''' <summary>
    ''' The section buttons share MouseHoverEvent and MouseLeaveEvent, passing themselves as sender
    ''' so one routine styles whichever button raised the event.
    ''' </summary>
    Private Sub btnBusiness_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.MouseHover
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

    ''' <summary>
    ''' Opens frmCopySQLAssessee as a non-modal window and brings it to the front.
    ''' </summary>
    Private Sub picMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMark.Click
        frmCopySQLAssessee.Show()
        frmCopySQLAssessee.BringToFront()
    End Sub

    ''' <summary>
    ''' Label19's text acts as the button's state: "Save Ack (O)" copies a chosen PDF into the
    ''' shared folder, and "Open Ack (O)" opens the saved copy. Assessee 15, AY "2013-14" and file
    ''' number 7 give "15 2013-14 7.pdf" under "e-Return Ack". With an empty file number, Trim drops
    ''' the trailing space, giving "15 2013-14.pdf".
    ''' </summary>
    Private Sub picSaveAckO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSaveAckO.Click
        ' Without a shared folder path, there is nowhere to store the file, so the settings form
        ' is brought up instead.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
            Exit Sub
        End If
        If Label19.Text = "Save Ack (O)" Then
            Dim OFD As New OpenFileDialog
            Dim strSourceFile As String
            Dim strDestinationFile As String

            Dim strNewPAN As String

            OFD.Filter = "Orignal Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
            OFD.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            OFD.Title = "Orignal Acknowledgement"
            If OFD.ShowDialog = DialogResult.OK Then
                If Directory.Exists(strSharedFolderPath & "\e-Return Ack") = False Then Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack")
                strNewPAN = Me.txtPANDOB.Text
                strSourceFile = OFD.FileName
                strDestinationFile = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf"
                ' File.Copy without an overwrite argument throws if the destination already
                ' exists. If the copy is not visible yet, the code waits three seconds before
                ' flipping the label.
                System.IO.File.Copy(strSourceFile, strDestinationFile)
                If File.Exists(strDestinationFile) = False Then
                    System.Threading.Thread.Sleep(3000)
                End If
                Label19.ForeColor = System.Drawing.Color.BlueViolet
                Label19.Text = "Open Ack (O)"
            End If
        ElseIf Label19.Text = "Open Ack (O)" Then
            ' Process.Start on a file path opens it with the shell's default handler for PDF
            ' files.
            Process.Start(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf")
        End If
    End Sub

    ''' <summary>
    ''' Same save-then-open cycle as the original acknowledgement, driven by Label20's text. The
    ''' stored name ends in " Revised.pdf", so it never collides with the original's file.
    ''' </summary>
    Private Sub picSaveAckR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSaveAckR.Click
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
            Exit Sub
        End If
        If Label20.Text = "Save Ack (R)" Then
            Dim OFD As New OpenFileDialog
            Dim strSourceFile As String
            Dim strDestinationFile As String

            Dim strNewPAN As String

            OFD.Filter = "Revised Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
            OFD.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            OFD.Title = "Orignal Acknowledgement"
            If OFD.ShowDialog = DialogResult.OK Then
                If Directory.Exists(strSharedFolderPath & "\e-Return Ack") = False Then Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack")
                strNewPAN = Me.txtPANDOB.Text
                strSourceFile = OFD.FileName
                strDestinationFile = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf"
                System.IO.File.Copy(strSourceFile, strDestinationFile)
                If File.Exists(strDestinationFile) = False Then
                    System.Threading.Thread.Sleep(3000)
                End If
                Label20.ForeColor = System.Drawing.Color.BlueViolet
                Label20.Text = "Open Ack (R)"
            End If
        ElseIf Label20.Text = "Open Ack (R)" Then
            Process.Start(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf")
        End If


    End Sub
    ''' <summary>
    ''' Maps a date to an assessment-year label of the form "YYYY-YY". April 2013 takes the second
    ''' branch: "2013" and "13" plus one give "2013-14". February 2012 takes the first branch: 2011
    ''' and "12" give "2011-12".
    ''' </summary>
    Private Function CurrentAY(ByVal dtDate As Date) As String
        'For ex: Current AY will be - Oct 2011 - March 2012 will be 2011-12 .
        'For ex: Current AY will April 2013 - Sep 2013 will be 2013-14 .
        Dim intMonth As Integer
        Dim strYear As String
        intMonth = dtDate.Month
        strYear = dtDate.Year
        If intMonth <= 3 Then
            Return (CDbl(strYear) - 1).ToString & "-" & Strings.Right(strYear, 2)
        ElseIf intMonth >= 4 Then
            Return strYear.ToString & "-" & (Val(Strings.Right(strYear, 2)) + 1).ToString
        End If
    End Function
    ''' <summary>
    ''' Returns True when the assessee must open read-only, and sets blnReadOnlyMode to match.
    ''' Callers treat False as holding the lock.
    ''' </summary>
    Private Function Check_LockAssessee() As Boolean
        If blnLockAssessee Then
            LockAssesseeMSg()
            Check_LockAssessee = True
            blnReadOnlyMode = True
            Exit Function
        Else
            ' Clears every lock this computer holds first, so one computer holds at most one
            ' assessee/AY lock at a time. Any row found next must belong to another computer.
            StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & strComputerName & "' ;"
            RunSql(StrSql)
            StrSql = "Select ComputerName From ITAssesseeLocking Where AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "';"
            Dim strComputerN As String
            strComputerN = GetSqlvalue(StrSql, Nothing).ToString()
            ' A non-blank computer name means another machine holds this assessee and AY, so the
            ' user is told which machine and the form goes read-only.
            If strComputerN.Trim <> "" Then
                MsgBox("The Assessee information for '" & strAssesseeName.ToString & "' is being updated on the Computer '" & strComputerN.ToString & "' please try again later", MsgBoxStyle.Information)
                Check_LockAssessee = True
                blnReadOnlyMode = True
                Exit Function
            Else
                ' No other holder exists, so this computer records its own lock for the current
                ' assessee and assessment year.
                StrSql = "Insert into ITAssesseeLocking (AssesseeNo,AY,ComputerName)" &
                    "values (" & intAssesseeNo.ToString & ",'" & strAY.ToString & "','" & strComputerName.ToString & "')"
                RunSql(StrSql)
                Check_LockAssessee = False
                blnReadOnlyMode = False
            End If
        End If
    End Function

    Private Sub PicCalC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicCalC.Click
        ' Opens the tax tools page through explorer with a minimized, focused window instead of an
        ' embedded browser.
        Shell("explorer https://incometaxindia.gov.in/pages/tps/tax-tools.aspx", AppWinStyle.MinimizedFocus)
    End Sub

    ''' <summary>
    ''' Deletes every lock row for all computers, not just this one, so any assessee can be locked
    ''' again afresh.
    ''' </summary>
    Private Sub ClearLockAssesseeLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearLockAssesseeLogToolStripMenuItem.Click
        StrSql = "Delete From ITAssesseeLocking"
        RunSql(StrSql)
    End Sub
    ''' <summary>
    ''' Builds a "dd/MM/%" pattern from today, for example "05/03/%" on 5 March. It matches
    ''' individuals whose DOB text begins with that day and month. When any match, frmAssesseeHide
    ''' is shown modally while dtBday is filled, and dtBday is reset after the dialog closes.
    ''' </summary>
    Private Sub BirthDayReminder()
        Dim strDate As String
        On Error GoTo L1
        strDate = DatePart(DateInterval.Day, Today).ToString("D2") & "/" & DatePart(DateInterval.Month, Today).ToString("D2")
        strDate = strDate & "/%"
        StrSql = "Select AssesseeName,PAN,DOB,PAMobileNo,RAMobile from AssesseeInfo where status='Individual' and DOB like '" & strDate & "'"
        dtBday = GetTable(StrSql)
        If dtBday.Rows.Count > 0 Then
            Dim x As New frmAssesseeHide
            x.ShowDialog()
            x.BringToFront()
        End If
        dtBday.Reset()
' L0 is the single exit point; the error handler resumes here after logging and reporting.
L0:
        Exit Sub
L1:
        LogError("frmAssesseeIndex - BirthDayReminder")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' The label text is set before Show, so it is in place when the report form loads and chooses
    ''' what to display.
    ''' </summary>
    Private Sub mnuShowAssesseeLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowAssesseeLog.Click
        frmReportAssesseeInfo.lblReport1.Text = "TaxProLog"
        frmReportAssesseeInfo.Show()
        frmReportAssesseeInfo.BringToFront()
    End Sub
#Region " Button 26AS "
    ''' <summary>
    ''' When CheckWebBrowser returns any non-empty value, the 26AS text file is fetched through
    ''' clsWebBrowser. Otherwise frmUtility is used, which requires PAN, a filled DOB and the
    ''' e-filing password.
    ''' </summary>
    Private Sub btn26AS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn26AS.Click

        On Error GoTo L1
        Dim blnOpensite As Boolean
        If CheckWebBrowser() <> "" Then blnOpensite = True


        If blnOpensite = True Then
            Dim z As New clsWebBrowser
            z.Get26ASFile("Text")
        Else

            ' "  /  /" is the DOB box's text when only its mask is showing, so it counts as empty.
            If Me.txtPAN.Text <> "" And Me.txtDOB.Text <> "  /  /" And Me.txtEfiligpwd.Text <> "" Then
                ' The flag is set before Show so frmUtility knows a 26AS text download was
                ' requested when it opens.
                frmUtility.bln26ASText = True
                frmUtility.Show()
            Else
                ShowErrorMessage("Check PAN /DOB and E-Filing Password is mandatory")
            End If
        End If
L0:
        Exit Sub
L1:
        LogError("frmAssesseeIndex - btn26AS_Click")
        ReportErrors()
        Resume L0
    End Sub
#End Region
End Class
