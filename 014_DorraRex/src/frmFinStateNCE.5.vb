' Produces the Word and PDF report of the balance sheet and statement of profit and loss entered
' in this form's two spreadsheets. It also clears the P/L grid and pulls the previous year's saved
' figures into the comparative column. btnPreview_Click is the single generation path: it fills a
' template by bookmark from the assessee row, the year strings and the grid cells, saves the
' result as <PAN>.docx under ITRWord, and then either opens it or hands the folder to ConvertPDF.
' PicWord_Click and PicPDF_Click reuse that path; the latter sets the shared blnPDF flag only
' around its call. The copy buttons read previous-FY rows from FinStatementNCEBS and
' FinStatementNCEPL into column 4, which is the column btnPreview_Click exports as the second
' figure set.
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.IO
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf

Partial Public Class frmFinStateNCE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the report by writing each value at a named bookmark, so it relies on the template
    ''' defining every bookmark name used below. The output name needs dtAssessee to have at least
    ''' one row with a PAN, since Rows(0) is read directly.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Me.Cursor = Cursors.WaitCursor
        ' The output path is fixed per assessee as StartupPath\ITRWord\<PAN>.docx, so each preview
        ' replaces the last one. ConvertPDF rebuilds the same name from the folder part, so both
        ' places must keep this PAN-based naming in step.
        Dim strFName As Object = Application.StartupPath + "\ITRWord\" + dtAssessee.Rows(0).Item("PAN").ToString + ".docx"
        ' The old file is removed first. File.Delete throws if another program still holds the
        ' document open, which ends the method before anything is saved.
        If File.Exists(strFName) Then
            File.Delete(strFName)
        End If
        ' Loads the template from Report\NCEFormat. The name has no extension, so the Docx format
        ' is given explicitly rather than detected from the file name.
        Dim document As New WordDocument(Application.StartupPath + "\Report\NCEFormat", FormatType.Docx)
        'Find the bookmark in the document and replace with the inner text.
        Dim bookmarkNavigator As New BookmarksNavigator(document)
        Dim CharFormatTitle As WCharacterFormat = New WCharacterFormat(document)
        Dim CharFormatPara As WCharacterFormat = New WCharacterFormat(document)
        CharFormatTitle.Bold = True
        CharFormatTitle.FontSize = 9.0F
        CharFormatTitle.FontName = "Times New Roman"
        CharFormatPara.Bold = False
        CharFormatPara.FontSize = 9.0F
        CharFormatPara.FontName = "Times New Roman"
        ' The header bookmarks take the entity name from the first assessee row and the financial
        ' year string exactly as held in strFY.
        bookmarkNavigator.MoveToBookmark("Name")
        bookmarkNavigator.InsertText("Entity Name- " + dtAssessee.Rows(0).Item("AssesseeName").ToString)
        bookmarkNavigator.MoveToBookmark("FY")
        bookmarkNavigator.InsertText("FY- " + strFY.ToString)
        bookmarkNavigator.MoveToBookmark("BSHeading")
        ' Only the part of strAY before the first hyphen is used; for a value shaped like "A-B"
        ' the heading ends "31st March-A". Column 1 dates come from strAY and column 2 dates from
        ' strFY in the same way, matching grid columns 3 and 4 exported below.
        bookmarkNavigator.InsertText("Balance Sheet as on 31st March-" + strAY.Split("-")(0))
        bookmarkNavigator.MoveToBookmark("BSCol1")
        bookmarkNavigator.InsertText("31st March-" + strAY.Split("-")(0))
        bookmarkNavigator.MoveToBookmark("BSCol2")
        bookmarkNavigator.InsertText("31st March-" + strFY.Split("-")(0))
        bookmarkNavigator.MoveToBookmark("PLHeading")
        bookmarkNavigator.InsertText("Statement of Profit and Loss for the year ended-31st March-" + strAY.Split("-")(0))
        bookmarkNavigator.MoveToBookmark("PLCol1")
        bookmarkNavigator.InsertText("31st March-" + strAY.Split("-")(0))
        bookmarkNavigator.MoveToBookmark("PLCol2")
        bookmarkNavigator.InsertText("31st March-" + strFY.Split("-")(0))
        ' Balance sheet column 3: bookmarks BSi1 to BSi31 take rows 3-5, 7-11, 13-18, 22-30 and
        ' 32-39 in that order, so rows 6, 12, 19-21 and 31 are never exported. Inserting a grid
        ' row means shifting these cell indexes and, if a value is added, a new bookmark in the
        ' template.
        bookmarkNavigator.MoveToBookmark("BSi1")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(3, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi2")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(4, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi3")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(5, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi4")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(7, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi5")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(8, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi6")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(9, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi7")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(10, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi8")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(11, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi9")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(13, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi10")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(14, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi11")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(15, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi12")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(16, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi13")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(17, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi14")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(18, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi15")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(22, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi16")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(23, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi17")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(24, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi18")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(25, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi19")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(26, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi20")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(27, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi21")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(28, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi22")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(29, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi23")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(30, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi24")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(32, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi25")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(33, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi26")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(34, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi27")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(35, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi28")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(36, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi29")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(37, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi30")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(38, 3).Text)
        bookmarkNavigator.MoveToBookmark("BSi31")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(39, 3).Text)
        ' Balance sheet column 4 uses exactly the same row list with BSii bookmarks. Keep the two
        ' lists identical when a row changes, or the two figure columns will no longer line up in
        ' the report.
        bookmarkNavigator.MoveToBookmark("BSii1")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(3, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii2")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(4, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii3")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(5, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii4")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(7, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii5")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(8, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii6")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(9, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii7")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(10, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii8")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(11, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii9")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(13, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii10")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(14, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii11")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(15, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii12")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(16, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii13")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(17, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii14")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(18, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii15")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(22, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii16")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(23, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii17")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(24, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii18")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(25, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii19")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(26, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii20")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(27, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii21")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(28, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii22")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(29, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii23")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(30, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii24")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(32, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii25")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(33, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii26")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(34, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii27")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(35, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii28")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(36, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii29")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(37, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii30")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(38, 4).Text)
        bookmarkNavigator.MoveToBookmark("BSii31")
        bookmarkNavigator.InsertText(sprBalanceSheet_Sheet1.Cells(39, 4).Text)
        ' P/L column 3 exports rows 1-3, 5-17 and 19-27, leaving out rows 4 and 18, but bookmark
        ' numbers do not track rows. PLi4 to PLi9 read rows 5 to 10, PLi11 to PLi22 match their
        ' row, and PLi24 to PLi28 read rows 23 to 27; no PLi10, PLi18 or PLi23 is written.
        bookmarkNavigator.MoveToBookmark("PLi1")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(1, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi2")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(2, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi3")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(3, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi4")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(5, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi5")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(6, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi6")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(7, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi7")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(8, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi8")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(9, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi9")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(10, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi11")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(11, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi12")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(12, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi13")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(13, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi14")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(14, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi15")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(15, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi16")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(16, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi17")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(17, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi19")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(19, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi20")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(20, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi21")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(21, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi22")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(22, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi24")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(23, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi25")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(24, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi26")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(25, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi27")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(26, 3).Text)
        bookmarkNavigator.MoveToBookmark("PLi28")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(27, 3).Text)
        ' Column 4 repeats the same row-to-bookmark mapping with PLii names, so any change to the
        ' mapping above must be mirrored here.
        bookmarkNavigator.MoveToBookmark("PLii1")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(1, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii2")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(2, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii3")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(3, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii4")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(5, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii5")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(6, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii6")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(7, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii7")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(8, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii8")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(9, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii9")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(10, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii11")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(11, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii12")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(12, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii13")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(13, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii14")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(14, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii15")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(15, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii16")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(16, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii17")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(17, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii19")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(19, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii20")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(20, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii21")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(21, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii22")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(22, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii24")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(23, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii25")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(24, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii26")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(25, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii27")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(26, 4).Text)
        bookmarkNavigator.MoveToBookmark("PLii28")
        bookmarkNavigator.InsertText(sprPL_Sheet1.Cells(27, 4).Text)
        ' Saving must come before either branch, because ConvertPDF reopens the file from disk by
        ' its PAN-based name instead of using the in-memory document.
        document.Save(strFName)
        ' blnPDF is a form-level flag set by PicPDF_Click. ConvertPDF receives only the folder,
        ' with its trailing backslash, and appends the PAN and extension itself.
        If blnPDF = True Then
            ConvertPDF(Application.StartupPath + "\ITRWord\")
        Else
            ' Opens the .docx with whatever program the shell associates with that extension.
            Process.Start(strFName)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Expects strFName to be a folder path ending in a backslash. It loads &lt;PAN&gt;.docx from
    ''' that folder, converts it with DocToPDFConverter, writes &lt;PAN&gt;.pdf beside it and
    ''' launches that PDF. The Word file must already exist there, which btnPreview_Click ensures by
    ''' saving just before the call.
    ''' </summary>
    Private Sub ConvertPDF(ByVal strFName As String)
        Dim Doc As WordDocument = New WordDocument(strFName + dtAssessee.Rows(0).Item("PAN").ToString + ".docx", FormatType.Docx)
        Dim converter As DocToPDFConverter = New DocToPDFConverter()
        Dim pdfDocument As PdfDocument = converter.ConvertToPDF(Doc)
        pdfDocument.Save(strFName + dtAssessee.Rows(0).Item("PAN").ToString + ".pdf")
        ' The PDF and Word documents are both closed before the PDF is launched, so the file is
        ' fully written by then. Close(True) releases the PDF document completely, so it must not
        ' be used after this line.
        pdfDocument.Close(True)
        Doc.Close()
        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(strFName + dtAssessee.Rows(0).Item("PAN").ToString + ".pdf"))
    End Sub

    ''' <summary>
    ''' Clears both figure columns of the P/L grid after a Yes answer. Only the cell text is
    ''' emptied; nothing is removed from the database here.
    ''' </summary>
    Private Sub btnDeletePL_Click(sender As Object, e As EventArgs) Handles btnDeletePL.Click
        If ShowDialogMSG("Do you want to Delete P/L Data ?") = DialogResult.Yes Then
            ' Rows run from 1 to NonEmptyRowCount - 1, so row 0 is kept, and if the sheet has one
            ' or no non-empty rows the loop body never runs. For example, a count of 28 clears
            ' rows 1 to 27, the same range btnPreview_Click exports. The Int16 counter limits the
            ' upper bound to 32767.
            For intRow As Int16 = 1 To sprPL_Sheet1.NonEmptyRowCount - 1
                sprPL_Sheet1.Cells(intRow, 3).Text = ""
                sprPL_Sheet1.Cells(intRow, 4).Text = ""
            Next
            ' The two total boxes are separate controls, so they are emptied explicitly to match
            ' the cleared grid.
            txtPL1Total.Text = ""
            txtPL2Total.Text = ""
            ShowMessage("P/L Data Deleted.")
        End If
    End Sub

    ''' <summary>
    ''' Produces Word output unless blnPDF is already set. Passing Nothing works because
    ''' btnPreview_Click never reads its arguments.
    ''' </summary>
    Private Sub PicWord_Click(sender As Object, e As EventArgs) Handles PicWord.Click
        btnPreview_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the second figure column of the balance sheet grid from the saved row for the same
    ''' assessee and the previous FY held in strPreFY.
    ''' </summary>
    Private Sub btnCopyBS_Click(sender As Object, e As EventArgs) Handles btnCopyBS.Click
        ' Single quotes in the FY are doubled so the SQL string literal stays intact. AssesseeNo
        ' is compared as quoted text.
        StrSql = "Select * from FinStatementNCEBS where AssesseeNo='" + intAssesseeNo.ToString + "' and FY='" + strPreFY.ToString.Replace("'", "''") + "'"
        Dim dtBS As DataTable = GetTable(StrSql)
        ' Only the first matching row is read. With no rows, the grid is left unchanged and an
        ' error message is shown instead.
        If dtBS.Rows.Count > 0 Then
            ' Val turns each stored value into a number, giving 0 for an empty or null field and
            ' reading only the leading number of text such as "12abc" (12). Only 24 rows are
            ' written; exported rows 5, 11, 17, 18, 30, 38 and 39 keep whatever they already held.
            sprBalanceSheet_Sheet1.Cells(3, 4).Text = Val(dtBS.Rows(0).Item("OwnCapAcc").ToString)
            sprBalanceSheet_Sheet1.Cells(4, 4).Text = Val(dtBS.Rows(0).Item("ResAndSur").ToString)
            sprBalanceSheet_Sheet1.Cells(7, 4).Text = Val(dtBS.Rows(0).Item("LTborrow").ToString)
            sprBalanceSheet_Sheet1.Cells(8, 4).Text = Val(dtBS.Rows(0).Item("DefTaxLib").ToString)
            sprBalanceSheet_Sheet1.Cells(9, 4).Text = Val(dtBS.Rows(0).Item("OthLTlib").ToString)
            sprBalanceSheet_Sheet1.Cells(10, 4).Text = Val(dtBS.Rows(0).Item("LTProvision").ToString)
            sprBalanceSheet_Sheet1.Cells(13, 4).Text = Val(dtBS.Rows(0).Item("STborrow").ToString)
            sprBalanceSheet_Sheet1.Cells(14, 4).Text = Val(dtBS.Rows(0).Item("TradePay").ToString)
            sprBalanceSheet_Sheet1.Cells(15, 4).Text = Val(dtBS.Rows(0).Item("OtherCurLib").ToString)
            sprBalanceSheet_Sheet1.Cells(16, 4).Text = Val(dtBS.Rows(0).Item("STProvision").ToString)
            sprBalanceSheet_Sheet1.Cells(22, 4).Text = Val(dtBS.Rows(0).Item("PropPlantEquip").ToString)
            sprBalanceSheet_Sheet1.Cells(23, 4).Text = Val(dtBS.Rows(0).Item("IntanAsset").ToString)
            sprBalanceSheet_Sheet1.Cells(24, 4).Text = Val(dtBS.Rows(0).Item("Capitalwork").ToString)
            sprBalanceSheet_Sheet1.Cells(25, 4).Text = Val(dtBS.Rows(0).Item("IntTanDevlop").ToString)
            sprBalanceSheet_Sheet1.Cells(26, 4).Text = Val(dtBS.Rows(0).Item("NonCurInvest").ToString)
            sprBalanceSheet_Sheet1.Cells(27, 4).Text = Val(dtBS.Rows(0).Item("DepTaxAsset").ToString)
            sprBalanceSheet_Sheet1.Cells(28, 4).Text = Val(dtBS.Rows(0).Item("LTLoanAdv").ToString)
            sprBalanceSheet_Sheet1.Cells(29, 4).Text = Val(dtBS.Rows(0).Item("OthNoncurAsset").ToString)
            sprBalanceSheet_Sheet1.Cells(32, 4).Text = Val(dtBS.Rows(0).Item("CurInvet").ToString)
            sprBalanceSheet_Sheet1.Cells(33, 4).Text = Val(dtBS.Rows(0).Item("Inventories").ToString)
            sprBalanceSheet_Sheet1.Cells(34, 4).Text = Val(dtBS.Rows(0).Item("Traderecive").ToString)
            sprBalanceSheet_Sheet1.Cells(35, 4).Text = Val(dtBS.Rows(0).Item("CashBankBal").ToString)
            sprBalanceSheet_Sheet1.Cells(36, 4).Text = Val(dtBS.Rows(0).Item("STLoanAdv").ToString)
            sprBalanceSheet_Sheet1.Cells(37, 4).Text = Val(dtBS.Rows(0).Item("OthCurAsset").ToString)
            ' Shows row 18 minus row 39 for each column. These rows are not written by this
            ' method, so the result uses whatever the grid holds after the copy; for example, 500
            ' in row 18 and 480 in row 39 gives 20.
            txtbscol1.Text = Val(sprBalanceSheet_Sheet1.Cells(18, 3).Text) - Val(sprBalanceSheet_Sheet1.Cells(39, 3).Text)
            txtbscol2.Text = Val(sprBalanceSheet_Sheet1.Cells(18, 4).Text) - Val(sprBalanceSheet_Sheet1.Cells(39, 4).Text)
            ShowMessage("Data copied successfully from previous year.")
        Else
            ShowErrorMessage("No data found in the previous financial year to copy.")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same flow as btnCopyBS_Click for the P/L grid, reading FinStatementNCEPL for the
    ''' previous FY into column 4 and showing an error when no row exists.
    ''' </summary>
    Private Sub btnCopyPL_Click(sender As Object, e As EventArgs) Handles btnCopyPL.Click
        StrSql = "Select * from FinStatementNCEPL where AssesseeNo='" + intAssesseeNo.ToString + "' and FY='" + strPreFY.ToString.Replace("'", "''") + "'"
        Dim dtPL As DataTable = GetTable(StrSql)
        If dtPL.Rows.Count > 0 Then
            ' Fifteen rows are filled: 1, 2, 5-9, 12, 14, 16, 19-21, 24 and 25. Other exported
            ' rows such as 3, 10, 11 and 27 are not written here, and empty or null fields become
            ' 0 through Val.
            sprPL_Sheet1.Cells(1, 4).Text = Val(dtPL.Rows(0).Item("RevenueOpp").ToString)
            sprPL_Sheet1.Cells(2, 4).Text = Val(dtPL.Rows(0).Item("OthIncome").ToString)
            sprPL_Sheet1.Cells(5, 4).Text = Val(dtPL.Rows(0).Item("CostGold").ToString)
            sprPL_Sheet1.Cells(6, 4).Text = Val(dtPL.Rows(0).Item("EmpExp").ToString)
            sprPL_Sheet1.Cells(7, 4).Text = Val(dtPL.Rows(0).Item("FinCost").ToString)
            sprPL_Sheet1.Cells(8, 4).Text = Val(dtPL.Rows(0).Item("Depreciation").ToString)
            sprPL_Sheet1.Cells(9, 4).Text = Val(dtPL.Rows(0).Item("OthExp").ToString)
            sprPL_Sheet1.Cells(12, 4).Text = Val(dtPL.Rows(0).Item("ExcepItems").ToString)
            sprPL_Sheet1.Cells(14, 4).Text = Val(dtPL.Rows(0).Item("ExtraItems").ToString)
            sprPL_Sheet1.Cells(16, 4).Text = Val(dtPL.Rows(0).Item("PartnerRenum").ToString)
            sprPL_Sheet1.Cells(19, 4).Text = Val(dtPL.Rows(0).Item("CurTax").ToString)
            sprPL_Sheet1.Cells(20, 4).Text = Val(dtPL.Rows(0).Item("ExShortProv").ToString)
            sprPL_Sheet1.Cells(21, 4).Text = Val(dtPL.Rows(0).Item("DefTax").ToString)
            sprPL_Sheet1.Cells(24, 4).Text = Val(dtPL.Rows(0).Item("PLDisc").ToString)
            sprPL_Sheet1.Cells(25, 4).Text = Val(dtPL.Rows(0).Item("TaxExpn").ToString)
            ' Both totals are read from row 27, the last P/L row exported to the report. Column 3
            ' is not touched by the copy, so txtPL1Total reflects whatever was already entered
            ' there.
            txtPL1Total.Text = Val(sprPL_Sheet1.Cells(27, 3).Text)
            txtPL2Total.Text = Val(sprPL_Sheet1.Cells(27, 4).Text)
            ShowMessage("Data copied successfully from previous year.")
        Else
            ShowErrorMessage("No data found in the previous financial year to copy.")
        End If
    End Sub

    ''' <summary>
    ''' Sets blnPDF only around the shared preview call so that btnPreview_Click takes the PDF
    ''' branch. The reset runs after that call returns, leaving Word output as the default for the
    ''' other triggers.
    ''' </summary>
    Private Sub PicPDF_Click(sender As Object, e As EventArgs) Handles PicPDF.Click
        blnPDF = True
        btnPreview_Click(Nothing, Nothing)
        blnPDF = False
    End Sub

End Class
