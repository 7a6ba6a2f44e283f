' Exports statements of income in bulk, collects e-return acknowledgement PDFs and opens helper
' forms and links from the assessee index form. The two export handlers work through shared state:
' strAY, intAssesseeNo, dtIncomeHead and the string flags DoNotShowExportMsg and
' strOpenSOIWordPDF. Each export calls frmTaxDetail's export button handler directly and then
' disposes the form, so the next pass gets a new instance. Generated files land under the startup
' folder in SOI or ITRWord, and clsMoveFile moves them on. The fswAck watcher renames a PDF that
' appears in the Download folder and files it under the shared acknowledgement folder.
Imports System.IO
Imports System.IO.Compression
Imports FarPoint.Win.Spread

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

   '*******************************'
   '        Private Variables
   '*******************************'

    Private Sub mnuSOI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSOI.Click
        ' Any runtime error jumps to ErrPath, which logs it, reports it and resumes at ExitPath.
        ' Statements left between the failing line and ExitPath are skipped.
        On Error GoTo ErrPath
        If ShowDialogMSG("Are you sure want to Get Statement of Income of all Assessee in List.?") = Windows.Forms.DialogResult.No Then Exit Sub
        ' Shared string flags are set here for the export routine in frmTaxDetail to read during
        ' the bulk run.
        DoNotShowExportMsg = "True"
        Dim strAssesseeList As String
        Dim dtIncomeHead As DataTable
        Dim objMoveFile As clsMoveFile
        Dim strFilesMoved As String
        ' When the flag is "True", the user picks a destination, files are generated in the SOI
        ' folder and later moved. If the dialog is cancelled, strSOIBulkExportPath stays empty.
        ' Otherwise the files stay in ITRWord under the startup folder.
        If strOpenSOIWordPDF = "True" Then
            strSOIBulkExportPath = ""
            Dim fdlg As New FolderBrowserDialog
            fdlg.ShowDialog()
            If fdlg.SelectedPath <> "" Then strSOIBulkExportPath = fdlg.SelectedPath.ToString
        Else
            ShowMessage("File Generating in " & Application.StartupPath & " \ ITRWord")
        End If
        ' These must be set before any export call and are reset at the end, so frmTaxDetail
        ' treats every call in this run as part of a bulk export.
        blnBulkExport = True
        blnBulkExportForAll = True

        strAssesseeList = ""
        blnExpSOIMsg = True
        ' Builds a comma-separated list for the SQL IN clause. For example, assessee numbers 3, 7
        ' and 12 give "3,7,12".
        For i = 0 To dtAssesseeList.Rows.Count - 1
            If strAssesseeList = "" Then
                strAssesseeList = dtAssesseeList.Rows(i)("AssesseeNo").ToString
            Else
                strAssesseeList = strAssesseeList & "," & dtAssesseeList.Rows(i)("AssesseeNo").ToString
            End If
        Next


        StrSql = "select distinct * from IncomeHeads " _
               & "where AY='" & strAY & "' and " _
                    & "( sal=1 or cg=1 or HP=1 or OS=1 or BP=1) and AssesseeNo in(" & strAssesseeList & ")"
        dtIncomeHead = Connect.GetTable(StrSql)
        If dtIncomeHead.Rows.Count > 0 Then
            ' Every list item is focused, selected and scrolled into view in turn. The checks
            ' below read intAssesseeNo, dtAssessee and the name and PAN text boxes rather than the
            ' loop index, so they act on whatever assessee that selection leaves loaded.
            For i = 0 To lstAssessee.Items.Count - 1
                lstAssessee.Items(i).Focused = True
                lstAssessee.Items(i).Selected = True
                lstAssessee.Items(i).EnsureVisible()

                ' An export runs only if the current assessee is in dtAssesseeList and has a row
                ' in dtIncomeHead.
                If dtAssesseeList.Select("AssesseeNo=" & intAssesseeNo.ToString).Length > 0 And dtIncomeHead.Select("AssesseeNo=" & intAssesseeNo.ToString).Length > 0 Then
                    If strOpenSOIWordPDF = "True" Then
                        ' An existing file is not regenerated. With a PAN, the expected name is
                        ' PAN, "-", then the first four characters of the AY, so AY "2021-22"
                        ' gives "<PAN>-2021.pdf".
                        If Not IO.File.Exists(Application.StartupPath & "\SOI\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf") And Not txtPAN.Text = "" Then
                            frmTaxDetail.Show()
                            frmTaxDetail.BringToFront()
                            ' The button handler is called directly with Nothing arguments.
                            ' Closing and disposing the form afterwards means the next access to
                            ' frmTaxDetail builds a new default instance for the next assessee.
                            frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                            frmTaxDetail.Close()
                            frmTaxDetail.Dispose()
                        Else
                            ' With no PAN, the file name joins first, middle and last names with
                            ' no separator, followed by "-" and the AY year. The inner check
                            ' requires an empty PAN, so an assessee with a PAN whose file already
                            ' exists is skipped.
                            If Not IO.File.Exists(Application.StartupPath & "\SOI\" & txtFirstName.Text.ToString & txtMiddleName.Text.ToString & txtLastName.Text.ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf") And txtPAN.Text = "" Then
                                frmTaxDetail.Show()
                                frmTaxDetail.BringToFront()
                                frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                                frmTaxDetail.Close()
                                frmTaxDetail.Dispose()
                            End If
                        End If
                    Else
                        ' Same skip-if-exists logic as above, checked against the ITRWord folder
                        ' when files are not being moved to a chosen path.
                        If Not IO.File.Exists(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf") And Not txtPAN.Text = "" Then
                            frmTaxDetail.Show()
                            frmTaxDetail.BringToFront()
                            frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                            frmTaxDetail.Close()
                            frmTaxDetail.Dispose()
                        Else
                            If Not IO.File.Exists(Application.StartupPath & "\ITRWord\" & txtFirstName.Text.ToString & txtMiddleName.Text.ToString & txtLastName.Text.ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf") And txtPAN.Text = "" Then
                                frmTaxDetail.Show()
                                frmTaxDetail.BringToFront()
                                frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                                frmTaxDetail.Close()
                                frmTaxDetail.Dispose()
                            End If
                        End If
                    End If

                End If
            Next
        End If

        objMoveFile = New clsMoveFile
        If strOpenSOIWordPDF = "True" Then
            ' Files generated in the SOI folder are moved on by clsMoveFile. The SOI folder is
            ' then deleted with everything left in it, so it starts empty on the next run.
            strFilesMoved = objMoveFile.MoveFileToFolder(Application.StartupPath & "\SOI")
            ShowMessage("Statement of Income Exported Successfully in " & strSOIBulkExportPath)

            If Directory.Exists(Application.StartupPath & "\SOI") Then
                Directory.Delete(Application.StartupPath & "\SOI", True)
            End If
        Else
            ShowMessage("Statement of Income Exported Successfully in " & Application.StartupPath & "\ITRWord")
        End If

        ' Resets the bulk flags so later single exports behave normally.
        blnBulkExport = False
        blnBulkExportForAll = False

ExitPath:
        Exit Sub
ErrPath:
        LogError("frmAssesseeIndex - mnuSOI_Click")
        ReportErrors()
        Resume ExitPath
    End Sub

    Private Sub lnkSOI_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSOI.LinkClicked
        On Error GoTo ErrPath
        ' The report table and cess rate setup is refreshed before the prompt and again in every
        ' loop pass, because strAY changes inside the loop.
        Call Connect.SetReportTableName_EducessRate()
        If ShowDialogMSG("Are you sure want to get Statement of Income of all Year's for selected Assessee.?") = Windows.Forms.DialogResult.No Then Exit Sub
        DoNotShowExportMsg = "True"
        blnBulkExport = True
        Dim intIndex As Integer = cboAY.SelectedIndex
        Dim objMoveFile As clsMoveFile
        Dim strFilesMoved As String
        ' Each pass exports for the AY currently loaded, then loads the AY of the next combo item.
        ' With 10 items and index 2 selected, i runs from 2 to 7. That exports the years at items
        ' 2 to 7 and leaves item 8 loaded when the loop ends.
        For i = intIndex To cboAY.Items.Count - 3
            Call Connect.SetReportTableName_EducessRate()
            ' On the first pass, dtIncomeHead still holds whatever the form loaded for the
            ' selected year. Later passes use the table reloaded at the end of the previous pass.
            If dtIncomeHead.Rows.Count > 0 Then
                frmTaxDetail.Show()
                frmTaxDetail.BringToFront()
                frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                frmTaxDetail.Close()
                frmTaxDetail.Dispose()
            End If

            ' Derives year strings from the AY text. "2021-22" gives strAYLeft "2021", strPrevAY
            ' and strFinancialYear "2020-21", and dtAYBeginDate "01/04/2021".
            strAY = cboAY.Items(i + 1)
            strAYLeft = Strings.Left(strAY, 4)
            strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Strings.Right(strAYLeft, 2)
            strFinancialYear = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Strings.Right(strAYLeft, 2)
            dtAYBeginDate = "01/04/" & strAYLeft

            ' Reloads the tax details for the new AY before the next pass exports it.
            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTaxDetails.Clear()
            dtTaxDetails = Connect.GetTable(strQsql)

            ' This is a string comparison, valid only while AYs keep the "YYYY-YY" form. "2020-21"
            ' >= "2019-20" gives a rate of 0.04, and "2018-19" gives 0.03.
            If strAY >= "2019-20" Then
                dblCessRate = "0.04"
            Else
                dblCessRate = "0.03"
            End If


            dtIncomeHead = New DataTable
            StrSql = "select * from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dtIncomeHead.Clear()
            dtIncomeHead = Connect.GetTable(StrSql)

        Next

        ' Calling the combo handler directly reloads the form for the AY now selected in the
        ' combo, after the loop has changed strAY and the tables.
        Call cboAY_SelectedIndexChanged(Nothing, Nothing)

        blnBulkExport = False

        objMoveFile = New clsMoveFile
        ' Files are moved from SOI or ITRWord depending on the flag. The string clsMoveFile
        ' returns is shown to the user as the export location.
        If strOpenSOIWordPDF = "True" Then
            strFilesMoved = objMoveFile.MoveFileToFolder(Application.StartupPath & "\SOI")
            If Directory.Exists(Application.StartupPath & "\SOI") Then
                Directory.Delete(Application.StartupPath & "\SOI", True)
            End If
        Else
            strFilesMoved = objMoveFile.MoveFileToFolder(Application.StartupPath & "\ITRWord")
        End If

        ShowMessage("Statement of Income Exported Successfully in " & strFilesMoved)

ExitPath:
        Exit Sub
ErrPath:
        LogError("frmAssesseeIndex - mnuSOI_Click")
        ReportErrors()
        Resume ExitPath
    End Sub

    Private Sub lnkFileManager_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFileManager.LinkClicked
        frmFileManager.Show()
        frmFileManager.BringToFront()
    End Sub

    Private Sub lblAckFile_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAckFile.LinkClicked
        ' Group acknowledgements need one specific group, so "All" and a blank group are rejected
        ' and the text is selected for re-entry.
        If cboGroup.Text = "All" Or cboGroup.Text = "" Then
            ShowMessage("Please select the Group Other than All.")
            cboGroup.SelectAll()
        Else
            If ShowDialogMSG("Are you sure want to Get Ack file of Selected Group and Assessment Year.?") = Windows.Forms.DialogResult.No Then Exit Sub
            Dim objMoveFile As New clsMoveFile
            objMoveFile.MoveAckFile(cboGroup.Text)
        End If


    End Sub


    Private Sub picWapro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picWapro.Click
        ' Clears the shared mobile number list before opening the messaging helper, so no earlier
        ' recipients are carried over.
        strSMSMobileNumbers = ""
        Dim objWAPro As New clsWhatsApp
        objWAPro.CheckWAProServiceInstalled()
        objWAPro.OpenWhatsapp()
    End Sub

    Private Sub WhatsAppSelectedRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WhatsAppSelectedRowToolStripMenuItem.Click

        ' The message is built from the active row of the return details sheet. Columns are read
        ' in the order 0 (AY), 2, 4 (ack no), 1 (filing date) and 5 (status).
        strWhatsAppMsg = "Income Tax Return File Successfully of A.Y." + sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 0).Text + ", " + sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 2).Text + ", Ack No. " + sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 4).Text + ", Filed On " + sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 1).Text + ", Status " + sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 5).Text

        strSMSMobileNumbers = ""

        Dim clobj As New clsWhatsApp

        clobj.OpenWhatsapp()

    End Sub

    Private Sub lblAckFileAssessee_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAckFileAssessee.LinkClicked
        If ShowDialogMSG("Are you sure want To Get All Saved Ack files Of Selected Assessee.?") = Windows.Forms.DialogResult.No Then Exit Sub
        Dim objMoveFile As New clsMoveFile
        ' An empty group name is passed for the assessee-level acknowledgement move.
        objMoveFile.MoveAckFile("")
    End Sub

    Private Sub mnuUpdateReturnStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdateReturnStatus.Click
        If ShowDialogMSG("Are you sure want To update Return file status from Income Tax portal of Assesseement Year - " & strAY.ToString) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim clobj As New clsReturnFileDetails()
        ' Refreshes return status for all assessees, then re-runs the sheet change handler so the
        ' grid shows the new data.
        clobj.ReturnFileDetailsAll("", False)
        sprReturnDetails_Change(Nothing, Nothing)
    End Sub

    Private Sub mnuReturnStatusSelectedAssessee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReturnStatusSelectedAssessee.Click
        Dim clobj As New clsReturnFileDetails()
        clobj.ReturnFileDetailsAll("", False)
        sprReturnDetails_Change(Nothing, Nothing)
        ' Only this handler goes on to call AssignReturnStatus after the refresh.
        AssignReturnStatus()
    End Sub

    Private Sub fswAck_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fswAck.Created
        ' Waits a second after the watcher fires, giving the downloading file time to be
        ' completely written before it is moved.
        System.Threading.Thread.Sleep(1000)
        If strSharedFolderPath = "" Then
            ' With no shared folder configured, falls back to an Acknowledgement folder under the
            ' startup path and creates it if needed.
            strSharedFolderPath = Application.StartupPath & "\Acknowledgement"
            If Not Directory.Exists(strSharedFolderPath) Then
                Directory.CreateDirectory(strSharedFolderPath)
            End If
        End If
        ' Takes a copy of the shared assessee number at the start, so a change during the sleeps
        ' below does not alter the target file name.
        Dim intAssesseeNo5 = intAssesseeNo
        Dim foldername As String = Application.StartupPath & "\Download"
        Dim foldername1 As String = Path.GetFileName(foldername)
        If Not Directory.Exists(strSharedFolderPath & "\e-Return Ack\") Then
            Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack\")
        End If
        Dim StrAckFolderPath As String = Application.StartupPath & "\Download\"
        Dim Ackdi As New IO.DirectoryInfo(StrAckFolderPath)
        Dim aryFi As IO.FileInfo() = Ackdi.GetFiles()
        Dim fi As IO.FileInfo
        Dim AckFileName As String = ""
        ' Generate Acknowledgement form iTax after submission
        For Each fi In aryFi
            If fi.Extension = ".pdf" Then
                AckFileName = Path.GetFullPath(fi.FullName)
            End If

        Next

        ' File name is made unique by AssesseeNo, AY and FileNo, like 1 2021-22
        If AckFileName.EndsWith(".pdf") Then
            Dim strPath As String = AckFileName

            Dim FileName As String = ""
            If blnR = True Then
                If Not (strPath = "") Then
                    ' Trim is applied before the suffix is added. Assessee 1, AY "2021-22" and a
                    ' blank file number give "1 2021-22 Revised.pdf". Any existing file of that
                    ' name is deleted first because File.Move fails when the target exists.
                    FileName = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo5.ToString & " " & strAY.ToString & " " & txtFileNo.Text) & " Revised.pdf"
                    If File.Exists(FileName) Then
                        File.Delete(FileName)
                    End If
                    File.Move(strPath, FileName)

                End If
            Else ' Save Old Return Ack
                If Not (strPath = "") Then
                    ' Same naming without the suffix. Assessee 1, AY "2021-22" and file number 5
                    ' give "1 2021-22 5.pdf".
                    FileName = Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo5.ToString & " " & strAY.ToString & " " & txtFileNo.Text) & ".pdf"
                    If File.Exists(FileName) Then
                        File.Delete(FileName)
                    End If
                    File.Move(strPath, FileName)
                End If
            End If
            ' If the moved file is not visible yet, waits a further three seconds before updating
            ' the labels.
            If Not File.Exists(FileName) Then
                System.Threading.Thread.Sleep(3000)
            End If
            ' Relabels the link for the revised or the original acknowledgement, matching the name
            ' just saved.
            If blnR = True Then
                Label20.Text = "Open Ack (R)"
            Else
                Label19.Text = "Open Ack (O)"
            End If
            ' Deletes the downloaded source if it is still there after the move.
            If IO.File.Exists(strPath) Then
                System.Threading.Thread.Sleep(1000)
                IO.File.Delete(strPath)
            End If
        End If
    End Sub

    Private Sub mnuPaymentDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaymentDetails.Click

        FrmPaymentReceive.Show()
        FrmPaymentReceive.BringToFront()
    End Sub

    Private Sub lblAISReport_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAISReport.LinkClicked
        frmImportAISFiles.Show()
        frmImportAISFiles.BringToFront()

    End Sub

    Private Sub lnkAadrStatus_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAadrStatus.LinkClicked
        Dim clobj As New clsReturnFileDetails()
        clobj.AadhaarLinkStatus(txtPAN.Text, txtAadharNo.Text)
    End Sub

    Private Sub picSave143Multiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSave143Multiple.Click
        frm143files.Show()
        frm143files.BringToFront()
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/pages/deadline.aspx")
    End Sub

    Private Sub lblForm10BD_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblForm10BD.LinkClicked
        frm10BD.Show()
        frm10BD.BringToFront()
    End Sub

    Private Sub Timer4WhatsNew_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4WhatsNew.Tick
        ' Each tick toggles Enabled, so the label blinks at the timer's interval.
        If lblwhatsnew.Enabled Then
            lblwhatsnew.Enabled = False
        Else
            lblwhatsnew.Enabled = True
        End If
    End Sub

    Private Sub picDITLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDITLogin.Click

        Dim clobjQ As New QuickLinkUtility

        ' Paid e-filing licenses, licenses without e-filing and active demos go straight to the
        ' portal login with the PAN and stored password.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
            clobjQ.Quicklinks("login", "Chrome", txtPAN.Text, txtEfiligpwd.Text)
        Else
            ' A free-version user within 15 days of registration gets a notice and is still logged
            ' in. Any other license only gets the upgrade message.
            If FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
                ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
                clobjQ.Quicklinks("login", "Chrome", txtPAN.Text, txtEfiligpwd.Text)
            Else
                ShowMessage("This Feature is available only in TaxPro IT Platinum Version. Please check your license(Press F12) or call 0100-5550100")
            End If


        End If


    End Sub

    Private Sub lblwhatsnew_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblwhatsnew.LinkClicked
        System.Diagnostics.Process.Start("https://downloads.example/Temp/BriteRexUpdateChanges.pdf")
    End Sub

    Private Sub LinkLabel6_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs)
        System.Diagnostics.Process.Start("https://incometaxindia.gov.in/pages/tutorials.aspx")
    End Sub

    Private Sub btnSaveAuditAck_Click(sender As Object, e As EventArgs) Handles btnSaveAuditAck.Click
        ' The audit acknowledgement lives under the shared folder, so without one set the settings
        ' form opens and nothing else happens.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
            Exit Sub

        End If
        ' The button text acts as the mode. In save mode it saves, then calls the audit watcher
        ' handler directly with Nothing arguments instead of waiting for a file event.
        If btnSaveAuditAck.Text = "Save Audit Form Ack" Then
            SaveAuditFormAck()
            fswAuditAck_Created(Nothing, Nothing)

        ElseIf btnSaveAuditAck.Text = "Open Audit Form Ack" Then
            ' The audit acknowledgement is named PAN, "_", AY, then "_Audit.pdf". Quotes are
            ' stripped from the path so it can be wrapped in quotes for explorer.
            Dim strAuditAckPath As String = Trim(strSharedFolderPath & "\e-Return Ack\" & txtPAN.Text.ToString & "_" & strAY.ToString) & "_Audit.pdf"
            Shell("explorer """ & strAuditAckPath.Replace("""", "") & """", AppWinStyle.MaximizedFocus)
        End If

    End Sub

End Class
