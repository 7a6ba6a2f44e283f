' Lets the user edit an updated income-tax return (ITR-U) for the current assessee and assessment
' year, save it to three database tables, and produce a filled Word document from a template.
' PicSave_Click copies the form's text boxes, combos, check boxes and three spreadsheet grids into
' the tables ITRU, ITRUDep and ITRUTaxDetails, each time deleting the rows keyed by intAssesseeNo
' and strAY first. PicPreview_Click opens the ITRU-22 template, has WordGeneralInfo fill its
' bookmarks and three of its tables from the same controls, then saves and opens the result.
' Keyboard shortcuts route to these handlers, and the remaining methods handle owner-drawn tabs,
' tooltips and spreadsheet row insertion.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports org.brightworks.xls
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports System.Diagnostics
Imports FarPoint.Win.Spread.Model

Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F3 saves, F4 runs the income statement handler and F5 builds the Word preview; the key event
    ''' args are passed on as the handlers' EventArgs, and other keys fall through with no action.
    ''' </summary>
    Private Sub frmITR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then

        ElseIf e.KeyCode = Keys.F3 Then
            'Save
            Call PicSave_Click(sender, e)
        ElseIf e.KeyCode = Keys.F4 Then
            Call btnStatementOfIncome_Click(sender, e)                  'Pnl and BS
        ElseIf e.KeyCode = Keys.F5 Then
            Call PicPreview_Click(sender, e)                       'Print
        End If
    End Sub

    ''' <summary>
    ''' Draws the tooltip with the standard background, border and text in that order, so the text
    ''' is painted over the background rather than hidden by it.
    ''' </summary>
    Private Sub ToolTip1_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
        ' The ToolTip is custom drawn.
        e.DrawBackground()
        e.DrawBorder()
        e.DrawText()

    End Sub

    ''' <summary>
    ''' Inserts into whichever spreadsheet BriteRexMain currently tracks as active, not a grid
    ''' chosen by this form.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        InsertRows((BriteRexMain.activeSpread))


    End Sub

    ''' <summary>
    ''' The control must be an FpSpread. Its active sheet also becomes BriteRexMain.sprSpreadSheet,
    ''' which other code sees afterwards.
    ''' </summary>
    Function InsertRows(ByVal crActiveControl As System.Windows.Forms.Control)
        Dim sCells As FarPoint.Win.Spread.CellRange
        Dim sCellArrayText As String()
        Dim sCellArray As FarPoint.Win.Spread.CellRange
        Dim sCellRange As FarPoint.Win.Spread.Model.CellRange
        Dim activeSpread As FarPoint.Win.Spread.FpSpread
        ' The implicit conversion throws at run time if the control is not an FpSpread, and that
        ' error propagates to the caller.
        activeSpread = crActiveControl
        BriteRexMain.sprSpreadSheet = activeSpread.ActiveSheet

        ' The range begins one row below the active cell, so a single row is added beneath the
        ' current row; for example with row 4 active, AddRows(5, 1) inserts at index 5 and moves
        ' the old row 5 down. Only Row and RowCount are used, so the column and the 1x1 size have
        ' no effect.
        sCellRange = New FarPoint.Win.Spread.Model.CellRange(BriteRexMain.sprSpreadSheet.ActiveRowIndex + 1, BriteRexMain.sprSpreadSheet.ActiveColumnIndex, 1, 1)
        BriteRexMain.sprSpreadSheet.AddRows(sCellRange.Row, sCellRange.RowCount)

    End Function

    ''' <summary>
    ''' Custom paints each tab header: the selected tab in bold navy, left-aligned and vertically
    ''' centred in its bounds, and the others in the form's font, 6 pixels in from the left edge.
    ''' </summary>
    Private Sub ITRTab_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ITRTab.DrawItem
        Dim tc As TabControl = DirectCast(sender, TabControl)
        Dim g As Graphics = e.Graphics
        Dim tp As TabPage = tc.TabPages(e.Index)

        Dim br As Brush
        If tc.SelectedIndex = e.Index Then
            br = Brushes.Gray
        Else
            br = Brushes.Black
        End If

        Dim sz As SizeF = g.MeasureString(tp.Text, tc.Font)
        Dim x As Integer = e.Bounds.Left + 6
        ' Centres the text vertically by halving the spare height; with top 2, height 20 and text
        ' height 14 this gives 2 + 3 = 5. The Double result is rounded to Integer, so a half value
        ' such as 3.5 rounds to the even 4.
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - sz.Height) / 2

        Dim flags As New StringFormat()
        flags.Alignment = StringAlignment.Near
        flags.LineAlignment = StringAlignment.Center

        ' A bold copy of the tab control's font, used only for the selected tab.
        Dim selFont As New Font(ITRTab.Font, FontStyle.Bold)

        If tc.SelectedIndex = e.Index Then
            ' The selected tab draws inside the whole of e.Bounds with Near/Center alignment, so
            ' the x and y offsets computed above apply only to unselected tabs.
            e.Graphics.DrawString(ITRTab.TabPages(e.Index).Text, selFont, Brushes.Navy, e.Bounds, New StringFormat(flags))
        Else
            g.DrawString(tp.Text, Me.Font, br, x, y)
        End If

    End Sub


    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click
        ' The confirmation label is set before any database work begins.
        lblFillFrom.Text = "Data Saved"
        lblFillFrom.Visible = True
        Dim rsITRGI As DataTable
        Dim rowITRGI As DataRow
        Dim rs As DataTable
        Dim row As DataRow
        ' Doubles any apostrophe in the assessment year so it cannot end the quoted SQL literal;
        ' for example A'1 becomes A''1. The stored AY column takes the raw strAY because it goes
        ' through the DataTable, not through SQL text.
        Dim strAYSql As String = Replace(strAY, "'", "''")

        ' Delete-then-insert: the existing record for this assessee and year is removed, so saving
        ' twice replaces the data instead of duplicating it. The Select that follows matches no
        ' rows, and the table it returns serves for its columns when building the new row.
        StrSql = "Delete from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        RunSql(StrSql)
        StrSql = "Select * from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        rs = GetTable(StrSql)
        row = rs.NewRow()
        row("AssesseeNo") = intAssesseeNo.ToString
        row("AY") = strAY
        row("Pan") = txtPAN.Text
        row("AssName") = txtAssesseeName.Text
        row("PreFiledRet") = cboITRUAssyr.Text
        row("AdhaarNo") = txtAadharNo.Text
        row("AadharId") = txtAadharId.Text
        row("Wfield") = cboITRUField139.Text
        row("Revretu") = cboITRUITRType.Text
        row("Ackno") = txtITRUAck.Text
        row("OriginalDate") = mskITRUDate.Text
        row("secthprov") = cboITRUfill139.Text
        row("Itr") = cboITRUpdatingInc.Text
        row("Taxcre") = cboITRUTaxcredit.Text
        row("Updretu") = cboITRUTaxReturn.Text
        ' Val reads only the leading numeric part of the text, so empty or non-numeric input
        ' stores 0, "12abc" stores 12 and "1,200" stores 1 because Val stops at the comma.
        row("Incsal") = Val(txtITRUSal.Text)
        row("Inchp") = Val(txtITRUHP.Text)
        row("IncBp") = Val(txtITRUBP.Text)
        row("Inccg") = Val(txtITRUCG.Text)
        row("Incothe") = Val(txtITRUOS.Text)
        row("TotaddInc") = Val(txtITRUTotHead.Text)
        row("Totinc") = Val(txtITRUtotInconLastValidRet.Text)
        row("TotBTI") = Val(txtITRUTotIncPartBTI.Text)
        row("Amtpay") = Val(txtITRUAmtPayable.Text)
        row("Amtref") = Val(txtITRUAmtRefundable.Text)
        row("Amtvalidret") = Val(txtITRUAmtPayableonLastValidRet.Text)
        row("Refuclaime") = Val(txtITRURefundClaimed.Text)
        row("Totrefissue") = Val(txtITRURefundIssue.Text)
        row("Retofinc") = Val(txtITRU234F.Text)
        row("Regasstax") = Val(txtITRURegularSA.Text)
        row("Refuissue") = Val(txtITRUAggTaxLiaRefundIssue.Text)
        row("Refunotissue") = Val(txtITRUAggTaxLiaRefundNotIssue.Text)
        row("Addinc") = Val(txtITRUAddiTaxLia.Text)
        row("Netmt") = Val(txtITRUNetAmtPayable.Text)
        row("Taxpaid") = Val(txtITRUTax140B.Text)
        row("Taxdue") = Val(txtITRUTaxDue.Text)
        row("Relief89") = Val(txtITRURelifamt.Text)

        ' The check boxes are stored as the strings "True" and "False", and these eight columns
        ' follow the same pattern.
        If ChkRet.Checked = True Then
            row("Retpreviously") = "True"
        Else
            row("Retpreviously") = "False"
        End If
        If ChkIncnotRep.Checked = True Then
            row("IncnotRep") = "True"
        Else
            row("IncnotRep") = "False"
        End If
        If ChkHeadInc.Checked = True Then
            row("wrongHeadInc") = "True"
        Else
            row("wrongHeadInc") = "False"
        End If
        If ChkReducarfwd.Checked = True Then
            row("Reducarfwd") = "True"
        Else
            row("Reducarfwd") = "False"
        End If

        If ChkReduDepr.Checked = True Then
            row("ReduunabsDepr") = "True"
        Else
            row("ReduunabsDepr") = "False"
        End If
        If ChkRedTaxcredit.Checked = True Then
            row("RedTaxcredit") = "True"
        Else
            row("RedTaxcredit") = "False"
        End If
        If ChkRateofTax.Checked = True Then
            row("wrongRateTax") = "True"
        Else
            row("wrongRateTax") = "False"
        End If
        If ChkOtherRate.Checked = True Then
            row("OtherRate") = "True"
        Else
            row("OtherRate") = "False"
        End If



        ' The single assembled row is added to the empty table and written back using the same
        ' Select text.
        rs.Rows.Add(row)
        UpdateDataSet(StrSql, rs)

        ' Same delete-then-insert cycle for the per-year rows held in the sprITRUReturn grid.
        StrSql = "Delete from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        RunSql(StrSql)
        StrSql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        rs = New DataTable
        rs = GetTable(StrSql)
        Dim X As Integer
        ' Walks the grid's non-empty row count from the top, mapping columns 0, 1 and 2 to
        ' DepYear, RevRet and UpdRet as text. With no rows the table stays empty, and
        ' UpdateDataSet is still called.
        For X = 0 To sprITRUReturn_Sheet1.NonEmptyRowCount - 1
            row = rs.NewRow()
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = strAY
            row("DepYear") = sprITRUReturn_Sheet1.Cells(X, 0).Text
            row("RevRet") = sprITRUReturn_Sheet1.Cells(X, 1).Text
            row("UpdRet") = sprITRUReturn_Sheet1.Cells(X, 2).Text
            rs.Rows.Add(row)
        Next
        UpdateDataSet(StrSql, rs)

        StrSql = "Delete from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        RunSql(StrSql)
        ' Both tax-payment grids go into this one table and are told apart only by PaymentType,
        ' "140B(1)" or "140B(2)", so they share a single delete and a single update.
        StrSql = "Select * from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAYSql & "'"
        rs = New DataTable
        rs = GetTable(StrSql)

        ' Grid columns 0 to 3 map to BSR code, payment date, challan number and amount; the amount
        ' passes through Val on the cell's Value, and the other fields are stored as displayed
        ' text.
        For X = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            row = rs.NewRow()
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = strAY
            row("PaymentType") = "140B(1)"
            row("Bsrcode") = sprITRUTxPayment_Sheet1.Cells(X, 0).Text
            row("Paymdate") = sprITRUTxPayment_Sheet1.Cells(X, 1).Text
            row("Challanno") = sprITRUTxPayment_Sheet1.Cells(X, 2).Text
            row("Amt") = Val(sprITRUTxPayment_Sheet1.Cells(X, 3).Value)
            rs.Rows.Add(row)
        Next

        For X = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            row = rs.NewRow()
            row("AssesseeNo") = intAssesseeNo.ToString
            row("AY") = strAY
            row("PaymentType") = "140B(2)"
            row("Bsrcode") = sprITRUTxPayment2_Sheet1.Cells(X, 0).Text
            row("Paymdate") = sprITRUTxPayment2_Sheet1.Cells(X, 1).Text
            row("Challanno") = sprITRUTxPayment2_Sheet1.Cells(X, 2).Text
            row("Amt") = Val(sprITRUTxPayment2_Sheet1.Cells(X, 3).Value)
            rs.Rows.Add(row)
        Next

        ' One write covers the rows from both payment grids.
        UpdateDataSet(StrSql, rs)
    End Sub

    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        ' Any runtime error jumps to L1, which restores the cursor, logs the error under the tag
        ' "ITRU-22 - PicPreview_Click", reports it, and resumes at L0 to leave the method.
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        ' The PAN is required because it becomes part of the output file name.
        If txtPAN.Text = "" Then
            ShowErrorMessage("Enter PAN Number.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Loads the template from the Report folder under the application directory; the path has
        ' no extension and the format is given explicitly as Docx.
        Dim document As WordDocument = New WordDocument(Application.StartupPath & "\Report\ITRU-22", FormatType.Docx)

        ' One navigator and one bold, 9-point Times New Roman format are shared by every insertion
        ' in WordGeneralInfo.
        Dim MarkNavigator1 As New BookmarksNavigator(document)
        Dim characterformat As New WCharacterFormat(document)
        characterformat.Bold = True
        characterformat.FontSize = 9
        characterformat.FontName = "Times New Roman"
        Dim strOwn As String

        Call WordGeneralInfo(MarkNavigator1, characterformat, document)
        ' The output name combines the PAN and the assessment year; for example PAN P1 and AY A1
        ' give "ITRU-P1 AY A1.docx" in the ITRWord folder. The same path is rebuilt on the next
        ' line to open the file.
        document.Save(Application.StartupPath & "\ITRWord\ITRU-" & txtPAN.Text & " AY " & strAY.ToString & ".docx")
        ' Opens the saved document through the shell with whatever program is associated with
        ' .docx.
        System.Diagnostics.Process.Start(Application.StartupPath & "\ITRWord\ITRU-" & txtPAN.Text & " AY " & strAY.ToString & ".docx")
        Me.Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        Me.Cursor = Cursors.Default
        LogError("ITRU-22 - PicPreview_Click")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' strFName is a path without extension: strFName.docx is read and strFName.pdf is written
    ''' beside it, then opened. The PDF is saved before Close(True) releases it, and only then is it
    ''' launched.
    ''' </summary>
    Private Sub ConvertPDF(ByVal strFName As String)
        Dim document As WordDocument = New WordDocument(strFName & ".docx", FormatType.Docx)
        Dim pdf As DocToPDFConverter = New DocToPDFConverter()
        Dim pdfDoc As PdfDocument = pdf.ConvertToPDF(document)
        pdfDoc.Save(strFName & ".pdf")
        pdfDoc.Close(True)
        document.Close()
        Process.Start(New ProcessStartInfo(strFName & ".pdf"))
    End Sub

    ''' <summary>
    ''' Fills the template in place. Each MoveToBookmark positions the navigator, and InsertText
    ''' returns the inserted range so the shared character format can be applied to it. Yes/No
    ''' choices place a "√" at the bookmark for the chosen option, while check boxes write the words
    ''' Yes or No.
    ''' </summary>
    Private Sub WordGeneralInfo(ByRef bookmarkNavigator As BookmarksNavigator, ByRef characterformat As WCharacterFormat, ByRef document As WordDocument)
        Dim strOblgEditor As String
        If txtAssesseeName.Text <> "" Then
            strOblgEditor = txtAssesseeName.Text
        End If
        bookmarkNavigator.MoveToBookmark("AY")
        bookmarkNavigator.InsertText(strAY).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("PIPan")
        bookmarkNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("PIName")
        bookmarkNavigator.InsertText(txtAssesseeName.Text).ApplyCharacterFormat(characterformat)

        bookmarkNavigator.MoveToBookmark("Adharno")
        bookmarkNavigator.InsertText(txtAadharNo.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Adharno")
        bookmarkNavigator.InsertText(txtAadharId.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("ITRType")
        bookmarkNavigator.InsertText(cboITRUITRType.Text).ApplyCharacterFormat(characterformat)
        ' A combo holding neither "Yes" nor "No", including empty, marks neither bookmark.
        If cboITRUAssyr.Text = "Yes" Then
            bookmarkNavigator.MoveToBookmark("RetYes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)

        ElseIf cboITRUAssyr.Text = "No" Then
            bookmarkNavigator.MoveToBookmark("RetNo")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        ' Unlike the Yes/No pairs, this has an Else, so any value other than "139-1", even empty,
        ' ticks Field139_oth.
        If cboITRUField139.Text = "139-1" Then
            bookmarkNavigator.MoveToBookmark("Field139_1")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        Else
            bookmarkNavigator.MoveToBookmark("Field139_oth")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        bookmarkNavigator.MoveToBookmark("Ackno")
        bookmarkNavigator.InsertText(txtITRUAck.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Datefiling")
        bookmarkNavigator.InsertText(mskITRUDate.Text).ApplyCharacterFormat(characterformat)

        If cboITRUfill139.Text = "Yes" Then
            bookmarkNavigator.MoveToBookmark("fill139Yes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        ElseIf cboITRUfill139.Text = "No" Then
            bookmarkNavigator.MoveToBookmark("fill139No")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        ' Chosen by position in the list, not by text: index 0 ticks Upto12, index 1 ticks
        ' Betw12to24, and no selection (-1) or any later index ticks nothing.
        If cboITRUTaxReturn.SelectedIndex = 0 Then
            bookmarkNavigator.MoveToBookmark("Upto12")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        ElseIf cboITRUTaxReturn.SelectedIndex = 1 Then
            bookmarkNavigator.MoveToBookmark("Betw12to24")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        bookmarkNavigator.MoveToBookmark("ITRs1to7Yes")
        bookmarkNavigator.InsertText(cboITRUpdatingInc.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("RetPrev")
        bookmarkNavigator.InsertText(IIf(ChkRet.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("IncnotRep")
        bookmarkNavigator.InsertText(IIf(ChkIncnotRep.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("HeadInc")
        bookmarkNavigator.InsertText(IIf(ChkHeadInc.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Reducarfwd")
        bookmarkNavigator.InsertText(IIf(ChkReducarfwd.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("ReduDepr")
        bookmarkNavigator.InsertText(IIf(ChkReduDepr.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("RedTaxcredit")
        bookmarkNavigator.InsertText(IIf(ChkRedTaxcredit.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("RateofTax")
        bookmarkNavigator.InsertText(IIf(ChkRateofTax.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("OtherRate")
        bookmarkNavigator.InsertText(IIf(ChkOtherRate.Checked = True, "Yes", "No")).ApplyCharacterFormat(characterformat)

        If cboITRUTaxcredit.Text = "Yes" Then
            bookmarkNavigator.MoveToBookmark("TaxcreditYes")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        ElseIf cboITRUTaxcredit.Text = "No" Then
            bookmarkNavigator.MoveToBookmark("TaxcreditNo")
            bookmarkNavigator.InsertText("√").ApplyCharacterFormat(characterformat)
        End If

        'return filed for previous year
        Dim intRow As Integer
        Dim wRow As Integer
        Dim Wtable As WTable
        ' Copies the sprITRUReturn grid into the first section's table at zero-based index 7,
        ' starting at row 1 below the header. The template already holds one empty data row, so a
        ' row is appended for every entry except the last; for 3 entries, iterations 0 and 1 add
        ' rows and rows 1 to 3 are filled. Column 0 gets the serial number intRow + 1.
        For intRow = 0 To sprITRUReturn_Sheet1.NonEmptyRowCount - 1
            wRow = intRow + 1
            Wtable = document.Sections(0).Tables(7)
            If intRow < sprITRUReturn_Sheet1.NonEmptyRowCount - 1 Then
                ' Appends a row that copies the last row's formatting and cells, so added rows
                ' match the template row.
                Wtable.AddRow(True, True)
            End If

            ' AddParagraph appends a new paragraph, so the text follows anything already in the
            ' template cell.
            Wtable(wRow, 0).AddParagraph.AppendText((intRow + 1).ToString).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 1).AddParagraph.AppendText(sprITRUReturn_Sheet1.Cells(intRow, 0).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 2).AddParagraph.AppendText(sprITRUReturn_Sheet1.Cells(intRow, 1).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 3).AddParagraph.AppendText(sprITRUReturn_Sheet1.Cells(intRow, 2).Text).ApplyCharacterFormat(characterformat)

        Next


        bookmarkNavigator.MoveToBookmark("Incsalary")
        bookmarkNavigator.InsertText(txtITRUSal.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("IncHP")
        bookmarkNavigator.InsertText(txtITRUHP.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("IncBP")
        bookmarkNavigator.InsertText(txtITRUBP.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("IncCG")
        bookmarkNavigator.InsertText(txtITRUCG.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("IncOthsource")
        bookmarkNavigator.InsertText(txtITRUOS.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Totaladdinc")
        bookmarkNavigator.InsertText(txtITRUTotHead.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Totlastvalinc")
        bookmarkNavigator.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("TotincTI")
        bookmarkNavigator.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("AmtpayTTI")
        bookmarkNavigator.InsertText(txtITRUAmtPayable.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("AmtRefTTI")
        bookmarkNavigator.InsertText(txtITRUAmtRefundable.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("AmtLastret")
        bookmarkNavigator.InsertText(txtITRUAmtPayableonLastValidRet.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("TotRefund")
        bookmarkNavigator.InsertText(txtITRURefundClaimed.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Tot244A")
        bookmarkNavigator.InsertText(txtITRURefundIssue.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Fee234F")
        bookmarkNavigator.InsertText(txtITRU234F.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("RegTax")
        bookmarkNavigator.InsertText(txtITRURegularSA.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Reundf9i")
        bookmarkNavigator.InsertText(txtITRUAggTaxLiaRefundIssue.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("Reundf9ii")
        bookmarkNavigator.InsertText(txtITRUAggTaxLiaRefundNotIssue.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("AddInc")
        bookmarkNavigator.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("NetAmt")
        bookmarkNavigator.InsertText(txtITRUNetAmtPayable.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("TaxPaid")
        bookmarkNavigator.InsertText(txtITRUTax140B.Text).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("TaxDue")
        bookmarkNavigator.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(characterformat)

        'paid tax
        bookmarkNavigator.MoveToBookmark("ITRU140B")
        bookmarkNavigator.InsertText(txtITRU140B.Text).ApplyCharacterFormat(characterformat)
        'paid tax
        For intRow = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            ' Table 9's data rows start at index 3, after three header rows, using the same "one
            ' row already present" scheme. The amount column takes the cell's displayed Text here,
            ' whereas saving uses Val of its Value.
            wRow = intRow + 3
            Wtable = document.Sections(0).Tables(9)
            If intRow < sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1 Then
                Wtable.AddRow(True, True)
            End If

            Wtable(wRow, 0).AddParagraph.AppendText((intRow + 1).ToString).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 1).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(intRow, 0).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 2).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(intRow, 1).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 3).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(intRow, 2).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 4).AddParagraph.AppendText(sprITRUTxPayment_Sheet1.Cells(intRow, 3).Text).ApplyCharacterFormat(characterformat)
        Next
        'B2
        For intRow = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            ' The second payment grid fills table 11, whose data rows start at index 2.
            wRow = intRow + 2
            Wtable = document.Sections(0).Tables(11)
            If intRow < sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1 Then
                Wtable.AddRow(True, True)
            End If

            Wtable(wRow, 0).AddParagraph.AppendText((intRow + 1).ToString).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 1).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(intRow, 0).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 2).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(intRow, 1).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 3).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(intRow, 2).Text).ApplyCharacterFormat(characterformat)
            Wtable(wRow, 4).AddParagraph.AppendText(sprITRUTxPayment2_Sheet1.Cells(intRow, 3).Text).ApplyCharacterFormat(characterformat)
        Next


        ' The totals for the second payment grid and the relief amount come from text boxes, not
        ' from summing the grid rows.
        bookmarkNavigator.MoveToBookmark("ITRU140B2")
        bookmarkNavigator.InsertText(txtITRU140B2.Text).ApplyCharacterFormat(characterformat)
        'relief
        bookmarkNavigator.MoveToBookmark("ReliefAmt")
        bookmarkNavigator.InsertText(txtITRURelifamt.Text).ApplyCharacterFormat(characterformat)



    End Sub


    ''' <summary>
    ''' The tooltip text is attached whenever the pointer enters the picture box.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub



End Class
