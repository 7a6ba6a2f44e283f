' Exports the TDS spreadsheet to a file and fetches Form 26AS data for the current assessee. The
' Excel export writes the sheet as HTML and then renames it to .xls. The two download routines
' first clear out earlier results for the same PAN and assessment-year prefix: running UNZipApp
' processes, the TaxCredit text file and the downloaded zips. They then start the download and
' call CalculateTDS afterwards. The Firefox route drives the e-filing portal step by step, and
' each step waits on the browser URL before the next one runs.
Imports System.IO
Imports System.Threading
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form

    Private Sub mnuExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExcel.Click
        Dim strFilePath As String
        Dim oDlg As New System.Windows.Forms.SaveFileDialog()
        oDlg.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' Index 2 preselects the "All files" filter.
        oDlg.FilterIndex = 2
        oDlg.RestoreDirectory = True

        oDlg.FileName() = BriteRexMain.strAssesseeName & "_TDS_AY_" & BriteRexMain.strAY.ToString

        If oDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            strFilePath = oDlg.FileName

            ' Only the base name before the first dot is kept. For example, "C:\Out\Report.v2.xls"
            ' gives "Report", so the output becomes C:\Out\Report.xls.
            If Not Trim(strFilePath) = "" Then
                strFilePath = My.Computer.FileSystem.GetName(strFilePath)
                strFilePath = Split(strFilePath, ".")(0)
            End If
            ' Any existing .xls is deleted first, because the later Rename cannot overwrite an
            ' existing target.
            If System.IO.File.Exists((My.Computer.FileSystem.GetParentPath(oDlg.FileName) + ("\" & strFilePath & ".xls"))) Then
                System.IO.File.Delete((My.Computer.FileSystem.GetParentPath(oDlg.FileName) + ("\" & strFilePath & ".xls")))
            End If
            ' The sheet is saved as HTML and then renamed with an .xls extension, so the
            ' spreadsheet application opens it as a workbook.
            sprTDS_Sheet1.SaveHtml(My.Computer.FileSystem.GetParentPath(oDlg.FileName) + ("\" & strFilePath & ".html"))
            Rename(My.Computer.FileSystem.GetParentPath(oDlg.FileName) + ("\" & strFilePath & ".html"), My.Computer.FileSystem.GetParentPath(oDlg.FileName) + ("\" & strFilePath & ".xls"))
            BriteRexMain.ShowMessage("File Exported Successfully.")
        End If
    End Sub

    Private Sub TsbChrome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbChrome.Click
        Dim p As Process
        On Error GoTo L1

        blnFormChange = True
        ' Only the two e-filing license types can go on; every other license gets the upgrade
        ' message and returns.
        If BriteRexMain.LicenseType = BriteRexMain.License_Type.LIC_W_EFILING Or BriteRexMain.LicenseType = BriteRexMain.License_Type.LIC_WO_EFILING Then
        Else
            BriteRexMain.ShowMessage("This Feature is available in TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If

        ' Killing UNZipApp and deleting the old TaxCredit text file and zips means CalculateTDS
        ' cannot read results left over from an earlier run for the same PAN and year.
        Dim p1 = Process.GetProcessesByName("UNZipApp")
        For Each p In p1
            p.Kill()
        Next

        If File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & BriteRexMain.strAYLeft & ".txt") Then
            File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & BriteRexMain.strAYLeft & ".txt")
        End If
        blnUnzip = False
        downloD = Application.StartupPath & "\Download"
        If Directory.Exists(downloD) Then
            Dim filez() As String = Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & BriteRexMain.strAYLeft & "*.zip")
            For Each fyle In filez

                File.Delete(fyle)
            Next

        End If
        ' The download runs before CalculateTDS, which reads what it produces.
        Get26ASFile(downloD, "")
        CalculateTDS()
L0:
        Exit Sub
L1:
        ' Errors 5 and 91 return silently. Any other error is logged and reported, then Resume L0
        ' leaves the method.
        If Err.Number = 5 Or Err.Number = 91 Then Exit Sub
        ClsError.LogError("frmTDSDetails - TsbFillDIT_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub Get26ASMozila(ByVal downloD As String)

        Dim p As Process
        Dim dri As DriverforAutomation
        Dim p1 = Process.GetProcessesByName("UNZipApp")
        For Each p In p1
            p.Kill()
        Next
        If File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & BriteRexMain.strAYLeft & ".txt") Then
            File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & BriteRexMain.strAYLeft & ".txt")
        End If
        blnUnzip = False
        ' Whatever path was passed in, the working folder becomes Download under the startup path.
        downloD = Application.StartupPath & "\Download"
        If Directory.Exists(downloD) Then
            Dim filez() As String = Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & BriteRexMain.strAYLeft & "*.zip")
            For Each fyle In filez

                File.Delete(fyle)
            Next

        End If

        ' The created-file handler is attached before the browser starts, so files that arrive
        ' during the session are noticed.
        AddHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        dri = New DriverforAutomation("FireFox", Application.StartupPath + "\Download" & "\")
        dri.Navigate("https://www.incometaxindiaefiling.gov.in/home")

        ' check for Pmgky pop closing message
        dri.PerformScript("$('#pmgky').dialog('close');")
        System.Threading.Thread.Sleep(1000)

        dri.ClickOnCssClassMul_Link("sec_btn")
        System.Threading.Thread.Sleep(1000)
        dri.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")
        ' This busy-waits until the browser reaches the login page. There is no timeout.
        Do Until dri.Url() = "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
        Loop
        dri.PerformsendKeysById("Login_userName", frmAssesseeIndex.txtPAN.Text)
        dri.PerformsendKeysById("Login_password", frmAssesseeIndex.txtEfiligpwd.Text)
        Application.DoEvents()
        Thread.Sleep(1000)
        ' The loop waits for the account home page, but leaves early on the address-update or
        ' skip-address pages. If the URL comes back empty, the whole routine exits.
        Do While Not dri.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
            If dri.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                dri.PerformScript("backToDashboard();")
                Exit Do
            End If
            If dri.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
                Exit Do
            End If
            If dri.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") Then
                Exit Do
            End If
            ' An empty URL is the only way out of this loop other than the pages above.
            If dri.Url() = "" Then Exit Sub
        Loop
        ' The menu and the 26AS link are clicked again on each pass until the View26AS page loads.
        Do While Not dri.Url().Contains("View26AS.html")
            dri.PerformLinkByCssSelector("a[class='top']")
            dri.PerformLinkByCssSelector("[href*='View26AS.html']")

            Thread.Sleep(1000)
            If dri.Url().Contains("View26AS.html") Then
                Exit Do
            End If
        Loop
        Thread.Sleep(1000)
        dri.PerformButtonClickByName("submitType")
        ' The TRACES site opens in a second tab, so the driver switches to tab index 1 before
        ' continuing.
        dri.SwitchToTab(1)
        Thread.Sleep(1000)
        dri.PerformRadioClickById("Details")
        dri.PerformRadioClickById("btn")
        Thread.Sleep(1000)
        dri.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
        dri.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
        dri.PerformDropdownselectByTextById("AssessmentYearDropDown", BriteRexMain.strAY)
        dri.PerformsendKeysById("viewType", "Text")
        dri.PerformButtonClickByXpath("btnSubmit")
        Application.DoEvents()
        ' SendKeys goes to whichever window has OS focus, here the download prompt, choosing the
        ' option below and confirming it.
        SendKeys.Send("{DOWN}")
        SendKeys.Send("{ENTER}")
        ' The created-file handler is invoked directly with no sender or event arguments, in
        ' addition to any watcher events.
        fswTDS_OnCreated(Nothing, Nothing)
        If Directory.Exists(downloD) Then
            fswTDS.Path = downloD
        End If

        ' The driver is disposed before CalculateTDS so the browser session ends first.
        dri.DisposeForDriver()

        CalculateTDS()
    End Sub
End Class
