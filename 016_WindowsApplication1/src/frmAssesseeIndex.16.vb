' Handles events on the assessee index form and shares the module-level state `StrSql`,
' `intAssesseeNo`, `strAY`, `dtAssessee` and `dtNewTaxRegime`. It exports every return-file row to
' a CSV before clearing the table. It opens linked forms, choosing the Form 16 form by assessment
' year, deletes a saved acknowledgement PDF, and switches the new tax regime flag in both the
' database and a cached table before forcing a recomputation. `SaveAckByChrome` drives a browser
' through the income tax e-filing portal: login with PAN and stored password, then the ITR status
' page, the card for the selected year, and finally scraping the dashboard markup into saved
' return details. Closing the form may ask for a database backup first, or run the MySQL backup
' routine, before the application exits.
Imports BriteRex
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports MySqlDBBackup
Imports System.IO
Imports WAProAPI.Controls
Imports FarPoint.Win
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Diagnostics.Eventing

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Newtonsoft.Json

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Sub DeleteAllReturnFileDetailsToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' After confirmation, every ReturnInfo row, ordered by AssesseeNo, is first written to
        ' ReturnFile.csv in the startup folder, and only then is the table emptied. The CSV is
        ' recreated on each run, so it holds only the last export.
        If ShowDialogMSG("Are you Sure want to Delete All Return File Details..") = DialogResult.Yes Then
            StrSql = "Select * from ReturnInfo order by AssesseeNo"
            Dim dt As System.Data.DataTable = GetTable(StrSql)
            Dim writer As StreamWriter
            writer = New StreamWriter(System.Windows.Forms.Application.StartupPath & "\ReturnFile.csv")
            Dim StrTemp As String
            For i As Int32 = 0 To dt.Rows.Count - 1
                StrTemp = ""
                For j As Int32 = 0 To dt.Columns.Count - 1
                    ' The first column of a row is written bare and every later column gets a
                    ' comma and double quotes. For example, values 5, ABC, 2021-22 become
                    ' 5,"ABC","2021-22".
                    If StrTemp = "" Then
                        StrTemp = Trim(dt.Rows(i)(j).ToString())
                    Else
                        StrTemp = StrTemp & ",""" & Trim(dt.Rows(i)(j).ToString()) & """"
                    End If
                Next
                writer.WriteLine(StrTemp)
            Next
            ' The writer is closed before the delete, so the exported file is flushed to disk
            ' before any row is removed.
            writer.Close()
            writer.Dispose()

            ' The delete has no WHERE clause, so every ReturnInfo row goes, not just the current
            ' assessee's.
            StrSql = "Delete from ReturnInfo"
            RunSql(StrSql)
            ShowMessage("All Return File Details Deleted Successfully..")
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblForm16.LinkClicked
        ' Assessment years are compared as text. With the fixed yyyy-yy layout, "2020-21" sorts
        ' before "2021-22" and opens the older Form 16 form, while "2021-22" and later open the
        ' newer one.
        If strAY < "2021-22" Then
            ' Default form instances are used, so a form that is already open is raised to the
            ' front instead of a second copy being created.
            frmForm16Old.Show()
            frmForm16Old.BringToFront()
        Else
            frmForm16.Show()
            frmForm16.BringToFront()
        End If
    End Sub

    Private Sub lblNewTaxRegime_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblUDInDtls.LinkClicked
        frmUDIN.Show()
        frmUDIN.BringToFront()
    End Sub
    Private Sub cboSubGroup_SelectedIndexChanged(sender As Object, e As EventArgs)
        LoadAssesseeList()
    End Sub

    Private Sub lnkDTVSV_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkDTVSV.LinkClicked
        frmResStatus.Show()
        frmResStatus.BringToFront()
    End Sub

    Private Sub picSave154Multiple_Click(sender As Object, e As EventArgs) Handles picSave154Multiple.Click
        frm154files.Show()
        frm154files.BringToFront()
    End Sub

    Private Sub lblEProceeding_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblEProceeding.LinkClicked
        frmEproceedings.Show()
        frmEproceedings.BringToFront()
    End Sub


    Private Sub picDeleteAck_Click(sender As Object, e As EventArgs) Handles picDeleteAck.Click
        If ShowDialogMSG("Are you sure want to delete Acknowledgement file ") = DialogResult.Yes Then
            ' The acknowledgement path is `<shared folder>\e-Return Ack\<AssesseeNo> <AY>
            ' <FileNo>.pdf`. For example, assessee 12, year 2023-24, file A1 gives "12 2023-24
            ' A1.pdf". The label is then reset to show that no acknowledgement is saved.
            System.IO.File.Delete(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString() & " " & strAY.ToString() & " " & txtFileNo.Text.ToString()) & ".pdf")
            Label19.Text = "Save Ack (O)"
        End If
    End Sub
    Private Sub chkNewTaxRegime_CheckedChanged(sender As Object, e As EventArgs)
        ' The regime choice only applies from 2021-22 onward; for earlier years the handler
        ' returns without touching data.
        If strAY < "2021-22" Then Exit Sub
        Dim strTaxRegimeApp As String = ""
        ' Open salary, house-property and other-source forms are closed before the regime flag
        ' changes.
        If frmSalary.IsHandleCreated = True Then frmSalary.Close()
        If frmHouseProperty.IsHandleCreated = True Then frmHouseProperty.Close()
        If frmOtherSource.IsHandleCreated = True Then frmOtherSource.Close()
        ' The stored value is "NewRegime" when checked and an empty string otherwise, and the
        ' global `blnNewTaxRegime` mirrors the same choice.
        If chkNewTaxRegime.Checked = True Then strTaxRegimeApp = "NewRegime" : blnNewTaxRegime = True Else strTaxRegimeApp = "" : blnNewTaxRegime = False
        ' The cached table is searched first. On a hit, the database and the cached row are both
        ' updated, and AcceptChanges stops the edit from counting as a pending change in the
        ' DataTable.
        Dim dr As DataRow() = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY.ToString() & "'")
        If dr.Length > 0 Then
            StrSql = "update NewTaxRegimeInc set TaxRegimeApp='" & strTaxRegimeApp & "' where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
            RunSql((StrSql))
            dr(0).Item("TaxRegimeApp") = strTaxRegimeApp
            dtNewTaxRegime.AcceptChanges()
        Else
            ' Not cached does not mean not stored, so a count query decides between update and
            ' insert. This keeps one NewTaxRegimeInc row per assessee and year.
            StrSql = "select count(*) from NewTaxRegimeInc Where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY.ToString() & "'"
            If Val(GetSqlvalue(StrSql, Nothing).ToString()) > 0 Then
                StrSql = "update NewTaxRegimeInc set TaxRegimeApp='" & strTaxRegimeApp & "' where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
                RunSql((StrSql))
            Else
                StrSql = "insert into NewTaxRegimeInc(AssesseeNo,AY,TaxRegimeApp)" & "values(" & intAssesseeNo.ToString() & ",'" & strAY & "'," & IIf(chkNewTaxRegime.Checked = True, "'NewRegime'", "''") & ")"
                RunSql((StrSql))
            End If
            ' Whichever branch ran, a row is added to the cache, so the next toggle for this
            ' assessee and year takes the cached path.
            Dim dr1 As DataRow = dtNewTaxRegime.NewRow
            dr1("TaxRegimeApp") = strTaxRegimeApp
            dr1("AssesseeNo") = intAssesseeNo.ToString()
            dr1("AY") = strAY
            dtNewTaxRegime.Rows.Add(dr1)
        End If
        ' The flag records that the regime changed, and the computation is run immediately so the
        ' figures follow the new setting.
        blnChangeNewRegimeStatus = True
        ShowErrorMessage("Dear User, You have changed the Status of Section 115BAC. For Proper Income and Tax Calculation please click on Computation button after that Next arrow button upto Tax Details Form.")
        btnComputation_Click(Nothing, Nothing)
    End Sub

    Private Sub SaveAckByChrome()
        ' Every PDF under the Download folder, subfolders included, is deleted first, so any PDF
        ' there later comes from this run.
        If System.IO.Directory.Exists(System.Windows.Forms.Application.StartupPath & "\Download") = True Then
            For Each FilePath As String In My.Computer.FileSystem.GetFiles(System.Windows.Forms.Application.StartupPath & "\Download", Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")

                My.Computer.FileSystem.DeleteFile(FilePath)

            Next
        End If

        Dim intAssessee As Integer = intAssesseeNo
        Dim strBrowser As String = "Chrome"
        ' The browser comes from the DefaultWebBrowser setting and defaults to Chrome. Any value
        ' other than Chrome, FireFox or Edge falls back to IE, and all of them download into the
        ' Download folder.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString()
        End If
        Dim driver As DriverforAutomation
        If strBrowser = "Chrome" Then
            driver = New DriverforAutomation("Chrome", System.Windows.Forms.Application.StartupPath & "\Download\")
        ElseIf strBrowser = "FireFox" Then
            driver = New DriverforAutomation("FireFox", System.Windows.Forms.Application.StartupPath & "\Download\")
        ElseIf strBrowser = "Edge" Then
            driver = New DriverforAutomation("Edge", System.Windows.Forms.Application.StartupPath & "\Download\")
        Else
            driver = New DriverforAutomation("IE", System.Windows.Forms.Application.StartupPath & "\Download\")
        End If

        ' The login page is opened and the assessee's PAN is typed into the user id box and
        ' submitted. The short sleep and DoEvents give the page time to render first.
        Dim strUrl As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        driver.Navigate(strUrl)
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(400)
        driver.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0).Item("PAN").ToString())
        driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' This polls until the password page URL appears. It leaves the whole routine on a closed
        ' driver, an empty URL, or any of the listed portal messages. There is no time limit, and
        ' DoEvents keeps the form responsive while waiting.
        While True
            If driver.DriverClose() = True Then Exit Sub
            If driver.GetContent("body").ToString().Contains("PAN does not exist") Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString().Contains("OTP on mobile number registered with Aadhaar") = True Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString().Contains("Your e-filing account has been locked") Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString().Contains("Your e-filing account has been deactivated") Then
                Exit Sub
            End If
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If driver.Url().Contains("https://eportal.incometax.gov.in/iec/foservices/#/login/password") Then
                Exit While
            End If
        End While
        ' The checkbox next to the password field is ticked and the stored eFilePwd is typed and
        ' submitted with Enter. The pauses between steps let the page react.
        driver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
        System.Threading.Thread.Sleep(500)
        driver.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString())
        System.Threading.Thread.Sleep(1500)
        driver.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)
        ' Until the dashboard URL appears, this loop confirms the "session is currently active"
        ' popup and clicks past the welcome screen on each pass. An invalid password, a closed
        ' driver or an empty URL ends the routine.
        While True
            If driver.DriverClose() = True Then Exit Sub
            If driver.GetContent("body").ToString().Contains("Invalid Password") Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString().Contains("session is currently active") Then
                driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If driver.Url().Contains("welcomeScreen") Then
                driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()

            If driver.Url().Contains("dashboard") Then Exit While
        End While

        ' The page is treated as ready once the body text no longer contains "Loading". The same
        ' wait pattern recurs after each navigation below.
        While True
            Dim strContent As String = driver.GetContent("body").ToString()
            If strContent.Contains("Loading") = True Then
                If driver.Url() = "" Then Exit Sub
                System.Windows.Forms.Application.DoEvents()
                If driver.DriverClose() = True Then Exit Sub
            Else
                Exit While
            End If
        End While

        System.Threading.Thread.Sleep(100)
        ' Scrolling to the top before clicking keeps the absolute-XPath targets in view.
        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(300)

        ' The first nav-bar menu is opened and an item is chosen from its panel. When the page
        ' text contains "Company", the wanted item sits at the third position instead of the
        ' second.
        driver.PerformLinkByCssSelector("#navBar-\ 1")
        System.Threading.Thread.Sleep(300)
        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")

        System.Threading.Thread.Sleep(300)
        Dim strContent1 As String = driver.GetContent("body").ToString()
        If strContent1.Contains("Company") = True Then
            driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
        Else
            driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
        End If

        System.Windows.Forms.Application.DoEvents()

        ' This spins until the URL reaches the ITR status page, or quits if the URL becomes empty.
        While True
            If driver.Url().Contains("itrStatus") Then
                Exit While
            End If
            If driver.Url() = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        End While

        While True
            Dim strContent As String = driver.GetContent("body").ToString()
            If strContent.Contains("Loading") Then
                If driver.Url() = "" Then Exit Sub
                System.Windows.Forms.Application.DoEvents()
                If driver.DriverClose() = True Then Exit Sub
            Else
                Exit While
            End If
        End While


        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        System.Threading.Thread.Sleep(500)

        ' The filter dropdown on the status page is opened and its fourth option is chosen. The
        ' file watcher is then pointed at the Download folder, where the driver saves files.
        driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select")
        System.Threading.Thread.Sleep(400)
        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
        System.Threading.Thread.Sleep(500)
        fswAck.Path = System.Windows.Forms.Application.StartupPath & "\Download"

        ' Up to eight return cards are checked. A card matches when its title equals "A.Y. " plus
        ' the selected year, e.g. "A.Y. 2023-24". When `blnR` is False, the Original card is
        ' wanted; when True, the Revised card is wanted. Its button is clicked, the loop waits out
        ' "Loading", and the search stops.
        For i As Integer = 1 To 8
            System.Threading.Thread.Sleep(300)

            Dim strReturnDetails As String = driver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString() & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")

            If strReturnDetails = "A.Y. " & cboAY.Text Then
                System.Threading.Thread.Sleep(300)
                strReturnDetails = driver.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString() & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                If blnR = False Then
                    If strReturnDetails = "Original" Then
                        System.Threading.Thread.Sleep(300)
                        driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString() & "]/div/mat-card/div/div[4]/div[2]/div[2]/button")

                        While True
                            Dim strContent As String = driver.GetContent("body").ToString()
                            If strContent.Contains("Loading") Then
                                If driver.Url() = "" Then Exit Sub
                                System.Windows.Forms.Application.DoEvents()
                                If driver.DriverClose() = True Then Exit Sub
                            Else
                                Exit While
                            End If
                        End While

                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(500)
                        Exit For
                    End If
                Else
                    If strReturnDetails = "Revised" Then
                        driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[" & i.ToString() & "]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                        While True
                            Dim strContent As String = driver.GetContent("body").ToString()
                            If strContent.Contains("Loading") Then
                                If driver.Url() = "" Then Exit Sub
                                System.Windows.Forms.Application.DoEvents()
                                If driver.DriverClose() = True Then Exit Sub
                            Else
                                Exit While
                            End If
                        End While

                        System.Windows.Forms.Application.DoEvents()
                        System.Threading.Thread.Sleep(500)
                        Exit For
                    End If
                    ' In revised mode, a year-matching card that is not Revised leads to a click
                    ' on the first card's button before the search moves on.
                    driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/section/div[1]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                    System.Threading.Thread.Sleep(300)
                End If
            End If
        Next
        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

        ' The password step is repeated on the current page before the dashboard markup is read.
        driver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
        System.Threading.Thread.Sleep(500)
        driver.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString())
        System.Threading.Thread.Sleep(1500)
        driver.SelectAndSendEnterkey("loginPasswordField")
        System.Threading.Thread.Sleep(500)

        ' The dashboard markup is captured before the driver is disposed. It is then parsed and
        ' saved by `clsReturnFileDetails`, and the return-details grid handler runs to show the
        ' result.
        Dim strHTMLCode As String = driver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
        driver.DisposeForDriver()
        Dim objReturnFileDtls As New clsReturnFileDetails()
        objReturnFileDtls.PopulateReturnFileDtls(strHTMLCode)
        objReturnFileDtls.SaveReturnDetails()

        sprReturnDetails_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' The backup prompt only appears when `blnClose` is False, the database is not MySQL, and the
    ''' AskBackup option is "True". For MySQL, `MySqlDBBacupu` runs instead, and every path except
    ''' the prompt's last branch ends in Application.Exit.
    ''' </summary>
    Private Sub frmAssesseeIndex_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If blnClose = False Then
            If blnIsMySql = False Then
                If dtOption.Rows.Count > 0 Then
                    If dtOption.Select("KeyName ='AskBackup'").Length > 0 Then
                        If dtOption.Select("KeyName ='AskBackup'")(0).Item("KeyValue") = "True" Then
                            ' A Yes answer closes the database connection and starts the external
                            ' backup program with the BackUpFromIT argument before exiting. A No
                            ' answer checks the backup folder and exits. Any other answer returns
                            ' from the handler before the final Application.Exit.
                            strResponse = MsgBox("Do you want to take the Backup of TaxPro IT Database?", MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.OkCancel + MsgBoxStyle.Question)
                            If strResponse = vbYes Then
                                cnTPIT.Close()
                                Shell(System.Windows.Forms.Application.StartupPath & "\BriteRexBackup.exe BackUpFromIT", AppWinStyle.NormalFocus)
                                System.Windows.Forms.Application.Exit()
                            ElseIf strResponse = vbNo Then
                                CheckBackUpFolder()
                                System.Windows.Forms.Application.Exit()
                            Else
                                Exit Sub
                            End If
                        Else
                            System.Windows.Forms.Application.Exit()
                        End If
                    End If
                End If
            Else
                MySqlDBBacupu()
            End If
        End If
        System.Windows.Forms.Application.Exit()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer component container is disposed only on an explicit dispose. The base form
        ' is disposed in Finally, so it runs even if the component disposal throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
