' Records tax credits for the current assessee and assessment year and keeps the form's grids and
' running totals in step. Advance tax challans go into AdvTaxDetails, and per-installment sums are
' mirrored into the tax detail form's grid. Carried-forward TDS rows from the previous year are
' appended to the TDS grid, and CSV rows can be imported into it through a staging sheet. A
' browser session can log in to the income tax e-filing portal to fetch the Form 26AS file, which
' fswTDS watches for in the Download folder. Shared fields such as StrSql, intAssesseeNo, strAY,
' activeSpread and the total text boxes must be set before these routines run, since each one
' builds SQL or sums from them.
Imports System.IO

Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

#Region "Procedure to Import Advance Tax From BSR File"
    Private Sub AdvanceTax()
        If MsgBox("Do you want to Import Advance Tax And SA Tax Details.?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The delete is keyed on both assessee number and assessment year, so it removes only
            ' this assessee's challans for the current year. Answering No leaves the table
            ' untouched.
            StrSql = "DELETE  From AdvTaxDetails WHERE Assesseeno = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            RunSql(StrSql)
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Inserts one challan row, then refreshes that installment's total on the tax detail form if
    ''' it is open. The installment number comes from GetInstallemtNo using the challan date.
    ''' </summary>
    Private Sub PopulateAdvance(ByVal strAdDate As Date, ByVal Amount As String, ByVal ChallanNo As String, ByVal BSR As String)
        Dim Installment As Integer
        Dim strBank As String = ""
        Installment = GetInstallemtNo(strAdDate)
        ' The bank name is looked up by the first three characters of the BSR code. For example,
        ' BSR "0510308" is looked up as "051". A code of three characters or fewer, or a prefix
        ' missing from DicBank_BSR, is stored with an empty bank name.
        If BSR.Length > 3 Then
            If DicBank_BSR.ContainsKey(BSR.Substring(0, 3)) Then
                strBank = DicBank_BSR(BSR.Substring(0, 3))
            End If
        End If
        ' Installment and Amount are placed in the statement without quotes, so Amount must
        ' already be numeric text. The date is turned into text by ordinary string concatenation.
        StrSql = "Insert into AdvTaxDetails (AssesseeNo,AY,InstallmentNo,ChallanDate,ChallanAmount,BSRCode,ChallanNo,BankBranchName)" & _
                 "values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & Installment & ",'" & strAdDate & "'," & Amount & ",'" & BSR & "','" & ChallanNo & "','" & strBank & "') "
        RunSql(StrSql)
        ' Each branch runs the same sum query. Because it sums every challan stored for this
        ' installment, the grid cell shows the installment total rather than just the new amount.
        If blnIsMySql = False Then
            If frmTaxDetail.Visible Then
                If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & Installment.ToString & ""
                    ' Amount is reused to hold the installment sum. Val reads the numeric prefix
                    ' of the returned text.
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    ' Installments are 1-based and grid rows are 0-based, so installment 1 fills
                    ' row 0, column 3.
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(Installment - 1, 3).Value = Amount
                Else
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & Installment.ToString & ""
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(Installment - 1, 3).Value = Amount
                End If
            End If
        Else
            If frmTaxDetail.Visible Then
                If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & Installment.ToString & ""
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(Installment - 1, 3).Value = Amount
                Else
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & Installment.ToString & ""
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(Installment - 1, 3).Value = Amount
                End If
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Appends previous-year TDS rows that still have an amount carried forward after the rows
    ''' already in the TDS grid. It also adds their amounts to the summary text boxes.
    ''' </summary>
    Private Sub LoadUnabsorbedbfTDS()
        On Error GoTo L1
        Dim intRow As Integer
        Dim datat As DataTable
        Dim intS As Integer
        ' Only rows from strPrevAY with AmountCarryfd greater than zero are fetched, so fully used
        ' deductions from that year are ignored.
        StrSql = "select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY & "' and AmountCarryfd>0 "
        datat = GetTable(StrSql)
        If datat.Rows.Count > 0 Then
            ' Writing starts at the first empty row, so entries already in the grid are kept. The
            ' grid grows one row at a time whenever the write position reaches its end.
            intS = sprTDS_Sheet1.NonEmptyRowCount
            For intRow = 0 To datat.Rows.Count - 1
                If intS >= sprTDS_Sheet1.RowCount Then sprTDS_Sheet1.RowCount += 1
                sprTDS_Sheet1.Cells(intS, 0).Text = datat.Rows(intRow).Item("Description").ToString
                sprTDS_Sheet1.Cells(intS, 1).Text = datat.Rows(intRow).Item("TDSTCS").ToString
                sprTDS_Sheet1.Cells(intS, 2).Text = datat.Rows(intRow).Item("DeductorName").ToString
                sprTDS_Sheet1.Cells(intS, 3).Text = datat.Rows(intRow).Item("DeductorTAN").ToString
                sprTDS_Sheet1.Cells(intS, 4).Text = datat.Rows(intRow).Item("Section").ToString
                sprTDS_Sheet1.Cells(intS, 6).Text = datat.Rows(intRow).Item("CertificateNo").ToString
                sprTDS_Sheet1.Cells(intS, 7).Text = datat.Rows(intRow).Item("DeductedYear").ToString
                ' The carried amount fills both column 8 and column 11, and column 12 is set to 0.
                ' A row carrying 5000 therefore adds 5000 to txtbftds and txtClaimed and 0 to
                ' txtCarryfd.
                sprTDS_Sheet1.Cells(intS, 8).Text = datat.Rows(intRow).Item("AmountCarryfd").ToString
                sprTDS_Sheet1.Cells(intS, 11).Text = datat.Rows(intRow).Item("AmountCarryfd").ToString
                sprTDS_Sheet1.Cells(intS, 12).Text = 0
                sprTDS_Sheet1.Cells(intS, 9).Text = datat.Rows(intRow).Item("AmountPaid").ToString
                txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(intS, 8).Value)
                ' Column 10 is not filled by this loop, so txtTotalTDS changes only if that cell
                ' already held a value.
                txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(intS, 10).Value)
                txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(intS, 11).Value)
                txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(intS, 12).Value)
                intS += 1
            Next
        Else
            ' When the previous year has no carried-forward rows, the grid and totals are left as
            ' they were.
            ShowMessage(" TDS amount carried forward is not available in Previous Assesseement Year " & strPrevAY)
        End If
L0:
        Exit Sub
' Errors are logged and reported, and control then resumes at the exit label, so a failure partway
' through leaves any rows already written in place.
L1:
        Dim strProcName As String = "frmTDSDetails - LoadUnabsorbedbfTDS()"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Runs only for the two e-filing license types. It clears earlier downloads for this PAN and
    ''' year, runs the portal session to fetch Form 26AS, then recalculates TDS.
    ''' </summary>
    Private Sub TsbFillDIT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsbFillDIT.Click
        On Error GoTo L1
        blnFormChange = True
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            ShowMessage("This Feature is available in TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If
        ' Any running UNZipApp process is ended before the old extracted and zipped files are
        ' removed.
        Dim strClosewebEncode As System.Diagnostics.Process() = Process.GetProcessesByName("UNZipApp")
        For Each proc As Process In strClosewebEncode
            proc.Kill()
        Next
        ' File names are built from the PAN and strAYLeft. Removing the previous text file and
        ' zips means files that appear afterwards come from this session's download.
        If File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt") Then
            File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt")
        End If
        blnUnzip = False
        downloD = Application.StartupPath & "\Download"
        If System.IO.Directory.Exists(downloD) Then
            Dim strFiles As String() = System.IO.Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.zip")
            For Each delFile As String In strFiles
                File.Delete(delFile)
            Next
        End If
        ' The browser name passed here is fixed, unlike Get26ASNewFile, which reads the
        ' DefaultWebBrowser setting. CalculateTDS runs as soon as the browser routine returns.
        Get26ASFile(downloD, "Edge")
        CalculateTDS()
L0:
        Exit Sub
L1:
        ' Errors 5 and 91 end the handler silently, without logging. Any other error is logged and
        ' reported.
        If Err.Number = "5" Or Err.Number = "91" Then Exit Sub
        Dim strProcName As String = "frmTDSDetails - TsbFillDIT_Click"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume L0
    End Sub

#Region "Get TDS Details From DIT "

    ''' <summary>
    ''' Logs in to the portal with the PAN and e-filing password typed on the assessee index form,
    ''' then hands over to the file watcher.
    ''' </summary>
    Private Sub Get26ASNewFile(ByVal downloD As String)
        On Error GoTo L1
        AddHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        Dim strWebBrowser As String = "Chrome"
        ' Only "FireFox" is kept from the DefaultWebBrowser setting. Any other value, or a missing
        ' setting, becomes "Chrome".
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strWebBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString
            If strWebBrowser <> "FireFox" Then
                strWebBrowser = "Chrome"
            End If
        End If
        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim selObj As New DriverforAutomation(strWebBrowser, Application.StartupPath & "\Download\")
        selObj.Navigate(strLogin)
        Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        selObj.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        selObj.ClickById("panAdhaarUserId")
        selObj.PerformsendKeysById("panAdhaarUserId", frmAssesseeIndex.txtPAN.Text)
        selObj.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/section/section[2]/section[1]/section[2]/button")
        ' This loop polls with DoEvents until the password step appears and has no time limit. It
        ' ends early if the driver closes, the URL becomes empty, or the page shows one of the
        ' listed account errors.
        Do Until selObj.Url.Contains("password")
            If selObj.DriverClose = True Then Exit Sub
            If selObj.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
            If selObj.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then Exit Sub
            If selObj.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
            If selObj.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
            If selObj.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop
        selObj.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        selObj.PerformsendKeysById("loginPasswordField", frmAssesseeIndex.txtEfiligpwd.Text)
        System.Threading.Thread.Sleep(1500)
        selObj.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        ' The created handler is called once directly before the watcher's path is set to the
        ' download folder.
        fswTDS_OnCreated(Nothing, Nothing)
        If System.IO.Directory.Exists(downloD) Then
            fswTDS.Path = downloD
        End If
        selObj.DisposeForDriver()
L0:
        Exit Sub
L1:
        If Err.Number = "5" Or Err.Number = "91" Then Exit Sub
        Dim strProcName As String = "frmTDSDetails - Get26AS()"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Automates the full Form 26AS download for the assessee in dtAssessee's first row. strTemp
    ''' names the browser to use, and an empty value falls back to Chrome.
    ''' </summary>
    Private Sub Get26ASFile(ByVal downloD As String, ByVal strTemp As String)

        On Error GoTo L2
        AddHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        If strTemp = "" Then strTemp = "Chrome"

        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        WorkDoneTriggered("26AS Downloaded", intAssesseeNo, strAY)
        Dim selObj As New DriverforAutomation(strTemp, Application.StartupPath & "\Download\")
        ' When strFixedLoginIssue is "True", the session first opens the portal home page and a
        ' link on it. It then loads the login page twice, without and then with the hash route,
        ' before the normal login steps.
        If strFixedLoginIssue = "True" Then
            selObj.Navigate("https://www.incometax.gov.in/iec/foportal/")
            System.Threading.Thread.Sleep(1000)
            selObj.ClickByXpath("/html/body/div[2]/div/div[1]/div/div[2]/div/section[3]/div/div/ul/li[5]/div/a")
            System.Threading.Thread.Sleep(500)
            selObj.Navigate("https://eportal.incometax.gov.in/iec/foservices/login")
            System.Threading.Thread.Sleep(200)
            selObj.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
        Else
            selObj.Navigate(strLogin)
        End If

        Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        selObj.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        selObj.ClickById("panAdhaarUserId")
        selObj.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0).Item("PAN").ToString)
        selObj.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' The inner loop does the waiting. The outer loop repeats it only if the inner one ends
        ' without the URL containing "password", which its own condition rules out.
        Do Until selObj.Url.Contains("password")
            Do Until selObj.Url.Contains("password")
                If selObj.DriverClose = True Then Exit Sub
                If selObj.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
                If selObj.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then Exit Sub
                If selObj.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
                If selObj.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
                If selObj.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop
        Loop
        selObj.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        selObj.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString)
        System.Threading.Thread.Sleep(1500)
        selObj.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        ' While waiting for the dashboard, the loop dismisses the active-session popup and the
        ' welcome screen. It stops on "Invalid Password" or an empty URL, which is how a closed
        ' browser is detected.
        Do Until selObj.Url.Contains("dashboard")
            If selObj.GetContent("body").ToString.Contains("session is currently active") Then selObj.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            If selObj.Url.Contains("welcomeScreen") Then selObj.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            If selObj.GetContent("body").ToString.Contains("Invalid Password") Then Exit Sub
            If selObj.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop

        ' Waits until the page no longer shows "Loading", so the menu clicks below do not run
        ' against a half-built page.
        Do Until selObj.GetContent("body").ToString.Contains("Loading") = False
            If selObj.Url = "" Then Exit Sub
            Application.DoEvents()
            If selObj.DriverClose = True Then Exit Sub
        Loop

        System.Threading.Thread.Sleep(100)
        selObj.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        fswTDS_OnCreated(Nothing, Nothing)
        If System.IO.Directory.Exists(downloD) Then
            fswTDS.Path = downloD
        End If
        System.Threading.Thread.Sleep(400)
        selObj.ClickByXpath("//*[@id='e-File']/span")
        selObj.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(400)
        selObj.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        System.Threading.Thread.Sleep(400)
        ' The three company statuses share one menu button path, and every other status uses a
        ' different menu path.
        If dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
            selObj.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        ElseIf dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
            selObj.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        ElseIf dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
            selObj.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        Else
            selObj.ClickByXpath("//*[@id='mat-menu-panel-29']/div/span[4]/span/button")
        End If
        System.Threading.Thread.Sleep(400)
        selObj.ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")
        System.Threading.Thread.Sleep(1000)
        Application.DoEvents()
        ' The 26AS site opens in a second tab, index 1, and the rest of the session works there
        ' until switching back to tab 0.
        selObj.SwitchToTab(1)
        System.Threading.Thread.Sleep(300)
        Do Until selObj.Url.Contains("welcome26AS.xhtml")
            If selObj.Url = "" Then Exit Sub
            ' If the third-party view page appears instead of the welcome page, the session
            ' confirms it and jumps to L0. This skips the direct navigation and the clicks that
            ' follow.
            If selObj.Url.Contains("view26ASThrdPrty.xhtml") Then
                selObj.ClickByXpath("/html/body/div[1]/div[9]/form/input[1]")
                GoTo L0
            End If
            Application.DoEvents()
        Loop

        System.Threading.Thread.Sleep(800)
        selObj.PerformRadioClickById("Details")
        selObj.PerformRadioClickById("btn")
        selObj.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
        selObj.Navigate("https://traces61services.tdscpc.gov.in/serv/tapn/welcome26AS.xhtml")

        System.Threading.Thread.Sleep(300)
        selObj.ClickByXpath("//*[@id='Details']")
        System.Threading.Thread.Sleep(300)
        selObj.ClickByXpath("//*[@id='btn']")
        System.Threading.Thread.Sleep(500)
        selObj.ClickByXpath("//*[@id='content']/div[2]/p[2]/a")
        System.Threading.Thread.Sleep(500)
L0:
        If selObj.Url = "" Then Exit Sub
        Application.DoEvents()
        ' The assessment year is typed into the dropdown as strAY, and the text view is requested
        ' so the downloaded file can be read by the program.
        selObj.PerformsendKeysById("AssessmentYearDropDown", strAY)
        selObj.PerformsendKeysById("viewType", "Text")
        selObj.PerformButtonClickByXpath("btnSubmit")

        ' When the PDF option is ticked, the HTML view is also requested and exported. fsw26ASpdf
        ' is pointed at the Download folder to pick up that file.
        If chk26ASPdf.Checked = True Then
            System.Threading.Thread.Sleep(1000)
            selObj.PerformsendKeysById("AssessmentYearDropDown", strAY)
            selObj.PerformsendKeysById("viewType", "HTML")
            selObj.PerformButtonClickByXpath("btnSubmit")
            selObj.ClickByXpath("/html/body/div[1]/div[4]/form/div[2]/div[2]/div[2]/input[2]")
            fsw26ASpdf.Path = Application.StartupPath & "\Download"
        End If

        ' Logs out of the 26AS tab and then of the portal tab. It presses Enter to answer the
        ' confirmation and then releases the driver.
        selObj.ClickByXpath("//*[@id='top_left']/li[3]/a")
        System.Threading.Thread.Sleep(100)
        selObj.SwitchToTab(0)
        System.Threading.Thread.Sleep(100)
        selObj.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span")
        System.Threading.Thread.Sleep(100)
        selObj.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[1]/div/div/div[3]/button[1]")
        SendKeys.SendWait("{ENTER}")
        selObj.DisposeForDriver()
L1:
        Exit Sub
L2:
        ' The handling matches the click handler: errors 5 and 91 return silently, while others
        ' are logged and resume at L1.
        If Err.Number = "5" Or Err.Number = "91" Then Exit Sub
        Dim strProcName As String = "frmTDSDetails - Get26AS()"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume L1
    End Sub
#End Region

#Region "ComboBox AY Selected Index Changed Event"

    ''' <summary>
    ''' Any change of assessment year reloads the form through LoadData with False.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboAY.SelectedIndexChanged
        LoadData(False)
    End Sub

#End Region

#Region "Export To Excel Sheet"

    ''' <summary>
    ''' Reads rows from a user-chosen CSV file into the TDS grid. Nothing is loaded if the dialog is
    ''' cancelled or the confirmation is declined.
    ''' </summary>
    Private Sub picExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picExport.Click
        Dim openFileDialog1 As New OpenFileDialog()

        Dim strFilename As String

        openFileDialog1.DefaultExt = ".csv"
        openFileDialog1.Filter = "CSV File (*.csv)|*.csv"
        If openFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub

        strFilename = openFileDialog1.FileName
        If MessageBox.Show("This will clear the TDSDetails table , Do you want to continue?", "TaxPro IT", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
            ' Only the used range of the TDS grid is cleared here. The CSV is then parsed into the
            ' staging sheet, with line feeds ending rows, commas separating fields and double
            ' quotes wrapping text.
            sprTDS_Sheet1.ClearRange(0, 0, sprTDS_Sheet1.NonEmptyRowCount - 1, sprTDS_Sheet1.NonEmptyColumnCount - 1, True)
            sprExcel_Sheet1.LoadTextFile(strFilename, True, FarPoint.Win.Spread.Model.IncludeHeaders.None, ControlChars.Lf, ",", Chr(34))

            ImportExcelSheet()
        End If

    End Sub

    ''' <summary>
    ''' Copies staged CSV rows into the TDS grid and recomputes the totals from scratch. Row 0 is
    ''' treated as a header and skipped.
    ''' </summary>
    Private Sub ImportExcelSheet()
        Dim intRow As Integer

        txtTotalTDS.Text = 0
        txtClaimed.Text = 0
        txtCarryfd.Text = 0
        txtbftds.Text = 0

        ' CSV row n lands in grid row n-1. A file with a header and two data rows has a
        ' NonEmptyRowCount of 3, so rows 1 and 2 fill grid rows 0 and 1.
        For intRow = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1

            If intRow >= sprTDS_Sheet1.RowCount Then sprTDS_Sheet1.RowCount += 1
            ' Columns are reordered on the way in. CSV columns 0 through 10 map to grid columns 0,
            ' 3, 2, 1, 6, 7, 8, 9, 10, 11 and 4.
            sprTDS_Sheet1.Cells(intRow - 1, 0).Text = sprExcel_Sheet1.Cells(intRow, 0).Text
            sprTDS_Sheet1.Cells(intRow - 1, 3).Text = sprExcel_Sheet1.Cells(intRow, 1).Text
            sprTDS_Sheet1.Cells(intRow - 1, 2).Text = sprExcel_Sheet1.Cells(intRow, 2).Text
            sprTDS_Sheet1.Cells(intRow - 1, 1).Text = sprExcel_Sheet1.Cells(intRow, 3).Text
            sprTDS_Sheet1.Cells(intRow - 1, 6).Text = sprExcel_Sheet1.Cells(intRow, 4).Text
            sprTDS_Sheet1.Cells(intRow - 1, 7).Text = sprExcel_Sheet1.Cells(intRow, 5).Text
            sprTDS_Sheet1.Cells(intRow - 1, 8).Text = sprExcel_Sheet1.Cells(intRow, 6).Text
            sprTDS_Sheet1.Cells(intRow - 1, 9).Text = sprExcel_Sheet1.Cells(intRow, 7).Text
            sprTDS_Sheet1.Cells(intRow - 1, 10).Text = sprExcel_Sheet1.Cells(intRow, 8).Text
            sprTDS_Sheet1.Cells(intRow - 1, 11).Text = sprExcel_Sheet1.Cells(intRow, 9).Text
            sprTDS_Sheet1.Cells(intRow - 1, 4).Text = sprExcel_Sheet1.Cells(intRow, 10).Text

            txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(intRow - 1, 10).Value)
            txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(intRow - 1, 11).Value)
            ' Column 12 is not filled from the CSV, so txtCarryfd sums whatever that column
            ' already holds. txtbftds stays at the zero set above.
            txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(intRow - 1, 12).Value)
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Deletes the selected rows from whichever grid was last clicked. It then refreshes the
    ''' dependent figures: TDS totals for the TDS grid, or the other-person change handler
    ''' otherwise.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteRow.Click
        If activeSpread.Name = "sprTDS" Then
            DeleteRows(activeSpread)
            CalculateTDS()
        Else
            DeleteRows(activeSpread)
            sprOtherPerson_Change(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Each grid's MouseDown records it as activeSpread, so the context menu's insert and delete
    ''' act on the grid the user last clicked.
    ''' </summary>
    Private Sub sprTDS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS.MouseDown
        activeSpread = sprTDS
    End Sub
    Private Sub sprOtherPerson_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOtherPerson.MouseDown
        activeSpread = sprOtherPerson
    End Sub

    ''' <summary>
    ''' Inserts rows into the last clicked grid. No totals are recalculated, since new rows start
    ''' empty.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub
End Class
