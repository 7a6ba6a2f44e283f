' Builds the printable and exportable outputs for the manufacturing, trading and profit-and-loss
' accounts held in the form's spread sheets. PrintPDF and the Word export handler both fill the
' same Word template. They write titles at named bookmarks and copy sheet rows into the template's
' first three tables. PrintPDF then saves the .docx and calls ConvertPDF, which reopens that saved
' file, writes a PDF beside it and opens it. Output files are named after the PAN in the first row
' of dtAssessee, and intPANStatusType picks which of three P&L sheets feeds the third table. The
' other handlers pass the active spread, with a header built from the assessee name, to shared
' print and HTML export routines.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports ElvaTec
Imports BriteRex.API21
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports HtmlAgilityPack
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the template, saves it as &lt;PAN&gt;.docx under ITRWord, then passes that folder path
    ''' to ConvertPDF for the PDF step. It reads dtAssessee, strFY and intPANStatusType, so these
    ''' must be set before it runs.
    ''' </summary>
    Public Sub PrintPDF()
        Dim strFile As Object, strFName As String
        Dim strFileN As String
        Cursor = Cursors.WaitCursor
        ' The file name depends only on the PAN in row 0 of dtAssessee, so dtAssessee needs at
        ' least one row. ConvertPDF rebuilds this same name from the folder and PAN, so the two
        ' must keep matching.
        strFileN = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & ".docx"

        strFName = Application.StartupPath & "\ITRWord\"

        strFile = strFileN
        ' Any earlier .docx for this PAN is removed before the new one is saved under the same
        ' name.
        If File.Exists(strFile) Then
            File.Delete(strFile)
        End If

        Dim doc As WordDocument
        ' The template path has no extension, and FormatType.Docx tells DocIO how to read it. The
        ' template must contain the bookmarks used below and at least three tables in its first
        ' section.
        doc = New WordDocument(Application.StartupPath & "\Report\PLPDF", FormatType.Docx)
        Dim bookmarkNavigator As BookmarksNavigator
        bookmarkNavigator = New BookmarksNavigator(doc)
        ' Every piece of text inserted below, table cells included, is given this 9 pt bold Times
        ' New Roman format.
        Dim boldFont As WCharacterFormat = New WCharacterFormat(doc)
        Dim normalFont As WCharacterFormat = New WCharacterFormat(doc)
        boldFont.Bold = True
        boldFont.FontSize = 9
        boldFont.FontName = "Times New Roman"

        normalFont.Bold = False
        normalFont.FontSize = 9
        normalFont.FontName = "Times New Roman"


        ' Each MoveToBookmark and InsertText pair writes at that bookmark's position. The three
        ' account titles take the year from strFY.
        bookmarkNavigator.MoveToBookmark("Name")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString()).ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("FY")
        bookmarkNavigator.InsertText(strFY).ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("Title")
        bookmarkNavigator.InsertText("MANUFACTURING ACCOUNT FOR THE FINANCIAL YEAR " & strFY & "").ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("SchManufacturing")
        bookmarkNavigator.InsertText("Manufacturing Account").ApplyCharacterFormat(boldFont)

        Dim rwct As Integer
        Dim tableE As WTable
        Dim RCount As Integer = 0
        ' Table 0 receives the manufacturing rows. Row 0 is never written, and data starts at row
        ' 1, so the template table needs a row after its first. For 3 sheet rows, i=0 fills the
        ' existing row 1, while i=1 and i=2 each append a row first, leaving rows 1 to 3 filled.
        ' With NonEmptyRowCount 0 the loop does not run and row 1 stays blank.
        tableE = doc.Sections(0).Tables(0)

        For i = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1
            RCount = i + 1
            If i > 0 Then tableE.AddRow(True, True)
            ' Column 0 gets the 1-based serial number. Column 1 joins sheet columns 0 to 4 with
            ' single spaces, and column 2 takes sheet column 6. Sheet column 5 is never copied.
            CType(tableE(RCount, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
            CType(tableE(RCount, 1), WTableCell).AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 0).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 1).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 2).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 3).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
            CType(tableE(RCount, 2), WTableCell).AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
        Next

        bookmarkNavigator.MoveToBookmark("Title2")
        bookmarkNavigator.InsertText("TRADING ACCOUNT FOR THE FINANCIAL YEAR " & strFY & "").ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("SchTrading")
        bookmarkNavigator.InsertText("Trading Account").ApplyCharacterFormat(boldFont)

        rwct = 0
        ' The upper bound is NonEmptyRowCount - 3, so the last two non-empty trading rows are not
        ' copied. With 7 non-empty rows, i runs 0 to 4 and five rows are written. With fewer than
        ' three, nothing is written.
        For i = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 3
            tableE = doc.Sections(0).Tables(1)
            rwct = i + 1
            If i > 0 Then tableE.AddRow(True, True)
            CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
            ' Unlike the manufacturing rows, the trading description starts at sheet column 1.
            CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 1).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 2).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 3).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
            CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
        Next

        bookmarkNavigator.MoveToBookmark("Title3")
        bookmarkNavigator.InsertText("PROFIT AND LOSS ACCOUNT FOR THE FINANCIAL YEAR " & strFY & "").ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("SchPL")
        bookmarkNavigator.InsertText("Profit and Loss Account").ApplyCharacterFormat(boldFont)

        ' intPANStatusType selects the source for table 2: 0 uses sprPLAccountInd_Sheet1, 1 uses
        ' sprPLComp_Sheet1, and any other value uses sprPLFirm_Sheet1. All three branches copy the
        ' same columns with the same row-adding pattern.
        If intPANStatusType = 0 Then
            rwct = 0
            tableE = doc.Sections(0).Tables(2)
            For i = 0 To sprPLAccountInd_Sheet1.NonEmptyRowCount - 1
                rwct = i + 1
                If i > 0 Then tableE.AddRow(True, True)
                CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 1).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 2).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 3).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
            Next

        ElseIf intPANStatusType = 1 Then

            rwct = 0
            tableE = doc.Sections(0).Tables(2)
            For i = 0 To sprPLComp_Sheet1.NonEmptyRowCount - 1
                rwct = i + 1
                If i > 0 Then tableE.AddRow(True, True)
                CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 1).Text & " " & sprPLComp_Sheet1.Cells(i, 2).Text & " " & sprPLComp_Sheet1.Cells(i, 3).Text & " " & sprPLComp_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
            Next
        Else

            rwct = 0
            tableE = doc.Sections(0).Tables(2)
            For i = 0 To sprPLFirm_Sheet1.NonEmptyRowCount - 1
                rwct = i + 1
                If i > 0 Then tableE.AddRow(True, True)
                CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 1).Text & " " & sprPLFirm_Sheet1.Cells(i, 2).Text & " " & sprPLFirm_Sheet1.Cells(i, 3).Text & " " & sprPLFirm_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
            Next
        End If
        ' The save must come before ConvertPDF, because that method reads the .docx back from disk
        ' rather than using this in-memory document. The document is closed only after the PDF has
        ' been produced.
        doc.Save(strFile)
        ConvertPDF(strFName)
        doc.Close()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Converts &lt;PAN&gt;.docx in the given folder to &lt;PAN&gt;.pdf in the same folder using
    ''' the DocToPDF converter, then opens the PDF through Process.Start. strFName must end with a
    ''' backslash, since the file names are appended to it directly.
    ''' </summary>
    Private Sub ConvertPDF(ByVal strFName As String)
        ' Open an existing Word document 

        Dim document As WordDocument = New WordDocument(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".docx", FormatType.Docx)
        'Creates an instance of the DocToPDF converter component

        Dim converter As DocToPDFConverter = New DocToPDFConverter()
        'Converts Word document into PDF document

        Dim pdfDocument As PdfDocument = converter.ConvertToPDF(document)
        'Save the PDF file

        pdfDocument.Save(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".pdf")
        'Close the instance of PdfDocument object
        pdfDocument.Close(True)
        'Close the instance of WordDocument object
        document.Close()
        'Lauching the resultant PDF file in viewer

        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".pdf"))
        Exit Sub
    End Sub

    ''' <summary>
    ''' Fills the same template and saves it as ITRWord\&lt;PAN&gt;.docx, then opens the Word file
    ''' instead of converting it. Text here is 8 pt bold Arial, and the titles carry the fixed year
    ''' text 2019-20 rather than strFY. No earlier file is deleted first.
    ''' </summary>
    Private Sub mnuExportWord_Click(sender As Object, e As EventArgs) Handles mnuExportWord.Click
        Dim strFile As Object
        Dim strFileN As String
        Cursor = Cursors.WaitCursor
        strFileN = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & ".docx"
        strFile = strFileN

        Dim doc As WordDocument
        doc = New WordDocument(Application.StartupPath & "\Report\PLPDF", FormatType.Docx)
        Dim bookmarkNavigator As BookmarksNavigator
        bookmarkNavigator = New BookmarksNavigator(doc)
        Dim boldFont As WCharacterFormat = New WCharacterFormat(doc)
        boldFont.Bold = True
        boldFont.FontSize = 8
        boldFont.FontName = "Arial"


        bookmarkNavigator.MoveToBookmark("Name")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString()).ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("FY")
        bookmarkNavigator.InsertText(strFY).ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("Title")
        bookmarkNavigator.InsertText("MANUFACTURING ACCOUNT FOR THE FINANCIAL YEAR 2019-20").ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("SchManufacturing")
        bookmarkNavigator.InsertText("Manufacturing Account").ApplyCharacterFormat(boldFont)

        Dim rwct As Integer
        Dim tableE As WTable
        Dim RCount As Integer = 0
        ' Rows are written as in PrintPDF: the existing row 1 is filled first, and each later
        ' sheet row appends a table row. Here the manufacturing description joins sheet columns 1
        ' to 4.
        tableE = doc.Sections(0).Tables(0)

        For i = 0 To sprManu_Ac_Ind_Sheet1.NonEmptyRowCount - 1
            RCount = i + 1
            If i > 0 Then tableE.AddRow(True, True)
            CType(tableE(RCount, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
            CType(tableE(RCount, 1), WTableCell).AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 1).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 2).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 3).Text & " " & sprManu_Ac_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
            CType(tableE(RCount, 2), WTableCell).AddParagraph.AppendText(sprManu_Ac_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
        Next

        bookmarkNavigator.MoveToBookmark("Title2")
        bookmarkNavigator.InsertText("TRADING ACCOUNT FOR THE FINANCIAL YEAR 2019-20").ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("SchTrading")
        bookmarkNavigator.InsertText("Trading Account").ApplyCharacterFormat(boldFont)

        rwct = 0
        ' Table 1 is fetched once before the loop. As in PrintPDF, the last two non-empty trading
        ' rows are excluded. Here the description joins sheet columns 0 to 4.
        tableE = doc.Sections(0).Tables(1)
        For i = 0 To spr_Trading_Ind_Sheet1.NonEmptyRowCount - 3
            rwct = i + 1
            If i > 0 Then tableE.AddRow(True, True)
            CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
            CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 0).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 1).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 2).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 3).Text & " " & spr_Trading_Ind_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
            CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(spr_Trading_Ind_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
        Next

        bookmarkNavigator.MoveToBookmark("Title3")
        bookmarkNavigator.InsertText("PROFIT AND LOSS ACCOUNT FOR THE FINANCIAL YEAR 2019-20").ApplyCharacterFormat(boldFont)

        bookmarkNavigator.MoveToBookmark("SchPL")
        bookmarkNavigator.InsertText("Profit and Loss Account").ApplyCharacterFormat(boldFont)

        ' The same three-way choice of P&L sheet by intPANStatusType fills table 2.
        If intPANStatusType = 0 Then
            rwct = 0
            tableE = doc.Sections(0).Tables(2)
            For i = 0 To sprPLAccountInd_Sheet1.NonEmptyRowCount - 1
                rwct = i + 1
                If i > 0 Then tableE.AddRow(True, True)
                CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 1).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 2).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 3).Text & " " & sprPLAccountInd_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(sprPLAccountInd_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
            Next
        ElseIf intPANStatusType = 1 Then

            rwct = 0
            tableE = doc.Sections(0).Tables(2)
            For i = 0 To sprPLComp_Sheet1.NonEmptyRowCount - 1
                rwct = i + 1
                If i > 0 Then tableE.AddRow(True, True)
                CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 1).Text & " " & sprPLComp_Sheet1.Cells(i, 2).Text & " " & sprPLComp_Sheet1.Cells(i, 3).Text & " " & sprPLComp_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(sprPLComp_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
            Next

        Else
            rwct = 0
            tableE = doc.Sections(0).Tables(2)
            For i = 0 To sprPLFirm_Sheet1.NonEmptyRowCount - 1
                rwct = i + 1
                If i > 0 Then tableE.AddRow(True, True)
                CType(tableE(rwct, 0), WTableCell).AddParagraph.AppendText((i + 1).ToString()).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 1), WTableCell).AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 1).Text & " " & sprPLFirm_Sheet1.Cells(i, 2).Text & " " & sprPLFirm_Sheet1.Cells(i, 3).Text & " " & sprPLFirm_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(boldFont)
                CType(tableE(rwct, 2), WTableCell).AddParagraph.AppendText(sprPLFirm_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(boldFont)
            Next
        End If

        doc.Save(strFile)
        ' Passing a document path to Process.Start opens it in whatever application is associated
        ' with .docx files.
        Process.Start(strFile)

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a print header for the active spread and passes it, with a one-space footer, to
    ''' PrintSpreadSheet. The header uses FarPoint print codes: /fz sets the font size, /c centres,
    ''' /fb1 turns bold on and /n starts a new line. The assessee name is printed at size 14 and the
    ''' account title at size 11.
    ''' </summary>
    Private Sub PreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviewToolStripMenuItem.Click
        Dim strHeader As String = " " 'No Header
        Dim strFooter As String = " " 'No Footer
        ' Only the names sprManu_Ac_Ind and spr_Trading_Ind are tested. Any other active spread,
        ' including each P&L sheet, gets the Profit and Loss Account title.
        If activeSpread.Name = "sprManu_Ac_Ind" Then
            strHeader = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Manufacturing Account/n " 'Optional Header
        ElseIf activeSpread.Name = "spr_Trading_Ind" Then
            strHeader = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Trading Account/n " 'Optional Header
        Else
            strHeader = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Profit and Loss Account/n " 'Optional Header
        End If
        PrintSpreadSheet(activeSpread, strHeader, strFooter)
    End Sub

    ''' <summary>
    ''' Uses the same header choice and PrintSpreadSheet call as the preview handler.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        Dim strHeader As String = " " 'No Header
        Dim strFooter As String = " " 'No Footer
        If activeSpread.Name = "sprManu_Ac_Ind" Then
            strHeader = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Manufacturing Account/n " 'Optional Header
        ElseIf activeSpread.Name = "spr_Trading_Ind" Then
            strHeader = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Trading Account/n " 'Optional Header
        Else
            strHeader = "/fz""14""/c/fb1" & dtAssessee.Rows(0).Item("AssesseeName").ToString & "/n/fz""11""/n/c/fb1 Profit and Loss Account/n " 'Optional Header
        End If
        PrintSpreadSheet(activeSpread, strHeader, strFooter)
    End Sub

    Private Sub ExportHtmlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportHtmlToolStripMenuItem.Click
        ' The export title is the assessee name from row 0 with " PL" appended, whichever account
        ' sheet is active.
        ExportToHTML(activeSpread, dtAssessee.Rows(0).Item("AssesseeName").ToString & " PL")
    End Sub

End Class
