' Exports the balance sheet grid to a Word document built from a template, and on a second menu
' path converts that document to PDF; it also deletes a depreciation chart row and recomputes
' depreciation totals. Both export handlers fill the template's bookmarks with the assessee name,
' financial year and titles. They then pick one of three grids by intPANStatusType and copy its
' non-empty rows into the template's first table. Output files are named after the PAN in the
' first row of dtAssessee. ConvertPDF reopens the .docx that mnuPDF_Click has just saved, so that
' save must come first.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.DocIO

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    Private Sub ExportToWordOnlyDataRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToWordOnlyDataRowToolStripMenuItem.Click
        Me.Cursor = Cursors.WaitCursor

        Dim document As New WordDocument(Application.StartupPath & "\Report\BalanceSheetPDFNew", FormatType.Docx)
        Dim WordDoc As WordDocument = document
        Dim bookmark1 As New BookmarksNavigator(WordDoc)

        Dim format As WCharacterFormat = New WCharacterFormat(WordDoc)
        Dim table As IWTable
        ' The output name is built from the assessee's PAN, and any earlier file at that path is
        ' deleted so the save below writes a fresh copy.
        Dim strPath As Object = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & ".docx"
        If System.IO.File.Exists(strPath) = True Then
            System.IO.File.Delete(strPath)
        End If


        ' Each InsertText writes at the bookmark most recently moved to, so every MoveToBookmark
        ' must come before its insert.
        bookmark1.MoveToBookmark("Name")
        bookmark1.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString()).ApplyCharacterFormat(format)

        bookmark1.MoveToBookmark("FY")
        bookmark1.InsertText(strFY).ApplyCharacterFormat(format)

        bookmark1.MoveToBookmark("Title")
        bookmark1.InsertText("BALANCE SHEET").ApplyCharacterFormat(format)


        bookmark1.MoveToBookmark("SchBalanceSheet")
        bookmark1.InsertText("Balance Sheet").ApplyCharacterFormat(format)

        Dim i, k As Long
        ' The value 0 selects sprBalSheetInd, 1 selects sprBSComp, and any other value falls
        ' through to sprBSFirm; all three branches fill the table the same way.
        If intPANStatusType = 0 Then

            k = 0
            table = WordDoc.Sections(0).Tables(0)
            ' An empty grid skips the loop entirely and saves the template table unchanged.
            For i = 0 To sprBalSheetInd_Sheet1.NonEmptyRowCount - 1
                ' Table row 0 is left for the header, so grid row i is written to table row k = i
                ' + 1.
                k = i + 1
                ' The code relies on the template table already holding one data row, so the first
                ' grid row reuses it and only later rows add one. For example, three grid rows
                ' fill table rows 1 to 3 with two AddRow calls.
                If i > 0 Then table.AddRow(True, True)
                ' Column 0 gets the serial number i + 1, column 1 joins grid columns 1 to 4 with
                ' single spaces, and column 2 takes grid column 6.
                table(k, 0).AddParagraph.AppendText(i + 1).ApplyCharacterFormat(format)
                table(k, 1).AddParagraph.AppendText(sprBalSheetInd_Sheet1.Cells(i, 1).Text & " " & sprBalSheetInd_Sheet1.Cells(i, 2).Text & " " & sprBalSheetInd_Sheet1.Cells(i, 3).Text & " " & sprBalSheetInd_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(format)
                table(k, 2).AddParagraph.AppendText(sprBalSheetInd_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(format)
            Next i
        ElseIf intPANStatusType = 1 Then

            k = 0
            table = WordDoc.Sections(0).Tables(0)
            For i = 0 To sprBSComp_Sheet1.NonEmptyRowCount - 1
                k = i + 1
                If i > 0 Then table.AddRow(True, True)
                table(k, 0).AddParagraph.AppendText(i + 1).ApplyCharacterFormat(format)
                table(k, 1).AddParagraph.AppendText(sprBSComp_Sheet1.Cells(i, 1).Text & " " & sprBSComp_Sheet1.Cells(i, 2).Text & " " & sprBSComp_Sheet1.Cells(i, 3).Text & " " & sprBSComp_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(format)
                table(k, 2).AddParagraph.AppendText(sprBSComp_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(format)
            Next i
        Else
            k = 0
            table = WordDoc.Sections(0).Tables(0)
            For i = 0 To sprBSFirm_Sheet1.NonEmptyRowCount - 1
                k = i + 1
                If i > 0 Then table.AddRow(True, True)
                table(k, 0).AddParagraph.AppendText(i + 1).ApplyCharacterFormat(format)
                table(k, 1).AddParagraph.AppendText(sprBSFirm_Sheet1.Cells(i, 1).Text & " " & sprBSFirm_Sheet1.Cells(i, 2).Text & " " & sprBSFirm_Sheet1.Cells(i, 3).Text & " " & sprBSFirm_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(format)
                table(k, 2).AddParagraph.AppendText(sprBSFirm_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(format)
            Next i

        End If
        WordDoc.Save(strPath)

        ' The saved .docx is opened by the shell with whatever application is associated with that
        ' extension.
        System.Diagnostics.Process.Start(strPath)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPDF.Click
        Me.Cursor = Cursors.WaitCursor
        ' The earlier .docx is removed before the template is loaded, so ConvertPDF later reads
        ' only the file saved by this run.
        Dim strPath = Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & ".docx"
        If System.IO.File.Exists(strPath) = True Then
            System.IO.File.Delete(strPath)
        End If
        Dim document As New WordDocument(Application.StartupPath & "\Report\BalanceSheetPDFNew", FormatType.Docx)
        Dim WordDoc As WordDocument = document
        Dim bookmark1 As New BookmarksNavigator(WordDoc)

        Dim format1 As WCharacterFormat = New WCharacterFormat(WordDoc)
        Dim format2 As WCharacterFormat = New WCharacterFormat(WordDoc)
        format1.Bold = True
        format1.FontSize = 9
        format1.FontName = "Times New Roman"
        format2.Bold = False
        format2.FontSize = 9
        format2.FontName = "Times New Roman"
        Dim table As IWTable

        bookmark1.MoveToBookmark("Name")
        bookmark1.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString())

        bookmark1.MoveToBookmark("FY")
        bookmark1.InsertText(strFY)

        bookmark1.MoveToBookmark("Title")
        bookmark1.InsertText("BALANCE SHEET")


        bookmark1.MoveToBookmark("SchBalanceSheet")
        bookmark1.InsertText("Balance Sheet")

        Dim i, k As Long
        If intPANStatusType = 0 Then

            k = 0
            table = WordDoc.Sections(0).Tables(0)
            For i = 0 To sprBalSheetInd_Sheet1.NonEmptyRowCount - 1
                k = i + 1
                If i > 0 Then table.AddRow(True, True)
                table(k, 0).AddParagraph.AppendText(i + 1)
                table(k, 1).AddParagraph.AppendText(sprBalSheetInd_Sheet1.Cells(i, 1).Text & " " & sprBalSheetInd_Sheet1.Cells(i, 2).Text & " " & sprBalSheetInd_Sheet1.Cells(i, 3).Text & " " & sprBalSheetInd_Sheet1.Cells(i, 4).Text)
                table(k, 2).AddParagraph.AppendText(sprBalSheetInd_Sheet1.Cells(i, 6).Text)
            Next i

        ElseIf intPANStatusType = 1 Then

            k = 0
            table = WordDoc.Sections(0).Tables(0)
            For i = 0 To sprBSComp_Sheet1.NonEmptyRowCount - 1
                k = i + 1
                If i > 0 Then table.AddRow(True, True)
                table(k, 0).AddParagraph.AppendText(i + 1)
                table(k, 1).AddParagraph.AppendText(sprBSComp_Sheet1.Cells(i, 1).Text & " " & sprBSComp_Sheet1.Cells(i, 2).Text & " " & sprBSComp_Sheet1.Cells(i, 3).Text & " " & sprBSComp_Sheet1.Cells(i, 4).Text)
                table(k, 2).AddParagraph.AppendText(sprBSComp_Sheet1.Cells(i, 6).Text)
            Next i

        Else


            k = 0
            table = WordDoc.Sections(0).Tables(0)
            For i = 0 To sprBSFirm_Sheet1.NonEmptyRowCount - 1
                k = i + 1
                If i > 0 Then table.AddRow(True, True)
                table(k, 0).AddParagraph.AppendText(i + 1)
                table(k, 1).AddParagraph.AppendText(sprBSFirm_Sheet1.Cells(i, 1).Text & " " & sprBSFirm_Sheet1.Cells(i, 2).Text & " " & sprBSFirm_Sheet1.Cells(i, 3).Text & " " & sprBSFirm_Sheet1.Cells(i, 4).Text)
                table(k, 2).AddParagraph.AppendText(sprBSFirm_Sheet1.Cells(i, 6).Text)
            Next i


        End If
        WordDoc.Save(strPath)

        ' The folder is passed with a trailing backslash because ConvertPDF appends the PAN and
        ' extension directly. This rebuilds the same path that was saved just above.
        ConvertPDF(Application.StartupPath & "\ITRWord\")
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' strFName must be a folder path ending in a separator. The Word file is read from that
    ''' folder, and the PDF is written beside it under the same PAN name.
    ''' </summary>
    Private Sub ConvertPDF(ByVal strFName As String)
        Dim document As New WordDocument(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".docx", FormatType.Docx)

        'Initialize DocToPDFConverter
        Dim converter As New DocToPDFConverter()

        'Creating PDF document
        Dim pdfDocument As Syncfusion.Pdf.PdfDocument = converter.ConvertToPDF(document)

        'Saving PDF Document.
        pdfDocument.Save(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".pdf")

        'Closing PDF Document
        pdfDocument.Close(True)

        'Closing Word Document
        document.Close()

        ' The new PDF is opened by the shell's associated viewer after both documents are closed.
        System.Diagnostics.Process.Start(New ProcessStartInfo(strFName & dtAssessee.Rows(0).Item("PAN").ToString & ".pdf"))
    End Sub
    Private Sub DeleteSelectedRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedRowToolStripMenuItem.Click

        Dim intSr As Int16
        ' The serial number is read before DeleteRows runs, so it reflects the selection made
        ' before the deletion. The +1 turns the zero-based row index into a one-based serial.
        intSr = sprDepChart_Sheet1.ActiveRowIndex + 1
        DeleteRows(activeSpread)
        ' The same serial number is passed for both the addition and deduction records, keeping
        ' the two in step with the removed chart row.
        DeleteAndSetNewSrNo("FinDepreciationAddition", intSr)
        DeleteAndSetNewSrNo("FinDepreciationDeduction", intSr)
    End Sub


    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRefreshCal.Click

        Dim i As Integer = 0
        ' Only row 0 is examined, and DepreciationCalculationRefresh receives that same index.
        If Not IsNothing(sprDepChart_Sheet1.Cells(i, 0).Text <> "" And blnFormload = False) Then
            DepreciationCalculationRefresh(i)
            ' Every total box is reset to zero before summing, so repeated clicks do not add onto
            ' earlier totals.
            txtSalesConsideration.Text = 0
            txtFullRate1.Text = 0
            txtHalfRate1.Text = 0
            txtTotalValue.Text = 0
            txtFullRate2.Text = 0
            txtHalfRate2.Text = 0
            txtTotalDepriciation.Text = 0
            txtClosingBal.Text = 0
            txtSTCG.Text = 0

            For k As Integer = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
                ' Val reads only the leading numeric characters, so an empty or non-numeric cell
                ' adds 0. A value such as "1,000" adds 1.
                txtSalesConsideration.Text = Val(txtSalesConsideration.Text) + Val(sprDepChart_Sheet1.Cells(k, 8).Value)
                txtFullRate1.Text = Val(txtFullRate1.Text) + Val(sprDepChart_Sheet1.Cells(k, 9).Value)
                txtHalfRate1.Text = Val(txtHalfRate1.Text) + Val(sprDepChart_Sheet1.Cells(k, 10).Value)
                txtTotalValue.Text = Val(txtTotalValue.Text) + Val(sprDepChart_Sheet1.Cells(k, 11).Text)
                txtFullRate2.Text = Val(txtFullRate2.Text) + Val(sprDepChart_Sheet1.Cells(k, 13).Text)
                txtHalfRate2.Text = Val(txtHalfRate2.Text) + Val(sprDepChart_Sheet1.Cells(k, 14).Text)
                ' Column 26 is used when it is positive; otherwise column 21 is used. For example,
                ' a row with 500 in column 26 and 800 in column 21 adds 500, while a zero in
                ' column 26 adds 800.
                If Val(sprDepChart_Sheet1.Cells(k, 26).Value) > 0 Then
                    txtTotalDepriciation.Text = Val(txtTotalDepriciation.Text) + Val(sprDepChart_Sheet1.Cells(k, 26).Value)
                Else
                    txtTotalDepriciation.Text = Val(txtTotalDepriciation.Text) + Val(sprDepChart_Sheet1.Cells(k, 21).Text)
                End If
                txtClosingBal.Text = Val(txtClosingBal.Text) + Val(sprDepChart_Sheet1.Cells(k, 23).Text)
                txtSTCG.Text = Val(txtSTCG.Text) + Val(sprDepChart_Sheet1.Cells(k, 24).Text)
            Next k
            ' Rounding happens only after all rows are summed, so fractions add up at full
            ' precision first. AwayFromZero turns 12.5 into 13 and -12.5 into -13.
            txtSalesConsideration.Text = Math.Round(Val(txtSalesConsideration.Text), 0, MidpointRounding.AwayFromZero)
            txtFullRate1.Text = Math.Round(Val(txtFullRate1.Text), 0, MidpointRounding.AwayFromZero)
            txtHalfRate1.Text = Math.Round(Val(txtHalfRate1.Text), 0, MidpointRounding.AwayFromZero)
            txtTotalValue.Text = Math.Round(Val(txtTotalValue.Text), 0, MidpointRounding.AwayFromZero)
            txtFullRate2.Text = Math.Round(Val(txtFullRate2.Text), 0, MidpointRounding.AwayFromZero)
            txtHalfRate2.Text = Math.Round(Val(txtHalfRate2.Text), 0, MidpointRounding.AwayFromZero)
            txtTotalDepriciation.Text = Math.Round(Val(txtTotalDepriciation.Text), 0, MidpointRounding.AwayFromZero)
            txtClosingBal.Text = Math.Round(Val(txtClosingBal.Text), 0, MidpointRounding.AwayFromZero)
            txtSTCG.Text = Math.Round(Val(txtSTCG.Text), 0, MidpointRounding.AwayFromZero)

        End If
        ' The message is shown whether or not the totals block above ran.
        ShowMessage("Calculation Done Successfull.")
    End Sub

End Class
