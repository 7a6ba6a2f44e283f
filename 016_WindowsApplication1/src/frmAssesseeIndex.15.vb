' Event handlers on the assessee index form for bulk exports, folder setup, acknowledgement and
' AIS file handling, return-status refreshes, and a rebuild of the ReturnInfo table. The bulk
' exports set the shared flag blnBulkExport, then step through the assessee list or the year combo
' so that the form's current-assessee state (intAssesseeNo, strAY, dtIncomeHead, txtPAN and
' related fields) changes. Once per entry they call another form's export handler. File names are
' built from the current assessee number, year, PAN and file number, under the startup folder or
' the shared folder in strSharedFolderPath. Many other handlers only open a form, a quick link or
' a helper class, often after a confirmation prompt.
Imports System.IO

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Private Sub mnuSOI_Click(sender As Object, e As EventArgs) Handles mnuSOI.Click
        ' Any runtime error jumps to L1, which logs and reports it, then resumes at L0 to leave
        ' the sub.
        On Error GoTo L1
        If ShowDialogMSG("Are you sure want to Get Statement of Income of all Assessee in List.?") = DialogResult.No Then Exit Sub
        ShowMessage("File Generating in " & Application.StartupPath & " \ ITRWord")
        blnBulkExport = True
        Dim StrAsslist As String = ""
        ' Builds a comma-separated list of every AssesseeNo in dtAssesseeList, for example
        ' "12,15,31", for the IN clause below. An empty list yields "in()".
        For i As Integer = 0 To dtAssesseeList.Rows.Count - 1
            If StrAsslist = "" Then
                StrAsslist = dtAssesseeList.Rows(i).Item("AssesseeNo").ToString
            Else
                StrAsslist = StrAsslist & "," & dtAssesseeList.Rows(i).Item("AssesseeNo").ToString
            End If
        Next
        ' AND binds tighter than OR here, so a row qualifies when sal or cg is 1, or when HP, OS
        ' and BP are all 1.
        StrSql = "select distinct * from IncomeHeads where AY='" & strAY & "' and ( sal=1 or cg=1 or HP=1 and OS=1 and BP=1) and AssesseeNo in(" & StrAsslist & ")"
        Dim dtD As DataTable = GetTable(StrSql)
        ' Each item is focused and selected in turn. The lookups below use intAssesseeNo,
        ' dtAssessee and txtPAN rather than the loop index, so they act on whatever assessee is
        ' current once the item is selected.
        For i As Integer = 0 To lstAssessee.Items.Count - 1
            lstAssessee.Items(i).Focused = True
            lstAssessee.Items(i).Selected = True
            lstAssessee.Items(i).EnsureVisible()
            Dim rows() As DataRow
            Dim rowsinc() As DataRow
            rows = dtAssesseeList.Select("AssesseeNo=" & intAssesseeNo.ToString)
            rowsinc = dtD.Select("AssesseeNo=" & intAssesseeNo.ToString)
            ' An export runs only when the assessee is in the list and has at least one qualifying
            ' IncomeHeads row for strAY.
            If rows.Length > 0 And rowsinc.Length > 0 Then
                ' A PDF already present is skipped. With a PAN, the name is "<PAN>-<first four
                ' chars of AY>.pdf", for example "<PAN>-2023.pdf" for "2023-24". Without a PAN,
                ' the next branch uses the first, middle and last names joined with no spaces.
                If Not System.IO.File.Exists((Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf")) = True And txtPAN.Text <> "" Then
                    frmTaxDetail.Show()
                    frmTaxDetail.BringToFront()
                    ' The detail form is shown, its export button handler is invoked directly, and
                    ' the form is then closed and disposed, once per exported assessee.
                    frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                    frmTaxDetail.Close()
                    frmTaxDetail.Dispose()
                Else
                    If Not System.IO.File.Exists((Application.StartupPath & "\ITRWord\" & txtFirstName.Text.ToString & txtMiddleName.Text.ToString & txtLastName.Text.ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf")) = True And txtPAN.Text = "" Then
                        frmTaxDetail.Show()
                        frmTaxDetail.BringToFront()
                        frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                        frmTaxDetail.Close()
                        frmTaxDetail.Dispose()
                    End If
                End If
            End If
        Next

        blnBulkExport = False
        ShowMessage("Statement of Income Exported Successfully in " & Application.StartupPath & "\ITRWord")
L0:
        Exit Sub
L1:
        LogError("frmAssesseeIndex - mnuSOI_Click")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub lnkSOI_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSOI.LinkClicked
        On Error GoTo L1
        If ShowDialogMSG("Are you sure want to get Statement of Income of all Year's for selected Assessee.?") = DialogResult.No Then Exit Sub
        blnBulkExport = True
        ' Walks from the selected year to Count-3. Each pass exports the year currently loaded,
        ' then loads the year at index i+1 for the next pass.
        For i As Integer = cboAY.SelectedIndex To cboAY.Items.Count - 3
            SetReportTableName_EducessRate()
            If dtIncomeHead.Rows.Count > 0 Then
                frmTaxDetail.Show()
                frmTaxDetail.BringToFront()
                frmTaxDetail.btnStatementOfIncomeExport_Click(Nothing, Nothing)
                frmTaxDetail.Close()
                frmTaxDetail.Dispose()
            End If
            ' Derived values for the next year, for example strAY "2022-23": strAYLeft "2022",
            ' strPrevAY and strFinancialYear both "2021-22", dtAYBeginDate "01/04/2022".
            strAY = cboAY.Items.Item(i + 1)
            strAYLeft = Strings.Left(strAY, 4)
            strPrevAY = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Strings.Right(strAYLeft, 2)
            strFinancialYear = (Convert.ToDouble(strAYLeft) - 1).ToString & "-" & Strings.Right(strAYLeft, 2)
            dtAYBeginDate = "01/04/" & strAYLeft
            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTaxDetails.Clear()
            dtTaxDetails = GetTable(strQsql)
            ' This is an ordinal string comparison. It works because every AY has the fixed
            ' "yyyy-yy" form: "2020-21" gives 0.04 and "2018-19" gives 0.03.
            If strAY >= "2019-20" Then
                dblCessRate = "0.04"
            Else
                dblCessRate = "0.03"
            End If
            dtIncomeHead = New DataTable
            StrSql = "select * from IncomeHeads where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
            dtIncomeHead.Clear()
            dtIncomeHead = GetTable(StrSql)
        Next
        ' Re-runs the year-change handler for the combo's still-selected index, because the loop
        ' left strAY and the tables on a later year.
        cboAY_SelectedIndexChanged(Nothing, Nothing)
        blnBulkExport = False
        Dim objclsMF As New clsMoveFile
        ' The exported files are moved by clsMoveFile. The path it returns is the one reported to
        ' the user.
        Dim strfilename As String = objclsMF.MoveFileToFolder(Application.StartupPath & "\ITRWord")
        ShowMessage("Statement of Income Exported Successfully in " & strfilename)
L0:
        Exit Sub
L1:
        LogError("frmAssesseeIndex - mnuSOI_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub lnkFileManager_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkFileManager.LinkClicked
        frmFileManager.Show()
        frmFileManager.BringToFront()
    End Sub

    ''' <summary>
    ''' Creates the TaxCredit, Report and ITRWord folders under the startup path. The four shared
    ''' subfolders are created, and the sticky note loaded, only when strSharedFolderPath already
    ''' exists.
    ''' </summary>
    Public Sub CreateFolder()
        On Error GoTo L1
        If Not Directory.Exists(Application.StartupPath & "\" & "TaxCredit") Then
            Call Directory.CreateDirectory(Application.StartupPath & "\" & "TaxCredit")
        End If
        If Not Directory.Exists(Application.StartupPath & "\" & "Report") Then
            Call Directory.CreateDirectory(Application.StartupPath & "\" & "Report")
        End If
        If Not Directory.Exists(Application.StartupPath & "\" & "ITRWord") Then
            Call Directory.CreateDirectory(Application.StartupPath & "\" & "ITRWord")
        End If
        If Directory.Exists(strSharedFolderPath) Then
            If Not Directory.Exists(strSharedFolderPath & "\" & "e-Return Ack") Then
                Call Directory.CreateDirectory(strSharedFolderPath & "\" & "e-Return Ack")
            End If
            If Not Directory.Exists(strSharedFolderPath & "\" & "ITR") Then
                Call Directory.CreateDirectory(strSharedFolderPath & "\" & "ITR")
            End If
            If Not Directory.Exists(strSharedFolderPath & "\" & "TaxProAuditReport") Then
                Call Directory.CreateDirectory(strSharedFolderPath & "\" & "TaxProAuditReport")
            End If
            If Not Directory.Exists(strSharedFolderPath & "\" & "SaveFiles") Then
                Call Directory.CreateDirectory(strSharedFolderPath & "\" & "SaveFiles")
            End If
            txtStickyNote.Text = ReadNotePad()
        End If
L0:
        Exit Sub
L1:
        LogError("frmAssesseeIndex - CreateFolder()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub lblAckFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblAckFile.LinkClicked
        ' Ack files are moved per group, so the "All" entry and an empty group are refused.
        If cboGroup.Text = "All" Or cboGroup.Text = "" Then
            ShowMessage("Please select the Group Other than All.")
            cboGroup.SelectAll()
        Else
            If ShowDialogMSG("Are you sure want to Get Ack file of Selected Group and Assessment Year.?") = DialogResult.No Then Exit Sub
            Dim objclsMF As New clsMoveFile
            objclsMF.MoveAckFile(cboGroup.Text)
        End If
    End Sub

    Private Sub picWapro_Click(sender As Object, e As EventArgs) Handles picWapro.Click
        ' Clears any mobile numbers left from an earlier send before the messaging window opens.
        strSMSMobileNumbers = ""
        Dim objclsWA As New clsWhatsApp
        objclsWA.CheckWAProServiceInstalled()
        objclsWA.OpenWhatsapp()
    End Sub

    Private Sub WhatsAppSelectedRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WhatsAppSelectedRowToolStripMenuItem.Click
        ' The message text comes from the active row of the return grid: column 0 is the AY, 2
        ' follows it, 4 is the ack number, 1 is the filed-on date and 5 is the status.
        strWhatsAppMsg = "Income Tax Return File Successfully of A.Y." & sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 0).Text & ", " & sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 2).Text & ", Ack No. " & sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 4).Text & ", Filed On " & sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 1).Text & ", Status " & sprReturnDetails_Sheet1.Cells(sprReturnDetails_Sheet1.ActiveRowIndex, 5).Text
        strSMSMobileNumbers = ""
        Dim objclsWA As New clsWhatsApp
        objclsWA.OpenWhatsapp()
    End Sub

    Private Sub lblAckFileAssessee_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblAckFileAssessee.LinkClicked
        If ShowDialogMSG("Are you sure want To Get All Saved Ack files Of Selected Assessee.?") = DialogResult.No Then Exit Sub
        Dim objclsMF As New clsMoveFile
        ' An empty group argument is used here for the selected-assessee variant, where the group
        ' handler passes cboGroup.Text.
        objclsMF.MoveAckFile("")
    End Sub

    Private Sub mnuUpdateReturnStatus_Click(sender As Object, e As EventArgs) Handles mnuUpdateReturnStatus.Click
        If ShowDialogMSG("Are you sure want To update Return file status from Income Tax portal of Assesseement Year - " & strAY.ToString) = DialogResult.No Then Exit Sub
        Dim objCLFD As New clsReturnFileDetails
        ' Refreshes return details for every assessee after confirmation. The grid change handler
        ' is then run so the sheet reflects the new data.
        objCLFD.ReturnFileDetailsAll("")
        sprReturnDetails_Change(Nothing, Nothing)
    End Sub

    Private Sub mnuReturnStatusSelectedAssessee_Click(sender As Object, e As EventArgs) Handles mnuReturnStatusSelectedAssessee.Click
        Dim objCLFD As New clsReturnFileDetails
        ' Same refresh without a confirmation prompt. AssignReturnStatus runs after it so the
        ' current assessee's status fields are updated.
        objCLFD.ReturnFileDetailsAll("")
        sprReturnDetails_Change(Nothing, Nothing)
        AssignReturnStatus()
    End Sub

    Private Sub fswAck_Created(sender As Object, e As FileSystemEventArgs) Handles fswAck.Created
        ' Pauses one second before scanning, so a file still being written when the watcher fires
        ' is less likely to be picked up.
        System.Threading.Thread.Sleep(1000)
        ' Without a configured shared folder, the Acknowledgement folder under the startup path
        ' becomes the shared folder for the rest of the session.
        If strSharedFolderPath = "" Then
            strSharedFolderPath = Application.StartupPath & "\Acknowledgement"
            If Not Directory.Exists(strSharedFolderPath) Then
                Directory.CreateDirectory(strSharedFolderPath)
            End If
        End If
        ' The assessee number is captured once so the new file name uses the assessee current when
        ' the event started.
        Dim iAssNo As Integer = intAssesseeNo
        Dim folderPath As String = Application.StartupPath & "\Download"
        Dim dirName As String = Path.GetFileName(folderPath)

        If Not Directory.Exists(strSharedFolderPath & "\e-Return Ack\") Then
            Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack\")
        End If

        Dim folderName As String = Application.StartupPath & "\Download\"
        Dim di As New IO.DirectoryInfo(folderName)
        Dim aryFi As IO.FileInfo() = di.GetFiles()
        Dim strAckFileName As String = ""
        ' If several PDFs sit in Download, the last one returned by GetFiles wins. The extension
        ' test is case-sensitive, so ".PDF" files are ignored.
        For Each j As IO.FileInfo In aryFi
            If j.Extension = ".pdf" Then
                strAckFileName = IO.Path.GetFullPath(j.FullName)
            End If
        Next

        If strAckFileName.EndsWith(".pdf") Then
            Dim strOldName As String = strAckFileName
            Dim strNewName As String = ""
            ' blnR chooses between the revised and original naming. For assessee 12, AY "2023-24"
            ' and file number "F1", the names are "12 2023-24 F1 Revised.pdf" and "12 2023-24
            ' F1.pdf". Trim runs before the suffix, so an empty file number leaves no trailing
            ' space.
            If blnR = True Then
                If strOldName <> "" Then
                    strNewName = Trim(strSharedFolderPath & "\e-Return Ack\" & iAssNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text) & " Revised.pdf"
                    ' An existing target is deleted first, because File.Move throws when the
                    ' destination already exists.
                    If System.IO.File.Exists(strNewName) Then
                        System.IO.File.Delete(strNewName)
                    End If

                    System.IO.File.Move(strOldName, strNewName)
                End If
            Else
                If strOldName <> "" Then
                    strNewName = Trim(strSharedFolderPath & "\e-Return Ack\" & iAssNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text) & ".pdf"
                    If System.IO.File.Exists(strNewName) Then
                        System.IO.File.Delete(strNewName)
                    End If

                    System.IO.File.Move(strOldName, strNewName)
                End If
            End If
            ' Waits three seconds more if the moved file is not yet visible at its new path.
            If Not File.Exists(strNewName) Then
                System.Threading.Thread.Sleep(3000)
            End If

            If blnR = True Then
                Label20.Text = "Open Ack (R)"
            Else
                Label19.Text = "Open Ack (O)"
            End If

            ' Removes the downloaded file if it is still present after the move, waiting a second
            ' before deleting.
            If IO.File.Exists(strOldName) Then
                System.Threading.Thread.Sleep(1000)
                IO.File.Delete(strOldName)
            End If
        End If
    End Sub

    Private Sub mnuPaymentDetails_Click(sender As Object, e As EventArgs) Handles mnuPaymentDetails.Click
        FrmPaymentReceive.Show()
        FrmPaymentReceive.BringToFront()
    End Sub

    Private Sub lblAISReport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblAISReport.LinkClicked
        frmImportAISFiles.Show()
        frmImportAISFiles.BringToFront()
    End Sub

    Private Sub lnkAadrStatus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAadrStatus.LinkClicked
        Dim objCLFD As New clsReturnFileDetails
        objCLFD.AadhaarLinkStatus(txtPAN.Text, txtAadharNo.Text)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://www.google.com/chrome/update/")
    End Sub

    Private Sub lnkUpdateReturnStatus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkUpdateReturnStatus.LinkClicked
        frm10IEReport.Show()
        frm10IEReport.BringToFront()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        ' On Error Resume Next means any failure here, including the registry read, is ignored and
        ' the renewal form still opens.
        Dim folderPath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Chartered Information System\TaxPro Forms", "TPW", "")
        frmRenewalDetailsNew.Show()
        frmRenewalDetailsNew.BringToFront()
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub picSave143Multiple_Click(sender As Object, e As EventArgs) Handles picSave143Multiple.Click
        frm143files.Show()
        frm143files.BringToFront()
    End Sub

    Private Sub PictureBoxAISDelete_Click(sender As Object, e As EventArgs) Handles PictureBoxAISDelete.Click
        If ShowDialogMSG("Are you sure want to delete AIS/TIS file ") = DialogResult.Yes Then
            ' Deletes the same path that btnSaveAIS writes: "<PAN> <AY>AIS.pdf" in the shared AIS
            ' folder. File.Delete does not throw when the file is absent.
            System.IO.File.Delete(Trim(strSharedFolderPath & "\AIS\" & txtPAN.Text.ToString & " " & strAY.ToString) & "AIS.pdf")
            btnSaveAIS.Text = "Save AIS File"
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        System.Diagnostics.Process.Start("https://support.example/help")
    End Sub

    Private Sub btnSaveAIS_Click(sender As Object, e As EventArgs) Handles btnSaveAIS.Click
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder path.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            frmApplicationSetting.WindowState = FormWindowState.Normal
        End If
        ' The button text acts as the mode. "Save AIS File" offers a download, then imports a
        ' chosen PDF. "Open AIS File" opens the saved copy.
        If btnSaveAIS.Text = "Save AIS File" Then
            If ShowDialogMSG("Are you sure want to Download AIS Pdf file? Click on 'Yes' for Download,Click 'No' for Save Manually") = Windows.Forms.DialogResult.Yes Then
                Dim objquicklinks As New QuickLinkUtility
                objquicklinks.Quicklinks("AIS_REPORT_PDF", "Chrome", txtPAN.Text, txtEfiligpwd.Text)
                ShowMessage("Dear User, after Download the AIS Pdf file,Please Click on Save AIS File Button to Save AIS pdf manually from download folder")
            End If
            ' The file number is checked for characters not allowed in Windows file names before
            ' any file work starts.
            If txtFileNo.Text.Contains("/") = True Or txtFileNo.Text.Contains("/") = True Or txtFileNo.Text.Contains(":") = True Or txtFileNo.Text.Contains("*") = True Or txtFileNo.Text.Contains("?") = True Or txtFileNo.Text.Contains("''") = True Or txtFileNo.Text.Contains("<") = True Or txtFileNo.Text.Contains(">") = True Or txtFileNo.Text.Contains("|") = True Then
                ShowErrorMessage("Please Remove Special Character from FileNo like /,\,:,*,?,'',<,>,| after that click here")
            Else
                Dim openfileDlg As New OpenFileDialog
                openfileDlg.Filter = "AIS File-pdf|*.pdf|All Files|*.*"
                openfileDlg.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                openfileDlg.Title = "AIS"
                Dim result As DialogResult = openfileDlg.ShowDialog()
                If result = Windows.Forms.DialogResult.OK Then

                    If Not System.IO.Directory.Exists(strSharedFolderPath & "\AIS") Then
                        System.IO.Directory.CreateDirectory(strSharedFolderPath & "\AIS")
                    End If
                    ' The PAN-and-date-of-birth text is passed to the external tool as the
                    ' password to decrypt the chosen PDF.
                    Dim pass As String = txtPANDOB.Text
                    Dim strOldName As String = openfileDlg.FileName

                    ' The target is "<PAN> <AY>AIS.pdf", for example "<PAN> 2023-24AIS.pdf", since
                    ' Trim runs before "AIS.pdf" is appended.
                    Dim strNewName As String = Trim(strSharedFolderPath & "\AIS\" & txtPAN.Text.ToString & " " & strAY.ToString) & "AIS.pdf"
                    ' Double quotes are stripped from each argument so none can break the quoting
                    ' of the command line. Shell returns without waiting for the tool.
                    Shell(Application.StartupPath & "\TPPDFNew.exe """ & strOldName.Replace("""", "") & """ """ & strNewName.Replace("""", "") & """ decrypt """ & pass.Replace("""", "") & """ 10100000 """, AppWinStyle.MinimizedFocus)
                    ' Because Shell does not wait, this gives the tool three seconds if the output
                    ' is not there yet. The button switches to open mode either way.
                    If Not File.Exists(strNewName) Then
                        System.Threading.Thread.Sleep(3000)
                    End If
                    btnSaveAIS.ForeColor = Color.BlueViolet
                    btnSaveAIS.Text = "Open AIS File"
                End If
            End If
        ElseIf btnSaveAIS.Text = "Open AIS File" Then
            Shell("explorer " & Trim(strSharedFolderPath & "\AIS\" & txtPAN.Text.ToString & " " & strAY.ToString) & "AIS.pdf", AppWinStyle.MaximizedFocus)
        End If
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Dim objquicklinks As New QuickLinkUtility
        objquicklinks.Quicklinks("login", "Chrome", txtPAN.Text, txtEfiligpwd.Text)
    End Sub

    Private Sub lblForm10BD_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblForm10BD.LinkClicked
        frm10BD.Show()
        frm10BD.BringToFront()
    End Sub

    Private Sub mnuOnlineStatusUpdatedDate_Click(sender As Object, e As EventArgs) Handles mnuOnlineStatusUpdatedDate.Click
        frmReportAssesseeInfo.lblReport1.Text = "TaxProWorkOnLog"
        frmReportAssesseeInfo.Show()
        frmReportAssesseeInfo.BringToFront()
    End Sub

    Private Sub picPANDOB2_Click(sender As Object, e As EventArgs) Handles picPANDOB2.Click
        Clipboard.SetText(UCase(txtPANDOB.Text))
    End Sub

    Private Sub lnkOutStandingTM_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOutStandingTM.LinkClicked
        ' The demand-status form opens only for the LIC_W_EFILING license. Other license types get
        ' an information message instead.
        If LicenseType <> License_Type.LIC_W_EFILING Then
            MessageBox.Show("Outstanding Tax Demand Report available only In TaxPro IT Platinum Version.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            frmDemandStatus.Show()
            frmDemandStatus.BringToFront()
        End If
    End Sub

    Private Sub mnuForm16_Click(sender As Object, e As EventArgs) Handles mnuForm16.Click
        On Error GoTo L1
        If ShowDialogMSG("Are you sure want To Get Form 16 For all Assessee In List.?") = DialogResult.No Then Exit Sub
        ' Like the ack-file export, Form 16 export refuses the "All" group and an empty group.
        If cboGroup.Text = "All" Or cboGroup.Text = "" Then
            ShowMessage("Please Select the Group Other than All.")
            cboGroup.SelectAll()
            Exit Sub
        End If
        blnBulkExport = True
        Dim fbd As New FolderBrowserDialog
        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then
            strSaveFile = fbd.SelectedPath
            For i As Integer = 0 To lstAssessee.Items.Count - 1
                lstAssessee.Items(i).Focused = True
                lstAssessee.Items(i).Selected = True
                lstAssessee.Items(i).EnsureVisible()
                ' An assessee is exported only when it has a PAN and no "<PAN>-<AY start
                ' year>.pdf" exists yet in the chosen folder. Unlike the income statement export,
                ' there is no name-based fallback.
                If Not System.IO.File.Exists((strSaveFile & "\" & dtAssessee.Rows(0).Item("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf")) = True And txtPAN.Text <> "" Then
                    frmForm16Old.Show()
                    frmForm16Old.BringToFront()
                    frmForm16Old.btnPreview_Click(Nothing, Nothing)
                    frmForm16Old.Close()
                    frmForm16Old.Dispose()
                End If
            Next
        End If
        blnBulkExport = False
        ShowMessage("Form 16 Exported Successfully In " & strSaveFile)
L0:
        Exit Sub
L1:
        LogError("frmAssesseeIndex - mnuForm16_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub lblPreValBank_Click(sender As Object, e As EventArgs) Handles lblPreValBank.Click

    End Sub

    Private Sub mnuRemoveDuplicateReturn_Click(sender As Object, e As EventArgs) Handles mnuRemoveDuplicateReturn.Click
        Dim strQ As String
        ' Cleanup runs in a fixed order: drop rows with no filing section, normalise dates to
        ' slashes, drop rows whose ack number does not match the filing date, drop filings dated
        ' before their AY began, then de-duplicate.
        StrSql = "Delete from ReturnInfo where RetFileSec='' or RetFileSec is null"
        RunSql(StrSql)
        ' Dashes become slashes so the REPLACE and style 103 (dd/mm/yyyy) conversions below see
        ' one date format.
        StrSql = "update ReturnInfo set FilledOn= REPLACE( FilledOn,'-','/')"
        RunSql(StrSql)
        ' A row is kept only when the ack number's last six characters equal day, month and
        ' two-digit year of FilledOn. For example, "15/07/2023" becomes "15072023", then "1507" +
        ' "23" = "150723".
        strQ = "Delete from ReturnInfo where RIGHT(AckNo,6)<> substring( REPLACE( FilledOn,'/',''),1,4)+substring( REPLACE( FilledOn,'/',''),7,2)"
        RunSql(strQ)

        ' For each i, the AY is "(i-1)-last two digits of i" and its start is 1 April of i-1. For
        ' example, i = 2022 gives AY "2021-22" and start "01/04/2021", and filings dated earlier
        ' are deleted.
        For i As Int16 = 2010 To 2022
            Dim strAYBegin As String
            strAYBegin = "01/04/" & (i - 1).ToString
            StrSql = "Delete from ReturnInfo where AY='" & ((Convert.ToDouble(i) - 1).ToString & "-" & Strings.Right(i, 2)).ToString & "' and convert(datetime,FilledOn,103) < convert(datetime, '" & strAYBegin.ToString & "',103)"
            RunSql(StrSql)
        Next
        ' De-duplication reads the distinct rows over these columns, empties the table and writes
        ' them back. Between the delete-all and UpdateDataSet, those rows exist only in memory.
        strQ = "select Distinct AssesseeNo,AY,FilledOn,ITR,Type,AckNo,Status,RetFileSec,ReceiptNo,ReceiptDate,WithinDueDate,Audited,AssesseeLock from ReturnInfo"
        Dim dtReturnInfo As DataTable = GetTable(strQ)
        StrSql = "Delete from ReturnInfo"
        RunSql(StrSql)
        Dim dtNewReturnInfo As DataTable
        ' The now-empty table is read only to get its schema, so new rows can be built and saved
        ' through UpdateDataSet with this select.
        StrSql = "Select * from ReturnInfo"
        dtNewReturnInfo = GetTable(StrSql)
        Dim dr As DataRow
        For j As Int16 = 0 To dtReturnInfo.Rows.Count - 1
            dr = dtNewReturnInfo.NewRow
            ' Values are copied as strings, so a DBNull source becomes an empty string. ReturnInfo
            ' columns outside the distinct list are not carried over.
            dr.Item("AssesseeNo") = dtReturnInfo.Rows(j).Item("AssesseeNo").ToString
            dr.Item("AY") = dtReturnInfo.Rows(j).Item("AY").ToString
            dr.Item("FilledOn") = dtReturnInfo.Rows(j).Item("FilledOn").ToString
            dr.Item("ITR") = dtReturnInfo.Rows(j).Item("ITR").ToString
            dr.Item("Type") = dtReturnInfo.Rows(j).Item("Type").ToString
            dr.Item("AckNo") = dtReturnInfo.Rows(j).Item("AckNo").ToString
            dr.Item("Status") = dtReturnInfo.Rows(j).Item("Status").ToString
            dr.Item("RetFileSec") = dtReturnInfo.Rows(j).Item("RetFileSec").ToString
            dr.Item("ReceiptNo") = dtReturnInfo.Rows(j).Item("ReceiptNo").ToString
            dr.Item("ReceiptDate") = dtReturnInfo.Rows(j).Item("ReceiptDate").ToString
            dr.Item("WithinDueDate") = dtReturnInfo.Rows(j).Item("WithinDueDate").ToString
            dr.Item("Audited") = dtReturnInfo.Rows(j).Item("Audited").ToString
            dr.Item("AssesseeLock") = dtReturnInfo.Rows(j).Item("AssesseeLock").ToString
            dtNewReturnInfo.Rows.Add(dr)
        Next

        UpdateDataSet(StrSql, dtNewReturnInfo)
        dtNewReturnInfo.Dispose()
        dtReturnInfo.Dispose()
        ShowMessage("Delete Successfully..")
    End Sub

End Class
