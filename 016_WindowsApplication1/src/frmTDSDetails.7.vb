' Supports the TDS details form. It records advance-tax challans in AdvTaxDetails and refreshes
' the matching installment total on frmTaxDetail. It copies carried-forward TDS rows from the
' previous assessment year into the TDS grid, and imports a CSV into that grid through the
' sprExcel staging sheet. It also drives a browser through the e-filing portal login to request
' the 26AS statement as text. The totals in txtbftds, txtPaidAmt, txtTotalTDS, txtClaimed and
' txtCarryfd are rebuilt from grid columns 8 to 12. The shared activeSpread, set on mouse-down,
' decides which grid the row menu acts on.
Imports WindowsApplication1.BriteRexMain
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Threading
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.IO
Partial Public Class frmTDSDetails
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Asks for confirmation and, on Yes, deletes every AdvTaxDetails row for the current assessee
    ''' and strAY; on No it returns with nothing changed. No rows are inserted here; PopulateAdvance
    ''' adds them one challan per call.
    ''' </summary>
    Private Sub AdvanceTax()
        If MsgBox("Do you want to Import Advance Tax And SA Tax Details.?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            StrSql = "DELETE  From AdvTaxDetails WHERE Assesseeno = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
            RunSql(StrSql)
        Else
            Exit Sub
        End If
        Exit Sub

    End Sub
    ''' <summary>
    ''' Inserts one challan and, when frmTaxDetail is visible, writes the installment's total into
    ''' its advance-tax grid. GetInstallemtNo maps the challan date to an installment number, which
    ''' also picks the grid row as number minus 1, so installment 1 fills row 0 and the number must
    ''' be at least 1.
    ''' </summary>
    Private Sub PopulateAdvance(ByVal strAdDate As Date, ByVal Amount As String, ByVal ChallanNo As String, ByVal BSR As String)
        Dim intInstNo As Integer
        intInstNo = GetInstallemtNo(strAdDate)
        Dim bankname As String = ""
        ' The branch name is looked up in DicBank_BSR by the first three characters of the BSR
        ' code, e.g. "1234567" uses key "123"; codes of three characters or fewer, or unknown
        ' prefixes, leave it empty.
        If BSR.Length > 3 Then
            If DicBank_BSR.ContainsKey(BSR.Substring(0, 3)) Then

                bankname = DicBank_BSR.Item(BSR.Substring(0, 3))
            End If
        End If

        ' Val turns non-numeric amount text into 0, and invariant culture keeps the decimal point
        ' a period inside the SQL; single quotes in BSR, challan number and bank name are doubled
        ' for the string literals.
        StrSql = "Insert into AdvTaxDetails (AssesseeNo,AY,InstallmentNo,ChallanDate,ChallanAmount,BSRCode,ChallanNo,BankBranchName)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & intInstNo & ",'" & strAdDate & "'," & Val(Amount).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & BSR.Replace("'", "''") & "','" & ChallanNo.Replace("'", "''") & "','" & bankname.Replace("'", "''") & "') "
        RunSql(StrSql)
        ' Every database and status branch runs the same sum query, so the cell shows the total of
        ' all stored challans for this installment, not only the one just inserted.
        If blnIsMySql = False Then
            If frmTaxDetail.Visible Then
                If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & intInstNo.ToString & ""
                    ' Amount is reused to hold that total, e.g. challans of 5000 and 2500 in
                    ' installment 2 put 7500 into row 1, column 3.
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intInstNo - 1, 3).Value = Amount

                Else
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & intInstNo.ToString & ""
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intInstNo - 1, 3).Value = Amount
                End If
            End If
        Else
            If frmTaxDetail.Visible Then
                If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Then
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & intInstNo.ToString & ""
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intInstNo - 1, 3).Value = Amount

                Else
                    StrSql = "select sum(ChallanAmount) from AdvTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and InstallmentNo=" & intInstNo.ToString & ""
                    Amount = Val(GetSqlvalue(StrSql, Nothing).ToString)
                    frmTaxDetail.sprAdvanceTax_Sheet1.Cells(intInstNo - 1, 3).Value = Amount
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends previous-year TDS rows with a positive AmountCarryfd below the grid's last non-empty
    ''' row, growing RowCount one row at a time as needed. Each carried amount goes into both column
    ''' 8 and column 11, and column 12 is set to 0, so the whole balance is shown as claimed this
    ''' year. The totals are added to, not reset, so a second call adds the same rows and amounts
    ''' again.
    ''' </summary>
    Private Sub LoadUnabsorbedbfTDS()
1:
        On Error GoTo 3
        StrSql = "select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strPrevAY & "' and AmountCarryfd>0 "
        Dim dtCarR As DataTable = GetTable(StrSql)
        If dtCarR.Rows.Count > 0 Then
            Dim i, iRowIndex As Integer
            ' Starting at NonEmptyRowCount keeps rows already in the grid and writes new ones
            ' after them.
            iRowIndex = sprTDS_Sheet1.NonEmptyRowCount
            For i = 0 To dtCarR.Rows.Count - 1
                If iRowIndex >= sprTDS_Sheet1.RowCount Then
                    sprTDS_Sheet1.RowCount += 1

                End If
                sprTDS_Sheet1.Cells(iRowIndex, 0).Text = dtCarR.Rows(i)("Description").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 1).Text = dtCarR.Rows(i)("TDSTCS").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 2).Text = dtCarR.Rows(i)("DeductorName").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 3).Text = dtCarR.Rows(i)("DeductorTAN").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 4).Text = dtCarR.Rows(i)("Section").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 6).Text = dtCarR.Rows(i)("CertificateNo").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 7).Text = dtCarR.Rows(i)("DeductedYear").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 8).Text = dtCarR.Rows(i)("AmountCarryfd").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 11).Text = dtCarR.Rows(i)("AmountCarryfd").ToString
                sprTDS_Sheet1.Cells(iRowIndex, 12).Text = 0
                sprTDS_Sheet1.Cells(iRowIndex, 9).Text = dtCarR.Rows(i)("AmountPaid").ToString
                txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(iRowIndex, 8).Value)
                ' Column 10 is not written for these rows, so on an empty row this adds 0 to
                ' txtTotalTDS.
                txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(iRowIndex, 10).Value)
                txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(iRowIndex, 11).Value)
                txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(iRowIndex, 12).Value)
                iRowIndex += 1

            Next
        Else
            ' With no matching rows the user is told and the grid and totals stay as they were.
            ShowMessage(" TDS amount carried forward is not available in Previous Assesseement Year " & strPrevAY)
            Exit Sub
        End If


2:
        Exit Sub
3:

        ' Error numbers 5 and 91 end the method without logging; any other error is logged under
        ' this method's label, reported, and resumed at label 2, which exits.
        If Err.Number = 5 Or Err.Number = 91 Then
            Exit Sub
        End If
        Dim errCtrl As String
        errCtrl = "frmTDSDetails - LoadUnabsorbedbfTDS()"
        Call LogError(errCtrl)
        Call ReportErrors()
        Resume 2
    End Sub
    ''' <summary>
    ''' Refreshes TDS data from the 26AS statement. Only the two e-filing licence types may
    ''' continue; others get a message and return. Running UNZipApp processes are killed, and the
    ''' old PAN-year text file and matching zips are deleted before the Edge download runs and
    ''' CalculateTDS recomputes.
    ''' </summary>
    Private Sub TsbFillDIT_Click(sender As Object, e As EventArgs) Handles TsbFillDIT.Click
1:
        On Error GoTo 3
        blnFormChange = True
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            ShowMessage("This Feature is available in TaxPro IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If
        '--------------kill unzip process -------------
        Dim proProcessKill() As Process = Process.GetProcessesByName("UNZipApp")
        For Each proRpaProcess In proProcessKill
            proRpaProcess.Kill()
        Next

        ' ----------- delete textfile if old txtfile will pass to web file and sprsheet does not fill-------
        If File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt") Then
            File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt")
        End If


        ' blnUnzip is cleared and the shared downloD field is pointed at the Download folder
        ' before the download starts.
        blnUnzip = False
        downloD = Application.StartupPath & "\Download"
        If System.IO.Directory.Exists(downloD) Then
            ' For PAN P and strAYLeft Y this removes every file in Download named P-Y*.zip.
            For Each f1 As String In IO.Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text.ToString & "-" & strAYLeft & "*.zip")
                IO.File.Delete(f1)
            Next

        End If

        Call Get26ASFile(downloD, "Edge")
        ' CalculateTDS runs once Get26ASFile returns, including when that method left one of its
        ' wait loops early.
        Call CalculateTDS()
2:
        Exit Sub
3:

        If Err.Number = 5 Or Err.Number = 91 Then
            Exit Sub
        End If
        Dim errCtrl As String
        errCtrl = "frmTDSDetails - TsbFillDIT_Click"
        Call LogError(errCtrl)
        Call ReportErrors()
        Resume 2
    End Sub
    ''' <summary>
    ''' Logs in to the e-filing portal with the PAN and password typed on frmAssesseeIndex, then
    ''' hooks up the download watcher and closes the driver without going on to 26AS. The browser
    ''' comes from the DefaultWebBrowser setting; only "FireFox" is kept, and any other value or a
    ''' missing setting gives Chrome.
    ''' </summary>
    Private Sub Get26ASNewFile(ByVal downloD As String)
1:
        On Error GoTo 3

        AddHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        Dim strBrowser As String = "Chrome"

        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
            If strBrowser <> "FireFox" Then
                strBrowser = "Chrome"
            End If
        End If
        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim drv = New DriverforAutomation(strBrowser, Application.StartupPath & "\Download\")
        drv.Navigate(strLogin)
        System.Windows.Forms.Application.DoEvents()
        Threading.Thread.Sleep(400)
        drv.PerformsendKeysById("panAdhaarUserId", frmAssesseeIndex.txtPAN.Text)
        drv.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/section/section[2]/section[1]/section[2]/button")
        ' Polls until the URL contains "password". It leaves the method if the driver closed, the
        ' page reports an unknown PAN, an Aadhaar OTP login, or a locked or deactivated account,
        ' or the URL is empty. DoEvents keeps the form responsive while waiting.
        While drv.Url.contains("password") = False

            If drv.DriverClose Then
                Exit Sub
            End If
            If drv.GetContent("body").ToString().Contains("PAN does not exist") Then
                'do nothing for wrong user
                Exit Sub
            End If
            If drv.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") Then
                Exit Sub
            End If
            If drv.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then
                Exit Sub
            End If
            If drv.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then
                Exit Sub
            End If

            If drv.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()


        End While

        ' Switches to password login, types the password and presses Enter, with fixed sleeps
        ' between the steps.
        drv.ClickByXpath("//*[@id='passwordCheckBox']/label/div") 'click radio button of login with password
        System.Threading.Thread.Sleep(500)

        drv.PerformsendKeysById("loginPasswordField", frmAssesseeIndex.txtEfiligpwd.Text)

        System.Threading.Thread.Sleep(1500)
        drv.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)


        ' The Created handler is also called directly once, with Nothing for both arguments.
        fswTDS_OnCreated(Nothing, Nothing)

        ' The watcher is pointed at downloD only when that folder exists; otherwise its path is
        ' left unchanged.
        If System.IO.Directory.Exists(downloD) Then
            fswTDS.Path = downloD
        End If
        drv.DisposeForDriver()
2:
        Exit Sub
3:

        If Err.Number = 5 Or Err.Number = 91 Then
            Exit Sub
        End If
        Dim errCtrl As String
        errCtrl = "frmTDSDetails - Get26AS()"
        Call LogError(errCtrl)
        Call ReportErrors()
        Resume 2
    End Sub
    ''' <summary>
    ''' Uses the browser named by strTemp (empty means Chrome) and logs in with the PAN and e-filing
    ''' password from dtAssessee row 0. It then goes from the dashboard to the 26AS site in a second
    ''' tab and submits a text-format request for strAY. Each wait loop polls the URL or body text
    ''' and leaves the method when the URL becomes empty. The work-done entry is recorded before the
    ''' browser opens.
    ''' </summary>
    Private Sub Get26ASFile(ByVal downloD As String, strTemp As String)
        On Error GoTo 2

        AddHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        If strTemp = "" Then
            strTemp = "Chrome"
        End If
        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        Call WorkDoneTriggered("26AS Downloaded", intAssesseeNo, strAY)

        Dim drv = New DriverforAutomation(strTemp, Application.StartupPath & "\Download\")
        drv.Navigate(strLogin)
        System.Windows.Forms.Application.DoEvents()
        Threading.Thread.Sleep(400)
        drv.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0)("PAN").ToString)
        drv.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' Both loops test the same condition, so the outer one ends as soon as the inner one does;
        ' the inner one leaves the method on the same page messages as the login in
        ' Get26ASNewFile.
        While drv.Url.contains("password") = False

            While drv.Url.contains("password") = False

                If drv.DriverClose Then
                    Exit Sub
                End If
                If drv.GetContent("body").ToString().Contains("PAN does not exist") Then
                    'do nothing for wrong user
                    Exit Sub
                End If
                If drv.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") Then
                    Exit Sub
                End If
                If drv.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then
                    Exit Sub
                End If
                If drv.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then
                    Exit Sub
                End If

                If drv.Url = "" Then
                    Exit Sub
                End If
                Application.DoEvents()

            End While
        End While
        System.Threading.Thread.Sleep(200)

        drv.ClickByXpath("//*[@id='passwordCheckBox']/label/div") 'click radio button of login with password
        System.Threading.Thread.Sleep(500)

        drv.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0)("eFilePwd").ToString)

        System.Threading.Thread.Sleep(1500)
        drv.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)



        ' Waits for the dashboard or an "Invalid Password" message. On the way it dismisses the
        ' active-session popup and the welcome screen, and it leaves the method on an invalid
        ' password or an empty URL.
        While drv.Url.contains("dashboard") = False And drv.GetContent("body").ToString().Contains("Invalid Password") = False
            System.Threading.Thread.Sleep(500)
            If drv.GetContent("body").ToString().Contains("session is currently active") Then
                drv.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If

            If drv.Url.Contains("welcomeScreen") Then
                drv.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If

            If drv.GetContent("body").ToString().Contains("Invalid Password") Then
                Exit Sub
            End If

            If drv.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()

        End While

        ' Waits while the body still shows "Loading", then scrolls to the top before the
        ' navigation-bar click.
        While drv.GetContent("body").ToString().Contains("Loading")
            If drv.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
            If drv.DriverClose Then
                Exit Sub
            End If
        End While
        System.Threading.Thread.Sleep(100)
        drv.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        ' The handler is called directly, and the watcher is pointed at downloD, before the 26AS
        ' request is submitted.
        fswTDS_OnCreated(Nothing, Nothing)


        If System.IO.Directory.Exists(downloD) Then
            fswTDS.Path = downloD
        End If
        System.Threading.Thread.Sleep(400)
        drv.PerformLinkByCssSelector("#navBar-\ 1")

        System.Threading.Thread.Sleep(400)

        ' click services
        drv.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        System.Threading.Thread.Sleep(400)
        ' All four status branches click the same XPath, so status does not change the menu item
        ' chosen.
        If dtAssessee.Rows(0)("status").ToString = "Private Company" Then
            drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        ElseIf dtAssessee.Rows(0)("status").ToString = "Public Company" Then
            drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        ElseIf dtAssessee.Rows(0)("status").ToString = "Foreign Company" Then
            drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        Else
            drv.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button")
        End If

        System.Threading.Thread.Sleep(400)

        drv.ClickByXpath("//*[@id='disclaimerModal']/div/div/div[3]/button[2]") 'accept disclaimer popoup

        System.Threading.Thread.Sleep(1000)
        System.Windows.Forms.Application.DoEvents()

        ' The 26AS site opens in a second tab. The loop waits for its welcome page, or on the
        ' third-party view page clicks that form's button and jumps to Start26AS, skipping the
        ' Details and btn clicks.
        drv.SwitchToTab(1)
        System.Threading.Thread.Sleep(300)
        While drv.Url.contains("welcome26AS.xhtml") = False
            If drv.Url = "" Then
                Exit Sub
            End If
            If drv.Url.Contains("https://services.tdscpc.gov.in/serv/tapn/view26ASThrdPrty.xhtml") Then
                drv.ClickByXpath("/html/body/div[1]/div[9]/form/input[1]")
                GoTo Start26AS
            End If
            Application.DoEvents()

        End While

        System.Threading.Thread.Sleep(1000)
        drv.PerformRadioClickById("Details")

        drv.PerformRadioClickById("btn")
        drv.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
        drv.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")


Start26AS:
        ' Waits until the URL is view26AS.xhtml and not the third-party page, leaving the method
        ' if the URL becomes empty.
        While drv.Url.contains("view26AS.xhtml") = False Or drv.Url.Contains("https://services.tdscpc.gov.in/serv/tapn/view26ASThrdPrty.xhtml")
            If drv.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()

        End While


        ' strAY and "Text" are sent as keystrokes, so they must match the text of options in those
        ' dropdowns.
        drv.PerformsendKeysById("AssessmentYearDropDown", strAY)
        drv.PerformsendKeysById("viewType", "Text")
        drv.PerformButtonClickByXpath("btnSubmit")


        drv.DisposeForDriver()
1:
        Exit Sub
2:

        If Err.Number = 5 Or Err.Number = 91 Then
            Exit Sub
        End If
        Dim errCtrl As String
        errCtrl = "frmTDSDetails - Get26AS()"
        Call LogError(errCtrl)
        Call ReportErrors()
        Resume 1
    End Sub
    ''' <summary>
    ''' Changing the assessment year reloads the form through LoadData(False).
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        LoadData(False)
    End Sub

    ''' <summary>
    ''' Picks a CSV file and, after a second confirmation, clears the used range of the TDS grid.
    ''' The CSV is then loaded into the sprExcel staging sheet, split on commas and LF line ends
    ''' with double-quote text qualifiers, and ImportExcelSheet copies it across. Cancelling either
    ''' prompt leaves the grid unchanged.
    ''' </summary>
    Private Sub picExport_Click(sender As Object, e As EventArgs) Handles picExport.Click
        Dim openf As New OpenFileDialog
        openf.DefaultExt = ".csv"
        openf.Filter = "CSV File (*.csv)|*.csv"
        If openf.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim strCsvFilePath As String
        strCsvFilePath = openf.FileName
        If MessageBox.Show("This will clear the TDSDetails table , Do you want to continue?", "TaxPro IT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            sprTDS_Sheet1.ClearRange(0, 0, sprTDS_Sheet1.NonEmptyRowCount - 1, sprTDS_Sheet1.NonEmptyColumnCount - 1, True)
            sprExcel_Sheet1.LoadTextFile(strCsvFilePath, True, IncludeHeaders.None, vbLf, ",", """")
            ImportExcelSheet()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Copies staging rows from 1 onward into TDS rows from 0, so staging row 0 is treated as a
    ''' header and skipped. Staging columns 0 to 3 go to TDS columns 0, 3, 2 and 1, and staging
    ''' columns 4 to 9 go to TDS columns 6 to 11. The totals are zeroed first; txtbftds is not
    ''' summed again here, and column 12 is never written.
    ''' </summary>
    Private Sub ImportExcelSheet()
        Dim i As Integer
        txtTotalTDS.Text = 0
        txtClaimed.Text = 0
        txtCarryfd.Text = 0
        txtbftds.Text = 0
        'loop for Excel spread ranges from 1 to last row for tds table
        For i = 1 To sprExcel_Sheet1.NonEmptyRowCount - 1
            ' Growing whenever i reaches RowCount keeps at least one row beyond the target row i -
            ' 1.
            If i >= sprTDS_Sheet1.RowCount Then
                sprTDS_Sheet1.RowCount += 1
            End If
            sprTDS_Sheet1.Cells(i - 1, 0).Text = sprExcel_Sheet1.Cells(i, 0).Text
            sprTDS_Sheet1.Cells(i - 1, 3).Text = sprExcel_Sheet1.Cells(i, 1).Text
            sprTDS_Sheet1.Cells(i - 1, 2).Text = sprExcel_Sheet1.Cells(i, 2).Text
            sprTDS_Sheet1.Cells(i - 1, 1).Text = sprExcel_Sheet1.Cells(i, 3).Text
            sprTDS_Sheet1.Cells(i - 1, 6).Text = sprExcel_Sheet1.Cells(i, 4).Text
            sprTDS_Sheet1.Cells(i - 1, 7).Text = sprExcel_Sheet1.Cells(i, 5).Text
            sprTDS_Sheet1.Cells(i - 1, 8).Text = sprExcel_Sheet1.Cells(i, 6).Text
            sprTDS_Sheet1.Cells(i - 1, 9).Text = sprExcel_Sheet1.Cells(i, 7).Text
            sprTDS_Sheet1.Cells(i - 1, 10).Text = sprExcel_Sheet1.Cells(i, 8).Text
            sprTDS_Sheet1.Cells(i - 1, 11).Text = sprExcel_Sheet1.Cells(i, 9).Text
            txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(i - 1, 10).Value)
            txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(i - 1, 11).Value)
            txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(i - 1, 12).Value)
        Next
    End Sub

    ''' <summary>
    ''' Deletes the selected rows of whichever grid last got a mouse-down, then recalculates:
    ''' CalculateTDS for the TDS grid, and sprOtherPerson_Change for the other grid.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        If activeSpread.Name = "sprTDS" Then
            DeleteRows(activeSpread)
            CalculateTDS()
        Else
            DeleteRows(activeSpread)
            sprOtherPerson_Change(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Records which grid the context-menu insert and delete commands act on.
    ''' </summary>
    Private Sub sprTDS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS.MouseDown
        activeSpread = Me.sprTDS

    End Sub
    Private Sub sprOtherPerson_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherPerson.MouseDown
        activeSpread = Me.sprOtherPerson
    End Sub

    ''' <summary>
    ''' Insert works on the same shared activeSpread but, unlike delete, triggers no recalculation.
    ''' </summary>
    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs) Handles mnuInsertRow.Click
        InsertRows(BriteRexMain.activeSpread)

    End Sub

    ''' <summary>
    ''' After a column filter changes, the totals are summed over only the rows that pass all
    ''' filters: columns 8 to 12 feed txtbftds, txtPaidAmt, txtTotalTDS, txtClaimed and txtCarryfd.
    ''' When the filter returns no row list, CalculateTDS recalculates everything instead.
    ''' </summary>
    Private Sub sprTDS_AutoFilteredColumn(sender As Object, e As AutoFilteredColumnEventArgs) Handles sprTDS.AutoFilteredColumn
        Dim filter As HideRowFilter = sprTDS_Sheet1.RowFilter
        Dim rowNoArr() As Integer = CType(filter, DefaultRowFilter).GetIntersectedFilteredInRows()
        If rowNoArr Is Nothing Then
            CalculateTDS()
            Exit Sub
        End If

        txtbftds.Text = 0
        txtTotalTDS.Text = 0
        txtClaimed.Text = 0
        txtCarryfd.Text = 0
        txtPaidAmt.Text = 0
        For i As Integer = 0 To rowNoArr.Length - 1
            txtbftds.Text = Val(txtbftds.Text) + Val(sprTDS_Sheet1.Cells(rowNoArr(i), 8).Value)
            txtPaidAmt.Text = Val(txtPaidAmt.Text) + Val(sprTDS_Sheet1.Cells(rowNoArr(i), 9).Value)
            txtTotalTDS.Text = Val(txtTotalTDS.Text) + Val(sprTDS_Sheet1.Cells(rowNoArr(i), 10).Value)
            txtClaimed.Text = Val(txtClaimed.Text) + Val(sprTDS_Sheet1.Cells(rowNoArr(i), 11).Value)
            txtCarryfd.Text = Val(txtCarryfd.Text) + Val(sprTDS_Sheet1.Cells(rowNoArr(i), 12).Value)
        Next
        ' The filtered row numbering is refreshed after the totals are rebuilt.
        setFilteredRowNumber(sprTDS_Sheet1)

    End Sub
End Class
