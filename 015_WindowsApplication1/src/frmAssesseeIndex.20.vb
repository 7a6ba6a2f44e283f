' Adds return-record, tax-regime and acknowledgement handling to the assessee index form, and
' drives a browser through the income-tax e-filing portal to fetch return status. The methods
' share form-level state: intAssesseeNo and strAY pick the assessee and assessment year, StrSql
' holds the statement about to run, and dtNewTaxRegime caches the NewTaxRegimeInc rows. The two
' regime methods write the choice to the database, mirror it in that cache, and set
' blnNewTaxRegime and blnChangeNewRegimeStatus. SaveAckByChrome logs in with the assessee's PAN
' and password, opens the ITR status page and downloads one acknowledgement. It then parses the
' dashboard into clsReturnFileDetails, saves it and refreshes the return grid.
Imports System.ServiceProcess
Imports System.Windows.Forms.Cursors
Imports System.IO.File
Imports System.IO
Imports MySql.Data
Imports VB = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports RestSharp
Imports System.IO.Compression
Imports System.Threading
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every row is written to ReturnFile.csv under the startup folder before anything is deleted.
    ''' The CSV is overwritten on each run, so it only holds the latest export.
    ''' </summary>
    Private Sub DeleteAllReturnFileDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ShowDialogMSG("Are you Sure want to Delete All Return File Details..") = Windows.Forms.DialogResult.Yes Then
            StrSql = "Select * from ReturnInfo25 order by AssesseeNoUNION Select * from ReturnInfo order by AssesseeNo"
            Dim dtReturnFile As DataTable = Connect.GetTable(StrSql)
            Dim strm As New StreamWriter(Application.StartupPath + "\" + "ReturnFile.csv")
            Dim strLine As String
            ' The first column is written bare and every later column is wrapped in double quotes.
            ' A row holding 12 and ABC becomes: 12,"ABC". Cell values are trimmed first.
            For dRow As Integer = 0 To dtReturnFile.Rows.Count - 1
                strLine = ""
                For col As Integer = 0 To dtReturnFile.Columns.Count - 1
                    If strLine = "" Then
                        strLine = Trim(dtReturnFile.Rows(dRow).Item(col).ToString)
                    Else
                        strLine = strLine & "," & Chr(34) & Trim(dtReturnFile.Rows(dRow).Item(col).ToString) & Chr(34)
                    End If
                Next
                strm.WriteLine(strLine)
            Next
            ' The writer is closed before the delete runs, so the export is complete on disk even
            ' if the delete fails.
            strm.Close()
            strm.Dispose()

            ' Only one table is emptied, chosen by year. The years are compared as text, which
            ' works because every year has the same "YYYY-YY" shape. For "2023-24", "2023" sorts
            ' before "2024", so ReturnInfo is cleared. For "2024-25" or later, ReturnInfo25 is
            ' cleared.
            If strAY < "2024-25" Then
                StrSql = "Delete from ReturnInfo"
            Else
                StrSql = "Delete from ReturnInfo25"
            End If

            Connect.RunSql(StrSql)
            ShowMessage("All Return File Details Deleted Successfully..")
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Text comparison of the year decides which Form 16 screen opens: "2021-22" and later open
        ' frmForm16, and earlier years open frmForm16Old.
        If strAY >= "2021-22" Then
            frmForm16.Show()
            frmForm16.BringToFront()
        Else
            frmForm16Old.Show()
            frmForm16Old.BringToFront()
        End If
    End Sub

    Private Sub lblNewTaxRegime_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub cboSubGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadAssesseeList()
    End Sub

    Private Sub lnkDTVSV_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDTVSV.LinkClicked
        frmResStatus.Show()
        frmResStatus.BringToFront()
    End Sub


#Region "   Save Other selected Multiple acknowledgement files   "


    Private Sub picSave154Multiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave154Multiple.Click
        frm154files.Show()
        frm154files.BringToFront()
    End Sub

    Private Sub lblEProceeding_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblEProceeding.LinkClicked
        frmEproceedings.Show()
        frmEproceedings.BringToFront()
    End Sub

#End Region

    Private Sub picDeleteAck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDeleteAck.Click
        If ShowDialogMSG("Are you sure want to delete Acknowledgement file ") = Windows.Forms.DialogResult.Yes Then
            ' The path is built as shared folder\e-Return Ack\AssesseeNo AY FileNo.pdf. For
            ' assessee 15, year 2024-25 and file number A1, that gives "15 2024-25 A1.pdf". Trim
            ' runs before ".pdf" is added, so stray spaces around the file number are dropped.
            ' File.Delete raises no error when the file is already absent.
            Dim ackfilepath As String = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) & ".pdf"
            File.Delete(ackfilepath)
            ' The label goes back to its "not saved" caption so the form no longer shows an
            ' acknowledgement for this return.
            Label19.Text = "Save Ack (O)"
        End If
    End Sub
    

    Private Sub chkNewTaxRegime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Nothing happens for years before 2021-22, so neither the database nor blnNewTaxRegime
        ' changes for older returns.
        If strAY >= "2021-22" Then
            Dim strType As String = ""
            ' Open salary, house-property and other-source forms are closed before the regime flag
            ' changes. Their next opening therefore starts under the new setting.
            If frmSalary.IsHandleCreated = True Then frmSalary.Close()
            If frmHouseProperty.IsHandleCreated = True Then frmHouseProperty.Close()
            If frmOtherSource.IsHandleCreated = True Then frmOtherSource.Close()

            ' "NewRegime" marks the new regime and an empty string marks the old one. The same
            ' value goes to the database and to the cached row.
            If chkNewTaxRegime.Checked = True Then
                strType = "NewRegime"
                blnNewTaxRegime = True
            Else
                strType = ""
                blnNewTaxRegime = False
            End If


            ' The in-memory cache is checked first. A hit updates both the table and the cached
            ' row, and AcceptChanges marks that cached edit as already saved.
            Dim row() As DataRow = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'")
            If row.Length > 0 Then
                StrSql = "update NewTaxRegimeInc set TaxRegimeApp='" & strType & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(StrSql)
                row(0)("TaxRegimeApp") = strType
                dtNewTaxRegime.AcceptChanges()
            Else
                ' On a cache miss the database may still hold the row, so a count decides between
                ' update and insert. This stops a duplicate AssesseeNo/AY row being inserted.
                StrSql = "select count(*) from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                Dim count As Double = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)
                If count > 0 Then
                    StrSql = "update NewTaxRegimeInc set TaxRegimeApp='" & strType & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    Connect.RunSql(StrSql)
                Else
                    StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,TaxRegimeApp)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & IIf(chkNewTaxRegime.Checked = True, "'NewRegime'", "''") + ")"
                    Connect.RunSql(StrSql)
                End If
                ' After either branch the row is added to the cache, so the next toggle for this
                ' assessee and year takes the cached-update path.
                Dim rownew As DataRow = dtNewTaxRegime.NewRow
                rownew("TaxRegimeApp") = strType
                rownew("AssesseeNo") = intAssesseeNo.ToString
                rownew("AY") = strAY
                dtNewTaxRegime.Rows.Add(rownew)
            End If
            ' Other code can read this flag to learn that the regime choice was changed in this
            ' session.
            blnChangeNewRegimeStatus = True

            ' When blnSaveForm10IEA is set, the Form 10IEA prompts are skipped, though the regime
            ' has already been saved.
            If blnSaveForm10IEA = True Then
                Exit Sub
            ElseIf ((chkNewTaxRegime.Checked = True And strAY >= "2025-26") And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person")) Then
                ' ShowDialog blocks until the information form closes, so the Yes/No question only
                ' appears afterwards.
                frm10IEInformation.ShowDialog()
                frm10IEInformation.BringToFront()
                If ShowDialogMSG("Dear User,In case of Business/Profession income If you have opted OLD TAX REGIME in AY 2024-25 and Want to opted NEW TAX REGIME in AY " + strAY + "  then Please File Form 10IEA for Re-entering in New Regime." + vbNewLine + vbNewLine + " 'Click on 'Yes' to fill Form 10IEA details otherwise click on 'No'.") = Windows.Forms.DialogResult.Yes Then
                    frm10IEAReport.ShowDialog()
                    frm10IEAReport.BringToFront()
                End If
            ElseIf ((chkNewTaxRegime.Checked = False And strAY >= "2024-25") And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person")) Then
                frm10IEInformation.ShowDialog()
                frm10IEInformation.BringToFront()
                If ShowDialogMSG("Dear User,From AY 2024-25 In case of Business/Profession income-Form 10IEA (For opted Old Tax regime) is mandatory to file on or before return filing due date." + vbNewLine + " Click on 'Yes' to fill Form 10IEA details otherwise click on 'No'.") = Windows.Forms.DialogResult.Yes Then
                    frm10IEAReport.ShowDialog()
                    frm10IEAReport.BringToFront()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Performs the same close-forms, persist and cache steps as the checkbox handler. It has no
    ''' year check and no Form 10IEA prompts, so callers must make sure the year is one where the
    ''' regime applies.
    ''' </summary>
    Private Sub RaiseNewTaxRegimeChanged()
        Dim strType As String = ""
        If frmSalary.IsHandleCreated = True Then frmSalary.Close()
        If frmHouseProperty.IsHandleCreated = True Then frmHouseProperty.Close()
        If frmOtherSource.IsHandleCreated = True Then frmOtherSource.Close()

        If chkNewTaxRegime.Checked = True Then
            strType = "NewRegime"
            blnNewTaxRegime = True
        Else
            strType = ""
            blnNewTaxRegime = False
        End If


        Dim row() As DataRow = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'")
        If row.Length > 0 Then
            StrSql = "update NewTaxRegimeInc set TaxRegimeApp='" & strType & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            row(0)("TaxRegimeApp") = strType
            dtNewTaxRegime.AcceptChanges()
        Else
            StrSql = "select count(*) from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            Dim count As Double = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)
            If count > 0 Then
                StrSql = "update NewTaxRegimeInc set TaxRegimeApp='" & strType & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                Connect.RunSql(StrSql)
            Else
                StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,TaxRegimeApp)values(" & intAssesseeNo.ToString & ",'" & strAY & "'," & IIf(chkNewTaxRegime.Checked = True, "'NewRegime'", "''") + ")"
                Connect.RunSql(StrSql)
            End If
            Dim rownew As DataRow = dtNewTaxRegime.NewRow
            rownew("TaxRegimeApp") = strType
            rownew("AssesseeNo") = intAssesseeNo.ToString
            rownew("AY") = strAY
            dtNewTaxRegime.Rows.Add(rownew)
        End If
        blnChangeNewRegimeStatus = True
    End Sub

    ''' <summary>
    ''' Any PDF left in the Download folder, including subfolders, is deleted first. After that,
    ''' only this run's acknowledgement can appear there.
    ''' </summary>
    Private Sub SaveAckByChrome()
        'Delete all files from Download folder 
        If Directory.Exists(Application.StartupPath + "\Download") = True Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath + "\Download", Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(foundFile)
            Next
        End If
        Dim AssNo As Integer = intAssesseeNo
        Dim AssStatus As String = "Chrome"
        Dim ObjDriver As DriverforAutomation
        ' The DefaultWebBrowser setting picks the driver. The known values are Chrome, FireFox and
        ' Edge, and any other value falls to IE. If the setting is missing, Chrome is used.
        ' Downloads go to the Download folder under the startup path.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            AssStatus = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString
            Select Case AssStatus
                Case "Chrome"
                    ObjDriver = New DriverforAutomation("Chrome", System.Windows.Forms.Application.StartupPath + "\Download\")
                Case "FireFox"
                    ObjDriver = New DriverforAutomation("FireFox", System.Windows.Forms.Application.StartupPath + "\Download\")
                Case "Edge"
                    ObjDriver = New DriverforAutomation("Edge", System.Windows.Forms.Application.StartupPath + "\Download\")
                Case Else
                    ObjDriver = New DriverforAutomation("IE", System.Windows.Forms.Application.StartupPath + "\Download\")
            End Select
        Else
            ObjDriver = New DriverforAutomation("Chrome", System.Windows.Forms.Application.StartupPath + "\Download\")
        End If
        Dim strurl As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        ObjDriver.Navigate(strurl)
        Application.DoEvents()
        Thread.Sleep(400)

        'Enter PAN No. 
        ObjDriver.WaitForElementById("panAdhaarUserId", 30)
        Thread.Sleep(100)
        ObjDriver.ClickById("panAdhaarUserId")
        ' The PAN comes from the first row of dtAssessee, so that table must already hold the
        ' current assessee.
        ObjDriver.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0)("PAN").ToString)
        ObjDriver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        'wait of load
        Do
            If ObjDriver.DriverClose = True Then Exit Sub
            If ObjDriver.GetContent("body").ToString.Contains("PAN does not exist") = True Then Exit Sub
            If ObjDriver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") = True Then Exit Sub
            If ObjDriver.GetContent("body").ToString.Contains("Your e-filing account has been locked") = True Then Exit Sub
            If ObjDriver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") = True Then Exit Sub
            If ObjDriver.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until ObjDriver.Url().Contains("https://eportal.incometax.gov.in/iec/foservices/#/login/password")
        'set password  
        ObjDriver.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        Thread.Sleep(500)
        ObjDriver.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0)("eFilePwd").ToString)
        Thread.Sleep(1500)
        ObjDriver.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)
        ' This polls until the dashboard URL appears. On the way it dismisses the active-session
        ' popup and the welcome screen. It stops on invalid-password or mandatory-field text, or
        ' an empty URL.
        Do While ObjDriver.Url().Contains("dashboard") = False
            If ObjDriver.GetContent("body").ToString.Contains("session is currently active") = True Then
                ObjDriver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If ObjDriver.Url().Contains("welcomeScreen") = True Then
                ObjDriver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If ObjDriver.GetContent("body").ToString.Contains("Invalid Password") = True Then
                Exit Sub
            End If
            If ObjDriver.GetContent("body").ToString.Contains("This is a Mandatory Field.") = True Then
                Exit Sub
            End If
            If ObjDriver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        ' The dashboard keeps showing "Loading" while it fills. Clicking menu items before that
        ' text clears could hit elements that are not there yet.
        Do While ObjDriver.GetContent("body").ToString.Contains("Loading") = True
            If ObjDriver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
            If ObjDriver.DriverClose = True Then Exit Sub
        Loop
        Thread.Sleep(100)
        ObjDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Thread.Sleep(300)
        ObjDriver.ClickByXpath("//*[@id='e-File']/span")
        ObjDriver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        Thread.Sleep(300)
        ObjDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")

        Thread.Sleep(300)
        ' The ITR status menu item sits in a different position when the page mentions Company, so
        ' the third entry is clicked for those accounts and the second otherwise.
        If ObjDriver.GetContent("body").ToString.Contains("Company") = True Then
            ObjDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
        Else
            ObjDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        End If
        Application.DoEvents()
        Do While ObjDriver.Url().Contains("itrStatus") = False
            If ObjDriver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        Do While ObjDriver.GetContent("body").ToString.Contains("Loading") = True
            If ObjDriver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
            If ObjDriver.DriverClose = True Then Exit Sub
        Loop
        ObjDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Thread.Sleep(700)
        ' These clicks set the ITR status page's drop-down filters by fixed option positions
        ' (options 4 and 3). They depend on the portal keeping that layout.
        ObjDriver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select/div/div[2]/div/svg")
        Thread.Sleep(700)
        ObjDriver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]")
        ObjDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]/span")
        Thread.Sleep(800)
        ObjDriver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[2]")
        Thread.Sleep(500)
        ObjDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[3]/span")
        Thread.Sleep(500)
        ObjDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Thread.Sleep(500)
        ' fswAck's Path is pointed at the Download folder before any download starts, so its file
        ' events cover the folder the driver saves into.
        fswAck.Path = Application.StartupPath + "\Download"
        ' At most eight status cards are checked, indexes 1 to 8, stopping at the first card whose
        ' year and filing type match.
        Dim ack As Integer = 1
        Do
            Dim strLabel As String
            Thread.Sleep(300)
            strLabel = ObjDriver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" + ack.ToString + "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
            ' The card title must equal "A.Y. " plus the year in cboAY. Choosing 2024-25 there
            ' matches only cards headed "A.Y. 2024-25".
            If strLabel = "A.Y. " + cboAY.Text Then
                Thread.Sleep(300)
                strLabel = ObjDriver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" + ack.ToString + "]/div/mat-card/div/div[1]/div[2]/mat-label")
                ' When blnR is False an "Original" filing is wanted, and otherwise a "Revised"
                ' one. The download button is clicked on the first matching card.
                If blnR = False Then
                    If strLabel = "Original" Then
                        Thread.Sleep(300)
                        ObjDriver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" + ack.ToString + "]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                        Do While ObjDriver.GetContent("body").ToString.Contains("Loading") = True
                            If ObjDriver.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If ObjDriver.DriverClose = True Then Exit Sub
                        Loop
                        Application.DoEvents()
                        Thread.Sleep(500)
                        ' Once loading finishes, Enter is sent to whichever window has focus, to
                        ' accept any prompt the download raises. The loop then ends.
                        System.Windows.Forms.SendKeys.SendWait("{ENTER}")
                        Exit Do
                    End If
                Else
                    If strLabel = "Revised" Then
                        ObjDriver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" + ack.ToString + "]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                        Do While ObjDriver.GetContent("body").ToString.Contains("Loading") = True
                            If ObjDriver.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If ObjDriver.DriverClose = True Then Exit Sub
                        Loop
                        Application.DoEvents()
                        Thread.Sleep(500)
                        System.Windows.Forms.SendKeys.SendWait("{ENTER}")
                        Exit Do
                    End If
                    Thread.Sleep(300)
                End If
                ' When the year matches but the filing type does not, the first card's button is
                ' clicked before the next card is tried.
                ObjDriver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/section/div[1]/div/mat-card/div/div[4]/div[2]/div[2]/button")
            End If
            ack = ack + 1
        Loop Until ack = 9
        ' The dashboard content is read before the driver is disposed, because it cannot be read
        ' once the browser is gone.
        Dim tblxpath As String = ObjDriver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        ObjDriver.DisposeForDriver()

        Dim ObjReturnFileDetail As New clsReturnFileDetails
        ' The captured dashboard is parsed into return-file details and saved. Calling
        ' sprReturnDetails_Change with no sender then reloads the grid from the saved data.
        ObjReturnFileDetail.PopulateReturnFileDtls(tblxpath)
        ObjReturnFileDetail.SaveReturnDetails()
        sprReturnDetails_Change(Nothing, Nothing)
        Thread.Sleep(500)
    End Sub

End Class
