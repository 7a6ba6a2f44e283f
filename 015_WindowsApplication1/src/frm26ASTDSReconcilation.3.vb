' Reconciles TDS/TCS tax credits for the current assessee and assessment year on a form split
' across several partial-class files. LoadData fills the tax-details grid and its three total
' boxes from stored TDSDetails rows. A 26AS statement can be fetched two ways: the browser button
' drives an automated login to the income-tax e-filing portal and on to the TDS statement site,
' and the 26AS button lets the user pick a zip or text file to import. The browser path shares
' downloD, blnUnzip and the fswTDS folder watcher with fswTDS_OnCreated, which unzips the
' downloaded PAN-year zip once and refreshes both grids. Old files for the same PAN and year are
' deleted and blnUnzip is cleared before each download, so the handler's existence check only
' matches a fresh zip.
Imports System.Data.Odbc


Imports System.IO
Imports System.IO.Path
Imports System.IO.Directory
Imports System.Drawing.Printing
Imports System.ServiceProcess
Imports Syncfusion.DocIO
Imports Syncfusion.Pdf
Imports Syncfusion.DocToPDFConverter
Imports System.Runtime.InteropServices
Imports FarPoint.Win.Spread.CellType

Partial Public Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form

#Region "Data Fields"

    ''' <summary>
    ''' Rebuilds the tax-details grid from scratch on every call, so rows left from an earlier load
    ''' never survive.
    ''' </summary>
    Private Sub LoadData(Optional ByVal blnEmployerwise As Boolean = False)
        On Error GoTo L1
        Me.Text = "TaxPro IT - TDS / TCS Reconciliation - A.Y. " & frmAssesseeIndex.cboAY.Text & " - " & strAssesseeName & " (" & strAssesseeStatus & " )"

        ' Clearing and then setting RowCount to 0 and back to 20 always leaves at least 20 empty
        ' rows, whatever size the grid had before.
        spr26ASTaxDetails_Sheet1.ClearRange(0, 0, spr26ASTaxDetails_Sheet1.NonEmptyRowCount, spr26ASTaxDetails_Sheet1.ColumnCount, True)
        spr26ASTaxDetails_Sheet1.RowCount = 0
        spr26ASTaxDetails_Sheet1.RowCount = 20

        ' These boxes are running totals in the loop below, so they must start empty.
        txtTotalTDSTCS.Text = ""
        txtTDSClaimed.Text = ""
        txtTDSPaidAmt.Text = ""

        ' Rows are ordered by DeductorTAN, so entries from the same deductor appear together in
        ' the grid.
        StrSql = "select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(frmAssesseeIndex.cboAY.Text, "'", "''") & "'" & " order by DeductorTAN"
        Dim dt As DataTable = GetTable(StrSql)
        Dim R As Integer = 0
        ' Only rows whose TDSFor is an empty string or NULL are shown; rows tagged with any TDSFor
        ' value are left out.
        Dim dr() As DataRow = dt.Select("TDSFor='' or TDSFor is NULL")
        ' With no matching rows, the grid keeps its 20 blank rows, the totals stay empty and the
        ' record-count label is not updated.
        If dr.Length <= 0 Then
            GoTo L0
        End If

        ' Grows the grid to fit the data: with 25 matching rows and 20 grid rows, Rows.Add(19, 5)
        ' inserts 5 rows, giving 25.
        If dr.Length > spr26ASTaxDetails_Sheet1.RowCount Then spr26ASTaxDetails_Sheet1.Rows.Add(spr26ASTaxDetails_Sheet1.RowCount - 1, dr.Length - spr26ASTaxDetails_Sheet1.RowCount)

        For Each r1 As DataRow In dr
            spr26ASTaxDetails_Sheet1.Cells(R, 0).Text = r1("TDSTCS").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 1).Text = r1("DeductorName").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 2).Text = r1("DeductorTAN").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 3).Text = r1("Section").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 4).Text = r1("TransactionDate").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 5).Text = r1("DeductedYear").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 6).Text = r1("AmountPaid").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 7).Text = r1("TaxDeducted").ToString
            spr26ASTaxDetails_Sheet1.Cells(R, 8).Text = r1("AmountClaimed").ToString

            ' Val turns empty or non-numeric text into 0, so a blank cell adds nothing; paid
            ' amounts of 1000 and 500 leave the box showing 1500.
            txtTDSPaidAmt.Text = Val(txtTDSPaidAmt.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(R, 6).Value)
            txtTotalTDSTCS.Text = Val(txtTotalTDSTCS.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(R, 7).Value)
            txtTDSClaimed.Text = Val(txtTDSClaimed.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(R, 8).Value)

            R = R + 1
        Next

        ' NonEmptyRowCount counts only rows that received data, not the padding rows.
        lblTaxDetails.Text = "Total No.of Records -" & spr26ASTaxDetails_Sheet1.NonEmptyRowCount.ToString
L0:
        Exit Sub
L1:
        ' Any runtime error is logged and reported, then control resumes at L0 and the method
        ' exits.
        ClsError.LogError("frm26ASTDSReconcilation - frm26ASTDSReconcilation_Load")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub TsbChrome_Click(sender As Object, e As EventArgs) Handles TsbChrome.Click
        On Error GoTo L1
        ' Only the two listed license types may use the automated download; every other license
        ' gets the message and returns.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            ShowMessage("This Feature Is available In TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If

        ' Any running unzip helper is ended before the old extracted files are deleted.
        Dim p() As Process = Process.GetProcessesByName("UNZipApp")
        For Each oneP As Process In p
            oneP.Kill()
        Next

        ' Removes the earlier text file, zips and PDFs for this PAN and year, and clears blnUnzip,
        ' so fswTDS_OnCreated reacts to the new download.
        If File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt") Then File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt")
        blnUnzip = False
        downloD = Application.StartupPath & "\Download"
        If System.IO.Directory.Exists(downloD) Then
            For Each files As String In System.IO.Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.zip")
                System.IO.File.Delete(files)
            Next
        End If
        If System.IO.Directory.Exists(downloD) Then
            For Each files As String In System.IO.Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.pdf")
                System.IO.File.Delete(files)
            Next
        End If
        ' An empty browser argument makes Get26ASFile fall back to Chrome.
        Get26ASFile(downloD, "")

        Call spr26ASCurrentData_Change(Nothing, Nothing)
L0:
        Exit Sub
L1:
        ' Error numbers 5 and 91 are ignored without logging; all others are logged and reported.
        Select Case Err.Number
            Case "5", "91"
            Case Else : ClsError.LogError("frm26ASTDSReconcilation - TsbFillDIT_Click") : ClsError.ReportErrors()
        End Select
        Resume L0
    End Sub

    ''' <summary>
    ''' Drives a browser step by step with fixed sleeps and busy-wait loops that pump UI messages
    ''' through DoEvents; an early Exit Sub in any loop abandons the download.
    ''' </summary>
    Private Sub Get26ASFile(ByVal downloD As String, strTemp As String)
        On Error GoTo L2
        AddHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        If strTemp = "" Then
            strTemp = "Chrome"
        End If

        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        Call WorkDoneTriggered("26AS Downloaded", intAssesseeNo, strAY)
        ' The automation driver is told to save downloads into the application's Download folder.
        Dim k As New DriverforAutomation(strTemp, Application.StartupPath & "\Download\")

        ' When strFixedLoginIssue is the string "True", the portal home page is visited first and
        ' the login page is reached through it.
        If strFixedLoginIssue = "True" Then
            k.Navigate("https://www.incometax.gov.in/iec/foportal/")
            System.Threading.Thread.Sleep(1000)
            k.ClickByXpath("/html/body/div[2]/div/div[1]/div/div[2]/div/section[3]/div/div/ul/li[5]/div/a")
            System.Threading.Thread.Sleep(500)
            k.Navigate("https://eportal.incometax.gov.in/iec/foservices/login")
            System.Threading.Thread.Sleep(200)
            k.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
        Else
            k.Navigate(strLogin)
        End If

        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        ' Waits for the PAN/user-id field, passing 30 as the limit, then types the assessee's PAN
        ' and clicks continue.
        k.WaitForElementById("panAdhaarUserId", 30)
        System.Threading.Thread.Sleep(100)
        k.ClickById("panAdhaarUserId")
        k.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0)("PAN").ToString)
        k.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

        ' Stays here until the URL contains "password"; a closed driver, an empty URL, or any of
        ' the listed page messages ends the method.
        While Not k.Url.Contains("password")

            While Not k.Url.Contains("password")
                If k.DriverClose Then Exit Sub
                If k.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
                If k.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then Exit Sub
                If k.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
                If k.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
                If k.Url = "" Then Exit Sub
                System.Windows.Forms.Application.DoEvents()
            End While
        End While

        k.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        System.Threading.Thread.Sleep(500)
        ' The password comes from the assessee record and is submitted with an Enter key press.
        k.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0)("eFilePwd").ToString)
        System.Threading.Thread.Sleep(1500)
        k.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)

        ' Loops until the dashboard loads, dismissing an active-session popup and the welcome
        ' screen on the way; an "Invalid Password" message ends the method.
        While Not k.Url.Contains("dashboard")
            If k.GetContent("body").ToString.Contains("session is currently active") Then
                k.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If k.Url.Contains("welcomeScreen") Then
                k.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If k.GetContent("body").ToString.Contains("Invalid Password") Then
                Exit Sub
            End If
            If k.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        End While

        While k.GetContent("body").ToString.Contains("Loading")
            If k.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If k.DriverClose Then Exit Sub
        End While

        System.Threading.Thread.Sleep(100)
        k.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

        ' Calling the handler directly unzips at once if a matching zip already exists and
        ' blnUnzip is False; otherwise it does nothing.
        Call fswTDS_OnCreated(Nothing, Nothing)
        ' The watcher is pointed at the download folder only if that folder exists.
        If Directory.Exists(downloD) Then fswTDS.Path = downloD
        System.Threading.Thread.Sleep(400)
        k.ClickByXpath("//*[@id='e-File']/span")
        k.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(400)
        k.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        System.Threading.Thread.Sleep(400)

        ' Each status branch clicks the element at the same XPath.
        If dtAssessee.Rows(0)("status").ToString = "Private Company" Then
            k.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        ElseIf dtAssessee.Rows(0)("status").ToString = "Public Company" Then
            k.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        ElseIf dtAssessee.Rows(0)("status").ToString = "Foreign Company" Then
            k.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        Else
            k.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        End If

        System.Threading.Thread.Sleep(400)
        k.ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]")

        System.Threading.Thread.Sleep(1000)
        System.Windows.Forms.Application.DoEvents()
        ' The statement site opens in a second tab, index 1, after the disclaimer is accepted.
        k.SwitchToTab(1)
        System.Threading.Thread.Sleep(300)

        ' Waits for the statement welcome page; if a third-party view page appears instead, its
        ' button is clicked and the radio and link steps are skipped by jumping to L0.
        While Not k.Url.Contains("welcome26AS.xhtml")
            If k.Url = "" Then Exit Sub
            If k.Url.Contains("view26ASThrdPrty.xhtml") Then
                k.ClickByXpath("/html/body/div[1]/div[9]/form/input[1]")
                GoTo L0
            End If
            System.Windows.Forms.Application.DoEvents()
        End While

        System.Threading.Thread.Sleep(800)
        k.PerformRadioClickById("Details")
        k.PerformRadioClickById("btn")
        k.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
        k.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
L0:
        If k.Url = "" Then Exit Sub
        System.Windows.Forms.Application.DoEvents()
        ' Requests the text view for strAY and submits; the file that arrives in the download
        ' folder is handled by fswTDS_OnCreated.
        k.PerformsendKeysById("AssessmentYearDropDown", strAY)
        k.PerformsendKeysById("viewType", "Text")
        k.PerformButtonClickByXpath("btnSubmit")
        k.ClickByXpath("//*[@id='top_left']/li[3]/a")

        System.Threading.Thread.Sleep(100)
        ' Returns to the first tab, clicks two header and navbar controls there, and then disposes
        ' the driver.
        k.SwitchToTab(0)
        System.Threading.Thread.Sleep(100)
        k.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span")
        System.Threading.Thread.Sleep(100)
        k.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[1]/div/div/div[3]/button[1]")
        k.DisposeForDriver()

L1:
        Exit Sub

L2:
        ' Same handling as the click handler: numbers 5 and 91 are silent, and others are logged
        ' before exiting at L1.
        Select Case Err.Number
            Case "5", "91"
            Case Else : ClsError.LogError("frmTDSDetails - Get26AS()") : ClsError.ReportErrors()
        End Select
        Resume L1

    End Sub

    ''' <summary>
    ''' Ignores its arguments and always looks for the fixed name PAN-AYLeft.zip in downloD, after a
    ''' 1300 ms pause.
    ''' </summary>
    Private Sub fswTDS_OnCreated(ByVal sender As Object, ByVal e As FileSystemEventArgs)
        Dim FN As String = System.IO.Path.GetFileName(downloD)
        System.Threading.Thread.Sleep(1300)
        FN = downloD & "\" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAYLeft & ".zip"
        ' blnUnzip is set before unzipping, so later Created events or direct calls do nothing
        ' until TsbChrome_Click clears the flag again.
        If File.Exists(FN) And Not blnUnzip Then
            Me.blnUnzip = True
            UnzipTaxCreditFile_Chrome(FN)
            ' After extraction, both grids are refreshed through their change handlers.
            Call spr26ASTaxDetails_Change(Nothing, Nothing)
            Call spr26ASCurrentData_Change(Nothing, Nothing)
        End If
    End Sub

#End Region

#Region "26AS"

    Private Sub Tsb26AS_Click(sender As Object, e As EventArgs) Handles Tsb26AS.Click

        ' The form is marked as changed even if the dialog is then cancelled.
        blnFormChange = True
        Dim fileName As String
        Dim Ext As String
        Dim dlgOpen As New OpenFileDialog
        With dlgOpen
            .Title = "Open ZIP for Text file"
            .Filter = "Zip file (*.rar) |*.zip|Text files(*.txt)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
            fileName = .FileName
            ' Ext is the extension without its dot, so "statement.zip" yields "zip".
            Ext = Mid(Path.GetExtension(fileName), 2)
            If Ext = "zip" Or Ext = "rar" Or Ext = "ZIP" Or Ext = "RAR" Then
                ' Shell starts UNZipApp.exe without waiting, passing the DOB with its slashes
                ' removed and the archive path, each in quotes; the 3 second sleep gives it time
                ' to extract.
                Shell(Application.StartupPath & "\UNZipApp.exe " & Chr(34) & Replace(frmAssesseeIndex.txtDOB.Text, "/", "") & Chr(34) & " " & Chr(34) & fileName & Chr(34), AppWinStyle.MaximizedFocus)
                System.Threading.Thread.Sleep(3000)
                If Ext = "zip" Then
                    ' The text file is expected beside the archive, for example "statement.zip"
                    ' becomes "statement.txt"; if it is still missing, the code waits 3 more
                    ' seconds and then imports anyway.
                    fileName = Replace(fileName, "zip", "txt")
                    If Not File.Exists(fileName) Then
                        System.Threading.Thread.Sleep(3000)
                    End If
                    Import26AS(fileName)
                Else
                    fileName = Replace(fileName, "rar", "txt")
                    ' Dir returns an empty string when the file does not exist.
                    If Dir(fileName) = "" Then
                        System.Threading.Thread.Sleep(3000)
                    End If
                    Import26AS(fileName)
                End If
            Else
                ' Any non-archive selection is imported as a text file directly.
                Import26AS(fileName)
            End If

            Call spr26ASCurrentData_Change(Nothing, Nothing)
            ' The imported text is copied over TaxCredit\PAN-AYLeft.txt, the same file
            ' TsbChrome_Click deletes before a fresh download.
            If File.Exists(fileName) Then File.Copy(fileName, Application.StartupPath & "\TaxCredit\" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAYLeft.ToString & ".txt", True)
        End With
    End Sub


#End Region


End Class
