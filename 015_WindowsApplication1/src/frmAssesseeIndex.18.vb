' Drives a browser through the income-tax e-filing portal to find the assessee's filed audit-type
' form and download its acknowledgement PDF for the selected assessment year. It also records the
' filed-form details and lets the user attach, open or delete the audit and ITR-U acknowledgement
' PDFs by hand. SaveAuditFormAck empties the Download folder under the startup path, points
' fswAuditAck at it and clicks the portal's download buttons. The watcher's Created handler then
' moves the PDF it finds there into "e-Return Ack" under strSharedFolderPath as PAN_AY_Audit.pdf,
' and fswITRUAck does the same for the _ITR-U.pdf name. The button captions "Save …" and "Open …"
' act as the state that decides whether a click picks a file or opens the stored one, so every
' handler that moves, copies or deletes a file also sets the matching caption.
Imports System.IO
Imports BriteRex.API21
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole portal session synchronously on the UI thread, pumping DoEvents in its waits,
    ''' and returns silently at any point where the browser is closed, the URL goes empty, the login
    ''' fails or no form is found.
    ''' </summary>
    Public Sub SaveAuditFormAck()
        ' Captures the assessee selected at the start; because DoEvents lets the user keep using
        ' the form, the final save at the end runs only if intAssesseeNo is still this value.
        Dim strOldAssessee As Int64
        Dim strBrow As String
        Dim strContent As String
        Dim intAsst As Integer
        Dim strAssessmentYear As String

        ' Every existing PDF in Download and its subfolders is removed first, because the Created
        ' handlers take whatever PDF they find in that folder and would otherwise move a stale
        ' file.
        If Directory.Exists(Application.StartupPath + "\Download") Then
            For Each CrFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath + "\Download", FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(CrFile)
            Next
        End If
        strOldAssessee = intAssesseeNo

        ' Chrome is the default; a DefaultWebBrowser row in the first settings table overrides it,
        ' and any value other than Chrome, FireFox or Edge falls through to IE.
        strBrow = "Chrome"
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strBrow = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString()
        End If
        Dim objDA As DriverforAutomation
        Select Case strBrow
            Case "Chrome"
                ' The download folder is passed with a trailing backslash and is the same folder
                ' the watcher is pointed at later, so the browser's downloads raise the watcher's
                ' Created event.
                objDA = New DriverforAutomation("Chrome", Application.StartupPath + "\Download\")
            Case "FireFox"
                objDA = New DriverforAutomation("FireFox", Application.StartupPath + "\Download\")
            Case "Edge"
                objDA = New DriverforAutomation("Edge", Application.StartupPath + "\Download\")
            Case Else
                objDA = New DriverforAutomation("IE", Application.StartupPath + "\Download\")
        End Select

        objDA.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")

        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(400)

        ' Waits for the PAN/user-id box to appear before clicking it and typing txtPAN as the
        ' login id.
        objDA.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        objDA.ClickById("panAdhaarUserId")
        objDA.PerformsendKeysById("panAdhaarUserId", txtPAN.Text)
        objDA.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button") 'Continue Button

        ' Spins until the portal moves to the password step, detected by "password" in the URL; a
        ' closed driver or empty URL ends the method instead.
        Do
            If objDA.DriverClose() = True Then Exit Sub
            If objDA.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        Loop Until objDA.Url.Contains("password")

        ' Ticks the checkbox on the password page, then types the password stored in the eFilePwd
        ' column of the first dtAssessee row; the sleeps give the page time to react before Enter
        ' submits.
        objDA.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        objDA.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0)("eFilePwd").ToString())
        System.Threading.Thread.Sleep(1500)
        objDA.SelectAndSendEnterkey("loginPasswordField")

        System.Threading.Thread.Sleep(500)
        ' Polls until the dashboard URL appears, clearing the obstacles the portal can raise on
        ' the way: it dismisses the "session is currently active" popup with its second button and
        ' passes the welcome screen, but gives up on an invalid password or a mandatory-field
        ' message.
        While Not objDA.Url.Contains("dashboard")
            If objDA.GetContent("body").ToString.Contains("session is currently active") = True Then
                objDA.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If objDA.Url.Contains("welcomeScreen") Then
                objDA.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]") 'welcome
            End If
            If objDA.GetContent("body").ToString.Contains("Invalid Password") = True Then
                Exit Sub
            End If
            If objDA.GetContent("body").ToString.Contains("This is a Mandatory Field.") = True Then
                Exit Sub
            End If
            If objDA.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        End While
        ' Waits while the page body still shows "Loading"; the same wait follows each navigation
        ' below, so clicks only happen once the page has rendered.
        While objDA.GetContent("body").ToString.Contains("Loading")
            If objDA.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If objDA.DriverClose() = True Then Exit Sub
        End While
        System.Threading.Thread.Sleep(100)
        ' Scrolls back to the top so the navigation bar elements clicked next are in view.
        objDA.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(100)
        objDA.ClickByXpath("//*[@id='e-File']/span")

        ' Opens the menu and sub-menu that lead to the filed-forms list; each short sleep lets a
        ' menu open before its item is clicked.
        objDA.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(300)
        objDA.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
        System.Threading.Thread.Sleep(300)
        objDA.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")

        ' Waits for the filed-forms page, detected by "viewFiledForms" in the URL.
        Do
            If objDA.DriverClose() = True Then Exit Sub
        Loop Until objDA.Url.Contains("viewFiledForms") = True
        While objDA.GetContent("body").ToString.Contains("Loading")
            If objDA.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If objDA.DriverClose() = True Then Exit Sub
        End While

        System.Threading.Thread.Sleep(1000)
        '=========== Search Form 3CA ============
        objDA.PerformsendKeysById("searchFiledForm", "3CA")
        objDA.EnterKeyFire("searchFiledForm")

        ' On no match, the typed term is erased with one backspace per character before the next
        ' term is typed, so "3CA" needs three.
        If objDA.nomatchfound() = True Then
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If

        '=========== Search Form 3CB ============
        objDA.PerformsendKeysById("searchFiledForm", "3CB")
        objDA.EnterKeyFire("searchFiledForm")

        If objDA.nomatchfound() = True Then
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If

        '=========== Search Form 10B ============
        objDA.PerformsendKeysById("searchFiledForm", "10B")
        objDA.EnterKeyFire("searchFiledForm")

        If objDA.nomatchfound() = True Then
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If

        '=========== Search Form 29B ============
        objDA.PerformsendKeysById("searchFiledForm", "29B")
        objDA.EnterKeyFire("searchFiledForm")

        If objDA.nomatchfound() = True Then
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If

        '=========== Search Form 10BB ============
        objDA.PerformsendKeysById("searchFiledForm", "10BB")
        objDA.EnterKeyFire("searchFiledForm")

        ' "10BB" is four characters, so this branch erases with four backspaces instead of three.
        If objDA.nomatchfound() = True Then
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If

        '=========== Search Form 29C ============
        objDA.PerformsendKeysById("searchFiledForm", "29C")
        objDA.EnterKeyFire("searchFiledForm")

        If objDA.nomatchfound() = True Then
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
            objDA.BackspaceKeyFire("searchFiledForm")
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If

        '=========== Search Form 3CEB ============
        objDA.PerformsendKeysById("searchFiledForm", "3CEB")
        objDA.EnterKeyFire("searchFiledForm")

        ' 3CEB is the last term on this path: when it also finds nothing, the method ends without
        ' downloading anything.
        If objDA.nomatchfound() = True Then
            Exit Sub
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If

        '=========== Search Form 10BD ============
        objDA.PerformsendKeysById("searchFiledForm", "10BD")
        objDA.EnterKeyFire("searchFiledForm")

        If objDA.nomatchfound() = True Then
            Exit Sub
        ElseIf objDA.nomatchfound() = False Then ''entered
            GoTo FormFound
        End If
        System.Threading.Thread.Sleep(300)

' Every successful search lands here; clicking the search arrow runs the search, and the page is
' then scrolled down to reach the paginator.
FormFound:
        System.Threading.Thread.Sleep(1500)
        objDA.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div[1]/mat-card/mat-card-content/div[3]/div[2]") ''click on search arrow after searched
        While objDA.GetContent("body").ToString.Contains("Loading")
            If objDA.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If objDA.DriverClose() = True Then Exit Sub
        End While
        System.Threading.Thread.Sleep(300)
        objDA.PerformScript("window.scrollBy(0,1500)")
        System.Threading.Thread.Sleep(100)

        '============Now set Page Size -> 20 Per Page =====
        objDA.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/div[2]/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div/mat-select/div") ''for page size
        System.Threading.Thread.Sleep(300)
        ' Picks the fourth entry of the page-size drop-down so that more results show on one page.
        objDA.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
        System.Threading.Thread.Sleep(300)

        objDA.ClickByXpath("//*[@id='marginBottom24']/mat-card-content/div[3]/div[2]/span")
        System.Threading.Thread.Sleep(300)

        ' The watcher's folder is set before any download button is clicked, so the Created event
        ' can fire for the new PDF.
        fswAuditAck.Path = Application.StartupPath + "\Download"
        System.Threading.Thread.Sleep(300)

        ' Checks up to ten result cards; XPath indexes start at 1, so intAsst feeds the card
        ' position directly.
        For intAsst = 1 To 10
            System.Threading.Thread.Sleep(300)
            strAssessmentYear = objDA.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-view-filed-forms/app-filed-form-ass-year-det/div[1]/div[6]/mat-card/mat-card-content/mat-card[" + intAsst.ToString() + "]/mat-card-header/div[2]/div[1]/mat-card-title")
            ' The card title must equal "A.Y." followed by cboAY with no space: cboAY "2023-24"
            ' matches only "A.Y.2023-24"; every matching card gets its download button clicked.
            If strAssessmentYear = "A.Y." + cboAY.Text Then
                System.Threading.Thread.Sleep(300)
                objDA.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/app-filed-form-ass-year-det/div[1]/div[6]/mat-card/mat-card-content/mat-card[" + intAsst.ToString() + "]/mat-card-content/div/div[4]/div/div[2]/div/button") ''download from here
            End If
        Next
        System.Threading.Thread.Sleep(300)
        ' The dashboard content is read into strContent before the driver is disposed, so the page
        ' data survives the browser closing.
        strContent = objDA.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        objDA.DisposeForDriver()
        Dim objReturnDetail As New clsReturnFileDetails
        ' The content is parsed and saved through clsReturnFileDetails only when the selected
        ' assessee is unchanged, which keeps one assessee's data from being saved while another is
        ' selected.
        If intAssesseeNo = strOldAssessee Then
            objReturnDetail.PopulateAuditReportFileDtls(strContent)
            objReturnDetail.SaveAuditReportDetails()
        End If
        objDA.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span")
        System.Threading.Thread.Sleep(100)
        objDA.ClickByXpath("//*[@id='cdk-overlay-13']/div/div/div/button[3]")
    End Sub

    ''' <summary>
    ''' Raised for each file created in the watched Download folder; the one-second pause gives the
    ''' browser time to finish writing the PDF before it is moved.
    ''' </summary>
    Private Sub fswAuditAck_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fswAuditAck.Created
        System.Threading.Thread.Sleep(1000)
        Dim strOldAssessee As Integer
        Dim strFileName As String
        Dim strChkDirectory As String
        Dim strChkDirectoryName As String
        ' With no shared folder configured, an Acknowledgement folder under the startup path is
        ' used and created if needed; the value is stored back into strSharedFolderPath, so later
        ' calls use it as well.
        If strSharedFolderPath = "" Then
            strSharedFolderPath = Application.StartupPath + "\Acknowledgement"
            If Not Directory.Exists(strSharedFolderPath) Then
                Directory.CreateDirectory(strSharedFolderPath)
            End If
        End If
        strOldAssessee = intAssesseeNo
        strChkDirectory = Application.StartupPath + "\Download"
        strChkDirectoryName = Path.GetFileName(strChkDirectory)
        ' The target folder is created up front so the File.Move below has somewhere to go.
        If Not Directory.Exists(strSharedFolderPath + "\e-Return Ack\") Then
            Directory.CreateDirectory(strSharedFolderPath + "\e-Return Ack\")
        End If

        Dim strDownloadPath As String = Application.StartupPath + "\Download\"
        Dim objDir As New DirectoryInfo(strDownloadPath)
        Dim fileList As FileInfo() = objDir.GetFiles()
        strFileName = ""
        ' Keeps the last file in the listing whose extension is .pdf; partly written downloads
        ' under another extension are not picked, and if no PDF exists, strFileName stays "".
        For Each objFile As FileInfo In fileList
            If objFile.Extension = ".pdf" Then
                strFileName = Path.GetFullPath(objFile.FullName)
            End If
        Next
        If strFileName.EndsWith(".pdf") Then

            Dim strSeq As String
            strSeq = ""
            ' Builds the target name from the shared folder, PAN and AY; for example, with the
            ' shared folder D:\Share, PAN X and strAY 2023-24 the result is D:\Share\e-Return
            ' Ack\X_2023-24_Audit.pdf. Trim applies only to the part before "_Audit.pdf".
            Select Case strFileName
                Case Is <> ""
                    strSeq = Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_Audit.pdf"
                    ' A stored acknowledgement is deleted first because File.Move throws when the
                    ' destination already exists; a new download therefore replaces the old file.
                    If File.Exists(strSeq) Then
                        File.Delete(strSeq)
                    End If
                    File.Move(strFileName, strSeq)
            End Select
            ' Pauses three seconds if the moved file is not yet visible before the caption is
            ' switched.
            If Not File.Exists(strSeq) Then
                System.Threading.Thread.Sleep(3000)
            End If
            ' The caption switch makes the next button click open the stored file instead of
            ' asking for one.
            btnSaveAuditAck.Text = "Open Audit Form Ack"

            ' After a successful move the source name no longer exists, so this delete only acts
            ' when the PDF is still in Download.
            If File.Exists(strFileName) Then
                System.Threading.Thread.Sleep(1000)
                File.Delete(strFileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the file at the same path the watcher and the save handler write, then resets the
    ''' caption and color so the next click asks for a file again.
    ''' </summary>
    Private Sub picdeleteAudit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picdeleteAudit.Click
        If ShowDialogMSG("Are you sure want to delete Audit Form Acknowledgement file ") = DialogResult.Yes Then
            File.Delete(Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_Audit.pdf")
            btnSaveAuditAck.Text = "Save Audit Form Ack"
            btnSaveAuditAck.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Needs a shared folder before it can do anything; without one it opens the settings form and
    ''' brings it to the front. With one set, the button caption chooses between attaching a file
    ''' and opening the stored one.
    ''' </summary>
    Private Sub picsaveauditack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picsaveauditack.Click

        Dim strPANDOB As String
        Dim strFileName As String
        Dim strDestination As String
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        Else
            If btnSaveAuditAck.Text = "Save Audit Form Ack" Then

                Dim oFile As New OpenFileDialog
                ' The filter lists PDFs first, with All Files as the second choice.
                oFile.Filter = "Audit Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
                oFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                oFile.Title = "Audit Acknowledgement"
                If oFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not Directory.Exists(strSharedFolderPath + "\e-Return Ack") Then
                        Directory.CreateDirectory(strSharedFolderPath + "\e-Return Ack")
                    End If
                    strPANDOB = txtPANDOB.Text
                    strFileName = oFile.FileName
                    ' Uses the same PAN_AY_Audit.pdf naming as the watcher, so either route
                    ' produces the file the Open caption opens.
                    strDestination = Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_Audit.pdf"

                    ' Copies rather than moves, so the picked file stays where it was; File.Copy
                    ' without overwrite raises an exception when a file with this name already
                    ' exists.
                    File.Copy(strFileName, strDestination)
                    If Not File.Exists(strDestination) Then
                        System.Threading.Thread.Sleep(3000)
                    End If
                    btnSaveAuditAck.ForeColor = Color.BlueViolet
                    btnSaveAuditAck.Text = "Open Audit Form Ack"
                End If
            ElseIf btnSaveAuditAck.Text = "Open Audit Form Ack" Then
                ' Opens the stored audit acknowledgement at the path built by the same rule as the
                ' save routes.
                System.Diagnostics.Process.Start(Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_Audit.pdf")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the chosen status menu item's text and color on lblReturn, then calls
    ''' AssignReturnStatus.
    ''' </summary>
    Private Sub PendingForEVerificationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReturnVerificationPending.Click
        lblReturn.Text = ReturnVerificationPending.Text
        lblReturn.BackColor = ReturnVerificationPending.BackColor
        AssignReturnStatus()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        frm26ASTDSReconcilation.Show()
        frm26ASTDSReconcilation.BringToFront()
    End Sub

    Private Sub lblForn10IEA_10IFA_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblForn10IEA_10IFA.LinkClicked
        ' Plain string comparison works here because AY values share the fixed YYYY-YY form:
        ' "2023-24" sorts before "2024-25" and is rejected, "2025-26" passes, and an empty
        ' selection is rejected too.
        If cboAY.Text < "2024-25" Then
            ShowMessage("Applicable from AY 2024-25 and Onwards.Please select the correct AY.")
            Exit Sub
        End If
        frm10IEAReport.Show()
        frm10IEAReport.BringToFront()
    End Sub

    Private Sub LinkLabel5_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs)
        frm26ASTDSReconcilation.Show()
        frm26ASTDSReconcilation.BringToFront()
    End Sub

    ''' <summary>
    ''' The caption decides the action: "Save" starts SaveITRUAck, "Open" shows the stored
    ''' _ITR-U.pdf through Explorer.
    ''' </summary>
    Private Sub btnSaveITRUAck_Click(sender As Object, e As EventArgs) Handles btnSaveITRUAck.Click
        If btnSaveITRUAck.Text = "Save ITR-U Ack" Then
            SaveITRUAck()
        ElseIf btnSaveITRUAck.Text = "Open ITR-U Ack" Then
            ' Double quotes are stripped from the path prefix so the quoted argument given to
            ' explorer stays well-formed.
            Shell("explorer """ & Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString).Replace("""", "") + "_ITR-U.pdf""", AppWinStyle.MaximizedFocus, False)
        End If
    End Sub

    ''' <summary>
    ''' Removes the stored ITR-U acknowledgement and resets the caption so the next click saves
    ''' again.
    ''' </summary>
    Private Sub picdelITRUack_Click(sender As Object, e As EventArgs) Handles picdelITRUack.Click
        If ShowDialogMSG("Are you sure want to delete Acknowledgement file ") = DialogResult.Yes Then
            File.Delete(Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_ITR-U.pdf")
            btnSaveITRUAck.ForeColor = Color.Black
            btnSaveITRUAck.Text = "Save ITR-U Ack"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the audit save handler but writes PAN_AY_ITR-U.pdf, the name the ITR-U open and
    ''' delete handlers use.
    ''' </summary>
    Private Sub picSaveITRUack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSaveITRUack.Click

        Dim strPANDOB As String
        Dim strFileName As String
        Dim strDestination As String
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        Else
            If btnSaveITRUAck.Text = "Save ITR-U Ack" Then

                Dim oFile As New OpenFileDialog
                oFile.Filter = "ITRU Acknowledgemwnt File-pdf|*.pdf|All Files|*.*"
                oFile.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                oFile.Title = "ITRU Acknowledgement"
                If oFile.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If Not Directory.Exists(strSharedFolderPath + "\e-Return Ack") Then
                        Directory.CreateDirectory(strSharedFolderPath + "\e-Return Ack")
                    End If
                    strPANDOB = txtPANDOB.Text
                    strFileName = oFile.FileName
                    ' An existing file with this name makes File.Copy throw, as in the audit
                    ' handler.
                    strDestination = Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_ITR-U.pdf"
                    File.Copy(strFileName, strDestination)
                    If Not File.Exists(strDestination) Then
                        System.Threading.Thread.Sleep(3000)
                    End If
                    btnSaveITRUAck.ForeColor = Color.BlueViolet
                    btnSaveITRUAck.Text = "Open ITR-U Ack"
                End If
            ElseIf btnSaveITRUAck.Text = "Open ITR-U Ack" Then
                System.Diagnostics.Process.Start(Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_ITR-U.pdf")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the audit watcher, but the PDF is moved to the _ITR-U.pdf name and the
    ''' ITR-U button is switched to its Open caption.
    ''' </summary>
    Private Sub fswITRUAck_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fswITRUAck.Created
        System.Threading.Thread.Sleep(1000)
        Dim strOldAssessee As Integer
        Dim strFileName As String
        Dim strChkDirectory As String
        Dim strChkDirectoryName As String
        If strSharedFolderPath = "" Then
            strSharedFolderPath = Application.StartupPath + "\Acknowledgement"
            If Not Directory.Exists(strSharedFolderPath) Then
                Directory.CreateDirectory(strSharedFolderPath)
            End If
        End If
        strOldAssessee = intAssesseeNo
        strChkDirectory = Application.StartupPath + "\Download"
        strChkDirectoryName = Path.GetFileName(strChkDirectory)
        If Not Directory.Exists(strSharedFolderPath + "\e-Return Ack\") Then
            Directory.CreateDirectory(strSharedFolderPath + "\e-Return Ack\")
        End If

        Dim strDownloadPath As String = Application.StartupPath + "\Download\"
        Dim objDir As New DirectoryInfo(strDownloadPath)
        Dim fileList As FileInfo() = objDir.GetFiles()
        strFileName = ""
        For Each objFile As FileInfo In fileList
            If objFile.Extension = ".pdf" Then
                strFileName = Path.GetFullPath(objFile.FullName)
            End If
        Next
        ' Acts only when a PDF was found; an empty name ends the handler with nothing moved.
        If strFileName.EndsWith(".pdf") Then

            Dim strSeq As String
            strSeq = ""
            Select Case strFileName
                Case Is <> ""
                    strSeq = Trim(strSharedFolderPath + "\e-Return Ack\" + txtPAN.Text.ToString + "_" + strAY.ToString) + "_ITR-U.pdf"
                    ' Deleting first lets File.Move replace a stored acknowledgement instead of
                    ' throwing.
                    If File.Exists(strSeq) Then
                        File.Delete(strSeq)
                    End If
                    File.Move(strFileName, strSeq)
            End Select
            If Not File.Exists(strSeq) Then
                System.Threading.Thread.Sleep(3000)
            End If

            btnSaveITRUAck.Text = "Open ITR-U Ack"
            btnSaveITRUAck.ForeColor = Color.Violet
            ' Removes the source only if the move left it behind.
            If File.Exists(strFileName) Then
                System.Threading.Thread.Sleep(1000)
                File.Delete(strFileName)
            End If
        End If
    End Sub
End Class
