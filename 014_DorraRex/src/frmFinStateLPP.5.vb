' Builds an LLP financial statement report from two grids on this form and manages previous-year
' figures in them. The preview handler loads a Word template and fills its named bookmarks with
' heading text and with the cell text of the balance sheet and profit and loss grids: column 3
' feeds the "i" bookmarks and column 4 the "ii" bookmarks. It then saves the result under the
' first assessee row's PAN in the ITRWord folder, and either converts that file to PDF or opens
' it. The copy handlers fill column 4 of each grid from the stored rows of the financial year held
' in DorraRex.strPreFY, and the delete handler blanks both value columns of the P/L grid. These
' handlers share form state: dtAssessee row 0, strFY, strAY, blnPDF and the total text boxes.
' ConvertPDF depends on the preview having already saved the .docx, because it reopens the file by
' path.
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf

Partial Public Class frmFinStateLPP
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the report in one pass with no loops: each bookmark is selected by name and the text
    ''' of one grid cell is inserted there. Any bookmark name below that is missing from the
    ''' template makes MoveToBookmark fail, so the template and this list must be changed together.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        ' The file name comes from the PAN in row 0 of dtAssessee, so that table must hold at
        ' least one row. ConvertPDF rebuilds the same name from the same row. Deleting first means
        ' the save always writes a new file, and File.Delete throws if the file is still open in
        ' another program.
        Dim strDocName As Object = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & ".docx"
        If System.IO.File.Exists(strDocName) = True Then
            System.IO.File.Delete(strDocName)
        End If
        ' The template path has no extension, so FormatType.Docx is passed explicitly to tell the
        ' loader how to read it.
        Dim oDoc As New WordDocument(Application.StartupPath & "\Report\LLPFormat", FormatType.Docx)
        With oDoc
            Dim bokmark As New BookmarksNavigator(oDoc)
            Dim cf1 As New WCharacterFormat(oDoc)
            Dim cf2 As New WCharacterFormat(oDoc)
            cf1.Bold = True
            cf1.FontSize = 9
            cf1.FontName = "Times New Roman"
            cf2.Bold = False
            cf2.FontSize = 9
            cf2.FontName = "Times New Roman"
            ' The heading bookmarks take pieces of strFY and strAY. Split on "-" with index 0
            ' keeps the text before the first hyphen. For example, an strAY of "2024-25" gives
            ' "2024", so BSHeading reads "Balance Sheet as on 31st March-2024". A value with no
            ' hyphen is used whole.
            bokmark.MoveToBookmark("Name")
            bokmark.InsertText("Entity Name- " & dtAssessee.Rows(0).Item("AssesseeName").ToString())
            bokmark.MoveToBookmark("FY")
            bokmark.InsertText("FY- " & strFY.ToString)
            bokmark.MoveToBookmark("BSHeading")
            bokmark.InsertText("Balance Sheet as on 31st March-" & strAY.Split(New Char() {"-"c})(0))
            ' BSCol1 and PLCol1 take the strAY year and label the column 3 figures. BSCol2 and
            ' PLCol2 take the strFY year and label the column 4 figures. With strAY "2024-25" and
            ' strFY "2023-24", the labels read 31st March-2024 and 31st March-2023.
            bokmark.MoveToBookmark("BSCol1")
            bokmark.InsertText("31st March-" & strAY.Split(New Char() {"-"c})(0))
            bokmark.MoveToBookmark("BSCol2")
            bokmark.InsertText("31st March-" & strFY.Split(New Char() {"-"c})(0))
            bokmark.MoveToBookmark("PLHeading")
            bokmark.InsertText("Statement of Profit and Loss for the year ended-31st March-" & strAY.Split(New Char() {"-"c})(0))
            bokmark.MoveToBookmark("PLCol1")
            bokmark.InsertText("31st March-" & strAY.Split(New Char() {"-"c})(0))
            bokmark.MoveToBookmark("PLCol2")
            bokmark.InsertText("31st March-" & strFY.Split(New Char() {"-"c})(0))
            '========================== Balance Sheet =====================================================.
            bokmark.MoveToBookmark("BSi1")
            ' Rows 4 and 5 go to BSi1 and BSi1a, and every later bookmark number runs behind its
            ' row. For example, row 6 goes to BSi2 and row 24 to BSi15.
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(4, 3).Text) 'Share Capital
            bokmark.MoveToBookmark("BSi1a")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(5, 3).Text) 'Share Capital
            bokmark.MoveToBookmark("BSi2")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(6, 3).Text) 'Res& Surplus
            bokmark.MoveToBookmark("BSi3")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(7, 3).Text) 'Money Receive
            bokmark.MoveToBookmark("BSi4")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(9, 3).Text) 'LT borrow
            bokmark.MoveToBookmark("BSi5")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(10, 3).Text) 'def Tax LI
            bokmark.MoveToBookmark("BSi6")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(11, 3).Text) 'Other LT LI
            bokmark.MoveToBookmark("BSi7")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(12, 3).Text) 'Long-term pro.
            bokmark.MoveToBookmark("BSi8")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(13, 3).Text) 'Long-term pro.
            bokmark.MoveToBookmark("BSi9")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(15, 3).Text) 'Short-term bor.
            bokmark.MoveToBookmark("BSi10")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(16, 3).Text) 'Trade paya.
            bokmark.MoveToBookmark("BSi11")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(17, 3).Text) 'Other current.
            bokmark.MoveToBookmark("BSi12")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(18, 3).Text) 'Short-term pro.
            bokmark.MoveToBookmark("BSi13")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(19, 3).Text) 'Short-term pro.
            bokmark.MoveToBookmark("BSi14")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(20, 3).Text) 'Short-term pro.
            bokmark.MoveToBookmark("BSi15")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(24, 3).Text) 'Property,plant.
            bokmark.MoveToBookmark("BSi16")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(25, 3).Text) 'Intangible as.
            bokmark.MoveToBookmark("BSi17")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(26, 3).Text) 'Capital work-in-progress
            bokmark.MoveToBookmark("BSi18")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(27, 3).Text) 'Intangible as.
            bokmark.MoveToBookmark("BSi19")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(28, 3).Text) 'Non-current.
            bokmark.MoveToBookmark("BSi20")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(29, 3).Text) 'Deferred tax assets
            bokmark.MoveToBookmark("BSi21")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(30, 3).Text) 'Long-term Loan
            bokmark.MoveToBookmark("BSi22")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(31, 3).Text) 'Other noncur.
            bokmark.MoveToBookmark("BSi23")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(32, 3).Text) 'Other noncur.
            bokmark.MoveToBookmark("BSi24")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(34, 3).Text) 'Current investm.
            bokmark.MoveToBookmark("BSi25")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(35, 3).Text) ' Inventories
            bokmark.MoveToBookmark("BSi26")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(36, 3).Text) 'Trade rece.
            bokmark.MoveToBookmark("BSi27")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(37, 3).Text) 'Cash and bank
            bokmark.MoveToBookmark("BSi28")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(38, 3).Text) 'Short-term loa.
            bokmark.MoveToBookmark("BSi29")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(39, 3).Text) 'Other current
            bokmark.MoveToBookmark("BSi30")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(40, 3).Text) 'Other current
            bokmark.MoveToBookmark("BSi31")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(41, 3).Text) 'Other current
            ' Repeats the same row-to-bookmark map for column 4 with the BSii prefix. A row added
            ' to or removed from the balance sheet grid must be changed in both blocks.
            bokmark.MoveToBookmark("BSii1")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(4, 4).Text) 'Share Capital
            bokmark.MoveToBookmark("BSii1a")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(5, 4).Text) 'Share Capital
            bokmark.MoveToBookmark("BSii2")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(6, 4).Text) 'Res& Surplus
            bokmark.MoveToBookmark("BSii3")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(7, 4).Text) 'Money Receive
            bokmark.MoveToBookmark("BSii4")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(9, 4).Text) 'LT borrow
            bokmark.MoveToBookmark("BSii5")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(10, 4).Text) 'def Tax LI
            bokmark.MoveToBookmark("BSii6")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(11, 4).Text) 'Other LT LI
            bokmark.MoveToBookmark("BSii7")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(12, 4).Text) 'Long-term pro.
            bokmark.MoveToBookmark("BSii8")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(13, 4).Text) 'Long-term pro.
            bokmark.MoveToBookmark("BSii9")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(15, 4).Text) 'Short-term bor.
            bokmark.MoveToBookmark("BSii10")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(16, 4).Text) 'Trade paya.
            bokmark.MoveToBookmark("BSii11")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(17, 4).Text) 'Other current.
            bokmark.MoveToBookmark("BSii12")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(18, 4).Text) 'Short-term pro.
            bokmark.MoveToBookmark("BSii13")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(19, 4).Text) 'Short-term pro.
            bokmark.MoveToBookmark("BSii14")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(20, 4).Text) 'Short-term pro.
            bokmark.MoveToBookmark("BSii15")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(24, 4).Text) 'Property,plant.
            bokmark.MoveToBookmark("BSii16")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(25, 4).Text) 'Intangible as.
            bokmark.MoveToBookmark("BSii17")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(26, 4).Text) 'Capital work-in-progress
            bokmark.MoveToBookmark("BSii18")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(27, 4).Text) 'Intangible as.
            bokmark.MoveToBookmark("BSii19")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(28, 4).Text) 'Non-current.
            bokmark.MoveToBookmark("BSii20")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(29, 4).Text) 'Deferred tax assets
            bokmark.MoveToBookmark("BSii21")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(30, 4).Text) 'Long-term Loan
            bokmark.MoveToBookmark("BSii22")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(31, 4).Text) 'Other noncur.
            bokmark.MoveToBookmark("BSii23")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(32, 4).Text) 'Other noncur.
            bokmark.MoveToBookmark("BSii24")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(34, 4).Text) 'Current investm.
            bokmark.MoveToBookmark("BSii25")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(35, 4).Text) ' Inventories
            bokmark.MoveToBookmark("BSii26")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(36, 4).Text) 'Trade rece.
            bokmark.MoveToBookmark("BSii27")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(37, 4).Text) 'Cash and bank
            bokmark.MoveToBookmark("BSii28")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(38, 4).Text) 'Short-term loa.
            bokmark.MoveToBookmark("BSii29")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(39, 4).Text) 'Other current
            bokmark.MoveToBookmark("BSii30")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(40, 4).Text) 'Other current
            bokmark.MoveToBookmark("BSii31")
            bokmark.InsertText(sprBalanceSheet_Sheet1.Cells(41, 4).Text) 'Other current
            '=======================Profit loss ===========================================.
            bokmark.MoveToBookmark("PLi1")
            ' P/L column 3 goes to bookmarks PLi1 to PLi28. Rows 4 and 18 are not read, and
            ' bookmarks PLi10, PLi18 and PLi23 receive nothing. Up to row 22 the bookmark number
            ' equals the row number.
            bokmark.InsertText(sprPL_Sheet1.Cells(1, 3).Text) 'Revenue operations
            bokmark.MoveToBookmark("PLi2")
            bokmark.InsertText(sprPL_Sheet1.Cells(2, 3).Text) 'Other income
            bokmark.MoveToBookmark("PLi3")
            bokmark.InsertText(sprPL_Sheet1.Cells(3, 3).Text) 'Tot revenue
            bokmark.MoveToBookmark("PLi4")
            bokmark.InsertText(sprPL_Sheet1.Cells(5, 3).Text) 'Cost of gold
            bokmark.MoveToBookmark("PLi5")
            bokmark.InsertText(sprPL_Sheet1.Cells(6, 3).Text) 'Employee benefit
            bokmark.MoveToBookmark("PLi6")
            bokmark.InsertText(sprPL_Sheet1.Cells(7, 3).Text) 'Financial cost
            bokmark.MoveToBookmark("PLi7")
            bokmark.InsertText(sprPL_Sheet1.Cells(8, 3).Text) 'Depreciation
            bokmark.MoveToBookmark("PLi8")
            bokmark.InsertText(sprPL_Sheet1.Cells(9, 3).Text) 'Other expenses
            bokmark.MoveToBookmark("PLi9")
            bokmark.InsertText(sprPL_Sheet1.Cells(10, 3).Text) 'Tot.Expenses
            bokmark.MoveToBookmark("PLi11")
            bokmark.InsertText(sprPL_Sheet1.Cells(11, 3).Text) 'Voluntari Exceptional
            bokmark.MoveToBookmark("PLi12")
            bokmark.InsertText(sprPL_Sheet1.Cells(12, 3).Text) 'Exceptional items
            bokmark.MoveToBookmark("PLi13")
            bokmark.InsertText(sprPL_Sheet1.Cells(13, 3).Text) 'Profit before extra
            bokmark.MoveToBookmark("PLi14")
            bokmark.InsertText(sprPL_Sheet1.Cells(14, 3).Text) 'Extra ordinary items
            bokmark.MoveToBookmark("PLi15")
            bokmark.InsertText(sprPL_Sheet1.Cells(15, 3).Text) 'Profit before txes
            bokmark.MoveToBookmark("PLi16")
            bokmark.InsertText(sprPL_Sheet1.Cells(16, 3).Text) 'Partners Remuneration
            bokmark.MoveToBookmark("PLi17")
            bokmark.InsertText(sprPL_Sheet1.Cells(17, 3).Text) 'Profit/loss including minority
            bokmark.MoveToBookmark("PLi19")
            bokmark.InsertText(sprPL_Sheet1.Cells(19, 3).Text) ' Current tax
            bokmark.MoveToBookmark("PLi20")
            bokmark.InsertText(sprPL_Sheet1.Cells(20, 3).Text) 'Exess/short tax
            bokmark.MoveToBookmark("PLi21")
            bokmark.InsertText(sprPL_Sheet1.Cells(21, 3).Text) 'Deferred tax
            bokmark.MoveToBookmark("PLi22")
            bokmark.InsertText(sprPL_Sheet1.Cells(22, 3).Text) 'Total tax
            ' From here on, the bookmark number is one higher than the row. Row 23 goes to PLi24
            ' and row 27 goes to PLi28, so bookmarks and rows cannot be matched by number alone.
            bokmark.MoveToBookmark("PLi24")
            bokmark.InsertText(sprPL_Sheet1.Cells(23, 3).Text) 'Discontinue operation profit
            bokmark.MoveToBookmark("PLi25")
            bokmark.InsertText(sprPL_Sheet1.Cells(24, 3).Text) 'Tax expenses
            bokmark.MoveToBookmark("PLi26")
            bokmark.InsertText(sprPL_Sheet1.Cells(25, 3).Text) 'Profit from discontinuin operati
            bokmark.MoveToBookmark("PLi27")
            bokmark.InsertText(sprPL_Sheet1.Cells(26, 3).Text) 'Profit/loss for period
            bokmark.MoveToBookmark("PLi28")
            bokmark.InsertText(sprPL_Sheet1.Cells(27, 3).Text) 'Profit/loss for the year
            '=======================Profit loss PREVIOUS YEAR===========================================.
            bokmark.MoveToBookmark("PLii1")
            ' Same mapping for column 4 with the PLii prefix, including the one-step offset from
            ' PLii24 onward. It must be kept in step with the column 3 block above.
            bokmark.InsertText(sprPL_Sheet1.Cells(1, 4).Text) 'Revenue operations
            bokmark.MoveToBookmark("PLii2")
            bokmark.InsertText(sprPL_Sheet1.Cells(2, 4).Text) 'Other income
            bokmark.MoveToBookmark("PLii3")
            bokmark.InsertText(sprPL_Sheet1.Cells(3, 4).Text) 'Tot revenue
            bokmark.MoveToBookmark("PLii4")
            bokmark.InsertText(sprPL_Sheet1.Cells(5, 4).Text) 'Cost of gold
            bokmark.MoveToBookmark("PLii5")
            bokmark.InsertText(sprPL_Sheet1.Cells(6, 4).Text) 'Employee benefit
            bokmark.MoveToBookmark("PLii6")
            bokmark.InsertText(sprPL_Sheet1.Cells(7, 4).Text) 'Financial cost
            bokmark.MoveToBookmark("PLii7")
            bokmark.InsertText(sprPL_Sheet1.Cells(8, 4).Text) 'Depreciation
            bokmark.MoveToBookmark("PLii8")
            bokmark.InsertText(sprPL_Sheet1.Cells(9, 4).Text) 'Other expenses
            bokmark.MoveToBookmark("PLii9")
            bokmark.InsertText(sprPL_Sheet1.Cells(10, 4).Text) 'Tot.Expenses
            bokmark.MoveToBookmark("PLii11")
            bokmark.InsertText(sprPL_Sheet1.Cells(11, 4).Text) 'Voluntari Exceptional
            bokmark.MoveToBookmark("PLii12")
            bokmark.InsertText(sprPL_Sheet1.Cells(12, 4).Text) 'Exceptional items
            bokmark.MoveToBookmark("PLii13")
            bokmark.InsertText(sprPL_Sheet1.Cells(13, 4).Text) 'Profit before extra
            bokmark.MoveToBookmark("PLii14")
            bokmark.InsertText(sprPL_Sheet1.Cells(14, 4).Text) 'Extra ordinary items
            bokmark.MoveToBookmark("PLii15")
            bokmark.InsertText(sprPL_Sheet1.Cells(15, 4).Text) 'Profit before txes
            bokmark.MoveToBookmark("PLii16")
            bokmark.InsertText(sprPL_Sheet1.Cells(16, 4).Text) 'Partners Remuneration
            bokmark.MoveToBookmark("PLii17")
            bokmark.InsertText(sprPL_Sheet1.Cells(17, 4).Text) 'Profit/loss including minority
            bokmark.MoveToBookmark("PLii19")
            bokmark.InsertText(sprPL_Sheet1.Cells(19, 4).Text) ' Current tax
            bokmark.MoveToBookmark("PLii20")
            bokmark.InsertText(sprPL_Sheet1.Cells(20, 4).Text) 'Exess/short tax
            bokmark.MoveToBookmark("PLii21")
            bokmark.InsertText(sprPL_Sheet1.Cells(21, 4).Text) 'Deferred tax
            bokmark.MoveToBookmark("PLii22")
            bokmark.InsertText(sprPL_Sheet1.Cells(22, 4).Text) 'Total tax
            ' Row 23 of column 4 goes to PLii24, matching the shift in the column 3 block.
            bokmark.MoveToBookmark("PLii24")
            bokmark.InsertText(sprPL_Sheet1.Cells(23, 4).Text) 'Discontinue operation profit
            bokmark.MoveToBookmark("PLii25")
            bokmark.InsertText(sprPL_Sheet1.Cells(24, 4).Text) 'Tax expenses
            bokmark.MoveToBookmark("PLii26")
            bokmark.InsertText(sprPL_Sheet1.Cells(25, 4).Text) 'Profit from discontinuin operati
            bokmark.MoveToBookmark("PLii27")
            bokmark.InsertText(sprPL_Sheet1.Cells(26, 4).Text) 'Profit/loss for period
            bokmark.MoveToBookmark("PLii28")
            bokmark.InsertText(sprPL_Sheet1.Cells(27, 4).Text) 'Profit/loss for the year
        End With
        ' The document is saved before either branch runs. ConvertPDF reads the .docx back from
        ' disk instead of taking oDoc, so the conversion needs this save.
        oDoc.Save(strDocName)
        ' blnPDF chooses the output. When it is true, a PDF is produced and opened. Otherwise the
        ' saved .docx is opened through its Windows file association.
        If blnPDF = True Then
            ' Only the folder is passed, with its trailing backslash. ConvertPDF appends the PAN
            ' and the extension itself, so the name it builds matches strDocName only while both
            ' use row 0 of dtAssessee.
            Call ConvertPDF(Application.StartupPath & "\ITRWord\")
        Else
            System.Diagnostics.Process.Start(strDocName)
        End If
        ' The wait cursor set at the start is reset only when this line is reached.
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reopens the saved report from strFName plus the PAN plus ".docx" and converts it to a PDF
    ''' with the same base name in the same folder. It closes both documents before starting the
    ''' viewer, so the PDF is fully written and released when it opens. The folder argument must end
    ''' with a path separator, because the file name is appended directly.
    ''' </summary>
    Private Sub ConvertPDF(strFName As String)
        ' Load document
        Dim document As New WordDocument(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".docx", FormatType.Docx)
        'Instantiate WordToPDF converter
        Dim wordToPDFConverter As New DocToPDFConverter
        'Convert Word document into PDF document
        Dim pdfDocument As PdfDocument = wordToPDFConverter.ConvertToPDF(document)
        'Save the PDF file
        pdfDocument.Save(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".pdf")
        'Close the PDF document
        pdfDocument.Close(True)
        'And also close Word document immediately
        document.Close()
        'Open the created PDF file
        Process.Start(New ProcessStartInfo(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".pdf"))
    End Sub

    ''' <summary>
    ''' Clears the P/L grid only after the user confirms. Columns 3 and 4 are blanked, while other
    ''' columns and row 0 stay untouched. The loop bound comes from the sheet's NonEmptyRowCount.
    ''' For example, if that returns 28, rows 1 to 27 are cleared, which covers every row the
    ''' preview reads. A count of 1 or less clears nothing.
    ''' </summary>
    Private Sub btnDeletePL_Click(sender As Object, e As EventArgs) Handles btnDeletePL.Click
        If DorraRex.ShowDialogMSG("Do you want to Delete P/L Data ?") = System.Windows.Forms.DialogResult.Yes Then
            Dim RowRevenue As Short
            For RowRevenue = 1 To (sprPL_Sheet1.NonEmptyRowCount - 1)
                sprPL_Sheet1.Cells(RowRevenue, 3).Text = ""
                sprPL_Sheet1.Cells(RowRevenue, 4).Text = ""
            Next
            ' The total text boxes are shown separately from the grid, so they are blanked here to
            ' match the emptied columns.
            txtPL1Total.Text = ""
            txtPL2Total.Text = ""
            DorraRex.ShowMessage("P/L Data Deleted.")
        End If
    End Sub

    ''' <summary>
    ''' Clicking the Word picture runs the preview handler directly. That handler never reads sender
    ''' or e, so passing Nothing for both has no effect.
    ''' </summary>
    Private Sub PicWord_Click(sender As Object, e As EventArgs) Handles PicWord.Click
        btnPreview_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Loads the balance sheet stored for DorraRex.strPreFY and the current DorraRex.intAssesseeNo
    ''' into column 4 only. Column 3 is left untouched. Single quotes in the FY are doubled so they
    ''' stay inside the SQL string literal. When several rows match, only the first is used.
    ''' </summary>
    Private Sub btnCopyBS_Click(sender As Object, e As EventArgs) Handles btnCopyBS.Click
        DorraRex.StrSql = "Select * from FinStatementLLPBS where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & Replace(DorraRex.strPreFY.ToString, "'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(DorraRex.StrSql)
        If dt.Rows.Count > 0 Then
            ' Each field is read with ToString and then Val. A DBNull field becomes an empty
            ' string, which Val turns into 0, so missing values show as 0 rather than blank. Val
            ' reads only the leading numeric part of the text. The resulting Double is assigned to
            ' Text through implicit conversion.
            sprBalanceSheet_Sheet1.Cells(4, 4).Text = Val(dt.Rows(0).Item("PatCont").ToString) ' "Partners Capital Account: Partners Contribution  ");
            sprBalanceSheet_Sheet1.Cells(5, 4).Text = Val(dt.Rows(0).Item("PatAcc").ToString) '"Partners Capital Account: Partners Account  ");
            sprBalanceSheet_Sheet1.Cells(6, 4).Text = Val(dt.Rows(0).Item("ResAndSur").ToString) ' "Reserves And Surplus  ");
            ' Rows 7, 8, 13, 14, 19 to 23, 32, 33, 40 and 41 are not written here. Any values
            ' those rows hold in column 4 stay as they were.
            sprBalanceSheet_Sheet1.Cells(9, 4).Text = Val(dt.Rows(0).Item("LTborrow").ToString) ' "Long-term  borrowings  ");
            sprBalanceSheet_Sheet1.Cells(10, 4).Text = Val(dt.Rows(0).Item("DefTaxLib").ToString) ' "Deferred tax  liabilities  ");
            sprBalanceSheet_Sheet1.Cells(11, 4).Text = Val(dt.Rows(0).Item("OthLTlib").ToString) ' "Other  long-term liabilities  ");
            sprBalanceSheet_Sheet1.Cells(12, 4).Text = Val(dt.Rows(0).Item("LTProvision").ToString) ' "Long-term  provisions  ");
            sprBalanceSheet_Sheet1.Cells(15, 4).Text = Val(dt.Rows(0).Item("STborrow").ToString) ' "Short-term  borrowings  ");
            sprBalanceSheet_Sheet1.Cells(16, 4).Text = Val(dt.Rows(0).Item("TradePay").ToString) ' "Trade  payables  ");
            sprBalanceSheet_Sheet1.Cells(17, 4).Text = Val(dt.Rows(0).Item("OtherCurLib").ToString) '"Other  current liabilities  ");
            sprBalanceSheet_Sheet1.Cells(18, 4).Text = Val(dt.Rows(0).Item("STProvision").ToString) ' "Short-term  provisions  ");
            sprBalanceSheet_Sheet1.Cells(24, 4).Text = Val(dt.Rows(0).Item("PropPlantEquip").ToString) ' "Property,  plant and equipment  ");
            sprBalanceSheet_Sheet1.Cells(25, 4).Text = Val(dt.Rows(0).Item("IntanAsset").ToString) ' "Intangible  assets  ");
            sprBalanceSheet_Sheet1.Cells(26, 4).Text = Val(dt.Rows(0).Item("Capitalwork").ToString) ' "Capital  work-in-progress  ");
            sprBalanceSheet_Sheet1.Cells(27, 4).Text = Val(dt.Rows(0).Item("IntTanDevlop").ToString) ' "Intangible  assets under development  ");
            sprBalanceSheet_Sheet1.Cells(28, 4).Text = Val(dt.Rows(0).Item("NonCurInvest").ToString) ' "Non-current  investments  ");
            sprBalanceSheet_Sheet1.Cells(29, 4).Text = Val(dt.Rows(0).Item("DepTaxAsset").ToString) ' "Deferred tax  assets (net)  ");
            sprBalanceSheet_Sheet1.Cells(30, 4).Text = Val(dt.Rows(0).Item("LTLoanAdv").ToString) '"Long-term  loans and advances  ");
            sprBalanceSheet_Sheet1.Cells(31, 4).Text = Val(dt.Rows(0).Item("OthNoncurAsset").ToString) '"Other  non-current assets  ");
            sprBalanceSheet_Sheet1.Cells(34, 4).Text = Val(dt.Rows(0).Item("CurInvet").ToString) '"Current  investments  ");
            sprBalanceSheet_Sheet1.Cells(35, 4).Text = Val(dt.Rows(0).Item("Inventories").ToString) ' "Inventories  ");
            sprBalanceSheet_Sheet1.Cells(36, 4).Text = Val(dt.Rows(0).Item("Traderecive").ToString) ' "Trade  receivables  ");
            sprBalanceSheet_Sheet1.Cells(37, 4).Text = Val(dt.Rows(0).Item("CashBankBal").ToString) ' "Cash and cash equivalents  ");
            sprBalanceSheet_Sheet1.Cells(38, 4).Text = Val(dt.Rows(0).Item("STLoanAdv").ToString) ' "Short-term  loans and advances  ");
            sprBalanceSheet_Sheet1.Cells(39, 4).Text = Val(dt.Rows(0).Item("OthCurAsset").ToString) '"Other  current assets  ");
            ' Each text box shows row 20 minus row 41 for its column, using the cells' current
            ' text. For example, 500000 in row 20 and 480000 in row 41 give 20000. Empty cells
            ' count as 0 through Val.
            txtbscol1.Text = (Val(sprBalanceSheet_Sheet1.Cells(20, 3).Text) - Val(sprBalanceSheet_Sheet1.Cells(41, 3).Text))
            txtbscol2.Text = (Val(sprBalanceSheet_Sheet1.Cells(20, 4).Text) - Val(sprBalanceSheet_Sheet1.Cells(41, 4).Text))
            DorraRex.ShowMessage("Data copied successfully from previous year.")
        Else
            ' When no stored row exists for the earlier year, the grid is left as it was and only
            ' the error message is shown.
            DorraRex.ShowErrorMessage("No data found in the previous financial year to copy.")
        End If
    End Sub
    ''' <summary>
    ''' Loads the stored P/L for DorraRex.strPreFY and the current assessee into column 4 only.
    ''' Quotes in the FY are escaped in the same way as in the balance sheet copy, and only the
    ''' first matching row is used.
    ''' </summary>
    Private Sub btnCopyPL_Click(sender As Object, e As EventArgs) Handles btnCopyPL.Click
        DorraRex.StrSql = "Select * from FinStatementLLPPL where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & Replace(DorraRex.strPreFY.ToString, "'", "''") & "'"
        Dim dt As DataTable = Connect.GetTable(DorraRex.StrSql)
        If dt.Rows.Count > 0 Then
            ' Only input rows are written: 1, 2, 5 to 9, 12, 14, 16, 19 to 21, 24 and 25. Rows 3,
            ' 10, 11, 13, 15, 17, 22, 23, 26 and 27 are not set here, and DBNull fields become 0
            ' through Val.
            sprPL_Sheet1.Cells(1, 4).Text = Val(dt.Rows(0).Item("RevenueOpp").ToString) 'I-Revenue from operations(gross)
            sprPL_Sheet1.Cells(2, 4).Text = Val(dt.Rows(0).Item("OthIncome").ToString) 'ii-Other Income
            sprPL_Sheet1.Cells(5, 4).Text = Val(dt.Rows(0).Item("CostGold").ToString) 'II -Expenses:  Cost of materials consumed
            sprPL_Sheet1.Cells(6, 4).Text = Val(dt.Rows(0).Item("EmpExp").ToString) 'Employee benefit expense
            sprPL_Sheet1.Cells(7, 4).Text = Val(dt.Rows(0).Item("FinCost").ToString) 'Finance costs  
            sprPL_Sheet1.Cells(8, 4).Text = Val(dt.Rows(0).Item("Depreciation").ToString) 'Depreciation
            sprPL_Sheet1.Cells(9, 4).Text = Val(dt.Rows(0).Item("OthExp").ToString) 'Other expenses
            sprPL_Sheet1.Cells(12, 4).Text = Val(dt.Rows(0).Item("ExcepItems").ToString) '  Exceptional items
            sprPL_Sheet1.Cells(14, 4).Text = Val(dt.Rows(0).Item("ExtraItems").ToString) 'Extraordinary items  
            sprPL_Sheet1.Cells(16, 4).Text = Val(dt.Rows(0).Item("PartnerRenum").ToString) ' Partners Remuneration
            sprPL_Sheet1.Cells(19, 4).Text = Val(dt.Rows(0).Item("CurTax").ToString) ' Current tax
            sprPL_Sheet1.Cells(20, 4).Text = Val(dt.Rows(0).Item("ExShortProv").ToString) ' Excess/short provision of tax
            sprPL_Sheet1.Cells(21, 4).Text = Val(dt.Rows(0).Item("DefTax").ToString) ' Deferred tax
            sprPL_Sheet1.Cells(24, 4).Text = Val(dt.Rows(0).Item("PLDisc").ToString) 'Profit/loss from disc
            sprPL_Sheet1.Cells(25, 4).Text = Val(dt.Rows(0).Item("TaxExpn").ToString) 'Tax expense  of disc
            ' Both totals are read from row 27 immediately after the copy. They show whatever each
            ' column holds in row 27 at that moment, and an empty cell gives 0.
            txtPL1Total.Text = Val(sprPL_Sheet1.Cells(27, 3).Text)
            txtPL2Total.Text = Val(sprPL_Sheet1.Cells(27, 4).Text)
            DorraRex.ShowMessage("Data copied successfully from previous year.")
        Else
            ' When no stored row exists, the P/L grid and its totals stay unchanged and only the
            ' error message is shown.
            DorraRex.ShowErrorMessage("No data found in the previous financial year to copy.")
        End If
    End Sub
End Class
