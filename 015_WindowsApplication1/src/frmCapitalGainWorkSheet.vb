' Shows an assessee's capital-gain records for the current assessment year in a FarPoint grid. It
' can print that grid, export it to Word or PDF, or save it as an HTML file with an .xls name.
' Three radio buttons choose which CapitalGain rows load: rows with ISSTTPaid = -1, rows without
' it, or all rows. Each loader writes one grid row per record, then a bold totals row, then text
' rows built from CGInstallmentBreakup and, for later years, from CGOther. Every query takes the
' assessee and year from shared globals (intAssesseeNo, strAY), and the export handlers read
' whatever the grid holds at that moment.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
''' <summary>
''' Apart from blnInPDF the form keeps no data of its own; every loader clears and refills
''' sprCGWorkSheet_Sheet1, so the last radio button chosen decides what the print and export
''' handlers see.
''' </summary>
Public Class frmCapitalGainWorkSheet
    ''' <summary>
    ''' Set only by PicPDF_Click for the length of one PicPreview_Click call; when True the saved
    ''' Word file is handed to ConvertPDF instead of being opened.
    ''' </summary>
    Private blnInPDF As Boolean = False

    Private Sub frmCapitalGainWorkSheet_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.CenterScreen
        ' The caption is built from the shared assessee globals, so it shows whichever assessee
        ' and year were current when the form loaded; labSeniorCitizen is appended as it is.
        Me.Text = "TaxPro IT" & " - " & "Capital Gain Worksheet - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen


        ' No grid rows are loaded here; the grid stays empty until one of the three radio buttons
        ' becomes checked and its CheckedChanged handler calls a loader.
        TextBackColor(pnlCG)
        MouseLeaveEvent(btnOk)
        MouseLeaveEvent(btnPreiew)

        TextBackColor(pnlCG1)
        SetSpreadAlternatingRowColor(sprCGWorkSheet_Sheet1)

    End Sub
    ''' <summary>
    ''' Loads the CapitalGain records whose ISSTTPaid is not -1. Columns 2, 3, 4 and 7 (ISIN, share
    ''' count, per-share price, FMV) are not written, while the indexed cost in column 12 and the
    ''' split columns 17 to 21 are. After the records it adds a totals row and four summary lines
    ''' from CGInstallmentBreakup. With no matching record the grid is left with zero rows and no
    ''' message appears.
    ''' </summary>
    Private Sub LoadOtherthanSharesDetails()
        Dim dblTotalSalePrice As Double = 0
        Dim dblTotalPurchasPrice As Double = 0
        Dim dblTotalLTCG As Double = 0
        Dim dblTotalSTCG As Double = 0
        Dim dblTotalCOA As Double = 0
        Dim dblTotalFMV As Double = 0
        Dim dblCapitalGainSTCG15Installment As Double = 0
        Dim dblCapitalGainSTCG As Double = 0

        Dim dblCapitalGainLTCG As Double = 0
        Dim dblCapitalGainLTCG20 As Double = 0
        Dim dblCapitalGainLTCG125 As Double = 0

        Dim dblCapitalGainPurshasePrice As Double = 0
        Dim dt = New DataTable
        Dim i As Integer
        Dim intDRHeight As Integer = 0
        Dim TotalLTCG20WithIndexoth As Double = 0
        Dim TotalLTCG20WithIndexothTax As Double = 0
        Dim TotalLTCG125WithoutIndexoth As Double = 0
        Dim TotalLTCG125WithoutIndexothTax As Double = 0
        Dim LTCGApplicableoth As Double = 0
        Dim COA As Double = 0

        ' Under SQL rules a NULL ISSTTPaid fails both "<> -1" here and "= -1" in
        ' LoadSharesDetails, so such a record appears only in LoadDetails, which has no ISSTTPaid
        ' condition.
        StrSql = "Select * From CapitalGain where ISSTTPaid <> -1 And AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"

        dt = GetTable(StrSql)
        ' Setting RowCount to 0 first drops the rows of the previous load, so switching between
        ' radio buttons does not carry cells over from the earlier view.
        sprCGWorkSheet_Sheet1.RowCount = 0

        If dt.Rows.Count > 0 Then

            sprCGWorkSheet_Sheet1.RowCount = dt.Rows.Count
            ' Grid row i mirrors DataTable row i; the sums below read back the grid cells just
            ' written, so the totals row matches what is displayed.
            For i = 0 To dt.Rows.Count - 1


                sprCGWorkSheet_Sheet1.Cells(i, 0).Text = Trim(dt.Rows(i).Item("AssetType").ToString)
                sprCGWorkSheet_Sheet1.Cells(i, 1).Text = Trim(dt.Rows(i).Item("AssetDesc").ToString)
                sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dt.Rows(i).Item("SalePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("SaleDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 8).Value = dt.Rows(i).Item("PurchasePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("PurchaseDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("COA").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 11).Value = dt.Rows(i).Item("TransferExpences").ToString

                ' The indexed cost and its note are written only when IndexCast is non-zero;
                ' otherwise column 12 stays blank for that record.
                If Val(dt.Rows(i).Item("IndexCast").ToString) <> 0 Then
                    sprCGWorkSheet_Sheet1.Cells(i, 12).Value = dt.Rows(i).Item("IndexCast").ToString

                    ' The note shows the calculation as the rounded purchase price, the rate and
                    ' the rounded indexed cost. For example, PurchasePrice 250000.4, IndexCastRate
                    ' 1.8 and IndexCast 450000.7 give "250000*1.8=450001". Math.Round rounds exact
                    ' halves to the even neighbour.
                    sprCGWorkSheet_Sheet1.Cells(i, 12).Note = Math.Round(Val(dt.Rows(i).Item("PurchasePrice").ToString)).ToString & "*" & dt.Rows(i).Item("IndexCastRate").ToString & "=" & Math.Round(Val(dt.Rows(i).Item("IndexCast").ToString)).ToString
                End If

                sprCGWorkSheet_Sheet1.Cells(i, 13).Value = dt.Rows(i).Item("TotalImprovement").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 14).Value = dt.Rows(i).Item("TotalInvestment").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 15).Value = dt.Rows(i).Item("TotalLTCG").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 16).Value = dt.Rows(i).Item("TotalSTCG").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 17).Value = dt.Rows(i).Item("LTCG20WithIndex").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 18).Value = dt.Rows(i).Item("LTCG20WithIndexTax").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 19).Value = dt.Rows(i).Item("LTCG125WithoutIndex").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 20).Value = dt.Rows(i).Item("LTCG125WithoutIndexTax").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 21).Value = dt.Rows(i).Item("LTCGApplicable").ToString

                ' Each running total adds Val of the cell, and Val stops at the first character
                ' that is not part of a number, so "12abc" adds 12 and an empty string adds 0.
                dblTotalSalePrice = dblTotalSalePrice + Val(sprCGWorkSheet_Sheet1.Cells(i, 5).Value)
                dblTotalFMV = dblTotalFMV + Val(sprCGWorkSheet_Sheet1.Cells(i, 7).Value)
                dblTotalPurchasPrice = dblTotalPurchasPrice + Val(sprCGWorkSheet_Sheet1.Cells(i, 8).Value)
                dblTotalCOA = dblTotalCOA + Val(sprCGWorkSheet_Sheet1.Cells(i, 10).Value)
                dblTotalLTCG = dblTotalLTCG + Val(sprCGWorkSheet_Sheet1.Cells(i, 15).Value)
                dblTotalSTCG = dblTotalSTCG + Val(sprCGWorkSheet_Sheet1.Cells(i, 16).Value)
                TotalLTCG20WithIndexoth = TotalLTCG20WithIndexoth + Val(sprCGWorkSheet_Sheet1.Cells(i, 17).Value)
                TotalLTCG20WithIndexothTax = TotalLTCG20WithIndexothTax + Val(sprCGWorkSheet_Sheet1.Cells(i, 18).Value)
                TotalLTCG125WithoutIndexoth = TotalLTCG125WithoutIndexoth + Val(sprCGWorkSheet_Sheet1.Cells(i, 19).Value)
                TotalLTCG125WithoutIndexothTax = TotalLTCG125WithoutIndexothTax + Val(sprCGWorkSheet_Sheet1.Cells(i, 20).Value)
                LTCGApplicableoth = LTCGApplicableoth + Val(sprCGWorkSheet_Sheet1.Cells(i, 21).Value)

                If Val(dt.Rows(i).Item("TotalLTCG").ToString) = 0 And Val(dt.Rows(i).Item("TotalSTCG").ToString) = 0 Then
                    dblCapitalGainPurshasePrice = dblCapitalGainPurshasePrice + Val(dt.Rows(i).Item("CapitalGainShares").ToString)
                End If
                ' GetPreferredHeight measures the row's contents, so calling it after all cells
                ' are filled sizes the row to show wrapped descriptions in full.
                intDRHeight = sprCGWorkSheet_Sheet1.Rows(i).GetPreferredHeight

                sprCGWorkSheet_Sheet1.Rows(i).Height = intDRHeight
                ' DoEvents lets the status label repaint with the running count during a long
                ' load; it also processes any other pending input, so other handlers of this form
                ' can run before the loop finishes.
                Application.DoEvents()
                lblMsg.Text = "Data Loading ..." & (i + 1).ToString

            Next

            ' When the For loop ends, i equals the record count and so indexes the first row past
            ' the data. With 3 records, rows 0 to 2 hold data and RowCount becomes 11. Row 3
            ' becomes the totals row, rows 4 to 7 get the four summary lines, and rows 8 to 10 get
            ' no text.
            lblMsg.Text = "Total Records-" & dt.Rows.Count.ToString
            sprCGWorkSheet_Sheet1.RowCount = i + 8
            ' PicPreview_Click looks for this exact "Total : " text to switch from the main Word
            ' table to the footer table, so changing it changes where the export splits rows.
            sprCGWorkSheet_Sheet1.Cells(i, 0).Text = "Total : "

            sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dblTotalSalePrice
            sprCGWorkSheet_Sheet1.Cells(i, 7).Value = dblTotalFMV
            sprCGWorkSheet_Sheet1.Cells(i, 8).Value = dblTotalPurchasPrice
            sprCGWorkSheet_Sheet1.Cells(i, 10).Value = dblTotalCOA
            sprCGWorkSheet_Sheet1.Cells(i, 15).Value = dblTotalLTCG
            sprCGWorkSheet_Sheet1.Cells(i, 16).Value = dblTotalSTCG
            sprCGWorkSheet_Sheet1.Cells(i, 17).Value = TotalLTCG20WithIndexoth
            sprCGWorkSheet_Sheet1.Cells(i, 18).Value = TotalLTCG20WithIndexothTax
            sprCGWorkSheet_Sheet1.Cells(i, 19).Value = TotalLTCG125WithoutIndexoth
            sprCGWorkSheet_Sheet1.Cells(i, 20).Value = TotalLTCG125WithoutIndexothTax
            sprCGWorkSheet_Sheet1.Cells(i, 21).Value = LTCGApplicableoth

            sprCGWorkSheet_Sheet1.Cells(i, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 3).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 4).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 5).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 7).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 10).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 8).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 15).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 16).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 17).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 18).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 19).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 20).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 21).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)

            dt = New DataTable
            ' The installment rows are sorted by Installmentno, so the row that the loop below
            ' leaves out is the one with the highest installment number.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' order by Installmentno"

            dt = GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                ' The loop stops at Count - 2, so the last installment row is not added to the
                ' sums; with a single installment row nothing is summed and every summary line
                ' shows 0.
                For intRow As Int16 = 0 To dt.Rows.Count - 2
                    dblCapitalGainSTCG = dblCapitalGainSTCG + Val(dt.Rows(intRow).Item("STCG").ToString)
                    dblCapitalGainLTCG = dblCapitalGainLTCG + Val(dt.Rows(intRow).Item("LTCG10").ToString)
                    dblCapitalGainLTCG20 = dblCapitalGainLTCG20 + Val(dt.Rows(intRow).Item("LTCG20").ToString)
                    dblCapitalGainLTCG125 = dblCapitalGainLTCG125 + Val(dt.Rows(intRow).Item("LTCG125").ToString)

                Next
            End If
            ' Each amount is appended with Double.ToString, so it appears without grouping or
            ' fixed decimals, for example 12345.5.
            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Text = "STCG Taxable @ Regular Rate Rs. " & dblCapitalGainSTCG.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Text = "LTCG Taxable @ 10% Rs. " & dblCapitalGainLTCG.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Text = "LTCG Taxable @ 20% Rs. " & dblCapitalGainLTCG20.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Text = "LTCG Taxable @ 12.5% Rs. " & dblCapitalGainLTCG125.ToString

            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            ' The success message appears only when at least one record was loaded.
            ShowMessage("Data loaded successfully.")
        End If
    End Sub

    ''' <summary>
    ''' Closes the form; nothing in this form writes back to the database.
    ''' </summary>
    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The hover and leave handlers pass the button to shared helpers; Load also calls
    ''' MouseLeaveEvent for each button, so each starts in the state it returns to after the pointer
    ''' leaves.
    ''' </summary>
    Private Sub btnOk_MouseHover(sender As Object, e As System.EventArgs) Handles btnOk.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnOk_MouseLeave(sender As Object, e As System.EventArgs) Handles btnOk.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub
    ''' <summary>
    ''' FarPoint raises Advance when keyboard navigation runs past the edge of the sheet. Moving
    ''' forward adds an empty row and reapplies the alternating colours so the new row matches the
    ''' others. Moving backward changes nothing.
    ''' </summary>
    Private Sub sprCGWorkSheet_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGWorkSheet.Advance
        If e.AdvanceNext Then
            sprCGWorkSheet_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(sprCGWorkSheet_Sheet1)

        End If
    End Sub

    ''' <summary>
    ''' Prints through FarPoint with a preview and a printer dialog, in landscape, with a header and
    ''' footer.
    ''' </summary>
    Private Sub btnPreiew_Click(sender As System.Object, e As System.EventArgs) Handles btnPreiew.Click
        Dim strHeader As String

        ' In FarPoint print headers "/n" starts a new line and "/c" centres what follows, so the
        ' header shows the year, the name, a blank line and a centred title.
        strHeader = "AY: " & strAY.ToString & "/nName: " & strAssesseeName.ToString & "  /n     /n/c Capital Gain Worksheet"
        sprCGWorkSheet_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape

        sprCGWorkSheet_Sheet1.PrintInfo.Margin.Left = 50
        sprCGWorkSheet_Sheet1.PrintInfo.Margin.Top = 20

        sprCGWorkSheet_Sheet1.PrintInfo.Header = strHeader
        sprCGWorkSheet_Sheet1.PrintInfo.Footer = "TaxPro IT"

        sprCGWorkSheet_Sheet1.PrintInfo.Preview = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowPrintDialog = True

        sprCGWorkSheet_Sheet1.PrintInfo.ShowShadows = False 'This line couldn't print spread when the ShowShadows = True

        'These Three lines should be used at the same time
        sprCGWorkSheet_Sheet1.PrintInfo.ShowGrid = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowColor = False
        sprCGWorkSheet_Sheet1.PrintInfo.JobName = "TaxPro IT"

        ' The settings above are made on sprCGWorkSheet_Sheet1, while PrintSheet prints the active
        ' sheet, so they apply only while that sheet is the active one.
        sprCGWorkSheet.PrintSheet(sprCGWorkSheet.ActiveSheetIndex)
    End Sub

    ''' <summary>
    ''' Stores this grid in the shared activeSpread variable whenever the grid is clicked, so shared
    ''' code that reads activeSpread acts on this worksheet.
    ''' </summary>
    Private Sub sprCGWorkSheet_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGWorkSheet.MouseDown
        activeSpread = sprCGWorkSheet
    End Sub

    Private Sub btnPreiew_MouseHover(sender As Object, e As System.EventArgs) Handles btnPreiew.MouseHover
        MouseHoverEvent(CType(sender, Button))

    End Sub

    Private Sub btnPreiew_MouseLeave(sender As Object, e As System.EventArgs) Handles btnPreiew.MouseLeave
        MouseLeaveEvent(CType(sender, Button))

    End Sub
    ''' <summary>
    ''' No code in this form makes a hidden column visible again; the Word export reads cells by
    ''' index, so a hidden column still appears there.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' hides selected Column

        Me.sprCGWorkSheet_Sheet1.Columns(Me.sprCGWorkSheet_Sheet1.ActiveColumnIndex).Visible = False


    End Sub

    ''' <summary>
    ''' Fills a Word template from the grid and the CGBuyer table, saves it as a .docx file, and
    ''' then either opens it or converts it to PDF. The template needs the bookmarks "AY" and
    ''' "AssesseName" and three tables in its first section. Grid rows up to and including the
    ''' totals row go to table 0, later summary rows go to table 1, and buyers go to table 2.
    ''' </summary>
    Private Sub PicPreview_Click(sender As System.Object, e As System.EventArgs) Handles PicPreview.Click
        ' With Resume Next, any failing statement is skipped and the method carries on, so later
        ' steps still run and no error reaches the caller, including PicPDF_Click.
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim FilePath As Object
        Dim WordDoc As Syncfusion.DocIO.DLS.WordDocument
        Dim BookMark As Syncfusion.DocIO.DLS.BookmarksNavigator
        Dim dt As DataTable
        Dim intRow, intColumn, innRow As Integer
        Dim AdvanceRow As Boolean
        Dim WTableFooter As Syncfusion.DocIO.DLS.IWTable
        Dim WTable As Syncfusion.DocIO.DLS.IWTable
        Dim WrowFooter As Integer = 0
        Dim CellRange As Syncfusion.DocIO.DLS.IWTextRange
        FilePath = Application.StartupPath & "\Report\CGWord"
        ' The template is read from Report\CGWord under the application folder and is not written
        ' back; the filled copy is saved under ITRWord.
        WordDoc = New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath & "\Report\CGWord")
        BookMark = New Syncfusion.DocIO.DLS.BookmarksNavigator(WordDoc)

        ' Both character formats are built once and reused; the one held in AssesseeNo (bold, 9
        ' point, Times New Roman) is applied to the bookmark text and to every table cell.
        Dim AssesseeNo As Syncfusion.DocIO.DLS.WCharacterFormat = New Syncfusion.DocIO.DLS.WCharacterFormat(WordDoc)
        Dim NormalText As Syncfusion.DocIO.DLS.WCharacterFormat = New Syncfusion.DocIO.DLS.WCharacterFormat(WordDoc)
        AssesseeNo.Bold = True
        AssesseeNo.FontSize = 9
        AssesseeNo.FontName = "Times New Roman"
        NormalText.Bold = False
        NormalText.FontSize = 9
        NormalText.FontName = "Times New Roman"
        ' MoveToBookmark followed by InsertText places each label wherever that bookmark sits in
        ' the template.
        BookMark.MoveToBookmark("AY")
        BookMark.InsertText("AY - " & strAY).ApplyCharacterFormat(AssesseeNo)
        BookMark.MoveToBookmark("AssesseName")
        BookMark.InsertText("Assesse Name - " & strAssesseeName).ApplyCharacterFormat(AssesseeNo)
        ' NonEmptyRowCount stops at the last grid row that holds data, so trailing rows with
        ' nothing in them are not exported.
        For intRow = 0 To sprCGWorkSheet_Sheet1.NonEmptyRowCount - 1
            ' innRow is one ahead of the grid row, so row 0 of the Word table (its header) is
            ' never written to.
            innRow = intRow + 1
            ' AdvanceRow starts False and turns True once the totals row has been written, so
            ' every grid row after "Total : " goes to the footer table instead.
            If AdvanceRow = False Then
                WTable = WordDoc.Sections(0).Tables(0)
                ' A row is appended for each row written here except the last non-empty grid row;
                ' AddRow(True, True) copies the previous row's formatting and fills the new row
                ' with cells.
                If intRow < (sprCGWorkSheet_Sheet1.NonEmptyRowCount - 1) Then
                    WTable.AddRow(True, True)

                End If
                ' Word column 0 holds a running serial number and column 1 holds grid column 0.
                ' Column 2 joins the description and ISIN with "-", and Word columns 3 to 16 take
                ' grid columns 3 to 16. Grid columns 17 to 21 are not exported.
                WTable(innRow, 0).AddParagraph.AppendText((intRow + 1).ToString).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 1).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 0).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 2).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 1).Text & "-" & sprCGWorkSheet_Sheet1.Cells(intRow, 2).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 3).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 3).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 4).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 4).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 5).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 5).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 6).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 6).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 7).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 7).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 8).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 8).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 9).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 9).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 10).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 10).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 11).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 11).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 12).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 12).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 13).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 13).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 14).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 14).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 15).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 15).Text).ApplyCharacterFormat(AssesseeNo)
                WTable(innRow, 16).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 16).Text).ApplyCharacterFormat(AssesseeNo)
                CellRange.ApplyCharacterFormat(AssesseeNo)
                CellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center
                ' Every loader writes this label on its totals row, so that row is the last one
                ' placed in the main table.
                If sprCGWorkSheet_Sheet1.Cells(intRow, 0).Text.StartsWith("Total : ") Then
                    AdvanceRow = True
                End If
            Else
                If AdvanceRow = True Then
                    ' The footer table has no header row: the first summary line fills its
                    ' existing row 0, and a row is appended only from the second line on, with
                    ' WrowFooter counting the lines written.
                    WTableFooter = WordDoc.Sections(0).Tables(1)
                    If WrowFooter > 0 Then 'Add Rows in Conditional table
                        WTableFooter.AddRow(True, True)
                    End If
                    ' Only grid column 0 is exported for summary rows, because the loaders put
                    ' each summary line's full text in that column.
                    WTableFooter(WrowFooter, 0).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(intRow, 0).Text).ApplyCharacterFormat(AssesseeNo)

                    WrowFooter = WrowFooter + 1
                    CellRange.ApplyCharacterFormat(AssesseeNo)
                    CellRange.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Center

                End If
            End If


        Next
        ' Buyers come straight from CGBuyer for the same assessee and year, ordered by AssetNo,
        ' whatever the grid currently shows.
        StrSql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by AssetNo"
        dt = GetTable(StrSql)
        For intRow = 0 To dt.Rows.Count - 1
            innRow = intRow + 1
            ' This follows the same row scheme as the main table: table 2 keeps its header in row
            ' 0 and gains one row for each buyer after the first.
            WTable = WordDoc.Sections(0).Tables(2)
            If intRow < (dt.Rows.Count - 1) Then
                WTable.AddRow(True, True)
            End If
            WTable(innRow, 0).AddParagraph.AppendText((intRow + 1).ToString).ApplyCharacterFormat(AssesseeNo)
            WTable(innRow, 1).AddParagraph.AppendText(dt.Rows(intRow).Item("AssetNo").ToString).ApplyCharacterFormat(AssesseeNo)
            WTable(innRow, 2).AddParagraph.AppendText(dt.Rows(intRow).Item("BuyName").ToString).ApplyCharacterFormat(AssesseeNo)
            WTable(innRow, 3).AddParagraph.AppendText(dt.Rows(intRow).Item("BuyPAN").ToString).ApplyCharacterFormat(AssesseeNo)
            WTable(innRow, 4).AddParagraph.AppendText(dt.Rows(intRow).Item("BuyAadhar").ToString).ApplyCharacterFormat(AssesseeNo)
            ' The percentage and amount pass through Val, so a blank or non-numeric value is
            ' written as 0 rather than left empty.
            WTable(innRow, 5).AddParagraph.AppendText(Val(dt.Rows(intRow).Item("BuyPer").ToString)).ApplyCharacterFormat(AssesseeNo)
            WTable(innRow, 6).AddParagraph.AppendText(Val(dt.Rows(intRow).Item("BuyAmount").ToString)).ApplyCharacterFormat(AssesseeNo)
            ' The address, PIN and state are joined with single spaces into one cell.
            WTable(innRow, 7).AddParagraph.AppendText(dt.Rows(intRow).Item("BuyAddress").ToString & " " & dt.Rows(intRow).Item("BuyPin").ToString & " " & dt.Rows(intRow).Item("Buystate").ToString).ApplyCharacterFormat(AssesseeNo)
        Next

        ' The file name uses the first four characters of the year, so "2024-25" is saved as
        ' "CGWord- AY 2024.docx". The ITRWord folder must already exist, since nothing here
        ' creates it.
        WordDoc.Save(Application.StartupPath & "\ITRWord\CGWord-" & " AY " & Microsoft.VisualBasic.Left(strAY, 4).ToString & ".docx")
        ' ConvertPDF receives the same path without the .docx extension.
        If blnInPDF = True Then
            ConvertPDF(Application.StartupPath & "\ITRWord\CGWord-" & " AY " & Microsoft.VisualBasic.Left(strAY, 4).ToString)
        Else
            Dim proc As System.Diagnostics.Process
            ' Process.Start opens the saved document with the program registered for .docx files.
            proc = Process.Start(Application.StartupPath & "\ITRWord\CGWord-" & " AY " & Microsoft.VisualBasic.Left(strAY, 4).ToString & ".docx")

        End If
    End Sub

    Private Sub ChkShare_CheckedChanged(sender As System.Object, e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Loads the CapitalGain records whose ISSTTPaid is -1. It fills the share columns (ISIN,
    ''' count, per-share price, FMV) but not column 12 or columns 17 to 21. Its totals row covers
    ''' only columns 5, 7, 8, 10, 15 and 16. Its summary lines use the STCG10, LTCG10, LTCG125 and
    ''' STCG20 installment columns, followed by a year-dependent line for 112A or 10(38).
    ''' </summary>
    Private Sub LoadSharesDetails()
        Dim dblTotalSalePrice As Double = 0
        Dim dblTotalPurchasPrice As Double = 0
        Dim dblTotalLTCG As Double = 0
        Dim dblTotalSTCG As Double = 0
        Dim dblTotalCOA As Double = 0
        Dim dblTotalFMV As Double = 0
        Dim dblCapitalGainSTCG15Installment As Double = 0
        Dim dblCapitalGainSTCG As Double = 0

        Dim dblCapitalGainLTCG As Double = 0
        Dim dblCapitalGainLTCG20 As Double = 0
        Dim dblCapitalGainLTCG125 As Double = 0

        Dim dblCapitalGainPurshasePrice As Double = 0
        Dim dblCapitalGainPurshasePriceExempt As Double = 0

        Dim dt = New DataTable
        Dim i As Integer
        Dim intDRHeight As Integer = 0


        StrSql = "Select * From CapitalGain where ISSTTPaid = -1 And AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"

        dt = GetTable(StrSql)
        sprCGWorkSheet_Sheet1.RowCount = 0

        If dt.Rows.Count > 0 Then

            sprCGWorkSheet_Sheet1.RowCount = dt.Rows.Count
            For i = 0 To dt.Rows.Count - 1


                sprCGWorkSheet_Sheet1.Cells(i, 0).Text = Trim(dt.Rows(i).Item("AssetType").ToString)
                sprCGWorkSheet_Sheet1.Cells(i, 1).Text = Trim(dt.Rows(i).Item("AssetDesc").ToString)
                sprCGWorkSheet_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ISINCode").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 3).Value = dt.Rows(i).Item("NoofShare").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 4).Value = dt.Rows(i).Item("SalePricePerShare").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dt.Rows(i).Item("SalePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("SaleDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("FMV").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 8).Value = dt.Rows(i).Item("PurchasePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("PurchaseDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("COA").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 11).Value = dt.Rows(i).Item("TransferExpences").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 13).Value = dt.Rows(i).Item("TotalImprovement").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 14).Value = dt.Rows(i).Item("TotalInvestment").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 15).Value = dt.Rows(i).Item("TotalLTCG").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 16).Value = dt.Rows(i).Item("TotalSTCG").ToString

                dblTotalSalePrice = dblTotalSalePrice + Val(sprCGWorkSheet_Sheet1.Cells(i, 5).Value)
                dblTotalFMV = dblTotalFMV + Val(sprCGWorkSheet_Sheet1.Cells(i, 7).Value)
                dblTotalPurchasPrice = dblTotalPurchasPrice + Val(sprCGWorkSheet_Sheet1.Cells(i, 8).Value)
                dblTotalCOA = dblTotalCOA + Val(sprCGWorkSheet_Sheet1.Cells(i, 10).Value)
                dblTotalLTCG = dblTotalLTCG + Val(sprCGWorkSheet_Sheet1.Cells(i, 15).Value)
                dblTotalSTCG = dblTotalSTCG + Val(sprCGWorkSheet_Sheet1.Cells(i, 16).Value)

                ' A record with neither LTCG nor STCG adds its CapitalGainShares to
                ' dblCapitalGainPurshasePrice, which is shown as the 10(38) exempt amount when the
                ' year sorts below "2019-20".
                If Val(dt.Rows(i).Item("TotalLTCG").ToString) = 0 And Val(dt.Rows(i).Item("TotalSTCG").ToString) = 0 Then
                    dblCapitalGainPurshasePrice = dblCapitalGainPurshasePrice + Val(dt.Rows(i).Item("CapitalGainShares").ToString)
                End If
                intDRHeight = sprCGWorkSheet_Sheet1.Rows(i).GetPreferredHeight

                sprCGWorkSheet_Sheet1.Rows(i).Height = intDRHeight
                Application.DoEvents()
                lblMsg.Text = "Data Loading ..." & (i + 1).ToString


            Next
            lblMsg.Text = "Total Records-" & dt.Rows.Count.ToString
            ' As in LoadOtherthanSharesDetails, i equals the record count here. Row i is the
            ' totals row and rows i + 1 to i + 5 hold the five summary lines, leaving rows i + 6
            ' and i + 7 empty.
            sprCGWorkSheet_Sheet1.RowCount = i + 8
            sprCGWorkSheet_Sheet1.Cells(i, 0).Text = "Total : "

            sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dblTotalSalePrice
            sprCGWorkSheet_Sheet1.Cells(i, 7).Value = dblTotalFMV
            sprCGWorkSheet_Sheet1.Cells(i, 8).Value = dblTotalPurchasPrice
            sprCGWorkSheet_Sheet1.Cells(i, 10).Value = dblTotalCOA
            sprCGWorkSheet_Sheet1.Cells(i, 15).Value = dblTotalLTCG
            sprCGWorkSheet_Sheet1.Cells(i, 16).Value = dblTotalSTCG

            sprCGWorkSheet_Sheet1.Cells(i, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 3).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 4).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 5).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 7).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 10).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 8).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 15).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 16).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)


            dt = New DataTable
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' order by Installmentno"

            dt = GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                ' As in the other loaders, the last installment row is left out of these sums.
                For intRow As Int16 = 0 To dt.Rows.Count - 2
                    dblCapitalGainSTCG15Installment = dblCapitalGainSTCG15Installment + Val(dt.Rows(intRow).Item("STCG10").ToString)
                    dblCapitalGainLTCG = dblCapitalGainLTCG + Val(dt.Rows(intRow).Item("LTCG10").ToString)
                    dblCapitalGainLTCG125 = dblCapitalGainLTCG125 + Val(dt.Rows(intRow).Item("LTCG125").ToString)
                    dblCapitalGainSTCG = dblCapitalGainSTCG + Val(dt.Rows(intRow).Item("STCG20").ToString)

                Next
            End If
            ' The STCG10 sum is shown on the 15% line and the STCG20 sum on the 20% line.
            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Text = "STCG Taxable @ 15% Rs. " & dblCapitalGainSTCG15Installment.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Text = "LTCG Taxable @ 10% Rs. " & dblCapitalGainLTCG.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Text = "LTCG Taxable @ 12.5% Rs. " & dblCapitalGainLTCG125.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Text = "STCG Taxable @ 20% Rs. " & dblCapitalGainSTCG.ToString

            ' strAY is compared as text, which follows year order for values written like
            ' "2019-20": "2018-19" sorts below it and "2025-26" above it.
            If strAY >= "2019-20" Then
                ' The CGOther query returns SUM(LTCG112A) for the assessee and year;
                ' Connect.GetSqlvalue reads it as one value, which is then converted to Double.
                StrSql = "Select sum(LTCG112A) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
                Dim dblLTCGShares As Double = Connect.GetSqlvalue(StrSql, Nothing)
                ' The span covers one row and ten columns starting at column 0, so the long 112A
                ' text shows in a single wide cell.
                sprCGWorkSheet_Sheet1.AddSpanCell(i + 5, 0, 1, 10)

                If strAY >= "2025-26" Then
                    sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Text = "LTCG u/s 112A (exempt upto 1.25 lakhs)Taxable @12.5% Rs. " & dblLTCGShares.ToString
                Else
                    ' Before 2025-26 the text also shows the allowable exemption: dblLTCGShares
                    ' minus the value in row 2, column 1 of frmTaxDetail's sprLTCG sheet. For
                    ' example, 180000 minus 100000 shows 80000.
                    sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Text = "LTCG u/s 112A (exempt upto 1 lakhs) included in above LTCG Taxable @10 Rs. " & dblLTCGShares.ToString & " allowable exemption u/s 112A Rs. " & (dblLTCGShares - Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Value)).ToString
                End If

            Else
                ' For years before 2019-20, CGOther is not queried; the line shows the 10(38)
                ' total built from records with zero LTCG and STCG.
                sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Text = "LTCG Exempt u/s 10(38) Rs." & dblCapitalGainPurshasePrice.ToString
            End If

            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            ShowMessage("Data loaded successfully.")
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being set, so each
    ''' handler loads only when its own button has become checked.
    ''' </summary>
    Private Sub rdoOther_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoOther.CheckedChanged
        If rdoOther.Checked = True Then
            LoadOtherthanSharesDetails()
        End If

    End Sub

    Private Sub rdoSTTPaid_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoSTTPaid.CheckedChanged
        If rdoSTTPaid.Checked = True Then
            LoadSharesDetails()
        End If
    End Sub

    ''' <summary>
    ''' LoadDetails is Async, so this handler returns at once and the grid fills about half a second
    ''' later.
    ''' </summary>
    Private Sub rdoAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoAll.CheckedChanged
        If rdoAll.Checked = True Then
            LoadDetails()
        End If
    End Sub

    ''' <summary>
    ''' The flag is set only around this call. PicPreview_Click finishes before it returns, and its
    ''' Resume Next keeps errors inside it, so the flag is reset after every export.
    ''' </summary>
    Private Sub PicPDF_Click(sender As System.Object, e As System.EventArgs) Handles PicPDF.Click
        blnInPDF = True
        PicPreview_Click(Nothing, Nothing)
        blnInPDF = False
    End Sub

    ''' <summary>
    ''' Writes the grid with FarPoint's SaveHtml to a file given an .xls extension, so the content
    ''' is HTML despite the name.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        ' Any error jumps to L1, which logs and reports it and then resumes at L0 to return.
        On Error GoTo L1

        Dim dlgSave As New Windows.Forms.SaveFileDialog

        dlgSave.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex 2 preselects "All files"; the ".xls" extension is added in the SaveHtml call
        ' below, not through the filter.
        dlgSave.FilterIndex = 2
        dlgSave.RestoreDirectory = True

        ' The suggested name joins the trimmed assessee name and the year, for example "Sample"
        ' and "2024-25" give "Sample-CG WorkSheet AY 2024-25".
        dlgSave.FileName = strAssesseeName.Trim & "-" & "CG WorkSheet" & " AY " & strAY.ToString


        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then


            sprCGWorkSheet_Sheet1.SaveHtml(dlgSave.FileName & ".xls")
            ShowMessage("File Exported Successfully")
        End If
' L0 is the single exit, reached both after a normal export and after the error handler has run.
L0:
        Return
L1:
        ClsError.LogError("frmTaxRefundRegister - btnExportReport_Click")
        ClsError.ReportErrors()
        Resume L0

    End Sub

    ''' <summary>
    ''' Loads every CapitalGain record for the assessee and year with no ISSTTPaid condition and
    ''' fills all columns from 0 to 21, combining the column sets of the other two loaders. After
    ''' the totals row it writes six installment summary lines and then a seventh line for 112A or
    ''' 10(38), using rows i + 1 to i + 7.
    ''' </summary>
    Private Async Sub LoadDetails()
        ' The half-second Await first returns control to the form. In a WinForms event the rest of
        ' the method then resumes on the UI thread, so it can work with the grid directly.
        Await Task.Delay(500)
        Dim dblTotalSalePrice As Double = 0
        Dim dblTotalPurchasPrice As Double = 0
        Dim dblTotalLTCG As Double = 0
        Dim dblTotalSTCG As Double = 0
        Dim dblTotalCOA As Double = 0
        Dim dblTotalFMV As Double = 0
        Dim dblCapitalGainSTCG As Double = 0
        Dim dblCapitalGainSTCG15 As Double = 0
        Dim dblCapitalGainLTCG As Double = 0
        Dim dblCapitalGainLTCG20 As Double = 0
        Dim dblCapitalGainLTCG125 As Double = 0
        Dim dblCapitalGainSTCG20 As Double = 0

        Dim dblCapitalGainPurshasePrice As Double = 0
        Dim dt = New DataTable
        Dim i As Integer
        Dim intDRHeight As Integer = 0
        Dim TotalLTCG20WithIndex As Double = 0
        Dim TotalLTCG20WithIndexTax As Double = 0

        Dim TotalLTCG125WithoutIndex As Double = 0
        Dim TotalLTCG125WithoutIndexTax As Double = 0
        Dim LTCGApplicable As Double = 0
        Dim COA As Double = 0

        ' With no ISSTTPaid condition, records from both other views appear here, including any
        ' whose ISSTTPaid is NULL.
        StrSql = "Select * From CapitalGain where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"

        dt = GetTable(StrSql)
        sprCGWorkSheet_Sheet1.RowCount = 0

        If dt.Rows.Count > 0 Then

            sprCGWorkSheet_Sheet1.RowCount = dt.Rows.Count
            For i = 0 To dt.Rows.Count - 1
                ' The grid grows by one row when the last preallocated row is reached. With 3
                ' records, RowCount goes from 3 to 4 at i = 2, and the later RowCount = i + 8 sets
                ' the final size to 11.
                If i >= sprCGWorkSheet_Sheet1.RowCount - 1 Then
                    sprCGWorkSheet_Sheet1.RowCount += 1
                End If
                sprCGWorkSheet_Sheet1.Cells(i, 0).Text = Trim(dt.Rows(i).Item("AssetType").ToString)
                sprCGWorkSheet_Sheet1.Cells(i, 1).Text = Trim(dt.Rows(i).Item("AssetDesc").ToString)
                sprCGWorkSheet_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ISINCode").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 3).Value = dt.Rows(i).Item("NoofShare").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 4).Value = dt.Rows(i).Item("SalePricePerShare").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dt.Rows(i).Item("SalePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("SaleDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("FMV").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 8).Value = dt.Rows(i).Item("PurchasePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("PurchaseDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("COA").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 11).Value = dt.Rows(i).Item("TransferExpences").ToString

                ' As in LoadOtherthanSharesDetails, column 12 and its calculation note are set
                ' only when IndexCast is non-zero.
                If Val(dt.Rows(i).Item("IndexCast").ToString) <> 0 Then
                    sprCGWorkSheet_Sheet1.Cells(i, 12).Value = dt.Rows(i).Item("IndexCast").ToString

                    sprCGWorkSheet_Sheet1.Cells(i, 12).Note = Math.Round(Val(dt.Rows(i).Item("PurchasePrice").ToString)).ToString & "*" & dt.Rows(i).Item("IndexCastRate").ToString & "=" & Math.Round(Val(dt.Rows(i).Item("IndexCast").ToString)).ToString
                End If

                sprCGWorkSheet_Sheet1.Cells(i, 13).Value = dt.Rows(i).Item("TotalImprovement").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 14).Value = dt.Rows(i).Item("TotalInvestment").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 15).Value = dt.Rows(i).Item("TotalLTCG").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 16).Value = dt.Rows(i).Item("TotalSTCG").ToString

                sprCGWorkSheet_Sheet1.Cells(i, 17).Value = dt.Rows(i).Item("LTCG20WithIndex").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 18).Value = dt.Rows(i).Item("LTCG20WithIndexTax").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 19).Value = dt.Rows(i).Item("LTCG125WithoutIndex").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 20).Value = dt.Rows(i).Item("LTCG125WithoutIndexTax").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 21).Value = dt.Rows(i).Item("LTCGApplicable").ToString

                dblTotalSalePrice = dblTotalSalePrice + Val(sprCGWorkSheet_Sheet1.Cells(i, 5).Value)
                dblTotalFMV = dblTotalFMV + Val(sprCGWorkSheet_Sheet1.Cells(i, 7).Value)
                dblTotalPurchasPrice = dblTotalPurchasPrice + Val(sprCGWorkSheet_Sheet1.Cells(i, 8).Value)
                dblTotalCOA = dblTotalCOA + Val(sprCGWorkSheet_Sheet1.Cells(i, 10).Value)

                dblTotalLTCG = dblTotalLTCG + Val(sprCGWorkSheet_Sheet1.Cells(i, 15).Value)
                dblTotalSTCG = dblTotalSTCG + Val(sprCGWorkSheet_Sheet1.Cells(i, 16).Value)


                TotalLTCG20WithIndex = TotalLTCG20WithIndex + Val(sprCGWorkSheet_Sheet1.Cells(i, 17).Value)
                TotalLTCG20WithIndexTax = TotalLTCG20WithIndexTax + Val(sprCGWorkSheet_Sheet1.Cells(i, 18).Value)
                TotalLTCG125WithoutIndex = TotalLTCG125WithoutIndex + Val(sprCGWorkSheet_Sheet1.Cells(i, 19).Value)
                TotalLTCG125WithoutIndexTax = TotalLTCG125WithoutIndexTax + Val(sprCGWorkSheet_Sheet1.Cells(i, 20).Value)
                LTCGApplicable = LTCGApplicable + Val(sprCGWorkSheet_Sheet1.Cells(i, 21).Value)

                ' Same rule as in LoadSharesDetails: this sum feeds the 10(38) line used for years
                ' before 2019-20.
                If Val(dt.Rows(i).Item("TotalLTCG").ToString) = 0 And Val(dt.Rows(i).Item("TotalSTCG").ToString) = 0 Then

                    dblCapitalGainPurshasePrice = dblCapitalGainPurshasePrice + Val(dt.Rows(i).Item("CapitalGainShares").ToString)
                End If
                intDRHeight = sprCGWorkSheet_Sheet1.Rows(i).GetPreferredHeight

                sprCGWorkSheet_Sheet1.Rows(i).Height = intDRHeight
                Application.DoEvents()
                lblMsg.Text = "Data Loading .." & (i + 1).ToString


            Next
            lblMsg.Text = "Total Records-" & dt.Rows.Count.ToString
            ' With 3 records the totals row is row 3 and rows 4 to 10 take all seven summary
            ' lines, using the 11 rows exactly.
            sprCGWorkSheet_Sheet1.RowCount = i + 8

            sprCGWorkSheet_Sheet1.Cells(i, 0).Text = "Total : "

            sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dblTotalSalePrice
            sprCGWorkSheet_Sheet1.Cells(i, 7).Value = dblTotalFMV
            sprCGWorkSheet_Sheet1.Cells(i, 8).Value = dblTotalPurchasPrice
            sprCGWorkSheet_Sheet1.Cells(i, 10).Value = dblTotalCOA
            sprCGWorkSheet_Sheet1.Cells(i, 15).Value = dblTotalLTCG
            sprCGWorkSheet_Sheet1.Cells(i, 16).Value = dblTotalSTCG
            sprCGWorkSheet_Sheet1.Cells(i, 17).Value = TotalLTCG20WithIndex
            sprCGWorkSheet_Sheet1.Cells(i, 18).Value = TotalLTCG20WithIndexTax

            sprCGWorkSheet_Sheet1.Cells(i, 19).Value = TotalLTCG125WithoutIndex
            sprCGWorkSheet_Sheet1.Cells(i, 20).Value = TotalLTCG125WithoutIndexTax
            sprCGWorkSheet_Sheet1.Cells(i, 21).Value = LTCGApplicable

            sprCGWorkSheet_Sheet1.Cells(i, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 3).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 4).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 5).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 7).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 10).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 8).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 15).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 16).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 17).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 18).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 19).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 20).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 21).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)

            dt = New DataTable
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' order by Installmentno"

            dt = GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                ' The last installment row is left out here too. Six separate sums feed the six
                ' labelled lines: STCG10 goes on the 15% line, STCG on the regular-rate line and
                ' STCG20 on the 20% line.
                For intRow As Int16 = 0 To dt.Rows.Count - 2
                    dblCapitalGainSTCG15 = dblCapitalGainSTCG15 + Val(dt.Rows(intRow).Item("STCG10").ToString)
                    dblCapitalGainSTCG = dblCapitalGainSTCG + Val(dt.Rows(intRow).Item("STCG").ToString)
                    dblCapitalGainLTCG = dblCapitalGainLTCG + Val(dt.Rows(intRow).Item("LTCG10").ToString)
                    dblCapitalGainLTCG20 = dblCapitalGainLTCG20 + Val(dt.Rows(intRow).Item("LTCG20").ToString)
                    dblCapitalGainLTCG125 = dblCapitalGainLTCG125 + Val(dt.Rows(intRow).Item("LTCG125").ToString)
                    dblCapitalGainSTCG20 = dblCapitalGainSTCG20 + Val(dt.Rows(intRow).Item("STCG20").ToString)
                Next
            End If
            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Text = "STCG Taxable @ 15% Rs. " & dblCapitalGainSTCG15.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Text = "STCG Taxable @ Regular Rate Rs. " & dblCapitalGainSTCG.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Text = "LTCG Taxable @ 10% Rs. " & dblCapitalGainLTCG.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Text = "LTCG Taxable @ 20% Rs. " & dblCapitalGainLTCG20.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Text = "LTCG including 112A Taxable @ 12.5% Rs. " & dblCapitalGainLTCG125.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 6, 0).Text = "STCG Taxable @ 20% Rs. " & dblCapitalGainSTCG20.ToString
            If strAY >= "2019-20" Then
                StrSql = "Select sum(LTCG112A) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
                Dim dblLTCGShares As Double = Connect.GetSqlvalue(StrSql, Nothing)
                ' The 112A line sits at i + 7 here, two rows lower than in LoadSharesDetails,
                ' because six summary lines come before it.
                sprCGWorkSheet_Sheet1.AddSpanCell(i + 7, 0, 1, 10)

                If strAY >= "2025-26" Then
                    sprCGWorkSheet_Sheet1.Cells(i + 7, 0).Text = "LTCG u/s 112A (exempt upto 1.25 lakhs)Taxable @12.5% Rs. " & dblLTCGShares.ToString
                Else
                    ' This uses the same exemption calculation as LoadSharesDetails, subtracting
                    ' the value in row 2, column 1 of frmTaxDetail's sprLTCG sheet.
                    sprCGWorkSheet_Sheet1.Cells(i + 7, 0).Text = "LTCG u/s 112A (exempt upto 1 lakhs) included in above LTCG Taxable @10 Rs. " & dblLTCGShares.ToString & " allowable exemption u/s 112A Rs. " & (dblLTCGShares - Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Value)).ToString
                End If
            Else
                sprCGWorkSheet_Sheet1.Cells(i + 7, 0).Text = "LTCG Exempt u/s 10(38) Rs." & dblCapitalGainPurshasePrice.ToString
            End If

            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)

            sprCGWorkSheet_Sheet1.Cells(i + 6, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 7, 0).Font = New System.Drawing.Font("MS Sans Serif", 9, FontStyle.Bold)

        End If
    End Sub

End Class
