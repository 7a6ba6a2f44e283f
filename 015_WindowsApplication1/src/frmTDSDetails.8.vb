' Provides the TDS form's 26AS download, 26AS PDF handling and grid export actions. Browser
' helpers open the TRACES or income tax e-filing portal and fill in the PAN and passwords typed on
' the assessee forms. A 26AS PDF found in the startup Download folder is moved to a file named by
' PAN and year under the shared folder. The link label's text acts as the shared state: the move
' routines set it to "Open 26AS.Pdf", the delete routine resets it, and the link handler opens the
' file only when it holds that exact text. The Chrome routine clears old files, fetches the 26AS,
' moves it by calling the created-file routine directly, then recalculates TDS.
Imports System.Drawing.Printing
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support.UI
Imports System.IO
Imports System.IO.Compression

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the TRACES login page in Chrome, picks the taxpayer option, fills user ID and PAN from
    ''' the assessee index and the password from the assessee details form, then clicks login; the
    ''' 500 ms pauses give the page time to respond between steps.
    ''' </summary>
    Private Sub TsbMozila_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbMozila.Click
        On Error GoTo L1

        Me.blnFormChange = True
        ' Only the two e-filing licence types pass; any other licence gets a message and the
        ' routine stops before a browser is started.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            Call ShowMessage("This Feature is available in TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If

        Me.blnFormChange = True
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            Call ShowMessage("This Feature is available in TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If
        ShowMessage("If the size Of your Form 26As Is large, this request can only be processed On-demand. Please login To TRACES And submit download request For Form 26As which would be made available To you In text format.
            If youThen Then have Not yet registered On TRACES, please register by clicking On 'Register as New User' on TRACES home page and selecting type of user as 'Tax Payer'  Then submit download request for Form 26AS which would be made available to you in text format.")
        Dim obj As New DriverforAutomation("Chrome")
        obj.Navigate("https://www.tdscpc.gov.in/app/login.xhtml")
        Threading.Thread.Sleep(500)
        obj.ClickByXpath("//*[@id='tpao']")
        Threading.Thread.Sleep(500)
        obj.PerformsendKeysById("userId", frmAssesseeIndex.txtPAN.Text)
        Threading.Thread.Sleep(500)
        obj.PerformsendKeysById("psw", frmAssesseeDetails.txtTracesPass.Text)
        Threading.Thread.Sleep(500)
        obj.PerformsendKeysById("tanpan", frmAssesseeIndex.txtPAN.Text)
        Threading.Thread.Sleep(500)
        obj.ClickByXpath("//*[@id='clickLogin']")
        Exit Sub
L1:
        ' Errors 5 and 91 end the routine quietly; any other error is logged and reported, and
        ' execution resumes at the statement after the one that failed.
        If Err.Number = 5 Or Err.Number = 91 Then
            Exit Sub
        Else
            Call ClsError.LogError("frmTDSDetails - TsbFillDIT_Click")
            Call ClsError.ReportErrors()
            Resume Next
        End If
    End Sub
    ''' <summary>
    ''' Exports the TDS grid by saving it as HTML and renaming that file to .xls.
    ''' </summary>
    Private Sub mnuExcel_Click(sender As Object, e As EventArgs) Handles mnuExcel.Click

        Dim CommonDialog1Save As New SaveFileDialog With {
            .Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*",
            .FilterIndex = 2,
            .RestoreDirectory = True,
            .FileName = strAssesseeName + "_TDS_AY_" + strAY.ToString
        }
        Dim FileName As String
        If CommonDialog1Save.ShowDialog() = DialogResult.OK Then
            FileName = CommonDialog1Save.FileName
            ' Only the part of the chosen name before the first dot is kept. For example
            ' "Ram_TDS_AY_2023.xls" becomes "Ram_TDS_AY_2023", but "A.B_TDS.xls" becomes just "A".
            If (Trim(FileName) <> "") Then
                FileName = My.Computer.FileSystem.GetName(FileName)
                FileName = Split(FileName, ".")(0)
            End If
            ' An existing .xls is removed first because Rename fails when the target name already
            ' exists.
            If System.IO.File.Exists(My.Computer.FileSystem.GetParentPath(CommonDialog1Save.FileName) & "\" & FileName & ".xls") Then
                System.IO.File.Delete(My.Computer.FileSystem.GetParentPath(CommonDialog1Save.FileName) & "\" & FileName & ".xls")
            End If
            sprTDS_Sheet1.SaveHtml(My.Computer.FileSystem.GetParentPath(CommonDialog1Save.FileName) & "\" & FileName & ".html")
            Rename(My.Computer.FileSystem.GetParentPath(CommonDialog1Save.FileName) & "\" & FileName & ".html", My.Computer.FileSystem.GetParentPath(CommonDialog1Save.FileName) & "\" & FileName & ".xls")
            ShowMessage("File Exported Successfully.")
        End If
    End Sub
    ''' <summary>
    ''' Runs when the watcher reports a new file in the Download folder; the one-second pause gives
    ''' the download time to finish before the file is moved.
    ''' </summary>
    Private Sub fsw26ASpdf_Created(sender As Object, e As System.IO.FileSystemEventArgs) Handles fsw26ASpdf.Created
        Threading.Thread.Sleep(1000)
        ' When no shared folder is set, it defaults to the startup folder's 26AS-PDF folder, and
        ' the subfolder below nests inside it, giving StartupPath\26AS-PDF\26AS-PDF.
        If strSharedFolderPath = "" Then
            strSharedFolderPath = Application.StartupPath & "\26AS-PDF"
            If Not System.IO.Directory.Exists(strSharedFolderPath) Then
                System.IO.Directory.CreateDirectory(strSharedFolderPath)
            End If
        End If
        Dim lngAssesseeNo As Integer
        lngAssesseeNo = intAssesseeNo
        Dim DownloadPath As String
        DownloadPath = Application.StartupPath & "\Download"
        Dim FolderName As String
        FolderName = System.IO.Path.GetFileName(DownloadPath)
        If Not System.IO.Directory.Exists(strSharedFolderPath & "\26AS-PDF\") Then
            System.IO.Directory.CreateDirectory(strSharedFolderPath & "\26AS-PDF\")
        End If
        Dim dirPath As String = Application.StartupPath & "\Download\"

        Dim dirInfo As New IO.DirectoryInfo(dirPath)
        Dim folderInfo As IO.FileInfo() = dirInfo.GetFiles()

        Dim pdfFILE As String = ""
        Dim folder As IO.FileInfo
        ' Every .pdf in the folder overwrites pdfFILE, so the last one in GetFiles order wins. The
        ' extension test is case-sensitive, so a ".PDF" file is ignored.
        For Each folder In folderInfo
            If folder.Extension = ".pdf" Then
                pdfFILE = System.IO.Path.GetFullPath(folder.FullName)
            End If
        Next folder
        ' pdfFILE stays empty when no PDF was found, and nothing else happens in that case.
        If pdfFILE.EndsWith(".pdf") = True Then
            Dim Chk As String = pdfFILE
            'To avoid multiple pdf file
            Dim destinationPath As String = ""
            If Chk <> "" Then
                ' The target name is PAN-AY.pdf; for PAN ABCDE1234F and strAYLeft 2023 it is
                ' ABCDE1234F-2023.pdf. Any older copy is deleted because File.Move throws when the
                ' destination exists.
                destinationPath = Trim(strSharedFolderPath + "\" + "26AS-PDF" + "\" + frmAssesseeIndex.txtPAN.Text.ToString() + "-" + strAYLeft + ".pdf")
                If System.IO.File.Exists(Trim(destinationPath)) Then
                    System.IO.File.Delete(Trim(destinationPath))
                End If
                System.IO.File.Move(Chk, Trim(destinationPath))
            End If
            If Not System.IO.File.Exists(Trim(destinationPath)) Then
                Threading.Thread.Sleep(3000)
            End If
            ' This exact text is what the link and delete handlers test, so changing it here means
            ' changing it there too.
            lbl26ASPDF.Text = "Open 26AS.Pdf"
            lbl26ASPDF.LinkColor = Color.Red
            ' After a successful move the source no longer exists; this removes it only if it is
            ' still there.
            If System.IO.File.Exists(Chk) = True Then
                Threading.Thread.Sleep(1000)
                System.IO.File.Delete(Chk)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same move as the watcher handler, but with a shorter wait and no cleanup of the source.
    ''' TsbChrome calls it directly with Nothing arguments, so it must not use sender or e.
    ''' </summary>
    Public Sub fsw26ASpdf_OnCreated(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs)
        Threading.Thread.Sleep(500)
        If strSharedFolderPath = "" Then
            strSharedFolderPath = Application.StartupPath & "\26AS-PDF"
            If Not System.IO.Directory.Exists(strSharedFolderPath) Then
                System.IO.Directory.CreateDirectory(strSharedFolderPath)
            End If
        End If
        Dim lngAssesseeNo As Integer
        lngAssesseeNo = intAssesseeNo
        Dim DownloadPath As String
        DownloadPath = Application.StartupPath & "\Download"
        Dim FolderName As String
        FolderName = System.IO.Path.GetFileName(DownloadPath)
        If Not System.IO.Directory.Exists(strSharedFolderPath & "\26AS-PDF\") Then
            System.IO.Directory.CreateDirectory(strSharedFolderPath & "\26AS-PDF\")
        End If
        Dim dirPath As String = Application.StartupPath & "\Download\"

        Dim dirInfo As New IO.DirectoryInfo(dirPath)
        Dim folderInfo As IO.FileInfo() = dirInfo.GetFiles()

        Dim pdfFILE As String = ""
        Dim folder As IO.FileInfo
        For Each folder In folderInfo
            If folder.Extension = ".pdf" Then
                pdfFILE = System.IO.Path.GetFullPath(folder.FullName)
            End If
        Next folder
        If pdfFILE.EndsWith(".pdf") = True Then
            Dim Chk As String = pdfFILE
            Dim destinationPath As String = ""
            If Chk <> "" Then
                destinationPath = Trim(strSharedFolderPath + "\" + "26AS-PDF" + "\" + frmAssesseeIndex.txtPAN.Text.ToString() + "-" + strAYLeft + ".pdf")
                If System.IO.File.Exists(Trim(destinationPath)) Then
                    System.IO.File.Delete(Trim(destinationPath))
                End If
                System.IO.File.Move(Chk, Trim(destinationPath))
            End If
            If Not System.IO.File.Exists(Trim(destinationPath)) Then
                Threading.Thread.Sleep(3000)
            End If
            lbl26ASPDF.Text = "Open 26AS.Pdf"
            lbl26ASPDF.LinkColor = Color.Red
        End If

    End Sub
    Private Sub lbl26ASPDF_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lbl26ASPDF.LinkClicked
        ' When the label shows "Open 26AS.Pdf" but the file is gone, nothing happens. The error
        ' message appears only when the label holds any other text.
        If lbl26ASPDF.Text = "Open 26AS.Pdf" Then
            If System.IO.File.Exists(Trim(strSharedFolderPath + "\" + "26AS-PDF" + "\" + frmAssesseeIndex.txtPAN.Text.ToString() + "-" + strAYLeft + ".pdf")) = True Then
                ' The quoted path goes to explorer, which opens the PDF in the default viewer; the
                ' quotes keep paths with spaces intact.
                Shell("explorer """ + Trim(strSharedFolderPath + "\" + "26AS-PDF" + "\" + frmAssesseeIndex.txtPAN.Text.ToString() + "-" + strAYLeft + ".pdf") + """", AppWinStyle.MaximizedFocus)
            End If
        Else
            ShowErrorMessage("26AS pdf file is not found in folder--->" & strSharedFolderPath & "\" & "26AS-PDF\" & "--->Please click On Chrome Option To Download/Import 26AS from DIT portal")
        End If
    End Sub
    Private Sub Picdelete26AS_Click(sender As Object, e As EventArgs) Handles Picdelete26AS.Click
        Dim intres As DialogResult
        intres = ShowDialogMSG("Do you want to delete 26AS saved Pdf file?")
        If intres = DialogResult.Yes Then
            ' File.Delete does nothing when the file is missing. Resetting the label afterwards
            ' makes a later link click show the not-found message.
            System.IO.File.Delete(Trim(strSharedFolderPath + "\" + "26AS-PDF" + "\" + frmAssesseeIndex.txtPAN.Text.ToString() + "-" + strAYLeft + ".pdf"))
            lbl26ASPDF.Text = "26AS PDF"
            lbl26ASPDF.LinkColor = Color.Black
        End If

    End Sub
    Private Sub LinkLabel2_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChromeDriver.LinkClicked
        Me.Cursor = Cursors.WaitCursor

        ' The wait cursor covers the whole ChromeDownload call; the success message appears as
        ' soon as that call returns.
        Dim Chrome As New clsDownload
        Chrome.ChromeDownload()
        Me.Cursor = Cursors.Default
        ShowMessage("Chrome Driver Update Successfully.")
    End Sub
    Private Sub txtbftds_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtbftds.TextChanged

        ' Val reads the leading number, so "12abc" gives 12 and ticks the box, while "" or "abc"
        ' gives 0. The box is never cleared here.
        If Val(txtbftds.Text) > 0 Then
            Me.ChkUnclaimTDSBF.Checked = True
        End If
    End Sub
    Private Sub sprTDS_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTDS.CellClick
    End Sub
    ''' <summary>
    ''' Fetches the 26AS via Get26ASFile into the Download folder, moves the PDF into place and
    ''' recalculates TDS.
    ''' </summary>
    Private Sub TsbChrome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbChrome.Click
        On Error GoTo L1
        Me.blnFormChange = True
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            ' A free user on day 10 sees the notice and continues; on day 16 the else branch shows
            ' the licence message and exits. Both e-filing licences skip the notice.
            If FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
                ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
            Else
                ShowMessage("This Feature Is available In TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
                Exit Sub
            End If
        End If
        ' Stops any running UNZipApp processes so old files are no longer locked and can be
        ' deleted below.
        Dim Proc() As Process = Process.GetProcessesByName("UNZipApp")
        Dim pr As Process
        For Each pr In Proc
            pr.Kill()
        Next
        ' Clearing this PAN-year's old tax credit text, zip and PDF files, and resetting blnUnzip,
        ' ensures the files handled after the download are the fresh ones. The PDF move below
        ' still takes any .pdf in the folder, not only this pattern.
        If System.IO.File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt") = True Then
            System.IO.File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt")
        End If
        blnUnzip = False
        downloD = Application.StartupPath & "\Download"
        If Directory.Exists(downloD) Then
            ' The pattern matches names like ABCDE1234F-2023*.zip, so every zip for that PAN and
            ' year is removed.
            Dim files() As String = Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.zip")
            For Each strFile As String In files
                File.Delete(strFile)
            Next strFile
        End If

        If Directory.Exists(downloD) Then
            Dim files() As String = Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.pdf")
            For Each strFile As String In files
                File.Delete(strFile)

            Next strFile
        End If

        Get26ASFile(downloD, "")
        ' Called directly instead of waiting for the watcher, so the moved PDF and the label are
        ' ready before CalculateTDS runs.
        fsw26ASpdf_OnCreated(Nothing, Nothing)
        CalculateTDS()
        Exit Sub
L1:
        If Err.Number = 5 Or Err.Number = 91 Then
            Exit Sub
        Else
            Call ClsError.LogError("frmTDSDetails - TsbFillDIT_Click")
            Call ClsError.ReportErrors()
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the 26AS download through the e-filing portal in Firefox. The downloD argument is
    ''' replaced with the startup Download folder, so the value passed in is never used.
    ''' </summary>
    Private Sub Get26ASMozila(downloD As String)
        Dim Proc() As Process = Process.GetProcessesByName("UNZipApp")
        Dim pr As Process
        For Each pr In Proc
            pr.Kill()
        Next
        If System.IO.File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt") = True Then
            System.IO.File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt")
        End If
        blnUnzip = False
        downloD = Application.StartupPath & "\Download"
        If Directory.Exists(downloD) Then
            Dim files() As String = Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.zip")
            For Each strFile As String In files
                File.Delete(strFile)
            Next strFile
        End If
        ' A fswTDS created handler is attached on every call, so repeated calls attach it
        ' repeatedly.
        AddHandler fswTDS.Created, AddressOf Me.fswTDS_OnCreated
        Dim obj As New DriverforAutomation("FireFox", Application.StartupPath & "\Download\")
        obj.Navigate("https://www.incometaxindiaefiling.gov.in/home")
        obj.PerformScript("$('#pmgky').dialog('close');")
        Threading.Thread.Sleep(1000)
        obj.ClickOnCssClassMul_Link("sec_btn")
        Threading.Thread.Sleep(1000)
        obj.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")
        ' Polls the browser URL with no delay until the login page is reached.
        Do Until obj.Url = "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
        Loop
        obj.PerformsendKeysById("Login_userName", frmAssesseeIndex.txtPAN.Text)
        obj.PerformsendKeysById("Login_password", frmAssesseeIndex.txtEfiligpwd.Text)
        Application.DoEvents()
        Threading.Thread.Sleep(1000)
        ' Waits until the account home, the address-update page (which is sent back to the
        ' dashboard) or the skip-address page appears. An empty URL ends the whole routine.
        Do Until obj.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
            If obj.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                obj.PerformScript("backToDashboard();")
                Exit Do
            End If
            If obj.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
                Exit Do
            End If
            If obj.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") Then
                Exit Do
            End If
            If obj.Url = "" Then
                Exit Sub
            End If
        Loop
        ' Repeats the menu click and the View26AS link click each second until the 26AS page is
        ' showing.
        Do Until obj.Url.Contains("View26AS.html")
            obj.PerformLinkByCssSelector("a[class='top']")
            obj.PerformLinkByCssSelector("[href*='View26AS.html']")
            Threading.Thread.Sleep(1000)
            If obj.Url.Contains("View26AS.html") Then
                Exit Do
            End If
        Loop
        Threading.Thread.Sleep(1000)
        obj.PerformButtonClickByName("submitType")
        ' The 26AS submit opens a second tab, and the driver switches to it before clicking the
        ' radios.
        obj.SwitchToTab(1)
        Threading.Thread.Sleep(1000)
        obj.PerformRadioClickById("Details")
        obj.PerformRadioClickById("btn")
        Threading.Thread.Sleep(1000)
        obj.PerformLinkByCssSelector("[href*='view26AS.xhtml']")

        obj.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
        ' Picks the assessment year by its visible text, so strAY must match the dropdown entry
        ' exactly.
        obj.PerformDropdownselectByTextById("AssessmentYearDropDown", strAY)
        obj.PerformsendKeysById("viewType", "Text")
        obj.PerformButtonClickByXpath("btnSubmit")

        Application.DoEvents()
        ' The keystrokes go to whichever window has focus at that moment, not through the driver.
        SendKeys.Send("{DOWN}")
        SendKeys.Send("{ENTER}")
        ' Handles the downloaded text file directly; the watcher path is set afterwards, and only
        ' when the Download folder exists.
        fswTDS_OnCreated(Nothing, Nothing)


        If Directory.Exists(downloD) Then
            Me.fswTDS.Path = downloD
        End If
        ' The driver is disposed only when this line is reached, so the early Exit Sub above
        ' leaves the browser open.
        obj.DisposeForDriver()
        CalculateTDS()
    End Sub
End Class
