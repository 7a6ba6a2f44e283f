' The code copies spread grid data into output documents. ExportSpreadToPDFAlrevia works only from
' its parameters: it puts the active sheet's header and cell text into a new Excel workbook
' through late-bound automation, formats the sheet, and exports it as a PDF at a path the user
' picks. The menu handler fills the first table of a Word template with one row per non-empty
' depreciation grid row. It then fills bookmarks from form controls and dtAssessee, saves a .docx
' named after the PAN, and passes the output folder to ConvertPDF.
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    Public Sub ExportSpreadToPDFAlrevia(ByVal fp As FpSpread, ByVal defaultName As String)
        ' Any failing step jumps to the Err label, which shows the error text, so the success
        ' message appears only when every step has run.
        On Error GoTo Err

        Const LEFTMOST_COL As Integer = 0

        Dim vs As SheetView = fp.ActiveSheet
        Dim dlg As SaveFileDialog

        ' Declared as Object so Excel members resolve at run time rather than against a compiled
        ' interop type.
        Dim xApp, xBook, xSheet As Object
        Dim I, J As Integer

        ' Check no of row
        If vs.RowCount = 0 Then
            ' An empty sheet is rejected before the save dialog opens or Excel starts.
            MsgBox("No data available to export!", vbCritical)
            Exit Sub
        End If

        ' File save dialog.
        dlg = New SaveFileDialog
        dlg.Filter = "PDF Files (*.pdf)|*.pdf"
        dlg.FileName = defaultName
        ' Cancelling returns before any Excel instance is created.
        If dlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' Create Excel work book.
        xApp = CreateObject("Excel.Application")
        xBook = xApp.Workbooks.Add
        xSheet = xBook.Sheets(1)

        ' Add header column - if any.
        For J = LEFTMOST_COL To vs.ColumnCount - 1
            ' Excel cells are 1-based, so sheet column J goes to Excel column J+1 in row 1. Only
            ' the first header row is copied.
            xSheet.Cells(1, J + 1).Value = vs.ColumnHeader.Cells(0, J).Text
            'Set the header font
            xSheet.Cells(1, J + 1).Font.Bold = True
            'set the header alignment to the center
            xSheet.Cells(1, J + 1).HorizontalAlignment = -4108
        Next

        'Parse the spread data
        Dim rowCount, colCount As Integer
        rowCount = vs.RowCount
        colCount = vs.ColumnCount

        ' The clip text is treated as lines split on line feeds, with cells split on tabs.
        Dim str As String = vs.GetClipValue(0, 0, rowCount, colCount)
        Dim rows() As String = str.Split(vbLf)
        For I = 0 To rows.Length - 1
            If rows(I).Trim() = "" Then
                Continue For
            End If

            Dim cols() As String = rows(I).Split(vbTab)
            For J = 0 To cols.Length - 1
                xSheet.Cells(I + 2, J + 1).Value = cols(J)
            Next
        Next

        'Format the cells
        With xSheet.Range(xSheet.Cells(1, 1), xSheet.Cells(rowCount + 1, colCount))
            'Set the border style of the range
            With .Borders
                ' The bordered range spans the header row plus rowCount data rows. With 10 rows
                ' and 5 columns it is A1:E11.
                .LineStyle = 1
                .Weight = 2
            End With
        End With

        'Apply the row column width
        xSheet.Cells.EntireColumn.AutoFit()
        'Set the document orientation
        With xSheet.PageSetup
            'xlLandscape = 2: xlPortrait = 1
            .Orientation = 2

            ' Zoom must be off for the FitToPages settings to apply. The sheet is scaled to one
            ' page wide, with no limit on page height.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = False
        End With
        'Save Excel as PDF 
        xBook.ExportAsFixedFormat(0, dlg.FileName)

        ' Quit Excel.

        xBook.Close(False)
        ' The workbook is closed without saving before Excel quits, so only the exported PDF stays
        ' on disk.
        xApp.Quit()
        MsgBox("PDF Exported Successfully!", vbInformation)
        Exit Sub
' Reached only through the error handler, because the success path exits just above.
Err:
        MsgBox("Export Error: " & Err.Description)
    End Sub
    ''' <summary>
    ''' Handles both preview menu items.
    ''' </summary>
    Private Sub Preview2ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem.Click, Preview2ToolStripMenuItem.Click
        ' A failing statement is skipped and the next one runs, so later steps still execute and
        ' the cursor is restored at the end.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        Dim nRow As Short
        ' The output name comes from the PAN in the first row of dtAssessee. Any earlier file with
        ' that name is deleted first.
        Dim wdFile As String = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0)("PAN").ToString & ".docx"
        If File.Exists(wdFile) Then
            File.Delete(wdFile)
        End If

        ' The template path has no extension, and the format is detected from the file content.
        Dim document As WordDocument = New WordDocument(Application.StartupPath & "\Report\Depreciation1", Syncfusion.DocIO.FormatType.Automatic)
        Dim bookmark As BookmarksNavigator = New BookmarksNavigator(document)

        Dim copyFormat As WCharacterFormat = New WCharacterFormat(document)
        Dim copyFormat1 As WCharacterFormat = New WCharacterFormat(document)

        ' Bold 9-point Times New Roman is the format applied to every cell written into the table
        ' below.
        copyFormat.Bold = True
        copyFormat.FontSize = 9
        copyFormat.FontName = "Times New Roman"

        copyFormat1.Bold = False
        copyFormat1.FontSize = 9
        copyFormat1.FontName = "Times New Roman"

        For nRow = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
            ' Grid row nRow goes to table row nRow+2, so table rows 0 and 1 keep their template
            ' content.
            Dim m As Short = nRow + 2
            Dim table As IWTable = document.Sections(0).Tables(0)

            ' A row is added for every grid row except the last. With 3 grid rows, two rows are
            ' added and data goes to rows 2, 3 and 4, so the template table must already have a
            ' row at index 2.
            If nRow < sprDepChart_Sheet1.NonEmptyRowCount - 1 Then
                table.AddRow(True, True)
            End If
            ' Column 0 gets a 1-based serial number.
            table(m, 0).AddParagraph().AppendText((nRow + 1).ToString()).ApplyCharacterFormat(copyFormat)

            ' Known asset class names are shortened. Any other text leaves column 1 empty.
            If sprDepChart_Sheet1.Cells(nRow, 0).Text = "Plant & Machinery" Then
                table(m, 1).AddParagraph().AppendText("P & M").ApplyCharacterFormat(copyFormat)
            ElseIf sprDepChart_Sheet1.Cells(nRow, 0).Text = "Building" Then
                table(m, 1).AddParagraph().AppendText("Buid").ApplyCharacterFormat(copyFormat)
            ElseIf sprDepChart_Sheet1.Cells(nRow, 0).Text = "Furniture & Fittings" Then
                table(m, 1).AddParagraph().AppendText("F & F").ApplyCharacterFormat(copyFormat)
            ElseIf sprDepChart_Sheet1.Cells(nRow, 0).Text = "Intangible Assets" Then
                table(m, 1).AddParagraph().AppendText("Int Ass").ApplyCharacterFormat(copyFormat)
            ElseIf sprDepChart_Sheet1.Cells(nRow, 0).Text = "Ships" Then
                table(m, 1).AddParagraph().AppendText("Ships").ApplyCharacterFormat(copyFormat)
            ElseIf sprDepChart_Sheet1.Cells(nRow, 0).Text = "Land" Then
                table(m, 1).AddParagraph().AppendText("Land").ApplyCharacterFormat(copyFormat)
            End If

            ' Table columns 2 to 11 take the grid columns with the same index.
            table(m, 2).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 2).Text).ApplyCharacterFormat(copyFormat)
            table(m, 3).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 3).Text).ApplyCharacterFormat(copyFormat)
            table(m, 4).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 4).Text).ApplyCharacterFormat(copyFormat)
            table(m, 5).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 5).Text).ApplyCharacterFormat(copyFormat)
            table(m, 6).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 6).Text).ApplyCharacterFormat(copyFormat)
            table(m, 7).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 7).Text).ApplyCharacterFormat(copyFormat)
            table(m, 8).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 8).Text).ApplyCharacterFormat(copyFormat)
            table(m, 9).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 9).Text).ApplyCharacterFormat(copyFormat)
            table(m, 10).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 10).Text).ApplyCharacterFormat(copyFormat)
            table(m, 11).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 11).Text).ApplyCharacterFormat(copyFormat)

            ' The flag text in grid column 12 is converted with CBool and shown as Yes or No.
            If CBool(sprDepChart_Sheet1.Cells(nRow, 12).Text) Then
                table(m, 12).AddParagraph().AppendText("Yes").ApplyCharacterFormat(copyFormat)
            ElseIf Not CBool(sprDepChart_Sheet1.Cells(nRow, 12).Text) Then
                table(m, 12).AddParagraph().AppendText("No").ApplyCharacterFormat(copyFormat)
            End If

            table(m, 13).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 13).Text).ApplyCharacterFormat(copyFormat)
            table(m, 14).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 14).Text).ApplyCharacterFormat(copyFormat)
            ' From here the grid index runs one ahead of the table index, so grid column 15 is not
            ' copied. Table column 24 takes grid column 26, so grid column 25 is not copied
            ' either.
            table(m, 15).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 16).Text).ApplyCharacterFormat(copyFormat)
            table(m, 16).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 17).Text).ApplyCharacterFormat(copyFormat)
            table(m, 17).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 18).Text).ApplyCharacterFormat(copyFormat)
            table(m, 18).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 19).Text).ApplyCharacterFormat(copyFormat)
            table(m, 19).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 20).Text).ApplyCharacterFormat(copyFormat)
            table(m, 20).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 21).Text).ApplyCharacterFormat(copyFormat)
            table(m, 21).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 22).Text).ApplyCharacterFormat(copyFormat)
            table(m, 22).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 23).Text).ApplyCharacterFormat(copyFormat)
            table(m, 23).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 24).Text).ApplyCharacterFormat(copyFormat)
            table(m, 24).AddParagraph().AppendText(sprDepChart_Sheet1.Cells(nRow, 26).Text).ApplyCharacterFormat(copyFormat)
        Next nRow
        ' Each MoveToBookmark positions the navigator, and the InsertText that follows writes at
        ' that bookmark.
        bookmark.MoveToBookmark("SalesConsideration")
        bookmark.InsertText(txtSalesConsideration.Text)
        bookmark.MoveToBookmark("FullRate1")
        bookmark.InsertText(txtFullRate1.Text)
        bookmark.MoveToBookmark("HalfRate1")
        bookmark.InsertText(txtHalfRate1.Text)
        bookmark.MoveToBookmark("TotalValue")
        bookmark.InsertText(txtTotalValue.Text)
        bookmark.MoveToBookmark("FullRate2")
        bookmark.InsertText(txtFullRate2.Text)
        bookmark.MoveToBookmark("HalfRate2")
        bookmark.InsertText(txtHalfRate2.Text)
        bookmark.MoveToBookmark("TotalDepriciation")
        bookmark.InsertText(txtTotalDepriciation.Text)
        bookmark.MoveToBookmark("ClosingBal")
        bookmark.InsertText(txtClosingBal.Text)
        bookmark.MoveToBookmark("STCG")
        bookmark.InsertText(txtSTCG.Text)
        bookmark.MoveToBookmark("FY")
        bookmark.InsertText(cboFY.Text)
        bookmark.MoveToBookmark("AsseesseeName")
        ' The assessee name comes from the same first row of dtAssessee as the PAN.
        bookmark.InsertText(dtAssessee.Rows(0)("AssesseeName").ToString())
        bookmark.MoveToBookmark("FYEnd")
        ' The first four characters of the FY text plus one. For example, "2019-20" gives 2019 + 1
        ' = "2020".
        bookmark.InsertText((Val(cboFY.Text.Substring(0, 4)) + 1).ToString())
        document.Save(wdFile)

        ' The ITRWord folder, where the .docx was just saved, is passed to ConvertPDF.
        ConvertPDF(Application.StartupPath & "\ITRWord\")

        ' The wait cursor set at the start is cleared here on every path, because errors never
        ' leave the method early.
        Me.Cursor = Cursors.Default

    End Sub
End Class
