''' <summary>
''' Keeps a register of paid tax challans in one spreadsheet grid, laid out as assessee number, AY,
''' name, PAN, file number, payment type, instalment, amount, payment date, bank, BSR code and
''' challan number in columns 0 to 11. On load, loadData shows the saved register table. Fill Data
''' rebuilds the grid from the advance-tax, SA tax and ITR-U tables, and Excel import rebuilds it
''' from a workbook. Save deletes the register table and rewrites it from the grid. The search box
''' and the AY controls only hide or show rows. blnFormChange is set by Fill Data confirmation or by
''' a grid edit, and it makes Close offer to save.
''' </summary>
Public Class frmPaidChallanRegister

    ''' <summary>
    ''' Set by a grid edit or a confirmed Fill Data, and cleared on load and at the start of Fill
    ''' Data; btnClose reads it to decide whether to offer a save.
    ''' </summary>
    Dim blnFormChange As Boolean

    Private Sub frmPaidChallanRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        blnFormChange = False
        TextBackColor(Panel1)
        TextBackColor(sprChallanDetails)

        MouseLeaveEvent(btnFillData)
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(BtnImportExcel)
        MouseLeaveEvent(btnExportToExcel)
        MouseLeaveEvent(btnClose)

        ' The shared assessment-year value becomes the default selection; btnFillData later writes
        ' the chosen year back into it.
        cboChallanAY.Items.AddRange(strAYList)
        cboChallanAY.Text = strAY

        ' loadData is Async Sub, so Load returns at its first Await and the saved rows appear
        ' about a second after the form is shown.
        loadData()
    End Sub

    ''' <summary>
    ''' Hides every row whose chosen column does not contain the search text, and shows the rest.
    ''' Matching on name and PAN is case-insensitive, while file number is matched as typed. For
    ''' example, option 1 with text "abc" keeps a row whose column 3 reads "XABCD1234" visible.
    ''' </summary>
    Private Sub PicPanSearch_Click(sender As Object, e As EventArgs) Handles PicPanSearch.Click
        ' With no search option chosen, no filtering is done; this also applies to each
        ' TextChanged call.
        If cboSearch.SelectedIndex = -1 Then
            ShowMessage("Please select option from list to search.")
            Exit Sub
        End If

        ' Only rows up to the last non-empty one are checked, so empty spare rows at the bottom
        ' keep their visibility.
        For i = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            If cboSearch.SelectedIndex = 0 Then
                If UCase(sprChallanDetails_Sheet1.Cells(i, 2).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprChallanDetails_Sheet1.Rows(i).Visible = True
                Else
                    sprChallanDetails_Sheet1.Rows(i).Visible = False
                End If
            ElseIf cboSearch.SelectedIndex = 1 Then
                If UCase(sprChallanDetails_Sheet1.Cells(i, 3).Text).Contains(UCase(txtChnSearch.Text)) Then
                    sprChallanDetails_Sheet1.Rows(i).Visible = True
                Else
                    sprChallanDetails_Sheet1.Rows(i).Visible = False
                End If
            ElseIf cboSearch.SelectedIndex = 2 Then
                If sprChallanDetails_Sheet1.Cells(i, 4).Text.Contains(txtChnSearch.Text) Then
                    sprChallanDetails_Sheet1.Rows(i).Visible = True
                Else
                    sprChallanDetails_Sheet1.Rows(i).Visible = False
                End If
            ElseIf cboSearch.SelectedIndex = 3 Then
                ' Amount search: the typed text goes through Val before the Contains test on
                ' column 7, so "1,000" becomes 1 and matches any amount containing the digit 1.
                If UCase(sprChallanDetails_Sheet1.Cells(i, 7).Value).Contains(Val(txtChnSearch.Text)) Then
                    sprChallanDetails_Sheet1.Rows(i).Visible = True
                Else
                    sprChallanDetails_Sheet1.Rows(i).Visible = False
                End If
            End If
            ' The visible-row numbering is refreshed after each row is decided.
            setFilteredRowNumber(sprChallanDetails_Sheet1)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the grid with challans pulled from the tax-detail tables, after confirmation if the
    ''' grid already has data.
    ''' </summary>
    Private Sub btnFillData_Click(sender As Object, e As EventArgs) Handles btnFillData.Click
        blnFormChange = False
        ' strAY must be updated before LoadPaidChallanDetails runs, because its year-filtered
        ' queries read strAY rather than the combo.
        strAY = cboChallanAY.Text
        ' One of the two assessee-scope options must be chosen, since LoadPaidChallanDetails
        ' builds its WHERE condition from rdoSelected.
        If rdoALL.Checked = False And rdoSelected.Checked = False Then
            ShowMessage("Please select Option All Assessee/Selected Assessee to fill data.")
            Exit Sub
        End If

        If sprChallanDetails_Sheet1.NonEmptyRowCount > 0 Then
            If ShowDialogMSG("This will clear the existing data and Fill Adv Tax and SA Tax Challan details from Tax Details.Do you sure want to fill data") = Windows.Forms.DialogResult.Yes Then
                LoadPaidChallanDetails()
                blnFormChange = True
            Else
                ' Declining the overwrite reloads the saved register from the database.
                loadData()
            End If
        Else
            ' An empty grid is filled without asking, and blnFormChange stays False in this
            ' branch.
            LoadPaidChallanDetails()
        End If
    End Sub

    Private Sub Preview_Click(sender As Object, e As EventArgs) Handles Preview.Click
        PrintSpr(sprChallanDetails, "", "GalreRen IT")
    End Sub

    ''' <summary>
    ''' Menu counterpart of btnExportToExcel, with identical steps. The sheet is written with
    ''' SaveHtml, and ".xls" is appended to whatever file name the dialog returns.
    ''' </summary>
    Private Sub ExportInExcel_Click(sender As Object, e As EventArgs) Handles ExportInExcel.Click
        On Error GoTo L1
        Dim SaveFile As New SaveFileDialog()
        SaveFile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex 2 preselects "All files", so the dialog does not add an extension of its own
        ' before ".xls" is appended.
        SaveFile.FilterIndex = 2
        SaveFile.RestoreDirectory = True

        SaveFile.FileName = "Adv and SA TAX Paid Challan Details-AY" & strAY
        If SaveFile.ShowDialog() = DialogResult.OK Then
            sprChallanDetails.ActiveSheet.SaveHtml(SaveFile.FileName & ".xls")
            ShowMessage("File Exported Successfully.")
        End If
L0:     Exit Sub
' Any error jumps here and is logged and reported, and Resume L0 then leaves the handler.
L1:     ClsError.LogError("frmPaidchallanregistered - ExportInExcel_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub sprChallanDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprChallanDetails.MouseDown
        ' Marks this grid as activeSpread for helpers that act on whichever grid was last clicked.
        activeSpread = sprChallanDetails
    End Sub

    Private Sub sprChallanDetails_AutoFilteredColumn(sender As Object, e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprChallanDetails.AutoFilteredColumn
        ' Runs after the grid's own column auto-filter hides rows, so the numbering matches the
        ' visible set.
        setFilteredRowNumber(sprChallanDetails_Sheet1)
    End Sub

    Private Sub txtChnSearch_TextChanged(sender As Object, e As EventArgs) Handles txtChnSearch.TextChanged
        ' Every keystroke reruns the search over all rows.
        PicPanSearch_Click(Nothing, Nothing)
    End Sub

    Private Sub btnStopLoading_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub rdoSelected_CheckedChanged(sender As Object, e As EventArgs) Handles rdoSelected.CheckedChanged
        lblAsseName.Visible = True
        ' Shows which assessee the "Selected" scope will restrict the fill to, from the shared
        ' assessee name.
        lblAsseName.Text = strAssesseeName
    End Sub

    Private Sub rdoALL_CheckedChanged(sender As Object, e As EventArgs) Handles rdoALL.CheckedChanged
        lblAsseName.Visible = False
    End Sub

    ''' <summary>
    ''' The label passed to LogError is the same as in ExportInExcel_Click, so errors from either
    ''' export are logged under that name.
    ''' </summary>
    Private Sub btnExportToExcel_Click(sender As Object, e As EventArgs) Handles btnExportToExcel.Click
        On Error GoTo L1
        Dim SaveFile As New SaveFileDialog()
        SaveFile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        SaveFile.FilterIndex = 2
        SaveFile.RestoreDirectory = True

        SaveFile.FileName = "Adv and SA TAX Paid Challan Details-AY" & strAY
        If SaveFile.ShowDialog() = DialogResult.OK Then
            sprChallanDetails.ActiveSheet.SaveHtml(SaveFile.FileName & ".xls")
            ShowMessage("File Exported Successfully.")
        End If
L0:     Exit Sub
L1:     ClsError.LogError("frmPaidchallanregistered - ExportInExcel_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' The status label is set before and after ImportExcelData, which runs synchronously on the UI
    ''' thread.
    ''' </summary>
    Private Sub BtnImportExcel_Click(sender As Object, e As EventArgs) Handles BtnImportExcel.Click
        Dim openFileDialog As New OpenFileDialog
        openFileDialog.Filter = "Excel Files|*.xls;*.xlsx"
        If openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            lblRecord.Text = "Data importing...... "
            ImportExcelData(openFileDialog.FileName)
            lblRecord.Text = "Data Imported Successfully "
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the first worksheet of a workbook, starting at sheet row 2. Excel
    ''' columns 2 to 12 map to grid columns 1 to 11, and grid column 0 is left empty.
    ''' </summary>
    Private Sub ImportExcelData(FilePath As String)
        ' Setting RowCount to 0 and then 10 clears all old rows and leaves ten blank ones to fill.
        sprChallanDetails_Sheet1.RowCount = 0
        sprChallanDetails_Sheet1.RowCount = 10
        Dim ExcApp As New Microsoft.Office.Interop.Excel.Application
        Dim WorkBk As Microsoft.Office.Interop.Excel.Workbook = ExcApp.Workbooks.Open(FilePath)
        Dim WrkSht As Microsoft.Office.Interop.Excel.Worksheet = WorkBk.Sheets.Item(1)
        With WrkSht
            Dim intRowsCount As Integer = .UsedRange.Rows.Count
            Dim intColsCount As Integer = .UsedRange.Columns.Count
            Dim intRow As Integer = 0
            ' Row 1 of the sheet is skipped, and UsedRange sets the upper bound.
            For i = 2 To intRowsCount
                ' Rows whose second-column value converts to Nothing are skipped without taking up
                ' a grid row, so intRow counts only imported rows.
                If Not IsNothing(CStr(.Cells(i, 2).Value)) Then

                    ' A row is added once intRow reaches the last row, which keeps one blank row
                    ' below the data. For example, intRow 9 with RowCount 10 makes RowCount 11.
                    If intRow >= sprChallanDetails_Sheet1.RowCount - 1 Then
                        sprChallanDetails_Sheet1.RowCount = sprChallanDetails_Sheet1.RowCount + 1
                    End If
                    ' An AY already written with a dash is copied as is. Otherwise the first four
                    ' characters and the next two are joined with a dash, so "202324" becomes
                    ' "2023-24"; values shorter than six characters throw here.
                    If CStr(.Cells(i, 2).Value).Contains("-") Then
                        sprChallanDetails_Sheet1.Cells(intRow, 1).Text = .Cells(i, 2).Value
                    Else
                        sprChallanDetails_Sheet1.Cells(intRow, 1).Text = CStr(.Cells(i, 2).Value).Substring(0, 4) & "-" & CStr(.Cells(i, 2).Value).Substring(4, 2)
                    End If

                    sprChallanDetails_Sheet1.Cells(intRow, 2).Text = .Cells(i, 3).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 3).Text = .Cells(i, 4).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 4).Text = .Cells(i, 5).Value

                    sprChallanDetails_Sheet1.Cells(intRow, 5).Text = .Cells(i, 6).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 6).Text = .Cells(i, 7).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 7).Text = .Cells(i, 8).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 8).Text = .Cells(i, 9).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 9).Text = .Cells(i, 10).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 10).Text = .Cells(i, 11).Value
                    sprChallanDetails_Sheet1.Cells(intRow, 11).Text = .Cells(i, 12).Value
                    intRow = intRow + 1

                End If
            Next
        End With
        ' The workbook is closed without saving and Excel is quit before the COM objects are
        ' released, so no hidden Excel process is left running.
        WorkBk.Close(False)
        ExcApp.Quit()
        System.Runtime.InteropServices.Marshal.ReleaseComObject(ExcApp)
        System.Runtime.InteropServices.Marshal.ReleaseComObject(WorkBk)

    End Sub

    ''' <summary>
    ''' Replaces the whole register table with the grid's contents, from row 0 to the last non-empty
    ''' row. Hidden rows are saved too, because visibility is not checked.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The table is emptied first. The SELECT that follows therefore returns no rows, only the
        ' column schema that NewRow needs.
        StrSql = "DELETE FROM DITPaidchallanRegistered"
        Connect.RunSql(StrSql)
        StrSql = "SELECT * FROM DITPaidchallanRegistered"
        Dim drChnReg As DataRow
        Dim dtChnReg As DataTable
        dtChnReg = Connect.GetTable(StrSql)

        For i = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            drChnReg = dtChnReg.NewRow
            ' SrNo is the 1-based grid position, so it is renumbered on every save.
            drChnReg.Item("SrNo") = i + 1
            drChnReg.Item("AY") = Trim(sprChallanDetails_Sheet1.Cells(i, 1).Text)
            drChnReg.Item("AssesseeName") = Trim(sprChallanDetails_Sheet1.Cells(i, 2).Text)
            drChnReg.Item("PANNo") = Trim(sprChallanDetails_Sheet1.Cells(i, 3).Text)
            drChnReg.Item("FileNo") = Trim(sprChallanDetails_Sheet1.Cells(i, 4).Text)
            drChnReg.Item("PaymentType") = Trim(sprChallanDetails_Sheet1.Cells(i, 5).Text)
            drChnReg.Item("InstallmentNo") = Trim(sprChallanDetails_Sheet1.Cells(i, 6).Text)
            drChnReg.Item("ChallanAmt") = Trim(sprChallanDetails_Sheet1.Cells(i, 7).Text)
            drChnReg.Item("DateOfPayment") = Trim(sprChallanDetails_Sheet1.Cells(i, 8).Text)
            drChnReg.Item("BankName") = Trim(sprChallanDetails_Sheet1.Cells(i, 9).Text)
            drChnReg.Item("BRRCode") = Trim(sprChallanDetails_Sheet1.Cells(i, 10).Text)
            drChnReg.Item("ChallanSrNo") = Trim(sprChallanDetails_Sheet1.Cells(i, 11).Text)
            dtChnReg.Rows.Add(drChnReg)
        Next
        ' Rows added with Rows.Add are in the Added state, so UpdateDataSet on the same SELECT
        ' inserts them.
        Connect.UpdateDataSet(StrSql, dtChnReg)
        lblRecord.Text = "Data saved successfully."
        ' The grid is re-read from the table just written, and the status label is overwritten
        ' once loadData finishes.
        loadData()
    End Sub

    ''' <summary>
    ''' While AllAY is unchecked, shows only rows whose AY text exactly equals the chosen year;
    ''' "2023-24" does not match "2023-2024".
    ''' </summary>
    Private Sub cboChallanAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboChallanAY.SelectedIndexChanged
        If AllAY.Checked = False Then
            For k As Int16 = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
                If sprChallanDetails_Sheet1.Cells(k, 1).Text = cboChallanAY.Text Then
                    sprChallanDetails_Sheet1.Rows(k).Visible = True
                Else
                    sprChallanDetails_Sheet1.Rows(k).Visible = False
                End If
            Next
        End If
        setFilteredRowNumber(sprChallanDetails_Sheet1)
    End Sub

    ''' <summary>
    ''' Checking AllAY unhides every data row. Unchecking it changes nothing until a year is picked
    ''' again in the combo.
    ''' </summary>
    Private Sub AllAY_CheckedChanged(sender As Object, e As EventArgs) Handles AllAY.CheckedChanged
        For k As Int16 = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            If AllAY.Checked = True Then
                sprChallanDetails_Sheet1.Rows(k).Visible = True
            End If
        Next
        setFilteredRowNumber(sprChallanDetails_Sheet1)
    End Sub

    ''' <summary>
    ''' Offers a save only when blnFormChange is set. The form closes whether the user says yes or
    ''' no.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If blnFormChange Then
            If ShowDialogMSG("Do you want to Save the Changes") = Windows.Forms.DialogResult.Yes Then
                ' btnSave_Click starts loadData, which is Async, and Me.Close runs before that
                ' reload finishes.
                btnSave_Click(Nothing, Nothing)
                ShowMessage("Changes Saved Successfully.")
            End If
        End If
        Me.Close()
    End Sub

    Private Sub sprChallanDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprChallanDetails.Change
        blnFormChange = True
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' DeleteRows acts on activeSpread, so it is pointed at this grid before the call.
        activeSpread = sprChallanDetails
        DeleteRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Clears the grid and fills it from three sources in turn: advance-tax rows, then SA tax rows,
    ''' then ITR-U rows. Each is a join of AssesseeInfo with its own table. For each source, AllAY
    ''' decides whether rows are limited to strAY, and rdoSelected decides whether they are limited
    ''' to intAssesseeNo, giving four possible queries per source.
    ''' </summary>
    Private Async Sub LoadPaidChallanDetails()
        sprChallanDetails_Sheet1.RowCount = 0
        ' Old rows are dropped, and ten blank rows are prepared before the queries run.
        sprChallanDetails_Sheet1.RowCount = 10

        Dim dtAdvanceTax As New DataTable
        Dim dtSATax As New DataTable
        Dim dtITRU As New DataTable

        If AllAY.Checked Then

            If rdoSelected.Checked Then
                ' All years for the selected assessee only; the number is placed directly into the
                ' SQL text.
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
d.AssesseeNo,
d.AY,
d.InstallmentNo,
d.ChallanAmount,
d.ChallanDate,
d.BSRCode,
d.ChallanNo,
d.BankBranchName
FROM AssesseeInfo e
INNER JOIN AdvTaxDetails d ON e.AssesseeNo= d.AssesseeNo And d.AssesseeNo=" & intAssesseeNo.ToString & ""
            Else
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
d.AssesseeNo,
d.AY,
d.InstallmentNo,
d.ChallanAmount,
d.ChallanDate,
d.BSRCode,
d.ChallanNo,
d.BankBranchName
FROM AssesseeInfo e
INNER JOIN AdvTaxDetails d ON e.AssesseeNo= d.AssesseeNo"
            End If
        Else
            If rdoSelected.Checked Then
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
d.AssesseeNo,
d.AY,
d.InstallmentNo,
d.ChallanAmount,
d.ChallanDate,
d.BSRCode,
d.ChallanNo,
d.BankBranchName
FROM AssesseeInfo e
INNER JOIN AdvTaxDetails d ON e.AssesseeNo= d.AssesseeNo And d.AY='" & Replace(strAY, "'", "''") & "' And d.AssesseeNo=" & intAssesseeNo.ToString & ""
            Else
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
d.AssesseeNo,
d.AY,
d.InstallmentNo,
d.ChallanAmount,
d.ChallanDate,
d.BSRCode,
d.ChallanNo,
d.BankBranchName
FROM AssesseeInfo e
INNER JOIN AdvTaxDetails d ON e.AssesseeNo= d.AssesseeNo And d.AY='" & Replace(strAY, "'", "''") & "'"
            End If
        End If

        ' All three queries run before any row is written, so the grid is filled only after every
        ' table is loaded.
        dtAdvanceTax = Connect.GetTable(StrSql)

        If AllAY.Checked Then
            If rdoSelected.Checked Then
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.BankName,
s.BranchName,
s.BSRCode,
s.ChallanSrNo,
s.DateOfPayment,
s.Amount
FROM AssesseeInfo e
INNER JOIN SATax s ON e.AssesseeNo = s.AssesseeNo  And s.AssesseeNo=" & intAssesseeNo.ToString & ""
            Else
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.BankName,
s.BranchName,
s.BSRCode,
s.ChallanSrNo,
s.DateOfPayment,
s.Amount
FROM AssesseeInfo e
INNER JOIN SATax s ON e.AssesseeNo = s.AssesseeNo"
            End If
        Else
            If rdoSelected.Checked Then
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.BankName,
s.BranchName,
s.BSRCode,
s.ChallanSrNo,
s.DateOfPayment,
s.Amount
FROM AssesseeInfo e
INNER JOIN SATax s ON e.AssesseeNo = s.AssesseeNo And s.AY='" & Replace(strAY, "'", "''") & "' and s.AssesseeNo=" & intAssesseeNo.ToString & ""
            Else
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.BankName,
s.BranchName,
s.BSRCode,
s.ChallanSrNo,
s.DateOfPayment,
s.Amount
FROM AssesseeInfo e
INNER JOIN SATax s ON e.AssesseeNo = s.AssesseeNo And s.AY='" & Replace(strAY, "'", "''") & "'"
            End If
        End If

        dtSATax = Connect.GetTable(StrSql)

        If AllAY.Checked Then
            If rdoSelected.Checked Then
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.PaymentType,
s.Bsrcode,
s.Challanno,
s.Paymdate,
s.Amt
FROM AssesseeInfo e
INNER JOIN ITRUTaxDetails s ON e.AssesseeNo = s.AssesseeNo  And s.AssesseeNo=" & intAssesseeNo.ToString & ""
            Else
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.PaymentType,
s.Bsrcode,
s.Challanno,
s.Paymdate,
s.Amt
FROM AssesseeInfo e
INNER JOIN ITRUTaxDetails s ON e.AssesseeNo = s.AssesseeNo"
            End If
        Else
            If rdoSelected.Checked Then
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.PaymentType,
s.Bsrcode,
s.Challanno,
s.Paymdate,
s.Amt
FROM AssesseeInfo e
INNER JOIN ITRUTaxDetails s ON e.AssesseeNo = s.AssesseeNo And s.AY='" & Replace(strAY, "'", "''") & "' and s.AssesseeNo=" & intAssesseeNo.ToString & ""
            Else
                StrSql = "SELECT e.AssesseeName AS AssesseeName,e.PAN AS PAN,e.File_No As FileNo,
s.AssesseeNo,
s.AY,
s.PaymentType,
s.Bsrcode,
s.Challanno,
s.Paymdate,
s.Amt
FROM AssesseeInfo e
INNER JOIN ITRUTaxDetails s ON e.AssesseeNo = s.AssesseeNo And s.AY='" & Replace(strAY, "'", "''") & "'"
            End If
        End If
        dtITRU = Connect.GetTable(StrSql)
        ' This count covers only the advance-tax and SA tax rows; ITR-U rows are not included.
        lblRecord.Text = (dtAdvanceTax.Rows.Count + dtSATax.Rows.Count).ToString & " Data importing........"

        Try
            ' The Await yields to the UI thread so the label and form can repaint. The rest of the
            ' method continues on the UI thread, and the caller has already returned.
            Await Task.Delay(1000)
            If dtAdvanceTax.Rows.Count > 0 Then
                For i = 0 To dtAdvanceTax.Rows.Count - 1
                    ' Advance-tax rows go directly to grid rows 0 to n-1. The grid grows by one
                    ' row once i reaches RowCount.
                    If i >= sprChallanDetails_Sheet1.RowCount Then
                        sprChallanDetails_Sheet1.RowCount += 1
                    End If

                    sprChallanDetails_Sheet1.Cells(i, 0).Text = dtAdvanceTax.Rows(i).Item("AssesseeNo").ToString
                    sprChallanDetails_Sheet1.Cells(i, 1).Text = dtAdvanceTax.Rows(i).Item("AY").ToString
                    sprChallanDetails_Sheet1.Cells(i, 2).Text = dtAdvanceTax.Rows(i).Item("AssesseeName").ToString
                    sprChallanDetails_Sheet1.Cells(i, 3).Text = dtAdvanceTax.Rows(i).Item("PAN").ToString
                    sprChallanDetails_Sheet1.Cells(i, 4).Text = dtAdvanceTax.Rows(i).Item("FileNo").ToString
                    ' Advance-tax rows are labelled with the fixed type "Adv Tax(100)", and only
                    ' these rows fill the instalment column 6.
                    sprChallanDetails_Sheet1.Cells(i, 5).Text = "Adv Tax(100)"
                    sprChallanDetails_Sheet1.Cells(i, 6).Text = dtAdvanceTax.Rows(i).Item("InstallmentNo").ToString
                    sprChallanDetails_Sheet1.Cells(i, 7).Text = dtAdvanceTax.Rows(i).Item("ChallanAmount").ToString
                    ' A date that IsDate rejects, including an empty or null value, leaves column
                    ' 8 blank instead of writing the raw text.
                    If IsDate(dtAdvanceTax.Rows(i).Item("ChallanDate").ToString) Then
                        sprChallanDetails_Sheet1.Cells(i, 8).Text = dtAdvanceTax.Rows(i).Item("ChallanDate").ToString
                    End If
                    sprChallanDetails_Sheet1.Cells(i, 9).Text = dtAdvanceTax.Rows(i).Item("BankBranchName").ToString
                    sprChallanDetails_Sheet1.Cells(i, 10).Text = dtAdvanceTax.Rows(i).Item("BSRCode").ToString
                    sprChallanDetails_Sheet1.Cells(i, 11).Text = dtAdvanceTax.Rows(i).Item("ChallanNo").ToString
                    ' DoEvents lets the UI repaint during the loop, so clicks on other controls
                    ' can also run in the middle of filling.
                    Application.DoEvents()
                    lblRecord.Text = "Data importing:" & i.ToString
                Next
            End If

            If dtSATax.Rows.Count > 0 Then
                For i = 0 To dtSATax.Rows.Count - 1
                    ' Each SA row is placed just after the last non-empty row, which is worked out
                    ' again on every pass. With 5 advance-tax rows, the first SA row lands at row
                    ' 5. The rowno + 1 below only affects the status text.
                    Dim rowno As Int16 = sprChallanDetails_Sheet1.NonEmptyRowCount
                    If rowno >= sprChallanDetails_Sheet1.RowCount Then
                        sprChallanDetails_Sheet1.RowCount += 1
                    End If
                    sprChallanDetails_Sheet1.Cells(rowno, 0).Text = dtSATax.Rows(i).Item("AssesseeNo").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 1).Text = dtSATax.Rows(i).Item("AY").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 2).Text = dtSATax.Rows(i).Item("AssesseeName").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 3).Text = dtSATax.Rows(i).Item("PAN").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 4).Text = dtSATax.Rows(i).Item("FileNo").ToString
                    ' SA rows are labelled "SA Tax(300)" and leave the instalment column empty.
                    sprChallanDetails_Sheet1.Cells(rowno, 5).Text = "SA Tax(300)"
                    sprChallanDetails_Sheet1.Cells(rowno, 7).Text = dtSATax.Rows(i).Item("Amount").ToString
                    If IsDate(dtSATax.Rows(i).Item("DateOfPayment").ToString) Then
                        sprChallanDetails_Sheet1.Cells(rowno, 8).Text = dtSATax.Rows(i).Item("DateOfPayment").ToString
                    End If
                    sprChallanDetails_Sheet1.Cells(rowno, 9).Text = dtSATax.Rows(i).Item("BankName").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 10).Text = dtSATax.Rows(i).Item("BSRCode").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 11).Text = dtSATax.Rows(i).Item("ChallanSrNo").ToString
                    rowno = rowno + 1
                    Application.DoEvents()
                    lblRecord.Text = "Data importing:" & rowno.ToString
                Next
            End If
            If dtITRU.Rows.Count > 0 Then
                For i = 0 To dtITRU.Rows.Count - 1
                    ' ITR-U rows are appended in the same way, after everything written so far.
                    Dim rowno As Int16 = sprChallanDetails_Sheet1.NonEmptyRowCount
                    If rowno >= sprChallanDetails_Sheet1.RowCount Then
                        sprChallanDetails_Sheet1.RowCount += 1
                    End If
                    sprChallanDetails_Sheet1.Cells(rowno, 0).Text = dtITRU.Rows(i).Item("AssesseeNo").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 1).Text = dtITRU.Rows(i).Item("AY").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 2).Text = dtITRU.Rows(i).Item("AssesseeName").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 3).Text = dtITRU.Rows(i).Item("PAN").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 4).Text = dtITRU.Rows(i).Item("FileNo").ToString
                    ' The payment type is built as "ITR-U " followed by the stored PaymentType. No
                    ' bank name is written for these rows, so column 9 stays empty.
                    sprChallanDetails_Sheet1.Cells(rowno, 5).Text = "ITR-U " & dtITRU.Rows(i).Item("PaymentType").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 7).Text = dtITRU.Rows(i).Item("Amt").ToString
                    If IsDate(dtITRU.Rows(i).Item("Paymdate").ToString) Then
                        sprChallanDetails_Sheet1.Cells(rowno, 8).Text = dtITRU.Rows(i).Item("Paymdate").ToString
                    End If
                    sprChallanDetails_Sheet1.Cells(rowno, 10).Text = dtITRU.Rows(i).Item("Bsrcode").ToString
                    sprChallanDetails_Sheet1.Cells(rowno, 11).Text = dtITRU.Rows(i).Item("Challanno").ToString
                    rowno = rowno + 1
                    Application.DoEvents()
                    lblRecord.Text = "Data importing:" & rowno.ToString
                Next
            End If
            ' The final count uses NonEmptyRowCount, so it includes the ITR-U rows.
            lblRecord.Text = sprChallanDetails_Sheet1.NonEmptyRowCount.ToString & "   Data imported Successfully."
        Catch ex As Exception
            ClsError.LogException("frmPaidchallanregistered - LoadPaidChallanDetails()", ex)
            ClsError.ReportException(ex)
        End Try
        ' The row colouring runs even after a failure, on whatever rows were filled.
        SetSpreadAlternatingRowColor(sprChallanDetails_Sheet1)
    End Sub

    ''' <summary>
    ''' Loads the saved register table into the grid after a one-second delay. It writes columns 1
    ''' to 11 from row 0 onward and does not fill column 0 or clear the sheet beforehand.
    ''' </summary>
    Private Async Sub loadData()
        Try
            Await Task.Delay(1000)
            Dim dtChallanReg As DataTable
            ' The shared StrSql is overwritten here, so any caller that builds SQL in StrSql must
            ' use it before calling this method.
            StrSql = "SELECT * FROM DITPaidchallanRegistered"
            dtChallanReg = Connect.GetTable(StrSql)
            Dim i As Int32 = 0
            Dim j As Int16
            If dtChallanReg.Rows.Count > 0 Then
                For j = 0 To dtChallanReg.Rows.Count - 1
                    ' A row is added whenever i reaches the last row, so a blank row always stays
                    ' below the loaded data.
                    If i >= sprChallanDetails_Sheet1.RowCount - 1 Then
                        sprChallanDetails_Sheet1.RowCount += 1
                    End If
                    sprChallanDetails_Sheet1.Cells(i, 1).Text = dtChallanReg.Rows(j).Item("AY").ToString
                    sprChallanDetails_Sheet1.Cells(i, 2).Text = dtChallanReg.Rows(j).Item("AssesseeName").ToString
                    sprChallanDetails_Sheet1.Cells(i, 3).Text = dtChallanReg.Rows(j).Item("PANNo").ToString
                    sprChallanDetails_Sheet1.Cells(i, 4).Text = dtChallanReg.Rows(j).Item("FileNo").ToString
                    sprChallanDetails_Sheet1.Cells(i, 5).Text = dtChallanReg.Rows(j).Item("PaymentType").ToString
                    sprChallanDetails_Sheet1.Cells(i, 6).Text = dtChallanReg.Rows(j).Item("InstallmentNo").ToString
                    sprChallanDetails_Sheet1.Cells(i, 7).Text = dtChallanReg.Rows(j).Item("ChallanAmt").ToString
                    sprChallanDetails_Sheet1.Cells(i, 8).Text = dtChallanReg.Rows(j).Item("DateOfPayment").ToString
                    sprChallanDetails_Sheet1.Cells(i, 9).Text = dtChallanReg.Rows(j).Item("BankName").ToString
                    sprChallanDetails_Sheet1.Cells(i, 10).Text = dtChallanReg.Rows(j).Item("BRRCode").ToString
                    sprChallanDetails_Sheet1.Cells(i, 11).Text = dtChallanReg.Rows(j).Item("ChallanSrNo").ToString
                    i = i + 1
                Next
            End If
            ' The record count comes from the table, not from the grid, so it also counts rows
            ' that a filter hides.
            lblRecord.Text = "Total Records:" & dtChallanReg.Rows.Count.ToString
        Catch ex As Exception
            ClsError.LogException("frmPaidchallanregistered - loadData()", ex)
            ClsError.ReportException(ex)
        End Try
        SetSpreadAlternatingRowColor(sprChallanDetails_Sheet1)
    End Sub

End Class
