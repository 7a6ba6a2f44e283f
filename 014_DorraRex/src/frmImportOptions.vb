' Imports ticked tables from an Excel workbook into frm3CB3CD, and for a few tables straight into
' database tables. The user ticks rows in sprclause_Sheet1 and picks a file in btnimport_Click.
' ImportFromExceltoSpr then walks the ticked rows in a fixed order, clears each target spread and
' hands the matching worksheet to ImportExcelData or to a fixed-cell reader. ImportExcelData
' measures the filled block and either copies it into the spread or replaces the assessee's rows
' for strAY in a database table. ExcelApp is shared by the whole run and quit at its end, and
' blnReloadForm3CD carries a signal from the database branches back to the click handler.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop

''' <summary>
''' Imported values land on frm3CB3CD controls or in database tables, not in fields of this class;
''' the fields below only hold the Excel handles, the chosen path and the reload flag.
''' </summary>
Public Class frmImportOptions
#Region "Public Variables"
    ''' <summary>
    ''' Created together with the form instance, so Excel is started as soon as the form is
    ''' constructed; btnimport_Click calls Quit on it once ImportFromExceltoSpr returns.
    ''' </summary>
    Dim ExcelApp As New Excel.Application
    ''' <summary>
    ''' Set by ImportFromExceltoSpr to the workbook opened from the chosen path; worksheets are then
    ''' fetched through ExcelApp.Sheets, which looks in the active workbook, hence the Activate call
    ''' there.
    ''' </summary>
    Dim WorkBook As Excel.Workbook
    Dim FileName As String
    ''' <summary>
    ''' Full path returned by the file dialog in btnimport_Click, kept after the import finishes.
    ''' </summary>
    Dim strFileName As String
    ''' <summary>
    ''' Reset to False at the start of each import and raised by the Table31a, Table31b and Table31c
    ''' database branches of ImportExcelData when they leave at least one row in their table;
    ''' btnimport_Click reads it afterwards to decide whether to ask the user to reopen Form 3CD.
    ''' </summary>
    Dim blnReloadForm3CD As Boolean

#End Region

#Region "Functions"

    ''' <summary>
    ''' TextBackColor is applied to the whole form, and the four action buttons take btnViolet's
    ''' image, which is also the image each MouseLeave handler restores.
    ''' </summary>
    Private Sub ImportOptions_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        TextBackColor(Me)
        btnselect.BackgroundImage = btnViolet.BackgroundImage
        btnDeselect.BackgroundImage = btnViolet.BackgroundImage
        btnimport.BackgroundImage = btnViolet.BackgroundImage
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Ticks every row of the table checklist; column 1 of sprclause_Sheet1 holds the tick that
    ''' ImportFromExceltoSpr reads for each table.
    ''' </summary>
    Private Sub btnselect_Click(sender As System.Object, e As System.EventArgs) Handles btnselect.Click
        ' With zero rows the range 0 to -1 is empty, so an empty checklist is left as it is.
        For i As Integer = 0 To sprclause_Sheet1.RowCount - 1
            ' Column 1 is set on each row whatever its current state; the status text in column 2
            ' from an earlier run is left as it was.
            sprclause_Sheet1.Cells(i, 1).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Clears every tick in column 1, so a following import opens the workbook but imports no table
    ''' until rows are ticked again.
    ''' </summary>
    Private Sub btnDeselect_Click(sender As System.Object, e As System.EventArgs) Handles btnDeselect.Click
        For i As Integer = 0 To sprclause_Sheet1.RowCount - 1
            sprclause_Sheet1.Cells(i, 1).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Drives one import run: asks for a workbook, runs ImportFromExceltoSpr on it under a wait
    ''' cursor, quits Excel, reports completion and, when a Table31 database branch wrote rows, asks
    ''' for Form 3CD to be reopened.
    ''' </summary>
    Public Sub btnimport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnimport.Click

        ' Must be cleared here because ImportExcelData only ever sets it to True; without this a
        ' flag from an earlier run would repeat the reopen message.
        blnReloadForm3CD = False

        Dim openfilediag As OpenFileDialog
        openfilediag = New OpenFileDialog
        openfilediag.DefaultExt = ".xls"
        ' The first filter choice shows .xls and .xlsx together, and the all-files fallback still
        ' lets any file be picked and handed to Excel.
        openfilediag.Filter = "Excel Files (*.xls;*.xlsx)|*.xls;*.xlsx|All Files (*.*)|*.*"
        Dim result As DialogResult
        result = openfilediag.ShowDialog()

        ' Cancel leaves before the cursor or labels change, so nothing needs restoring; ExcelApp
        ' keeps running until a later import quits it.
        If (result = DialogResult.Cancel) Then
            Exit Sub
        End If
        ' The path goes straight to ImportFromExceltoSpr, which opens it in ExcelApp.
        strFileName = openfilediag.FileName

        ' The import runs on this thread, so the handler continues only after every ticked table
        ' has been read.
        Me.Cursor = Cursors.WaitCursor
        ' Label2 shows only the start and end text; progress for each table goes to column 2 of
        ' the checklist instead.
        Label2.Text = "...Import started"
        ImportFromExceltoSpr(strFileName)
        ' Quit comes after all sheets are read, because ImportFromExceltoSpr fetches every table
        ' from the open workbook by sheet name.
        ExcelApp.Quit()
        Label2.Text = "Import Completed..."
        ' The success message appears whenever ImportFromExceltoSpr returns, however many rows
        ' were imported, including none.
        MessageBox.Show("Import Sucessfully...")

        ' The reopen prompt comes after the success message, and only when a Table31a, Table31b or
        ' Table31c branch left at least one row in its table.
        If blnReloadForm3CD = True Then
            DorraRex.ShowMessage("Please save and close Form 3CD. Then re-open it to continue.")
        End If

        ' The cursor is restored last, after both message boxes have been dismissed.
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Copies one worksheet's data block starting at startRow: it finds how far the block reaches
    ''' right (within 14 columns) and down (until column 1 is blank), then dispatches on the
    ''' worksheet name. Table18b, Table18c, Table31a, Table31b and Table31c replace the current
    ''' assessee's rows for strAY in a database table and do not write MySpread; every other name is
    ''' written into MySpread from row 0. If column 1 of the start row is empty, nothing is written
    ''' anywhere.
    ''' </summary>
    Public Sub ImportExcelData(ByRef MySpread As FarPoint.Win.Spread.SheetView, ByRef Sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal startRow As Integer)

        ' noOfColumns ends up as the number of consecutive filled rows from startRow downward,
        ' counted by the loop further down.
        Dim noOfColumns As Integer
        Dim lastColumns As Integer
        Dim sprRow As Integer = 0
        lastColumns = 0
        ' lastColumns becomes the rightmost non-empty column among 1 to 14 of the start row, gaps
        ' ignored; text in columns 1, 2 and 5 gives 5. Only the start row is inspected, so data a
        ' later row holds beyond that column is not copied into the spread.
        For j As Integer = 1 To 14
            If Sheet.Cells.Item(startRow, j).Text <> String.Empty Then
                lastColumns = j
            End If
        Next
        Dim i As Integer
        ' Counts rows downward from startRow while column 1 has text and stops at the first blank;
        ' with startRow 3 and rows 3 to 7 filled, noOfColumns is 5. The scan ends at row 2000 at
        ' the latest, and a blank in column 1 ends the block even if later rows hold data.
        For i = startRow To 2000
            If Sheet.Cells.Item(i, 1).Text <> String.Empty Then
                noOfColumns += 1
            Else
                Exit For
            End If
        Next
        ' Both measures must be positive, so an empty sheet skips the database deletes as well as
        ' the spread copy, and existing rows survive.
        If lastColumns > 0 And noOfColumns > 0 Then

            ' The worksheet name, not the target spread, picks the branch, so renaming a sheet in
            ' the workbook changes where its data goes.
            Select Case Sheet.Name
                Case "Table18b", "Table18c"

                    ' Table18b rows go to Form3CDDepreciationAddition and Table18c rows to
                    ' Form3CDDepreciationDeduction, each as a full replacement for the current
                    ' assessee and year.
                    If Sheet.Name = "Table18b" Then
                        ' The existing rows for this assessee and year are removed first so
                        ' re-importing the same sheet does not duplicate them; doubling each
                        ' apostrophe keeps strAY inside the quoted SQL literal, while
                        ' intAssesseeNo goes in unquoted as a number.
                        StrSql = "DELETE From Form3CDDepreciationAddition Where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
                        RunSql(StrSql)

                        ' A select with the same filter, run straight after the delete, is used to
                        ' obtain a table with the database columns; new rows are added to it and
                        ' the same select text is later handed to UpdateDataSet.
                        StrSql = "Select * From Form3CDDepreciationAddition Where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
                        Dim blockTable As DataTable = GetTable(StrSql)

                        Dim newrow As DataRow

                        ' x runs over the Excel rows of the block, from startRow through startRow
                        ' plus noOfColumns minus 1.
                        For x As Integer = startRow To noOfColumns + startRow - 1
                            newrow = blockTable.NewRow
                            ' Each row carries the current assessee and strAY, so the filtered
                            ' delete above removes it on the next import.
                            newrow("AssesseeNo") = intAssesseeNo.ToString
                            newrow("AY") = strAY
                            ' The serial number is the numeric value of column 1 less 3, so a cell
                            ' holding 4 becomes SrNo 1; non-numeric text reads as 0 through Val
                            ' and gives -3.
                            newrow("SrNo") = Val(Sheet.Cells.Item(x, 1).Value) - 3
                            ' Dates are stored as the cell's displayed text, so the worksheet's
                            ' date format reaches the database unchanged.
                            newrow("DateOfPurchase") = Sheet.Cells.Item(x, 2).Text
                            newrow("DatePutToUse") = Sheet.Cells.Item(x, 3).Text
                            ' Amounts go through Val, which reads only a leading number: 1500
                            ' stays 1500, a blank or text cell becomes 0, and text such as 12abc
                            ' becomes 12.
                            newrow("Amount") = Val(Sheet.Cells.Item(x, 4).Value)
                            newrow("CENVAT") = Val(Sheet.Cells.Item(x, 5).Value)
                            newrow("ExchangeRate") = Val(Sheet.Cells.Item(x, 6).Value)
                            newrow("SubsidyGrant") = Val(Sheet.Cells.Item(x, 7).Value)
                            newrow("TotalAmount") = Val(Sheet.Cells.Item(x, 8).Value)

                            ' Rows are only added to the in-memory table here; nothing reaches the
                            ' database until UpdateDataSet runs after the loop.
                            blockTable.Rows.Add(newrow)
                        Next
                        ' UpdateDataSet receives the select text and the filled table once per
                        ' sheet, not once per row.
                        UpdateDataSet(StrSql, blockTable)

                    Else
                        ' Same delete, select and add sequence as the Table18b branch, aimed at
                        ' Form3CDDepreciationDeduction.
                        StrSql = "DELETE From Form3CDDepreciationDeduction Where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
                        RunSql(StrSql)

                        StrSql = "Select * From Form3CDDepreciationDeduction Where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
                        Dim blockTable As DataTable = GetTable(StrSql)

                        Dim newrow As DataRow

                        For x As Integer = startRow To noOfColumns + startRow - 1
                            newrow = blockTable.NewRow
                            newrow("AssesseeNo") = intAssesseeNo.ToString
                            newrow("AY") = strAY
                            ' SrNo follows the same column 1 minus 3 rule as the Table18b branch.
                            newrow("SrNo") = Val(Sheet.Cells.Item(x, 1).Value) - 3
                            newrow("SaleDate") = Sheet.Cells.Item(x, 2).Text
                            newrow("Amount") = Val(Sheet.Cells.Item(x, 3).Value)
                            newrow("DeletionChk") = Sheet.Cells.Item(x, 3).text


                            blockTable.Rows.Add(newrow)
                        Next
                        UpdateDataSet(StrSql, blockTable)
                    End If


                ' Table31a rows go to Form3CDPoint31a through the same delete, select and add
                ' sequence, with hyphenated cells split and the reload flag raised afterwards.
                Case "Table31a"

                    ' Deleting this assessee's rows for strAY first makes the import a
                    ' replacement, so a shorter sheet leaves no earlier rows behind.
                    StrSql = "Delete From Form3CDPoint31a Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
                    RunSql(StrSql)

                    StrSql = "Select * From Form3CDPoint31a Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
                    Dim maintable31a As New DataTable
                    maintable31a = GetTable(StrSql)

                    Dim maintable31aRow As DataRow
                    ' Each Excel row becomes one DataRow; columns 1 to 10 are read in order, with
                    ' the numeric columns 5 and 7 passed through Val.
                    For x As Integer = startRow To noOfColumns + startRow - 1
                        maintable31aRow = maintable31a.NewRow()
                        maintable31aRow("AssesseeNo") = intAssesseeNo.ToString
                        maintable31aRow("AY") = strAY
                        maintable31aRow("NameOfLender") = Sheet.Cells.Item(x, 1).Text
                        maintable31aRow("Address") = Sheet.Cells.Item(x, 2).Text
                        ' PAN is assigned only when the cell text is exactly 10 characters long;
                        ' any other length, including a blank, leaves the column unassigned in the
                        ' new row.
                        If (Len(Sheet.Cells.Item(x, 3).Text) = 10) Then maintable31aRow("PAN") = Sheet.Cells.Item(x, 3).Text
                        maintable31aRow("Aadhar") = Sheet.Cells.Item(x, 4).Text
                        maintable31aRow("AmountOfLoan") = Val(Sheet.Cells.Item(x, 5).Value)
                        maintable31aRow("WhetherSquarUp") = Sheet.Cells.Item(x, 6).Text
                        maintable31aRow("MaxAmtOutstanding") = Val(Sheet.Cells.Item(x, 7).Value)
                        ' Column 8 may hold two values joined by a hyphen: text X-Y stores X in
                        ' WhetherAccepted and Y in LoanDepChqDrftType, and anything after a second
                        ' hyphen is dropped. Without a hyphen the whole text goes to
                        ' WhetherAccepted and LoanDepChqDrftType stays unassigned.
                        Dim whetherAccepted As String = Sheet.Cells.Item(x, 8).text
                        If whetherAccepted.Contains("-") Then
                            maintable31aRow("WhetherAccepted") = whetherAccepted.Split("-")(0)
                            maintable31aRow("LoanDepChqDrftType") = whetherAccepted.Split("-")(1)
                        Else
                            maintable31aRow("WhetherAccepted") = whetherAccepted
                        End If

                        ' Only three exact texts in column 9 set NatureOfAmt, each to a fixed
                        ' coded value; any other text, such as a blank, leaves NatureOfAmt
                        ' unassigned.
                        If Sheet.Cells.Item(x, 9).Text = "Account payee cheque" Then
                            maintable31aRow("NatureOfAmt") = "APBD-Account payee bank draft"
                        ElseIf Sheet.Cells.Item(x, 9).Text = "Account payee bank draft" Then
                            maintable31aRow("NatureOfAmt") = "APC-Account payee cheque"
                        ElseIf Sheet.Cells.Item(x, 9).Text = "Other mode" Then
                            maintable31aRow("NatureOfAmt") = "OM-Other mode"
                        End If
                        maintable31aRow("PleaseSpecifyA") = Sheet.Cells.Item(x, 10).Text
                        maintable31a.Rows.Add(maintable31aRow)
                    Next


                    ' Saved once after the loop, as in the depreciation branches.
                    UpdateDataSet(StrSql, maintable31a)

                    'Set blnReloadForm3CD to True if this table has at least one record
                    If maintable31a.Rows.Count > 0 Then
                        blnReloadForm3CD = True
                    End If

                ' Table31b goes to Form3CDPoint31bNew with the same delete, select, add and flag
                ' steps as Table31a, but here column 6 is split on a hyphen and column 7 is coded.
                Case "Table31b"

                    StrSql = "Delete From Form3CDPoint31bNew Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
                    RunSql(StrSql)

                    StrSql = "Select * From Form3CDPoint31bNew Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
                    Dim maintable31bnew As New DataTable
                    maintable31bnew = GetTable(StrSql)

                    Dim maintable31bnewRow As DataRow
                    For x As Integer = startRow To noOfColumns + startRow - 1
                        maintable31bnewRow = maintable31bnew.NewRow()
                        maintable31bnewRow("AssesseeNo") = intAssesseeNo.ToString
                        maintable31bnewRow("AY") = strAY
                        maintable31bnewRow("ReceiverName") = Sheet.Cells.Item(x, 1).Text
                        maintable31bnewRow("ReceiverAddress") = Sheet.Cells.Item(x, 2).Text
                        ' Unlike the Table31a branch, the PAN is copied here at any length.
                        maintable31bnewRow("ReceiverPanNo") = Sheet.Cells.Item(x, 3).Text
                        maintable31bnewRow("Aadhar") = Sheet.Cells.Item(x, 4).Text
                        maintable31bnewRow("AmtAccepted") = Val(Sheet.Cells.Item(x, 5).value)

                        ' Text X-Y in column 6 stores X in OsAccPy and Y in NatureOfAmt; text
                        ' without a hyphen fills OsAccPy alone and leaves NatureOfAmt unassigned.
                        Dim OsAccPy As String = Sheet.Cells.Item(x, 6).Text
                        If OsAccPy.Contains("-") Then
                            maintable31bnewRow("OsAccPy") = OsAccPy.Split("-")(0)
                            maintable31bnewRow("NatureOfAmt") = OsAccPy.Split("-")(1)
                        Else
                            maintable31bnewRow("OsAccPy") = OsAccPy
                        End If

                        ' The same three exact texts that Table31a reads from column 9 set
                        ' LoanDepChqDrftType here from column 7; other text leaves it unassigned.
                        If Sheet.Cells.Item(x, 7).Text = "Account payee cheque" Then
                            maintable31bnewRow("LoanDepChqDrftType") = "APBD-Account payee bank draft"
                        ElseIf Sheet.Cells.Item(x, 7).Text = "Account payee bank draft" Then
                            maintable31bnewRow("LoanDepChqDrftType") = "APC-Account payee cheque"
                        ElseIf Sheet.Cells.Item(x, 7).Text = "Other mode" Then
                            maintable31bnewRow("LoanDepChqDrftType") = "OM-Other mode"
                        End If
                        maintable31bnew.Rows.Add(maintable31bnewRow)
                    Next

                    UpdateDataSet(StrSql, maintable31bnew)
                    'Set blnReloadForm3CD to True if this table has at least one record
                    If maintable31bnew.Rows.Count > 0 Then
                        blnReloadForm3CD = True
                    End If

                ' Sheet Table31c is stored in Form3CDPoint31b with the same steps, with repayment
                ' columns: column 7 is split on a hyphen and column 8 is coded.
                Case "Table31c"

                    StrSql = "Delete From Form3CDPoint31b Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
                    RunSql(StrSql)

                    StrSql = "Select * From Form3CDPoint31b Where AssesseeNo=" & intAssesseeNo.ToString & " And AY ='" & Replace(strAY, "'", "''") & "'"
                    Dim maintable31b As New DataTable
                    maintable31b = GetTable(StrSql)

                    Dim maintable31bRow As DataRow
                    For x As Integer = startRow To noOfColumns + startRow - 1
                        maintable31bRow = maintable31b.NewRow()
                        maintable31bRow("AssesseeNo") = intAssesseeNo.ToString
                        maintable31bRow("AY") = strAY
                        maintable31bRow("NameOfPayee") = Sheet.Cells.Item(x, 1).Text
                        maintable31bRow("Address") = Sheet.Cells.Item(x, 2).Text
                        maintable31bRow("PAN") = Sheet.Cells.Item(x, 3).Text
                        maintable31bRow("Aadhar") = Sheet.Cells.Item(x, 4).Text
                        maintable31bRow("AmountOfRepayment") = Val(Sheet.Cells.Item(x, 5).value)
                        maintable31bRow("MaxAmtOutstanding") = Val(Sheet.Cells.Item(x, 6).value)

                        ' Text X-Y stores X in WhetherByCheque and Y in NatureOfAmt; text without
                        ' a hyphen fills WhetherByCheque alone.
                        Dim WhetherByCheque As String = Sheet.Cells.Item(x, 7).Text
                        If WhetherByCheque.Contains("-") Then
                            maintable31bRow("WhetherByCheque") = WhetherByCheque.Split("-")(0)
                            maintable31bRow("NatureOfAmt") = WhetherByCheque.Split("-")(1)
                        Else
                            maintable31bRow("WhetherByCheque") = WhetherByCheque

                        End If

                        ' Column 8 maps through the same three exact texts into
                        ' RepaymentChqDraftType; other text leaves it unassigned.
                        If Sheet.Cells.Item(x, 8).Text = "Account payee cheque" Then
                            maintable31bRow("RepaymentChqDraftType") = "APBD-Account payee bank draft"
                        ElseIf Sheet.Cells.Item(x, 8).Text = "Account payee bank draft" Then
                            maintable31bRow("RepaymentChqDraftType") = "APC-Account payee cheque"
                        ElseIf Sheet.Cells.Item(x, 8).Text = "Other mode" Then
                            maintable31bRow("RepaymentChqDraftType") = "OM-Other mode"
                        End If
                        maintable31b.Rows.Add(maintable31bRow)

                    Next

                    UpdateDataSet(StrSql, maintable31b)

                    'Set blnReloadForm3CD to True if this table has at least one record
                    If maintable31b.Rows.Count > 0 Then
                        blnReloadForm3CD = True
                    End If

                ' All remaining sheet names are copied into MySpread cell by cell as displayed
                ' text, starting at spread row 0 and column 0 whatever startRow is.
                Case Else

                    Dim row1 As Integer
                    ' Excel row row1 goes to spread row sprRow, which starts at 0, so with
                    ' startRow 3 Excel row 3 fills spread row 0 and row 4 fills row 1.
                    For row1 = startRow To noOfColumns + startRow
                        ' row1 always runs startRow ahead of sprRow, so growing the row count by
                        ' one whenever it is below row1 keeps it above sprRow before every write
                        ' below.
                        If MySpread.RowCount < row1 Then
                            MySpread.RowCount += 1
                        End If
                        Dim col As Integer
                        ' Only columns 1 through lastColumns are copied, Excel column col landing
                        ' in spread column col minus 1 because the spread is zero-based; with
                        ' lastColumns 5, columns A to E fill spread columns 0 to 4.
                        For col = 1 To lastColumns
                            ' Text rather than Value is taken, so numbers and dates arrive as the
                            ' worksheet formats them.
                            MySpread.Cells(sprRow, col - 1).Text = Sheet.Cells.Item(row1, col).Text
                        Next
                        ' sprRow advances once per Excel row, which keeps it exactly startRow
                        ' behind row1.
                        sprRow = sprRow + 1
                    Next
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Opens the chosen workbook and walks the checklist rows in fixed order; each ticked row names
    ''' one worksheet and one target on frm3CB3CD. A spread target is cleared first and the
    ''' worksheet handed on with the row where its data begins. Column 2 of each row is set to
    ''' ...Completed only after its table is done, so after an exception the list shows how far the
    ''' run got.
    ''' </summary>
    Private Sub ImportFromExceltoSpr(ByVal FileName As String)
        ' The workbook opened from the path chosen in btnimport_Click stays open for the whole
        ' run.
        WorkBook = ExcelApp.Workbooks.Open(FileName)
        ' Activating makes this workbook the one ExcelApp.Sheets searches for each named worksheet
        ' below.
        WorkBook.Activate()

        ' Column 1 of each checklist row holds the tick; only a value equal to True starts the
        ' import for that row.
        If sprclause_Sheet1.Cells(0, 1).Value = True Then
            ' The whole target sheet is cleared first, the final True asking for data only, so
            ' rows from an earlier import cannot remain below a shorter new block. A sheet name
            ' missing from the workbook makes the Sheets lookup on the next line throw, which ends
            ' the rest of the run.
            frm3CB3CD.spr9a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr9a_Sheet1.RowCount, frm3CB3CD.spr9a_Sheet1.ColumnCount, True)
            ' Row 3 is where data begins for most worksheets.
            ImportExcelData(frm3CB3CD.spr9a_Sheet1, ExcelApp.Sheets("Table9a"), 3)
            ' The status goes into column 2 of the same checklist row only after its target was
            ' filled; a row whose import failed keeps its earlier text.
            sprclause_Sheet1.Cells(0, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(1, 1).Value = True Then
            frm3CB3CD.spr9b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr9b_Sheet1.RowCount, frm3CB3CD.spr9b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr9b_Sheet1, ExcelApp.Sheets("Table9b"), 3)
            sprclause_Sheet1.Cells(1, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(2, 1).Value = True Then
            frm3CB3CD.spr10a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr10a_Sheet1.RowCount, frm3CB3CD.spr10a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr10a_Sheet1, ExcelApp.Sheets("Table10a"), 3)
            sprclause_Sheet1.Cells(2, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(3, 1).Value = True Then
            frm3CB3CD.spr10b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr10b_Sheet1.RowCount, frm3CB3CD.spr10b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr10b_Sheet1, ExcelApp.Sheets("Table10b"), 3)
            sprclause_Sheet1.Cells(3, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(4, 1).Value = True Then
            frm3CB3CD.spr11a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr11a_Sheet1.RowCount, frm3CB3CD.spr11a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr11a_Sheet1, ExcelApp.Sheets("Table11a"), 3)
            sprclause_Sheet1.Cells(4, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(5, 1).Value = True Then
            frm3CB3CD.spr11b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr11b_Sheet1.RowCount, frm3CB3CD.spr11b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr11b_Sheet1, ExcelApp.Sheets("Table11b"), 3)
            sprclause_Sheet1.Cells(5, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(6, 1).Value = True Then
            frm3CB3CD.spr11c_Sheet1.ClearRange(0, 0, frm3CB3CD.spr11c_Sheet1.RowCount, frm3CB3CD.spr11c_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr11c_Sheet1, ExcelApp.Sheets("Table11c"), 3)
            sprclause_Sheet1.Cells(6, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(7, 1).Value = True Then
            frm3CB3CD.spr12_Sheet1.ClearRange(0, 0, frm3CB3CD.spr12_Sheet1.RowCount, frm3CB3CD.spr12_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr12_Sheet1, ExcelApp.Sheets("Table12"), 3)
            sprclause_Sheet1.Cells(7, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(8, 1).Value = True Then
            frm3CB3CD.spr13c_Sheet1.ClearRange(0, 0, frm3CB3CD.spr13c_Sheet1.RowCount, frm3CB3CD.spr13c_Sheet1.ColumnCount, True)
            ' Table13c data begins at row 4, one row lower than most sheets; the same holds for
            ' Table17, Table18, Table19, Table30Ba, Table32a and Table34c.
            ImportExcelData(frm3CB3CD.spr13c_Sheet1, ExcelApp.Sheets("Table13c"), 4)
            sprclause_Sheet1.Cells(8, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(9, 1).Value = True Then
            frm3CB3CD.spr13d_Sheet1.ClearRange(0, 0, frm3CB3CD.spr13d_Sheet1.RowCount, frm3CB3CD.spr13d_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr13d_Sheet1, ExcelApp.Sheets("Table13e"), 3)
            sprclause_Sheet1.Cells(9, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(10, 1).Value = True Then
            frm3CB3CD.spr13f_Sheet1.ClearRange(0, 0, frm3CB3CD.spr13f_Sheet1.RowCount, frm3CB3CD.spr13f_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr13f_Sheet1, ExcelApp.Sheets("Table13f"), 3)
            sprclause_Sheet1.Cells(10, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(11, 1).Value = True Then
            frm3CB3CD.spr14b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr14b_Sheet1.RowCount, frm3CB3CD.spr14b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr14b_Sheet1, ExcelApp.Sheets("Table14b"), 3)
            sprclause_Sheet1.Cells(11, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(12, 1).Value = True Then
            frm3CB3CD.spr15_Sheet1.ClearRange(0, 0, frm3CB3CD.spr15_Sheet1.RowCount, frm3CB3CD.spr15_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr15_Sheet1, ExcelApp.Sheets("Table15"), 3)
            sprclause_Sheet1.Cells(12, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(13, 1).Value = True Then
            frm3CB3CD.spr16a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr16a_Sheet1.RowCount, frm3CB3CD.spr16a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr16a_Sheet1, ExcelApp.Sheets("Table16a"), 3)
            sprclause_Sheet1.Cells(13, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(14, 1).Value = True Then
            frm3CB3CD.spr16b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr16b_Sheet1.RowCount, frm3CB3CD.spr16b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr16b_Sheet1, ExcelApp.Sheets("Table16b"), 3)
            sprclause_Sheet1.Cells(14, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(15, 1).Value = True Then
            frm3CB3CD.spr16c_Sheet1.ClearRange(0, 0, frm3CB3CD.spr16c_Sheet1.RowCount, frm3CB3CD.spr16c_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr16c_Sheet1, ExcelApp.Sheets("Table16c"), 3)
            sprclause_Sheet1.Cells(15, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(16, 1).Value = True Then
            frm3CB3CD.spr16d_Sheet1.ClearRange(0, 0, frm3CB3CD.spr16d_Sheet1.RowCount, frm3CB3CD.spr16d_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr16d_Sheet1, ExcelApp.Sheets("Table16d"), 3)
            sprclause_Sheet1.Cells(16, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(17, 1).Value = True Then
            frm3CB3CD.spr16e_Sheet1.ClearRange(0, 0, frm3CB3CD.spr16e_Sheet1.RowCount, frm3CB3CD.spr16e_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr16e_Sheet1, ExcelApp.Sheets("Table16e"), 3)
            sprclause_Sheet1.Cells(17, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(18, 1).Value = True Then
            frm3CB3CD.spr17_Sheet1.ClearRange(0, 0, frm3CB3CD.spr17_Sheet1.RowCount, frm3CB3CD.spr17_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr17_Sheet1, ExcelApp.Sheets("Table17"), 4)
            sprclause_Sheet1.Cells(18, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(19, 1).Value = True Then
            frm3CB3CD.sprDeprication_Sheet1.ClearRange(0, 0, frm3CB3CD.sprDeprication_Sheet1.RowCount, frm3CB3CD.sprDeprication_Sheet1.ColumnCount, True)
            ' The name Table18 matches neither the Table18b nor the Table18c case in
            ' ImportExcelData, so this block is copied into sprDeprication_Sheet1.
            ImportExcelData(frm3CB3CD.sprDeprication_Sheet1, ExcelApp.Sheets("Table18"), 4)
            sprclause_Sheet1.Cells(19, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(20, 1).Value = True Then
            frm3CB3CD.spr19_Sheet1.ClearRange(0, 0, frm3CB3CD.spr19_Sheet1.RowCount, frm3CB3CD.spr19_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr19_Sheet1, ExcelApp.Sheets("Table19"), 4)
            sprclause_Sheet1.Cells(20, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(21, 1).Value = True Then
            frm3CB3CD.spr20a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr20a_Sheet1.RowCount, frm3CB3CD.spr20a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr20a_Sheet1, ExcelApp.Sheets("Table20a"), 3)
            sprclause_Sheet1.Cells(21, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(22, 1).Value = True Then
            frm3CB3CD.spr20b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr20b_Sheet1.RowCount, frm3CB3CD.spr20b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr20b_Sheet1, ExcelApp.Sheets("Table20b"), 3)
            sprclause_Sheet1.Cells(22, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(23, 1).Value = True Then
            frm3CB3CD.spr21a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21a_Sheet1.RowCount, frm3CB3CD.spr21a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21a_Sheet1, ExcelApp.Sheets("Table21"), 3)
            sprclause_Sheet1.Cells(23, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(24, 1).Value = True Then
            frm3CB3CD.spr21bia_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21bia_Sheet1.RowCount, frm3CB3CD.spr21bia_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21bia_Sheet1, ExcelApp.Sheets("Table21biA"), 3)
            sprclause_Sheet1.Cells(24, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(25, 1).Value = True Then
            frm3CB3CD.spr21bib_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21bib_Sheet1.RowCount, frm3CB3CD.spr21bib_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21bib_Sheet1, ExcelApp.Sheets("Table21biB"), 3)
            sprclause_Sheet1.Cells(25, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(26, 1).Value = True Then
            frm3CB3CD.spr21biia_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21biia_Sheet1.RowCount, frm3CB3CD.spr21biia_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21biia_Sheet1, ExcelApp.Sheets("Table21biiA"), 3)
            sprclause_Sheet1.Cells(26, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(27, 1).Value = True Then
            frm3CB3CD.spr21biib_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21biib_Sheet1.RowCount, frm3CB3CD.spr21biib_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21biib_Sheet1, ExcelApp.Sheets("Table21biiB"), 3)
            sprclause_Sheet1.Cells(27, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(28, 1).Value = True Then
            frm3CB3CD.spr21biiiA_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21biiiA_Sheet1.RowCount, frm3CB3CD.spr21biiiA_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21biiiA_Sheet1, ExcelApp.Sheets("Table21biiiA"), 3)
            sprclause_Sheet1.Cells(28, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(29, 1).Value = True Then
            frm3CB3CD.spr21biiiB_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21biiiB_Sheet1.RowCount, frm3CB3CD.spr21biiiB_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21biiiB_Sheet1, ExcelApp.Sheets("Table21biiiB"), 3)
            sprclause_Sheet1.Cells(29, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(30, 1).Value = True Then
            frm3CB3CD.spr21bvi_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21bvi_Sheet1.RowCount, frm3CB3CD.spr21bvi_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21bvi_Sheet1, ExcelApp.Sheets("Table21bvi"), 3)
            sprclause_Sheet1.Cells(30, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(31, 1).Value = True Then
            frm3CB3CD.spr21c_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21c_Sheet1.RowCount, frm3CB3CD.spr21c_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21c_Sheet1, ExcelApp.Sheets("Table21c"), 3)
            sprclause_Sheet1.Cells(31, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(32, 1).Value = True Then
            frm3CB3CD.spr21da_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21da_Sheet1.RowCount, frm3CB3CD.spr21da_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21da_Sheet1, ExcelApp.Sheets("Table21dA"), 3)
            sprclause_Sheet1.Cells(32, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(33, 1).Value = True Then
            frm3CB3CD.spr21db_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21db_Sheet1.RowCount, frm3CB3CD.spr21db_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21db_Sheet1, ExcelApp.Sheets("Table21dB"), 3)
            sprclause_Sheet1.Cells(33, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(34, 1).Value = True Then
            frm3CB3CD.spr21g_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21g_Sheet1.RowCount, frm3CB3CD.spr21g_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21g_Sheet1, ExcelApp.Sheets("Table21g"), 3)
            sprclause_Sheet1.Cells(34, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(35, 1).Value = True Then
            frm3CB3CD.spr21h_Sheet1.ClearRange(0, 0, frm3CB3CD.spr21h_Sheet1.RowCount, frm3CB3CD.spr21h_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr21h_Sheet1, ExcelApp.Sheets("Table21h"), 3)
            sprclause_Sheet1.Cells(35, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(36, 1).Value = True Then
            frm3CB3CD.spr23_Sheet1.ClearRange(0, 0, frm3CB3CD.spr23_Sheet1.RowCount, frm3CB3CD.spr23_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr23_Sheet1, ExcelApp.Sheets("Table23"), 3)
            sprclause_Sheet1.Cells(36, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(37, 1).Value = True Then
            frm3CB3CD.spr24_Sheet1.ClearRange(0, 0, frm3CB3CD.spr24_Sheet1.RowCount, frm3CB3CD.spr24_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr24_Sheet1, ExcelApp.Sheets("Table24"), 3)
            sprclause_Sheet1.Cells(37, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(38, 1).Value = True Then
            frm3CB3CD.spr25_Sheet1.ClearRange(0, 0, frm3CB3CD.spr25_Sheet1.RowCount, frm3CB3CD.spr25_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr25_Sheet1, ExcelApp.Sheets("Table25"), 3)
            sprclause_Sheet1.Cells(38, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(39, 1).Value = True Then
            frm3CB3CD.spr26Aa_Sheet1.ClearRange(0, 0, frm3CB3CD.spr26Aa_Sheet1.RowCount, frm3CB3CD.spr26Aa_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr26Aa_Sheet1, ExcelApp.Sheets("Table26iAa"), 3)
            sprclause_Sheet1.Cells(39, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(40, 1).Value = True Then
            frm3CB3CD.spr26Ab_Sheet1.ClearRange(0, 0, frm3CB3CD.spr26Ab_Sheet1.RowCount, frm3CB3CD.spr26Ab_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr26Ab_Sheet1, ExcelApp.Sheets("Table26iAb"), 3)
            sprclause_Sheet1.Cells(40, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(41, 1).Value = True Then
            frm3CB3CD.spr26ba_Sheet1.ClearRange(0, 0, frm3CB3CD.spr26ba_Sheet1.RowCount, frm3CB3CD.spr26ba_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr26ba_Sheet1, ExcelApp.Sheets("Table26iBa"), 3)
            sprclause_Sheet1.Cells(41, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(42, 1).Value = True Then
            frm3CB3CD.spr26bb_Sheet1.ClearRange(0, 0, frm3CB3CD.spr26bb_Sheet1.RowCount, frm3CB3CD.spr26bb_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr26bb_Sheet1, ExcelApp.Sheets("Table26iBb"), 3)
            sprclause_Sheet1.Cells(42, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(43, 1).Value = True Then
            frm3CB3CD.spr27a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr27a_Sheet1.RowCount, frm3CB3CD.spr27a_Sheet1.ColumnCount, True)
            ' Table27a goes to the fixed-cell reader instead of ImportExcelData, though the sheet
            ' is still cleared first.
            ImportExcelDataforPoint27(frm3CB3CD.spr27a_Sheet1, ExcelApp.Sheets("Table27a"), 3)
            ' The status is written even after an error inside ImportExcelDataforPoint27, because
            ' that method handles its own errors and returns normally.
            sprclause_Sheet1.Cells(43, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(44, 1).Value = True Then
            frm3CB3CD.spr27b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr27b_Sheet1.RowCount, frm3CB3CD.spr27b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr27b_Sheet1, ExcelApp.Sheets("Table27b"), 3)
            sprclause_Sheet1.Cells(44, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(45, 1).Value = True Then
            frm3CB3CD.spr28_Sheet1.ClearRange(0, 0, frm3CB3CD.spr28_Sheet1.RowCount, frm3CB3CD.spr28_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr28_Sheet1, ExcelApp.Sheets("Table28"), 3)
            sprclause_Sheet1.Cells(45, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(46, 1).Value = True Then
            frm3CB3CD.spr29_Sheet1.ClearRange(0, 0, frm3CB3CD.spr29_Sheet1.RowCount, frm3CB3CD.spr29_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr29_Sheet1, ExcelApp.Sheets("Table29"), 3)
            sprclause_Sheet1.Cells(46, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(47, 1).Value = True Then
            frm3CB3CD.spr29Aa_Sheet1.ClearRange(0, 0, frm3CB3CD.spr29Aa_Sheet1.RowCount, frm3CB3CD.spr29Aa_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr29Aa_Sheet1, ExcelApp.Sheets("Table29Aa"), 3)
            sprclause_Sheet1.Cells(47, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(48, 1).Value = True Then
            frm3CB3CD.spr29Ba_Sheet1.ClearRange(0, 0, frm3CB3CD.spr29Ba_Sheet1.RowCount, frm3CB3CD.spr29Ba_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr29Ba_Sheet1, ExcelApp.Sheets("Table29Ba"), 3)
            sprclause_Sheet1.Cells(48, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(49, 1).Value = True Then
            frm3CB3CD.spr30_Sheet1.ClearRange(0, 0, frm3CB3CD.spr30_Sheet1.RowCount, frm3CB3CD.spr30_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr30_Sheet1, ExcelApp.Sheets("Table30"), 3)
            sprclause_Sheet1.Cells(49, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(50, 1).Value = True Then
            frm3CB3CD.spr30A_Sheet1.ClearRange(0, 0, frm3CB3CD.spr30A_Sheet1.RowCount, frm3CB3CD.spr30A_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr30A_Sheet1, ExcelApp.Sheets("Table30Aa"), 3)
            sprclause_Sheet1.Cells(50, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(51, 1).Value = True Then
            frm3CB3CD.spr30B_Sheet1.ClearRange(0, 0, frm3CB3CD.spr30B_Sheet1.RowCount, frm3CB3CD.spr30B_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr30B_Sheet1, ExcelApp.Sheets("Table30Ba"), 4)
            sprclause_Sheet1.Cells(51, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(52, 1).Value = True Then
            frm3CB3CD.spr30C_Sheet1.ClearRange(0, 0, frm3CB3CD.spr30C_Sheet1.RowCount, frm3CB3CD.spr30C_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr30C_Sheet1, ExcelApp.Sheets("Table30Ca"), 3)
            sprclause_Sheet1.Cells(52, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(53, 1).Value = True Then
            frm3CB3CD.spr31a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31a_Sheet1.RowCount, frm3CB3CD.spr31a_Sheet1.ColumnCount, True)
            ' Table31a, and below it Table31b and Table31c, hit database cases in ImportExcelData,
            ' so these spreads are cleared here but not refilled from the worksheet; the rows go
            ' to the database and blnReloadForm3CD leads to the reopen prompt.
            ImportExcelData(frm3CB3CD.spr31a_Sheet1, ExcelApp.Sheets("Table31a"), 3)
            sprclause_Sheet1.Cells(53, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(54, 1).Value = True Then
            frm3CB3CD.spr31b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31b_Sheet1.RowCount, frm3CB3CD.spr31b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31b_Sheet1, ExcelApp.Sheets("Table31b"), 3)
            sprclause_Sheet1.Cells(54, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(55, 1).Value = True Then
            frm3CB3CD.spr31ba_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31ba_Sheet1.RowCount, frm3CB3CD.spr31ba_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31ba_Sheet1, ExcelApp.Sheets("Table31ba"), 3)
            sprclause_Sheet1.Cells(55, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(56, 1).Value = True Then
            frm3CB3CD.spr31bb_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31bb_Sheet1.RowCount, frm3CB3CD.spr31bb_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31bb_Sheet1, ExcelApp.Sheets("Table31bb"), 3)
            sprclause_Sheet1.Cells(56, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(57, 1).Value = True Then
            frm3CB3CD.spr31bc_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31bc_Sheet1.RowCount, frm3CB3CD.spr31bc_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31bc_Sheet1, ExcelApp.Sheets("Table31bc"), 3)
            sprclause_Sheet1.Cells(57, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(58, 1).Value = True Then
            frm3CB3CD.spr31bd_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31bd_Sheet1.RowCount, frm3CB3CD.spr31bd_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31bd_Sheet1, ExcelApp.Sheets("Table31bd"), 3)
            sprclause_Sheet1.Cells(58, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(59, 1).Value = True Then
            frm3CB3CD.spr31c_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31c_Sheet1.RowCount, frm3CB3CD.spr31c_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31c_Sheet1, ExcelApp.Sheets("Table31c"), 3)
            sprclause_Sheet1.Cells(59, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(60, 1).Value = True Then
            frm3CB3CD.spr31d_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31d_Sheet1.RowCount, frm3CB3CD.spr31d_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31d_Sheet1, ExcelApp.Sheets("Table31d"), 3)
            sprclause_Sheet1.Cells(60, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(61, 1).Value = True Then
            frm3CB3CD.spr31e_Sheet1.ClearRange(0, 0, frm3CB3CD.spr31e_Sheet1.RowCount, frm3CB3CD.spr31e_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr31e_Sheet1, ExcelApp.Sheets("Table31e"), 3)
            sprclause_Sheet1.Cells(61, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(62, 1).Value = True Then
            frm3CB3CD.spr32a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr32a_Sheet1.RowCount, frm3CB3CD.spr32a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr32a_Sheet1, ExcelApp.Sheets("Table32a"), 4)
            sprclause_Sheet1.Cells(62, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(63, 1).Value = True Then
            frm3CB3CD.spr33_Sheet1.ClearRange(0, 0, frm3CB3CD.spr33_Sheet1.RowCount, frm3CB3CD.spr33_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr33_Sheet1, ExcelApp.Sheets("Table33"), 3)
            sprclause_Sheet1.Cells(63, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(64, 1).Value = True Then
            frm3CB3CD.spr34a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr34a_Sheet1.RowCount, frm3CB3CD.spr34a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr34a_Sheet1, ExcelApp.Sheets("Table34a"), 3)
            sprclause_Sheet1.Cells(64, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(65, 1).Value = True Then
            frm3CB3CD.spr34b_Sheet1.ClearRange(0, 0, frm3CB3CD.spr34b_Sheet1.RowCount, frm3CB3CD.spr34b_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr34b_Sheet1, ExcelApp.Sheets("Table34b"), 3)
            sprclause_Sheet1.Cells(65, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(66, 1).Value = True Then
            frm3CB3CD.spr34c_Sheet1.ClearRange(0, 0, frm3CB3CD.spr34c_Sheet1.RowCount, frm3CB3CD.spr34c_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr34c_Sheet1, ExcelApp.Sheets("Table34c"), 4)
            sprclause_Sheet1.Cells(66, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(67, 1).Value = True Then
            frm3CB3CD.spr35a_Sheet1.ClearRange(0, 0, frm3CB3CD.spr35a_Sheet1.RowCount, frm3CB3CD.spr35a_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr35a_Sheet1, ExcelApp.Sheets("Table35a"), 3)
            sprclause_Sheet1.Cells(67, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(68, 1).Value = True Then
            frm3CB3CD.spr35ba_Sheet1.ClearRange(0, 0, frm3CB3CD.spr35ba_Sheet1.RowCount, frm3CB3CD.spr35ba_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr35ba_Sheet1, ExcelApp.Sheets("Table35bA"), 3)
            sprclause_Sheet1.Cells(68, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(69, 1).Value = True Then
            frm3CB3CD.spr35bb_Sheet1.ClearRange(0, 0, frm3CB3CD.spr35bb_Sheet1.RowCount, frm3CB3CD.spr35bb_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr35bb_Sheet1, ExcelApp.Sheets("Table35bB"), 3)
            sprclause_Sheet1.Cells(69, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(70, 1).Value = True Then
            frm3CB3CD.spr35c_Sheet1.ClearRange(0, 0, frm3CB3CD.spr35c_Sheet1.RowCount, frm3CB3CD.spr35c_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr35c_Sheet1, ExcelApp.Sheets("Table35bC"), 3)
            sprclause_Sheet1.Cells(70, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(72, 1).Value = True Then
            frm3CB3CD.spr36Aa_Sheet1.ClearRange(0, 0, frm3CB3CD.spr36Aa_Sheet1.RowCount, frm3CB3CD.spr36Aa_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr36Aa_Sheet1, ExcelApp.Sheets("Table36Aa"), 3)
            sprclause_Sheet1.Cells(72, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(73, 1).Value = True Then
            ' Table40 fills text boxes rather than a spread, so nothing is cleared beforehand.
            ImportExcelDataforPoint40(ExcelApp.Sheets("Table40"))
            ' As with Table27a, the status is written even after an error, because
            ' ImportExcelDataforPoint40 shows its own message and returns normally.
            sprclause_Sheet1.Cells(73, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(74, 1).Value = True Then
            frm3CB3CD.spr41_Sheet1.ClearRange(0, 0, frm3CB3CD.spr41_Sheet1.RowCount, frm3CB3CD.spr41_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr41_Sheet1, ExcelApp.Sheets("Table41"), 3)
            sprclause_Sheet1.Cells(74, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(75, 1).Value = True Then
            frm3CB3CD.spr42_Sheet1.ClearRange(0, 0, frm3CB3CD.spr42_Sheet1.RowCount, frm3CB3CD.spr42_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr42_Sheet1, ExcelApp.Sheets("Table42"), 3)
            sprclause_Sheet1.Cells(75, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(76, 1).Value = True Then
            frm3CB3CD.spr43_Sheet1.ClearRange(0, 0, frm3CB3CD.spr43_Sheet1.RowCount, frm3CB3CD.spr43_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr43_Sheet1, ExcelApp.Sheets("Table43"), 3)
            sprclause_Sheet1.Cells(76, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(77, 1).Value = True Then
            frm3CB3CD.spr44_Sheet1.ClearRange(0, 0, frm3CB3CD.spr44_Sheet1.RowCount, frm3CB3CD.spr44_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr44_Sheet1, ExcelApp.Sheets("Table44"), 3)
            sprclause_Sheet1.Cells(77, 2).Text = "...Completed"
        End If
        If sprclause_Sheet1.Cells(78, 1).Value = True Then
            ' The row indices in this method must match the order of the rows in sprclause_Sheet1;
            ' inserting a row into the checklist shifts the meaning of every index after it.
            frm3CB3CD.spr36Ba_Sheet1.ClearRange(0, 0, frm3CB3CD.spr36Ba_Sheet1.RowCount, frm3CB3CD.spr36Ba_Sheet1.ColumnCount, True)
            ImportExcelData(frm3CB3CD.spr36Ba_Sheet1, ExcelApp.Sheets("Table36Ba"), 3)
            sprclause_Sheet1.Cells(78, 2).Text = "...Completed"
        End If
    End Sub

    ''' <summary>
    ''' Copies the Table40 worksheet's fixed cells into frm3CB3CD text boxes: row 3 gives the two
    ''' turnover figures from columns 2 and 5, and rows 5 to 8 each give values for columns 2 to 4
    ''' and 5 to 7. Row 4 is not read.
    ''' </summary>
    Private Sub ImportExcelDataforPoint40(ByRef Sheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' Any error jumps to L0, which shows one message naming the sheet and returns; boxes
        ' written before the failing line keep their new values and the rest keep their old ones.
        On Error GoTo L0
        ' Displayed text is copied, so figures arrive in the worksheet's own number format.
        frm3CB3CD.txtCYTurnover.Text = Sheet.Cells(3, 2).text
        frm3CB3CD.txtPYTurnover.Text = Sheet.Cells(3, 5).text
        ' Row 5 is read across columns 2 to 7, the first three into txtCY boxes and the last three
        ' into txtPY boxes; rows 6 to 8 follow the same layout.
        frm3CB3CD.txtCYGrossProfit.Text = Sheet.Cells(5, 2).text
        frm3CB3CD.txtCYGPTurnoved.Text = Sheet.Cells(5, 3).text
        frm3CB3CD.txtCYGPPercent.Text = Sheet.Cells(5, 4).text
        frm3CB3CD.txtPYGrossProfit.Text = Sheet.Cells(5, 5).text
        frm3CB3CD.txtPYGPTurnoved.Text = Sheet.Cells(5, 6).text
        frm3CB3CD.txtPYGPPercent.Text = Sheet.Cells(5, 7).text
        frm3CB3CD.txtCYNetProfit.Text = Sheet.Cells(6, 2).text
        frm3CB3CD.txtCYNetTurnover.Text = Sheet.Cells(6, 3).text
        frm3CB3CD.txtCYNetProfitPercent.Text = Sheet.Cells(6, 4).text
        frm3CB3CD.txtPYNetProfit.Text = Sheet.Cells(6, 5).text
        frm3CB3CD.txtPYNetTurnover.Text = Sheet.Cells(6, 6).text
        frm3CB3CD.txtPYNetProfitPercent.Text = Sheet.Cells(6, 7).text
        frm3CB3CD.txtCYStockInTrade.Text = Sheet.Cells(7, 2).text
        frm3CB3CD.txtCYStockTurnover.Text = Sheet.Cells(7, 3).text
        frm3CB3CD.txtCYStockPercent.Text = Sheet.Cells(7, 4).text
        frm3CB3CD.txtPYStockInTrade.Text = Sheet.Cells(7, 5).text
        frm3CB3CD.txtPYStockTurnover.Text = Sheet.Cells(7, 6).text
        frm3CB3CD.txtPYStockPercent.Text = Sheet.Cells(7, 7).text
        frm3CB3CD.txtCYFinishGood.Text = Sheet.Cells(8, 2).text
        frm3CB3CD.txtCYMaterialConsumed.Text = Sheet.Cells(8, 3).text
        frm3CB3CD.txtCYFinishPercent.Text = Sheet.Cells(8, 4).text
        frm3CB3CD.txtPYFinishGood.Text = Sheet.Cells(8, 5).text
        frm3CB3CD.txtPYMaterialConsumed.Text = Sheet.Cells(8, 6).text
        frm3CB3CD.txtPYFinishPercent.Text = Sheet.Cells(8, 7).text
        ' Exit Sub keeps the success path from falling into the error handler below.
        Exit Sub
L0:     MessageBox.Show("Error: While importing data from " & Sheet.Name.ToString)
    End Sub

    ''' <summary>
    ''' Reads the Table27a worksheet's block B3:C6 into a fixed area of the spread: worksheet rows 3
    ''' to 6 map to spread rows 0 to 3, column B to spread column 1 and column C to spread column 2.
    ''' The writes assume the spread already has at least four rows and three columns.
    ''' </summary>
    Private Sub ImportExcelDataforPoint27(ByRef myspread As FarPoint.Win.Spread.SheetView, ByRef Sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal startRow As Integer)
        ' As in ImportExcelDataforPoint40, an error shows a message naming the sheet and ends the
        ' method, keeping whatever cells were already written.
        On Error GoTo L0

        ' Displayed text is stored as the cell value, so the spread receives the worksheet's
        ' formatting rather than the raw number.
        myspread.Cells(0, 1).Value = Sheet.Cells(3, 2).Text
        myspread.Cells(1, 1).Value = Sheet.Cells(4, 2).Text
        myspread.Cells(2, 1).Value = Sheet.Cells(5, 2).Text
        myspread.Cells(3, 1).Value = Sheet.Cells(6, 2).Text
        myspread.Cells(0, 2).Value = Sheet.Cells(3, 3).Text
        myspread.Cells(1, 2).Value = Sheet.Cells(4, 3).Text
        myspread.Cells(2, 2).Value = Sheet.Cells(5, 3).Text
        myspread.Cells(3, 2).Value = Sheet.Cells(6, 3).Text
        Exit Sub
L0:     MessageBox.Show("Error: While importing data from " & Sheet.Name.ToString)

    End Sub

    ''' <summary>
    ''' Closing does not call Quit on ExcelApp; Quit is issued only at the end of btnimport_Click.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hover and leave swap each button between btnGreen's and btnViolet's images; all four action
    ''' buttons use the same pair of images.
    ''' </summary>
    Private Sub btnselect_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnselect.MouseHover
        btnselect.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    ''' <summary>
    ''' Restores the image set at load, so the button looks the same before and after a hover.
    ''' </summary>
    Private Sub btnselect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnselect.MouseLeave
        btnselect.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnimport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnimport.MouseHover
        btnimport.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnimport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnimport.MouseLeave
        btnimport.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnDeselect_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeselect.MouseHover
        btnDeselect.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnDeselect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeselect.MouseLeave
        btnDeselect.BackgroundImage = btnViolet.BackgroundImage
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub

#End Region

End Class
