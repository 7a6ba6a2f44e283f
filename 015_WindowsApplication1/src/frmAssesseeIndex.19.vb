' Handlers on the assessee index form that cover browser automation against the e-filing portal,
' deletion of saved acknowledgement PDFs, opening other forms, owner-drawn list rendering and
' database clean-up. SaveITRUAck empties the Download folder under the startup path, drives a
' browser through login and the return-status page, and passes the scraped dashboard text to
' clsReturnFileDetails before refreshing the return grid. The PDF delete handlers build the same
' path from the shared folder, the current assessee number, strAY and the file number, and differ
' only in suffix. The maintenance menus run SQL on Bank, SchBBank, ReturnInfo and ReturnInfo25,
' choosing MySQL or SQL Server syntax by blnIsMySql where both are given. Most handlers read
' shared module state such as intAssesseeNo, strAY and dtAssessee, which must already describe the
' selected assessee.
Imports BriteRex.API21
Imports System.IO
Imports System.ComponentModel
Imports WindowsApplication1.BriteRexMain

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Logs in with the PAN and eFilePwd from the first row of dtAssessee and opens the
    ''' return-status view. It then looks for the card whose title matches cboAY and whose type
    ''' reads Updated Return, clicks that card's button, scrapes the dashboard and saves the parsed
    ''' return details. Each Exit Sub, taken on a closed driver or a recognised portal message,
    ''' leaves the browser open and skips the save.
    ''' </summary>
    Private Sub SaveITRUAck()
        ' PDFs left in Download or any of its subfolders from an earlier run are removed before
        ' the browser is set to download into the same folder.
        If IO.Directory.Exists(Application.StartupPath & "\Download") Then
            For Each RequestnoFiles As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Download", FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(RequestnoFiles)
            Next
        End If

        Dim intOldAssesseeNo As Integer = BriteRexMain.intAssesseeNo
        Dim m_Driver As DriverforAutomation

        Dim strBrowser As String = "Chrome"
        ' The browser name comes from the DefaultWebBrowser row of the first application-setting
        ' table. A missing row gives Chrome, and any unrecognised value falls to IE. Every choice
        ' downloads into the Download folder, passed with a trailing backslash.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString
            Select Case strBrowser
                Case "Chrome"
                    m_Driver = New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")
                Case "FireFox"
                    m_Driver = New DriverforAutomation("FireFox", Application.StartupPath & "\Download\")
                Case "Edge"
                    m_Driver = New DriverforAutomation("Edge", Application.StartupPath & "\Download\")
                Case Else
                    m_Driver = New DriverforAutomation("IE", Application.StartupPath & "\Download\")
            End Select
        Else
            m_Driver = New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")
        End If

        Dim urlString As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        m_Driver.Navigate(urlString)

        ' Pumping messages and a short sleep give the page time to start loading before waiting
        ' for the user-ID field, with 30 passed as the limit to WaitForElementById.
        Application.DoEvents()
        System.Threading.Thread.Sleep(400)

        m_Driver.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        m_Driver.ClickById("panAdhaarUserId")
        m_Driver.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0).Item("PAN").ToString())
        m_Driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' After the PAN is submitted, a URL without "password" means the portal stayed on the
        ' first step. The body text is then checked for each listed account condition, and the
        ' method stops on any of them; otherwise it goes on to the password step.
        If m_Driver.Url.Contains("password") = False Then
            If m_Driver.DriverClose = True Then Exit Sub
            If m_Driver.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
            If m_Driver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then Exit Sub
            If m_Driver.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
            If m_Driver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
            Application.DoEvents()
        End If

        ' The checkbox is clicked before the password is typed. The password is then submitted
        ' twice, once by Enter in the field and once by the login button, with sleeps spacing out
        ' each step.
        m_Driver.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        m_Driver.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString())
        System.Threading.Thread.Sleep(1500)
        m_Driver.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        m_Driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
        System.Threading.Thread.Sleep(500)
        ' Polls until the URL contains "dashboard". On each pass it stops on a closed driver or an
        ' Invalid Password message, dismisses the active-session popup by its second button, and
        ' skips past the welcome screen. The loop ends only when the dashboard appears or one of
        ' the two exits is taken.
        While m_Driver.Url.Contains("dashboard") = False
            If m_Driver.DriverClose = True Then Exit Sub
            If m_Driver.GetContent("body").ToString.Contains("Invalid Password") Then Exit Sub
            If m_Driver.GetContent("body").ToString().Contains("session is currently active") Then
                m_Driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If m_Driver.Url.Contains("welcomeScreen") Then
                m_Driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            Application.DoEvents()
        End While
        ' Waits while the body shows "Loading". The scroll to top is then done by script on both
        ' body and documentElement, so it applies whichever of them is the scrolling element.
        While m_Driver.GetContent("body").ToString.Contains("Loading")
            Application.DoEvents()
            If m_Driver.DriverClose = True Then Exit Sub
        End While
        System.Threading.Thread.Sleep(100)
        m_Driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(300)
        ' Opens the e-File menu and its status entry. The sub-item clicked depends on whether the
        ' body text contains "Company", which moves the target from the second span to the third.
        m_Driver.ClickByXpath("//*[@id='e-File']/span")
        m_Driver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(300)
        m_Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        System.Threading.Thread.Sleep(300)
        If m_Driver.GetContent("body").ToString.Contains("Company") Then
            m_Driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
        Else
            m_Driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        End If

        Application.DoEvents()
        ' Waits for the itrStatus URL to load, then for the "Loading" text to clear, and scrolls
        ' to top again before the filter is used.
        While m_Driver.Url.Contains("itrStatus") = False
            Application.DoEvents()
        End While

        While m_Driver.GetContent("body").ToString.Contains("Loading")
            Application.DoEvents()
            If m_Driver.DriverClose = True Then Exit Sub
        End While
        m_Driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(500)

        ' Opens the filter dropdown and picks its fourth option before the card search begins.
        m_Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select")
        System.Threading.Thread.Sleep(400)
        m_Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
        System.Threading.Thread.Sleep(500)
        ' Points the fswITRUAck watcher at the same Download folder the driver was given, before
        ' any acknowledgement button is clicked.
        fswITRUAck.Path = Application.StartupPath & "\Download"
        Dim strtextcount As String
        Dim intJcnt As Integer = 1
        ' Checks at most 8 cards, section div[1] to div[8]. A card matches only when its title
        ' equals "A.Y. " plus cboAY.Text exactly (for cboAY.Text 2024-25 the title must be "A.Y.
        ' 2024-25") and its type label equals "Updated Return". Only the first match's button is
        ' clicked. If no card matches, nothing is clicked and the scrape below still runs.
        Do
            System.Threading.Thread.Sleep(300)
            strtextcount = m_Driver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & intJcnt.ToString() & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
            If strtextcount = "A.Y. " & cboAY.Text Then
                System.Threading.Thread.Sleep(300)
                strtextcount = m_Driver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & intJcnt.ToString() & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                If strtextcount = "Updated Return" Then
                    System.Threading.Thread.Sleep(300)
                    m_Driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & intJcnt.ToString() & "]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                    While m_Driver.GetContent("body").ToString.Contains("Loading")
                        If m_Driver.DriverClose = True Then Exit Sub
                        Application.DoEvents()
                    End While
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(500)
                    Exit Do
                End If
            End If
            intJcnt = intJcnt + 1
        Loop While intJcnt <= 8
        ' The whole dashboard text is read before the driver is disposed; it is the only input
        ' passed to PopulateReturnFileDtls.
        Dim strInner As String = m_Driver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        m_Driver.DisposeForDriver()

        Dim objITRet As New clsReturnFileDetails
        objITRet.PopulateReturnFileDtls(strInner)
        objITRet.SaveReturnDetails()
        ' Calls the return-details grid's change handler directly, with Nothing for sender and
        ' arguments, after the details are saved.
        sprReturnDetails_Change(Nothing, Nothing)
        System.Threading.Thread.Sleep(500)
        m_Driver.ClickByXpath("//*[@id='cdk-overlay-16']/div/div/div/button[3]")
        m_Driver.QuitForDriver()
    End Sub
    Private Sub picdeleteAckR_Click(sender As Object, e As EventArgs) Handles picdeleteAckR.Click
        If ShowDialogMSG("Are you sure want to delete Acknowledgement file ") <> DialogResult.Yes Then Exit Sub
        ' The path is "<shared folder>\e-Return Ack\<AssesseeNo> <strAY> <FileNo>" plus "
        ' Revised.pdf". Trim applies only to the part before the suffix, so an empty file number
        ' leaves no trailing space before " Revised.pdf". File.Delete does not fail when the file
        ' is absent.
        File.Delete(Trim(strSharedFolderPath & "\e-Return Ack\" & BriteRexMain.intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " Revised.pdf")
        ' Restores the label's text and black colour to the Save Ack (R) state once the file is
        ' deleted.
        Label20.ForeColor = Color.Black
        Label20.Text = "Save Ack (R)"
    End Sub
    Private Sub DeleteAssesseeToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DeleteAssesseeToolStripMenuItem1.Click
        frmDeleteAssessee.Show()
        frmDeleteAssessee.BringToFront()
    End Sub

    Private Sub LinkLabel5_LinkClicked_2(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    ''' <summary>
    ''' Does nothing when Check_LockAssessee returns True. Warns when no assessee is selected
    ''' (intAssesseeNo zero or below). Otherwise it shows the deduction form and hides this form.
    ''' </summary>
    Private Sub PicDeduction_Click(sender As Object, e As EventArgs) Handles PicDeduction.Click
        If Check_LockAssessee() = True Then
            Exit Sub
        End If
        If intAssesseeNo <= 0 Then
            ShowMessage("Please Select Assessee from list after that click")
            Exit Sub
        End If
        frmDeduction.Show()
        frmDeduction.BringToFront()
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' The hover highlight reuses pnlViolet's background image, and MouseLeave clears it back to
    ''' Nothing.
    ''' </summary>
    Private Sub PicDeduction_MouseHover(sender As Object, e As EventArgs) Handles PicDeduction.MouseHover
        pnlded.BackgroundImage = pnlViolet.BackgroundImage
    End Sub

    Private Sub PicDeduction_MouseLeave(sender As Object, e As EventArgs) Handles PicDeduction.MouseLeave
        pnlded.BackgroundImage = Nothing
    End Sub
    Private Sub lblUDInDtls_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUDInDtls.LinkClicked
        frmUDIN.Show()
        frmUDIN.BringToFront()
    End Sub
    Private Sub lblReconciliation_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblReconciliation.LinkClicked
        frm26ASTDSReconcilation.Show()
        frm26ASTDSReconcilation.BringToFront()
    End Sub
    Private Sub LinkUpdateChrome_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkUpdateChrome.LinkClicked
        ' Opens Chrome's own About page in a driven browser; this is the page where Chrome checks
        ' for and applies its updates.
        Dim objDriver As New DriverforAutomation("Chrome")
        objDriver.Navigate("chrome://settings/help")

    End Sub

    Private Sub lblTaxTutorial_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblTaxTutorial.LinkClicked
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/pages/tutorials.aspx")
    End Sub

    Private Sub lblTaxCalender_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Uses the first four characters of strAY as the year parameter, so 2024-25 gives 2024.
        ' Substring throws if strAY is shorter than four characters. This handler has no Handles
        ' clause.
        Dim strYear As String = strAY.Substring(0, 4)
        Dim urlString As String = "https://incometaxindia.gov.in/Pages/yearly-deadlines-details.aspx?yfmv=" & strYear
        Dim objDriver As New DriverforAutomation("Chrome")
        objDriver.Navigate(urlString)
    End Sub
    Private Sub lblForm16_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblForm16.LinkClicked
        frmForm16.Show()
        frmForm16.BringToFront()
    End Sub
    Private Sub linkDueDateReminder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkDueDateReminder.LinkClicked
        frmDueDateReminder.Show()
        frmDueDateReminder.BringToFront()
    End Sub
    Private Sub LinkTaxProUserGuide_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkTaxProUserGuide.LinkClicked
        System.Diagnostics.Process.Start("https://help.example/userguide")
    End Sub
    Private Sub LinkPaymentDetails_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkPaymentDetails.LinkClicked
        ' With On Error Resume Next, a failed registry read does not stop the renewal form from
        ' opening.
        On Error Resume Next
        Dim strPasswordDate As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\TaxPro Forms", "TPW", ""))

        frmRenewalDetailsNew.Show()
        frmRenewalDetailsNew.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub linkForm10IE10IF_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkForm10IE10IF.LinkClicked
        frm10IEReport.Show()
        frm10IEReport.BringToFront()
    End Sub
    Private Sub ProcessedWithDemandDue_Click(sender As Object, e As EventArgs) Handles ProcessedWithDemandDue.Click
        ' Both processed-status items copy ReturnFinalised's text and colour into lblReturn before
        ' AssignReturnStatus runs, so both choices display the same finalised status.
        lblReturn.Text = ReturnFinalised.Text
        lblReturn.BackColor = ReturnFinalised.BackColor
        AssignReturnStatus()
    End Sub
    Private Sub ProcessedWithRefundDue_Click(sender As Object, e As EventArgs) Handles ProcessedWithRefundDue.Click
        lblReturn.Text = ReturnFinalised.Text
        lblReturn.BackColor = ReturnFinalised.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub lblscrolltext_MouseLeave(sender As Object, e As EventArgs) Handles lblscrolltext.MouseLeave
        ' Scrolling pauses while the mouse is over the text and resumes when it leaves.
        Timerscroll.Start()
    End Sub

    Private Sub lblscrolltext_MouseEnter(sender As Object, e As EventArgs) Handles lblscrolltext.MouseEnter
        Timerscroll.Stop()

    End Sub

    Private Sub Timerscroll_Tick(sender As Object, e As EventArgs) Handles Timerscroll.Tick
        ' Moves the label one pixel left per tick. Once its position drops below minus its width,
        ' meaning it has fully left the view, the position resets to the form's Width. For a
        ' 200-pixel label the reset happens at -201. Left is assigned before the check, so the
        ' jump shows on the next tick.
        currentPosition -= 1
        lblscrolltext.Left = currentPosition
        If (currentPosition < (0 - lblscrolltext.Width)) Then
            currentPosition = Width
        End If
    End Sub

    ''' <summary>
    ''' Selected rows draw white on blue. Otherwise the back colour comes from the sub-item, then
    ''' the item, then white, and the fore colour from the sub-item or else black.
    ''' </summary>
    Private Sub lstAssessee_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles lstAssessee.DrawSubItem
        Dim itemBackColor As Color
        Dim itemForeColor As Color
        If e.Item.Selected Then
            itemBackColor = Color.Blue
            itemForeColor = Color.White
        Else
            If e.SubItem.BackColor <> Color.Empty Then
                itemBackColor = e.SubItem.BackColor
            Else
                If (e.Item.BackColor <> Color.Empty) Then itemBackColor = e.Item.BackColor Else itemBackColor = Color.White
            End If
            If e.SubItem.ForeColor <> Color.Empty Then
                itemForeColor = e.SubItem.ForeColor
            Else
                itemForeColor = Color.Black
            End If

        End If
        Using bkBrush As New SolidBrush(itemBackColor)
            e.Graphics.FillRectangle(bkBrush, e.Bounds)
        End Using
        ' Only VerticalCenter is set, so the text keeps the default left alignment and is drawn
        ' across the full sub-item bounds.
        Dim txtFlags As TextFormatFlags = TextFormatFlags.VerticalCenter

        TextRenderer.DrawText(e.Graphics, e.SubItem.Text, e.SubItem.Font, e.Bounds, itemForeColor, txtFlags)
    End Sub

    Private Sub lstAssessee_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles lstAssessee.DrawColumnHeader
        ' Headers use the default background and text drawing, since with owner drawing on this
        ' event must paint them.
        e.DrawBackground()
        e.DrawText()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        frmDITLoginAssessee.Show()
        frmDITLoginAssessee.BringToFront()
    End Sub

    Private Sub DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteDuplicateBankDetailsForAllAssesseeToolStripMenuItem.Click
        ' Each table is handled the same way. A count query looks for any AssesseeNo and
        ' AccountNumber pair with more than one row, and only when such a pair exists does the CTE
        ' delete run. The delete keeps the first row per pair, ordered by srNo for Bank and by AY
        ' for SchBBank; for example, three Bank rows for one account with srNo 4, 7 and 9 leave
        ' only srNo 4. Both deletes use SQL Server's delete-through-CTE form.
        If ShowDialogMSG("Do you want to delete duplicate bank details for all assessees?") = DialogResult.No Then
            Exit Sub
        End If
        ' Bank
        StrSql = "SELECT AssesseeNo, AccountNumber, COUNT(*) AS Cnt" & _
        " FROM Bank GROUP BY AssesseeNo, AccountNumber HAVING COUNT(*) > 1;"
        'If Bank duplicate data exists
        Dim dtBank As DataTable = Connect.GetTable(StrSql)
        If dtBank.Rows.Count > 0 Then
            StrSql = "WITH CTE AS ( SELECT *,ROW_NUMBER() OVER (PARTITION BY AssesseeNo, AccountNumber ORDER BY srNo) AS rn FROM Bank)
                      DELETE FROM CTE WHERE rn > 1;"
            Connect.RunSql(StrSql)
        End If
        'SchBBank
        StrSql = "SELECT AssesseeNo, AccountNumber, COUNT(*) AS Cnt" & _
        " FROM SchBBank GROUP BY AssesseeNo, AccountNumber HAVING COUNT(*) > 1;"
        'If SchBBank duplicate data exists
        Dim dtSchBBank As DataTable = Connect.GetTable(StrSql)
        If dtSchBBank.Rows.Count > 0 Then
            StrSql = "WITH CTE AS ( SELECT *,ROW_NUMBER() OVER (PARTITION BY AssesseeNo, AccountNumber ORDER BY AY) AS rn FROM SchBBank)
                      DELETE FROM CTE WHERE rn > 1;"
            Connect.RunSql(StrSql)
        End If
        ShowMessage("Duplicate Bank Data deleted successfully.")
    End Sub
    Private Sub bgWorkAutoUpdateChrome_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgWorkAutoUpdateChrome.DoWork
        ' The task is started and not awaited, so DoWork returns at once and the worker's
        ' completion does not wait for AutoUpdateChromeDriver to finish.
        System.Threading.Tasks.Task.Run(Function()
                                            Return AutoUpdateChromeDriver()
                                        End Function)


    End Sub


    Private Sub Picdel143_Click(sender As Object, e As EventArgs) Handles Picdel143.Click
        If ShowDialogMSG("Are you sure want to delete 143 Intimation file ") <> DialogResult.Yes Then Exit Sub

        ' Builds the same trimmed path as the Ack (R) delete, but with the 143Intimation suffix,
        ' and then resets Label22.
        File.Delete(Trim(strSharedFolderPath & "\e-Return Ack\" & BriteRexMain.intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 143Intimation.pdf")
        Label22.ForeColor = Color.Black
        Label22.Text = "Save 143 Inti"
    End Sub
    Private Sub Picdel154_Click(sender As Object, e As EventArgs) Handles Picdel154.Click
        If ShowDialogMSG("Are you sure want to delete 154 Intimation file ") <> DialogResult.Yes Then Exit Sub
        ' Same path rule with the 154Intimation suffix; this one resets btnSave154 rather than a
        ' label.
        File.Delete(Trim(strSharedFolderPath & "\e-Return Ack\" & BriteRexMain.intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & " 154Intimation.pdf")
        btnSave154.Text = "Save 154 Inti"
        btnSave154.ForeColor = Color.Black
    End Sub

    Private Sub DeleteReturnFileDetails_Click(sender As Object, e As EventArgs) Handles DeleteReturnFileDetails.Click
        ' Removes every row for the current assessee from both ReturnInfo and ReturnInfo25; the
        ' integer assessee number is concatenated directly into each statement.
        If ShowDialogMSG("Are you Sure want to Delete All Return File Details..") = DialogResult.Yes Then
            StrSql = "DELETE FROM ReturnInfo WHERE AssesseeNo =" & intAssesseeNo.ToString & ""
            Connect.RunSql(StrSql)
            StrSql = "DELETE FROM ReturnInfo25 WHERE AssesseeNo = " & intAssesseeNo.ToString & ""
            Connect.RunSql(StrSql)
            ShowMessage(" Return File Details Deleted Successfully..")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub sprIncomeDetails_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIncomeDetails.CellClick

    End Sub

    Private Sub mnuOnlineStatusUpdatedDate_Click(sender As Object, e As EventArgs) Handles mnuOnlineStatusUpdatedDate.Click
        frmReportAssesseeInfo.lblReport1.Text = "TaxProWorkOnLog"
        frmReportAssesseeInfo.Show()
        frmReportAssesseeInfo.BringToFront()
    End Sub

    Private Sub picPANDOB2_Click(sender As Object, e As EventArgs) Handles picPANDOB2.Click
        ' Copies the PAN/DOB text in upper case. Clipboard.SetText throws on an empty string.
        Clipboard.SetText(UCase(txtPANDOB.Text))
    End Sub
    Private Sub lnkOutStandingTM_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOutStandingTM.LinkClicked
        Dim frmOutStanding As New frmDemandStatus
        ' The two checks run independently. A free licence within 15 days of registration gets the
        ' notice and the form, and then, because it is not LIC_W_EFILING, also the Platinum-only
        ' message. The second test parses as (LicenseType = LIC_W_EFILING) = False.
        If FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
            ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only For 15 Days from Date Of your Registration.")
            frmOutStanding.Show()
            frmOutStanding.BringToFront()
        End If
        If LicenseType = License_Type.LIC_W_EFILING = False Then
            MessageBox.Show("Outstanding Tax Demand Report available only In TaxPro IT Platinum Version.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            frmOutStanding.Show()
            frmOutStanding.BringToFront()
        End If

    End Sub

    Private Sub mnuForm16_Click(sender As Object, e As EventArgs) Handles mnuForm16.Click
        On Error GoTo ErrHandler

        ' Reads the PDFFormat option into blnExpSOIMsg, defaulting to "False" when the option row
        ' is missing. A group other than All or blank is required before export starts.
        If dtOption.Select("keyName='PDFFormat'").Length > 0 Then
            blnExpSOIMsg = dtOption.Select("KeyName ='PDFFormat'")(0).Item("KeyValue").ToString()
        Else
            blnExpSOIMsg = "False"
        End If
        If ShowDialogMSG("Are you sure want To Get Form 16 For all Assessee In List.?") = DialogResult.No Then
            Exit Sub
        End If
        If cboGroup.Text = "All" Or cboGroup.Text = "" Then
            ShowMessage("Please Select the Group Other than All.")
            cboGroup.SelectAll()
            Exit Sub
        End If

        ' blnBulkExport stays True for the whole run. If the folder dialog is cancelled,
        ' strSaveFile keeps whatever value it held before.
        blnBulkExport = True
        Dim fdlg As New FolderBrowserDialog
        If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            strSaveFile = fdlg.SelectedPath
        End If
        ' Each row is focused, selected and scrolled into view before the checks. The checks read
        ' dtAssessee's first row and txtPAN. Preview runs only when txtPAN is not empty and no
        ' file named AssesseeName_PAN-year.pdf exists; strAY 2024-25 gives year 2024.
        For intRow As Integer = 0 To lstAssessee.Items.Count - 1
            lstAssessee.Items(intRow).Focused = True
            lstAssessee.Items(intRow).Selected = True
            lstAssessee.Items(intRow).EnsureVisible()

            If File.Exists(strSaveFile & "\" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "_" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf") = False And txtPAN.Text <> "" Then
                frmForm16Old.Show()
                frmForm16Old.BringToFront()
                frmForm16Old.btnPreview_Click(Nothing, Nothing)
                frmForm16Old.Close()
                frmForm16Old.Dispose()
            End If
        Next
        blnBulkExport = False
        ShowMessage("Form 16 Exported Successfully In " & strSaveFile)
' Any error jumps to ErrHandler, which logs and reports it and resumes here. That path skips the
' reset of blnBulkExport and the success message.
ExitHandler:
        Exit Sub
ErrHandler:
        ClsError.LogError("frmAssesseeIndex - mnuForm16_Click")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    Private Sub lblPreValBank_Click(sender As Object, e As EventArgs) Handles lblPreValBank.Click

    End Sub

    Private Sub mnuRemoveDuplicateReturn_Click(sender As Object, e As EventArgs) Handles mnuRemoveDuplicateReturn.Click
        ' ReturnInfo is cleaned first and ReturnInfo25 second, in the same order each time. Rows
        ' without RetFileSec are deleted. FilledOn separators are changed from - to / so that
        ' later date parsing and digit extraction see dd/mm/yyyy.
        StrSql = "Delete from ReturnInfo where RetFileSec='' or RetFileSec is null"
        Connect.RunSql(StrSql)
        StrSql = "update ReturnInfo set FilledOn= REPLACE( FilledOn,'-','/')"
        Connect.RunSql(StrSql)
        ' Deletes rows whose last six AckNo digits differ from day, month and two-digit year of
        ' FilledOn. With separators removed, 15/07/2023 becomes 15072023; characters 1-4 give 1507
        ' and 7-8 give 23, so the AckNo must end in 150723.
        Dim strInvalidAckSql As String = "Delete from ReturnInfo where RIGHT(AckNo,6)<> substring( REPLACE( FilledOn,'/',''),1,4)+substring( REPLACE( FilledOn,'/',''),7,2)"
        Connect.RunSql(strInvalidAckSql)
        Dim strInvalidAckSql25 As String
        Dim srtStartDate As String
        ' For each year Y from 2010 to 2022, AY is (Y-1) followed by "-" and the last two digits
        ' of Y. Rows of that AY filed before 1 April of Y-1 are deleted; for Y = 2020 this removes
        ' AY 2019-20 rows filed before 01/04/2019. Dates are parsed as day/month/year in both
        ' branches.
        For intLoop = 2010 To 2022
            srtStartDate = "01/04/" & (intLoop - 1).ToString
            If blnIsMySql Then
                StrSql = "DELETE FROM ReturnInfo WHERE AY='" & (intLoop - 1).ToString & "-" & Microsoft.VisualBasic.Right(intLoop, 2).ToString & "' AND STR_TO_DATE(FilledOn, '%d/%m/%Y') < STR_TO_DATE('" & srtStartDate.ToString & "', '%d/%m/%Y')"
            Else
                StrSql = "Delete from ReturnInfo where AY='" & (intLoop - 1).ToString & "-" & Microsoft.VisualBasic.Right(intLoop, 2).ToString & "' and convert(datetime,FilledOn,103) < convert(datetime, '" & srtStartDate.ToString & "',103)"
            End If
            Connect.RunSql(StrSql)
        Next
        ' Removes rows sharing AssesseeNo, AY and AckNo so that the latest FilledOn is kept. MySQL
        ' does this with a self-join that deletes any row having a strictly later twin, so rows
        ' with equal dates all survive. SQL Server uses ROW_NUMBER ordered by date descending,
        ' which keeps exactly one row per group.
        If blnIsMySql Then
            StrSql = "DELETE t1 FROM ReturnInfo t1 JOIN ReturnInfo t2 ON t1.AssesseeNo = t2.AssesseeNo AND t1.AY = t2.AY AND t1.AckNo = t2.AckNo AND STR_TO_DATE(t1.FilledOn,'%d/%m/%Y') < STR_TO_DATE(t2.FilledOn,'%d/%m/%Y')"
        Else
            StrSql = "WITH CTE AS (SELECT *, ROW_NUMBER() OVER (PARTITION BY AssesseeNo, AY, AckNo ORDER BY CONVERT(datetime, FilledOn, 103) DESC) AS rn FROM ReturnInfo) DELETE FROM CTE WHERE rn > 1"
        End If
        Connect.RunSql(StrSql)

        StrSql = "Delete from ReturnInfo25 where RetFileSec='' or RetFileSec is null"
        Connect.RunSql(StrSql)
        StrSql = "update ReturnInfo25 set FilledOn= REPLACE( FilledOn,'-','/')"
        Connect.RunSql(StrSql)
        strInvalidAckSql25 = "Delete from ReturnInfo25 where RIGHT(AckNo,6)<> substring( REPLACE( FilledOn,'/',''),1,4)+substring( REPLACE( FilledOn,'/',''),7,2)"
        Connect.RunSql(strInvalidAckSql25)
        ' The same year rule as for ReturnInfo, but this loop runs to 2026, which covers AY values
        ' up to 2025-26.
        For intLoop = 2010 To 2026
            srtStartDate = "01/04/" & (intLoop - 1).ToString
            If blnIsMySql Then
                StrSql = "DELETE FROM ReturnInfo25 WHERE AY='" & (intLoop - 1).ToString & "-" & Microsoft.VisualBasic.Right(intLoop, 2).ToString & "' AND STR_TO_DATE(FilledOn, '%d/%m/%Y') < STR_TO_DATE('" & srtStartDate.ToString & "', '%d/%m/%Y')"
            Else
                StrSql = "Delete from ReturnInfo25 where AY='" & (intLoop - 1).ToString & "-" & Microsoft.VisualBasic.Right(intLoop, 2).ToString & "' and convert(datetime,FilledOn,103) < convert(datetime, '" & srtStartDate.ToString & "',103)"
            End If
            Connect.RunSql(StrSql)
        Next
        If blnIsMySql Then
            StrSql = "DELETE t1 FROM ReturnInfo25 t1 JOIN ReturnInfo25 t2 ON t1.AssesseeNo = t2.AssesseeNo AND t1.AY = t2.AY AND t1.AckNo = t2.AckNo AND STR_TO_DATE(t1.FilledOn,'%d/%m/%Y') < STR_TO_DATE(t2.FilledOn,'%d/%m/%Y')"
        Else
            StrSql = "WITH CTE AS (SELECT *, ROW_NUMBER() OVER (PARTITION BY AssesseeNo, AY, AckNo ORDER BY CONVERT(datetime, FilledOn, 103) DESC) AS rn FROM ReturnInfo25) DELETE FROM CTE WHERE rn > 1"
        End If
        Connect.RunSql(StrSql)
        ShowMessage("Duplicate Entries Delete Successfully..")
    End Sub
End Class
