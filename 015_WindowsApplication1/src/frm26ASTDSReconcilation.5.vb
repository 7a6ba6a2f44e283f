' Handles the reconciliation form's user actions: inserting and deleting rows in whichever grid
' was last clicked, importing a 26AS tax-credit file, keeping the paid, deducted and claimed
' totals in step with the grids and their filters, and exporting or appending the comparison
' results. The MouseDown handlers here set the shared activeSpread field, which the Insert and
' Delete menu commands read. An import clears old files, fetches or picks a file, unpacks it with
' the external UNZipApp helper, imports the text, then recomputes totals through
' spr26ASTaxDetails_Change. Several paths keep the imported text under TaxCredit, named by PAN and
' assessment year.
Imports System.IO
Imports FarPoint.Win.Spread.Model
Partial Public Class frm26ASTDSReconcilation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only when the active grid is one of the five reconciliation grids; any other name falls
    ''' through with no action. Every branch makes the same DeleteRows call on the active grid.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click

        If activeSpread.Name = "spr26ASTaxDetails" Then
            DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "spr26ASCurrentData" Then
            DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "spr26ASMatchData" Then
            DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "spr26ASMismatchData" Then
            DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "sprDeleted26ASData" Then
            DeleteRows(activeSpread)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the delete menu: rows are inserted only into one of the five named reconciliation
    ''' grids, and any other active grid is ignored.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        If activeSpread.Name = "spr26ASTaxDetails" Then
            InsertRows(activeSpread)
        ElseIf activeSpread.Name = "spr26ASCurrentData" Then
            InsertRows(activeSpread)
        ElseIf activeSpread.Name = "spr26ASMatchData" Then
            InsertRows(activeSpread)
        ElseIf activeSpread.Name = "spr26ASMismatchData" Then
            InsertRows(activeSpread)
        ElseIf activeSpread.Name = "sprDeleted26ASData" Then
            InsertRows(activeSpread)
        End If
    End Sub
    ''' <summary>
    ''' Starts the download-based 26AS import. Only the LIC_W_EFILING and LIC_WO_EFILING license
    ''' types pass the empty Then branch; every other type gets the message and the method stops.
    ''' </summary>
    Private Sub tsdchrome1_Click(sender As Object, e As EventArgs) Handles tsdchrome1.Click
        On Error GoTo L1
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Then
        Else
            ShowMessage("This Feature Is available In GalreRen IT Platinum Version. Please check your license(Press F12 button from Assessee Index).")
            Exit Sub
        End If
        ' Any running UNZipApp helper is ended before a new import begins, so an earlier instance
        ' is not still working on the files about to be deleted.
        Dim Prs() As Process = Process.GetProcessesByName("UNZipApp")
        For Each Pr As Process In Prs
            Pr.Kill()
        Next
        ' Removes the stored text file for this PAN and year, named in the PAN-AY.txt pattern, so
        ' the next import writes a fresh copy.
        If IO.File.Exists(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt") Then
            IO.File.Delete(Application.StartupPath & "\TaxCredit\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".txt")
        End If
        ' downloD is shared with UnzipTaxCreditFile_Chrome, which compares it with the TaxCredit
        ' folder to decide whether the unpacked text file must be moved there.
        blnUnzip = False
        downloD = Application.StartupPath & "\Download"
        If Directory.Exists(downloD) Then
            ' The wildcard deletes every zip whose name begins with PAN-AY, including numbered
            ' copies, so only files from this download remain in the folder.
            Dim FilesToDelete As String() = Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.zip")
            For Each FileToDelete As String In FilesToDelete
                File.Delete(FileToDelete)
            Next
        End If
        If Directory.Exists(downloD) Then
            Dim FilesToDelete As String() = Directory.GetFiles(downloD, frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & "*.pdf")
            For Each FileToDelete As String In FilesToDelete
                File.Delete(FileToDelete)
            Next
        End If
        ' After the fetch, totals are recomputed by calling the change handler directly; it
        ' ignores its sender and event arguments, so Nothing is passed for both.
        Get26ASFile(downloD, "")
        spr26ASTaxDetails_Change(Nothing, Nothing)
L0:     Exit Sub
L1:
        ' Errors 5 and 91 end the method silently without logging; every other error is logged and
        ' reported, then Resume L0 leaves through the normal exit.
        If Err.Number = "5" Or Err.Number = "91" Then
            'Object not assigned
            Exit Sub
        Else
            ClsError.LogError("frm26ASTDSReconcilation - TsbFillDIT_Click")
            ClsError.ReportErrors()
            Resume L0
        End If
    End Sub

    ''' <summary>
    ''' The same checkbox also decides, in UnzipTaxCreditFile_Chrome, whether the import goes to the
    ''' tax-details grid or the current-data grid.
    ''' </summary>
    Private Sub chkimportTax_CheckedChanged(sender As Object, e As EventArgs) Handles chkimportTax.CheckedChanged
        If chkimportTax.Checked Then
            tstTaxButton.Enabled = True
        Else
            tstTaxButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unpacks a downloaded archive with UNZipApp, using the assessee's date of birth as the
    ''' password, imports the resulting text file, and then stops watching for new files through
    ''' fswTDS.
    ''' </summary>
    Private Sub UnzipTaxCreditFile_Chrome(fileName As String)
        On Error GoTo L1
        Dim strPassword As String
        Dim strPath As String
        Dim arr() As String
        ' The password is the date of birth with its slashes removed, e.g. "15/08/1980" becomes
        ' "15081980". The default date string "01-01-0001" contains no slashes, so it is mapped to
        ' "01010001" directly.
        If dtAssessee.Rows(0)("DOB").ToString = "01-01-0001" Then
            strPassword = "01010001"
        Else
            strPassword = Replace(dtAssessee.Rows(0)("DOB").ToString, "/", "")
        End If
        strPath = fileName
        arr = Split(strPath, ".")
        ' Shell launches the helper and returns at once without waiting for it, which is why the
        ' text file may not exist yet on the next lines.
        Shell(Application.StartupPath & "\UNZipApp.exe """ & strPassword & """ """ & strPath & """", AppWinStyle.MaximizedFocus)
        ' The unpacked file is expected at the same path with "zip" replaced by "txt", e.g.
        ' "...\Download\PAN-AY.zip" becomes "...\Download\PAN-AY.txt".
        strPath = Replace(strPath, "zip", "txt")
        ' Only a single fixed ten-second wait is made. If the file is still absent or locked after
        ' it, ReadAllText raises an error and control jumps to L1.
        If Dir(strPath) = "" Then
            Threading.Thread.Sleep(10000)
        End If
        Dim filecontent As String
        filecontent = System.IO.File.ReadAllText(strPath)
        ' The checkbox state at this moment chooses the target: checked imports into the
        ' tax-details grid, unchecked into the current-data grid.
        If chkimportTax.Checked Then
            Import26ASTaxDetails(strPath)

        Else
            Import26AS(strPath)
        End If
        ShowMessage("TDS Data Imported Sucessfully...........")
        ' The file watcher's Created handler is removed after one successful import, so later
        ' files appearing in the folder do not start a second import.
        RemoveHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        ' When the download folder is not TaxCredit, the text file is moved into TaxCredit. Any
        ' existing copy is deleted first, because File.Move raises an error when the destination
        ' already exists.
        If (downloD <> Application.StartupPath & "\TaxCredit") Then
            If (IO.File.Exists(downloD & "\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft & ".txt")) Then
                Dim FilePath As String
                FilePath = Application.StartupPath & "\TaxCredit\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft & ".txt"
                If (IO.File.Exists(FilePath)) Then
                    'Replace or Delete the File
                    IO.File.Delete(FilePath)
                End If
                IO.File.Move(downloD & "\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft & ".txt", FilePath)
            End If
        End If

L0:     Exit Sub
' A file-lock error only tells the user the import failed and is not logged. Other errors are
' logged and reported before leaving through L0.
L1:     If Err.Description.Contains("The process cannot access the file") Then
            ShowErrorMessage("TDS details not imported.")
        Else
            ClsError.LogError("frm26ASTDSReconcilation - UnzipTaxCreditFile1()")
            ClsError.ReportErrors()
            Resume L0
        End If

    End Sub

    ''' <summary>
    ''' Manual import from a file the user picks; the result always goes into the tax-details grid.
    ''' blnFormChange marks the form as modified.
    ''' </summary>
    Private Sub Tsb26AS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsb26AS1.Click
        blnFormChange = True
        Dim strPath, arr2 As String
        Dim ODlg As New OpenFileDialog
        ODlg.Title = "Open ZIP for Text file"
        ODlg.Filter = "Zip file (*.rar) |*.zip|Text files(*.txt)|*.*"
        If ODlg.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        strPath = ODlg.FileName
        ' The extension is taken as the second dot-separated part of the path, e.g.
        ' "C:\Data\PAN-AY.zip" gives "zip". Only that part is compared below.
        arr2 = Split(strPath, ".")(1)
        If arr2 = "zip" Or arr2 = "rar" Or arr2 = "ZIP" Or arr2 = "RAR" Then
            ' The password here comes from the date-of-birth box on the assessee index form, with
            ' slashes removed. A fixed three-second wait follows because Shell does not wait for
            ' the helper.
            Shell(Application.StartupPath & "\UNZipApp.exe """ & Replace(frmAssesseeIndex.txtDOB.Text, "/", "") & """ """ & strPath & """", AppWinStyle.MaximizedFocus)
            Threading.Thread.Sleep(3000)

            ' The "zip" branch and the other branch differ only in which text is swapped for "txt"
            ' and how existence is checked. Each allows one extra three-second wait before
            ' importing.
            If arr2 = "zip" Then
                strPath = Replace(strPath, "zip", "txt")
                If Not File.Exists(strPath) Then
                    Threading.Thread.Sleep(3000)
                End If
                Import26ASTaxDetails(strPath)
            Else
                strPath = Replace(strPath, "rar", "txt")
                If Dir(strPath) = "" Then
                    Threading.Thread.Sleep(3000)
                End If
                Import26ASTaxDetails(strPath)
            End If
        Else
            ' Files that are not archives are treated as already unpacked text and imported
            ' directly.
            Import26ASTaxDetails(strPath)
        End If

        spr26ASTaxDetails_Change(Nothing, Nothing)
        ' The imported text is copied into TaxCredit under the PAN-AY name, overwriting any
        ' earlier copy so it matches what was just loaded.
        If IO.File.Exists(strPath) Then
            IO.File.Copy(strPath, Application.StartupPath & "\TaxCredit\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAYLeft.ToString & ".txt", True)
        End If

    End Sub
    ''' <summary>
    ''' Offers to load saved data only when TDSDetails holds rows for this assessee and the year
    ''' chosen on the index form. LoadData(False) runs only after the user answers Yes.
    ''' </summary>
    Private Sub btnload26AS_Click(sender As Object, e As EventArgs) Handles btnload26AS.Click
        StrSql = "select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & frmAssesseeIndex.cboAY.Text & "' order by DeductorTAN"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            If ShowDialogMSG("Do you want to fill 26AS TDS/TCS Data from Tax Details?") = System.Windows.Forms.DialogResult.Yes Then
                LoadData(False)
            End If
        Else
            ShowMessage("No Data available in Tax Detail's 26AS Sheet.")
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the three totals from columns 6, 7 and 8 over the non-empty rows. The text boxes
    ''' act as accumulators read back through Val, so blank or non-numeric cells count as 0. For
    ''' example, column 6 values 1000 and 2500 give 3500.
    ''' </summary>
    Private Sub spr26ASTaxDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr26ASTaxDetails.Change
        txtTDSPaidAmt.Text = ""
        txtTotalTDSTCS.Text = ""
        txtTDSClaimed.Text = ""

        For intRow As Int16 = 0 To spr26ASTaxDetails_Sheet1.NonEmptyRowCount - 1
            txtTDSPaidAmt.Text = Val(txtTDSPaidAmt.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(intRow, 6).Value)
            txtTotalTDSTCS.Text = Val(txtTotalTDSTCS.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(intRow, 7).Value)
            txtTDSClaimed.Text = Val(txtTDSClaimed.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(intRow, 8).Value)
        Next
        lblTaxDetails.Text = "Total No.of Records -" & spr26ASTaxDetails_Sheet1.NonEmptyRowCount.ToString
    End Sub

    Private Sub btnclosereconcil_Click(sender As Object, e As EventArgs) Handles btnclosereconcil.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' While a column filter is active, the totals cover only the rows that pass every filter. When
    ''' the filter returns no row list, the full-sheet totals are used instead.
    ''' </summary>
    Private Sub spr26ASTaxDetails_AutoFilteredColumn(sender As Object, e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles spr26ASTaxDetails.AutoFilteredColumn
        Dim rowFilter As FarPoint.Win.Spread.HideRowFilter = CType(spr26ASTaxDetails_Sheet1.RowFilter, FarPoint.Win.Spread.HideRowFilter)
        Dim rowsVisible() As Integer = CType(rowFilter, FarPoint.Win.Spread.DefaultRowFilter).GetIntersectedFilteredInRows

        If rowsVisible Is Nothing Then
            spr26ASTaxDetails_Change(Nothing, Nothing)
            Exit Sub
        End If

        txtTDSPaidAmt.Text = 0
        txtTotalTDSTCS.Text = 0
        txtTDSClaimed.Text = 0

        For i As Integer = 0 To rowsVisible.Length - 1

            txtTDSPaidAmt.Text = Val(txtTDSPaidAmt.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(rowsVisible(i), 6).Value)
            txtTotalTDSTCS.Text = Val(txtTotalTDSTCS.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(rowsVisible(i), 7).Value)
            txtTDSClaimed.Text = Val(txtTDSClaimed.Text) + Val(spr26ASTaxDetails_Sheet1.Cells(rowsVisible(i), 8).Value)

        Next

        ' The record-count label is refreshed for the filtered view, in place of the full count
        ' that the change handler writes.
        setFilteredRowNumber(spr26ASTaxDetails_Sheet1)
    End Sub

    ''' <summary>
    ''' Same filtered-total logic for the current-data grid, writing into the text boxes ending in 1
    ''' so the two grids keep separate totals.
    ''' </summary>
    Private Sub spr26ASCurrentData_AutoFilteredColumn(sender As Object, e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles spr26ASCurrentData.AutoFilteredColumn
        Dim rowFilter As FarPoint.Win.Spread.HideRowFilter = CType(spr26ASCurrentData_Sheet1.RowFilter, FarPoint.Win.Spread.HideRowFilter)
        Dim rowsVisible() As Integer = CType(rowFilter, FarPoint.Win.Spread.DefaultRowFilter).GetIntersectedFilteredInRows

        If rowsVisible Is Nothing Then
            spr26ASCurrentData_Change(Nothing, Nothing)
            Exit Sub
        End If

        txtTDSPaidAmt1.Text = 0
        txtTotalTDSTCS1.Text = 0
        txtTDSClaimed1.Text = 0

        For i As Integer = 0 To rowsVisible.Length - 1

            txtTDSPaidAmt1.Text = Val(txtTDSPaidAmt1.Text) + Val(spr26ASCurrentData_Sheet1.Cells(rowsVisible(i), 6).Value)
            txtTotalTDSTCS1.Text = Val(txtTotalTDSTCS1.Text) + Val(spr26ASCurrentData_Sheet1.Cells(rowsVisible(i), 7).Value)
            txtTDSClaimed1.Text = Val(txtTDSClaimed1.Text) + Val(spr26ASCurrentData_Sheet1.Cells(rowsVisible(i), 8).Value)

        Next

        setFilteredRowNumber(spr26ASCurrentData_Sheet1)
    End Sub

    ''' <summary>
    ''' Shows the usage steps in order: load the saved data, import the latest portal file, then
    ''' reconcile.
    ''' </summary>
    Private Sub pic26ASReconcil_Click(sender As Object, e As EventArgs) Handles pic26ASReconcil.Click
        ShowMessage("The purpose of 26AS reconciliation option is to rectify any mismatches, errors or wrong entries between the taxpayer's Saved 26AS Data and ITD portal's 26AS Data." & vbNewLine & vbNewLine &
                    "# How to use 26AS Reconciliation?" & vbNewLine & vbNewLine &
                    "1. Click on 'Load 26AS Data button' to import already saved 26AS Data." & vbNewLine & vbNewLine &
                    "2. Import latest downloaded 26AS file from DIT portal." & vbNewLine & vbNewLine &
                    "3. Click on '26AS Reconciliation button' to reconcile both data." & vbNewLine)
    End Sub

    ''' <summary>
    ''' The MouseDown handlers record which grid the Insert and Delete menu commands act on.
    ''' </summary>
    Private Sub spr26ASCurrentData_MouseDown(sender As Object, e As MouseEventArgs) Handles spr26ASCurrentData.MouseDown
        activeSpread = spr26ASCurrentData
    End Sub

    Private Sub spr26ASTaxDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles spr26ASTaxDetails.MouseDown
        activeSpread = spr26ASTaxDetails
    End Sub

    ''' <summary>
    ''' FilterIndex 2 preselects "All files". ".xls" is appended to whatever name the user chooses,
    ''' and column and row headers are written too.
    ''' </summary>
    Private Sub btnExportMatch_Click(sender As Object, e As EventArgs) Handles btnExportMatch.Click

        On Error GoTo L1
        Dim sfd As New SaveFileDialog
        sfd.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        sfd.FilterIndex = 2
        sfd.RestoreDirectory = True
        sfd.FileName = "Match 26AS TDSTCS Data"
        If sfd.ShowDialog = DialogResult.OK Then
            spr26ASMatchData.SaveExcel(sfd.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If
L0:     Exit Sub
L1:     ClsError.LogError("frm26ASTDSReconcilation - btnExportMatch_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Exports the grid of rows that are absent from the latest imported 26AS data, using the same
    ''' dialog setup and error path as the other exports.
    ''' </summary>
    Private Sub btnExportDeleteData_Click(sender As Object, e As EventArgs) Handles btnExportDeleteData.Click

        On Error GoTo L1
        Dim sfd As New SaveFileDialog
        sfd.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        sfd.FilterIndex = 2
        sfd.RestoreDirectory = True
        sfd.FileName = "Data Not In Latest Import 26AS Data"
        If sfd.ShowDialog = DialogResult.OK Then
            sprDeleted26ASData.SaveExcel(sfd.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If
L0:     Exit Sub
L1:     ClsError.LogError("frm26ASTDSReconcilation - btnExportDeleteData_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Exports the grid of rows newly found in the latest import; this is the same grid that
    ''' btnAppendData_Click writes to TDSDetails.
    ''' </summary>
    Private Sub btnExportNewData_Click(sender As Object, e As EventArgs) Handles btnExportNewData.Click
        On Error GoTo L1
        Dim sfd As New SaveFileDialog
        sfd.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        sfd.FilterIndex = 2
        sfd.RestoreDirectory = True
        sfd.FileName = "New Data Added In Latest Import 26AS Data"
        If sfd.ShowDialog = DialogResult.OK Then
            spr26ASMismatchData.SaveExcel(sfd.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If
L0:     Exit Sub
L1:     ClsError.LogError("frm26ASTDSReconcilation - btnExportNewData_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Each of the six grids is exported to its own file in the chosen folder, named by sheet and
    ''' strAY. mergexcelfile then combines them into the chosen file, so the names passed to it must
    ''' match those written above.
    ''' </summary>
    Private Sub btnExportReconcile_Click(sender As Object, e As EventArgs) Handles btnExportReconcile.Click

        Dim SFD As New SaveFileDialog
        SFD.Filter = "Microsoft Excel Files (*.xls)|*.xls"
        SFD.FilterIndex = 1
        SFD.FileName = dtAssessee.Rows(0)("AssesseeName").ToString & "TDS Reconciliation AY " & strAY
        If SFD.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim filePath As String = SFD.FileName

        Dim strFolder As String = My.Computer.FileSystem.GetParentPath(filePath)

        ExportheetToExcelwithMerge(spr26ASTaxDetails, strFolder & "\" & "TaxDetails" & strAY.ToString)
        ExportheetToExcelwithMerge(spr26ASCurrentData, strFolder & "\" & "New26ASData" & strAY.ToString)
        ExportheetToExcelwithMerge(spr26ASMatchData, strFolder & "\" & "MatchedData" & strAY.ToString)
        ExportheetToExcelwithMerge(sprDeleted26ASData, strFolder & "\" & "DeletedData" & strAY.ToString)
        ExportheetToExcelwithMerge(spr26ASMismatchData, strFolder & "\" & "NewAddedData" & strAY.ToString)
        ExportheetToExcelwithMerge(sprReconcileSummery, strFolder & "\" & "Summery" & strAY.ToString)


        mergexcelfile(filePath, "TaxDetails" & strAY.ToString, "New26ASData" & strAY.ToString, "MatchedData" & strAY.ToString, "DeletedData" & strAY.ToString, "NewAddedData" & strAY.ToString, "Summery" & strAY.ToString)
    End Sub

    ''' <summary>
    ''' The query loads the existing rows with an empty TDSfor value only to give the DataTable its
    ''' schema and the update command. New rows from the new-data grid are added to it and saved
    ''' with the same query through UpdateDataSet.
    ''' </summary>
    Private Sub btnAppendData_Click(sender As Object, e As EventArgs) Handles btnAppendData.Click
        StrSql = "Select * from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' AND (TDSfor='' or TDSfor is Null)"
        Dim dttds As DataTable = GetTable(StrSql)
        Dim row As DataRow
        If spr26ASMismatchData_Sheet1.NonEmptyRowCount > 0 Then
            For intRow As Integer = 0 To spr26ASMismatchData_Sheet1.NonEmptyRowCount - 1
                row = dttds.NewRow
                row("AssesseeNo") = intAssesseeNo.ToString
                row("AY") = strAY
                row("TDSTCS") = spr26ASMismatchData_Sheet1.Cells(intRow, 0).Text
                row("DeductorName") = spr26ASMismatchData_Sheet1.Cells(intRow, 1).Text
                row("DeductorTAN") = spr26ASMismatchData_Sheet1.Cells(intRow, 2).Text
                row("Section") = spr26ASMismatchData_Sheet1.Cells(intRow, 3).Text
                ' A section code starting with "192" is described as salary, e.g. "192" gives
                ' "from Salary", while "194A" gives "from Other Sources".
                If spr26ASMismatchData_Sheet1.Cells(intRow, 3).Text.StartsWith("192") Then
                    row("Description") = "from Salary"
                Else
                    row("Description") = "from Other Sources"
                End If
                ' The date is stored only when the cell text parses as a date; otherwise the field
                ' stays unset on the new row.
                If IsDate(spr26ASMismatchData_Sheet1.Cells(intRow, 4).Text) Then
                    row("TransactionDate") = spr26ASMismatchData_Sheet1.Cells(intRow, 4).Text
                End If
                row("DeductedYear") = spr26ASMismatchData_Sheet1.Cells(intRow, 5).Text
                ' Val turns blank or non-numeric amount cells into 0, so every appended row gets
                ' numeric amounts.
                row("AmountPaid") = Val(spr26ASMismatchData_Sheet1.Cells(intRow, 6).Value)
                row("TaxDeducted") = Val(spr26ASMismatchData_Sheet1.Cells(intRow, 7).Value)
                row("AmountClaimed") = Val(spr26ASMismatchData_Sheet1.Cells(intRow, 8).Value)
                dttds.Rows.Add(row)
            Next
            UpdateDataSet(StrSql, dttds)
            ShowMessage("New added 26AS data append in" & strAssesseeName & " Successfully")
            frmTDSDetails.Show()
            frmTDSDetails.BringToFront()
        Else
            ShowErrorMessage("New Added data not present the sheet")
        End If

    End Sub

    ''' <summary>
    ''' Moving forward past the last row adds one row, so entry can continue below the current end
    ''' of the sheet. The other grids' Advance handlers below do the same.
    ''' </summary>
    Private Sub spr26ASTaxDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr26ASTaxDetails.Advance
        If e.AdvanceNext Then
            spr26ASTaxDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr26ASCurrentData_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr26ASCurrentData.Advance
        If e.AdvanceNext Then
            spr26ASCurrentData_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr26ASMatchData_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr26ASMatchData.Advance
        If e.AdvanceNext Then
            spr26ASMatchData_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDeleted26ASData_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeleted26ASData.Advance
        If e.AdvanceNext Then
            sprDeleted26ASData_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr26ASMismatchData_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr26ASMismatchData.Advance
        If e.AdvanceNext Then
            spr26ASMismatchData_Sheet1.RowCount += 1
        End If
    End Sub

End Class
