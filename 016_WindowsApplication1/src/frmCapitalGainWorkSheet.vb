' Builds and shows a capital gain worksheet for the current assessee and assessment year, and
' exports it to print or to a Word document. On load, LoadDetails reads the CapitalGain rows into
' the grid, one row per asset. It then adds a bold total row and five summary lines, built from
' installment, 112A and exemption figures. The print preview handler and the Word export both read
' back whatever the grid holds at that moment, so edits made in the grid flow into both outputs.
' The Word export fills a template that has bookmarks and three tables, then adds buyer rows
' fetched from CGBuyer.
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS

Public Class frmCapitalGainWorkSheet
    ''' <summary>
    ''' Styling and alternating row colours are applied before LoadDetails fills the grid. The
    ''' row-height and font settings that LoadDetails makes per row are therefore set after the
    ''' general styling.
    ''' </summary>
    Private Sub frmCapitalGainWorkSheet_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.CenterScreen
        ' The title is built from shared values (strAY, strAssesseeName, strAssesseeStatus,
        ' labSeniorCitizen), so these must be set before the form opens.
        Me.Text = "TaxPro IT - Capital Gain Worksheet" & " - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        Call TextBackColor(pnlCG)
        Call MouseLeaveEvent(btnOk)
        Call MouseLeaveEvent(btnPreiew)
        Call TextBackColor(pnlCG1)
        Call SetSpreadAlternatingRowColor(sprCGWorkSheet_Sheet1)
        LoadDetails()
    End Sub

    ''' <summary>
    ''' Writes one grid row per CapitalGain record and sums the numeric columns into a total row. It
    ''' then writes five summary lines below that row. Nothing is written when no records exist, so
    ''' an empty result leaves the grid untouched.
    ''' </summary>
    Private Sub LoadDetails()
        Dim dblsaleamt As Double = 0
        Dim dblAcuisitionCost As Double = 0
        Dim dblLTCG As Double = 0
        Dim dblQ4LTCG10 As Double = 0
        Dim dblCOA As Double = 0
        Dim dblSTCG As Double = 0
        Dim dblQ4STCG As Double = 0
        Dim dblQ4LTCG As Double = 0
        Dim dblQ4STCG10 As Double = 0
        Dim dblFMVSum As Double = 0
        Dim dblCGIncomeExempt As Double = 0
        Dim RowHeight As Integer = 0
        Dim dtCG As New DataTable
        Dim i As Integer

        ' Filters by assessee number and AY. AY is compared as text and the assessee number as a
        ' number.
        BriteRexMain.StrSql = "Select * From CapitalGain where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & BriteRexMain.strAY.ToString & "'"
        dtCG = GetTable(BriteRexMain.StrSql)
        If dtCG.Rows.Count > 0 Then
            For i = 0 To dtCG.Rows.Count - 1
                ' The grid grows by one row whenever the row about to be filled is the last one,
                ' so a spare row always follows the filled rows.
                If i >= sprCGWorkSheet_Sheet1.RowCount - 1 Then
                    sprCGWorkSheet_Sheet1.RowCount += 1
                End If
                sprCGWorkSheet_Sheet1.Cells(i, 0).Text = Trim(dtCG.Rows(i)("AssetType").ToString & "-" & dtCG.Rows(i)("AssetDesc").ToString)
                sprCGWorkSheet_Sheet1.Cells(i, 1).Text = dtCG.Rows(i)("ISINCode").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 2).Value = dtCG.Rows(i)("SalePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 3).Text = dtCG.Rows(i)("SaleDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 4).Text = dtCG.Rows(i)("FMV").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dtCG.Rows(i)("PurchasePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 6).Text = dtCG.Rows(i)("PurchaseDate").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 7).Text = dtCG.Rows(i)("COA").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 8).Value = dtCG.Rows(i)("TransferExpences").ToString
                ' The indexed cost cell is left blank when IndexCast is zero or non-numeric,
                ' because Val returns 0 for text that does not start with a number.
                If Val(dtCG.Rows(i)("IndexCast").ToString) <> 0 Then
                    ' Shows the indexed cost as a formula string. For example, IndexCast 150000.4,
                    ' PurchasePrice 100000 and IndexCastRate 1.5 give "150000=100000*1.5".
                    sprCGWorkSheet_Sheet1.Cells(i, 9).Value = Math.Round(Val(dtCG.Rows(i)("IndexCast").ToString)).ToString & "=" & Math.Round(Val(dtCG.Rows(i)("PurchasePrice").ToString)).ToString & "*" & dtCG.Rows(i)("IndexCastRate").ToString
                End If
                sprCGWorkSheet_Sheet1.Cells(i, 10).Value = dtCG.Rows(i)("TotalImprovement").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 11).Value = dtCG.Rows(i)("TotalInvestment").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 12).Value = dtCG.Rows(i)("TotalLTCG").ToString
                sprCGWorkSheet_Sheet1.Cells(i, 13).Value = dtCG.Rows(i)("TotalSTCG").ToString
                ' Totals are summed from the grid cells, not from the DataTable, using Val. A
                ' blank or non-numeric cell therefore adds 0.
                dblsaleamt += Val(sprCGWorkSheet_Sheet1.Cells(i, 2).Value)
                dblFMVSum += Val(sprCGWorkSheet_Sheet1.Cells(i, 4).Value)
                dblAcuisitionCost += Val(sprCGWorkSheet_Sheet1.Cells(i, 5).Value)
                dblCOA += Val(sprCGWorkSheet_Sheet1.Cells(i, 7).Value)
                dblLTCG += Val(sprCGWorkSheet_Sheet1.Cells(i, 12).Value)
                dblSTCG += Val(sprCGWorkSheet_Sheet1.Cells(i, 13).Value)
                ' A record whose LTCG and STCG are both zero counts as exempt. Its
                ' CapitalGainShares amount feeds the 10(38) line used for years before 2019-20.
                If Val(dtCG.Rows(i)("TotalLTCG").ToString) = 0 And Val(dtCG.Rows(i)("TotalSTCG").ToString) = 0 Then
                    dblCGIncomeExempt = dblCGIncomeExempt + Val(dtCG.Rows(i)("CapitalGainShares").ToString)
                End If
                ' Each row is resized to fit its content, so long asset descriptions wrap instead
                ' of being cut off.
                RowHeight = sprCGWorkSheet_Sheet1.Rows(i).GetPreferredHeight
                sprCGWorkSheet_Sheet1.Rows(i).Height = RowHeight
            Next
            ' After the loop, i equals the record count. The total row goes at index i and the
            ' summary lines at i+1 to i+5, so i + 6 rows fit exactly. With 3 records, rows 0-2
            ' hold data, row 3 holds the total, rows 4-8 hold summaries, and RowCount becomes 9.
            ' Any extra rows beyond that are dropped.
            sprCGWorkSheet_Sheet1.RowCount = i + 6
            sprCGWorkSheet_Sheet1.Cells(i, 0).Text = "Total : "
            sprCGWorkSheet_Sheet1.Cells(i, 2).Value = dblsaleamt
            sprCGWorkSheet_Sheet1.Cells(i, 4).Value = dblFMVSum
            sprCGWorkSheet_Sheet1.Cells(i, 5).Value = dblAcuisitionCost
            sprCGWorkSheet_Sheet1.Cells(i, 7).Value = dblCOA
            sprCGWorkSheet_Sheet1.Cells(i, 12).Value = dblLTCG
            sprCGWorkSheet_Sheet1.Cells(i, 13).Value = dblSTCG
            sprCGWorkSheet_Sheet1.Cells(i, 0).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 2).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 4).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 7).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 5).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 12).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i, 13).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            dtCG = New DataTable
            ' Installment rows are sorted by Installmentno. The loop below depends on that order
            ' when it leaves out the final row.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "' order by Installmentno"
            dtCG = GetTable(StrSql)
            If dtCG.Rows.Count > 0 Then
                ' The upper bound is Count - 2, so every installment row except the last one, in
                ' Installmentno order, is summed.
                For iCtr As Short = 0 To dtCG.Rows.Count - 2
                    dblQ4LTCG10 += Val(dtCG.Rows(iCtr)("STCG10").ToString)
                    dblQ4STCG += Val(dtCG.Rows(iCtr)("STCG").ToString)
                    dblQ4LTCG += Val(dtCG.Rows(iCtr)("LTCG10").ToString)
                    dblQ4STCG10 += Val(dtCG.Rows(iCtr)("LTCG20").ToString)
                Next
            End If
            ' Label sources: the STCG10 column sum goes on the 15% line, STCG on the regular-rate
            ' line, LTCG10 on the 10% line and LTCG20 on the 20% line. The variable names do not
            ' match these columns.
            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Text = "STCG Taxable @ 15% Rs. " & dblQ4LTCG10.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Text = "STCG Taxable @ Regular Rate Rs. " & dblQ4STCG.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Text = "LTCG Taxable @ 10% Rs. " & dblQ4LTCG.ToString
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Text = "LTCG Taxable @ 20% Rs. " & dblQ4STCG10.ToString
            ' AY is compared as a string. This orders correctly as long as every value has the
            ' same "YYYY-YY" shape, for example "2020-21" >= "2019-20".
            If strAY >= "2019-20" Then
                StrSql = "Select sum(LTCG112A) as CGIncome From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
                ' GetSqlvalue returns the sum of LTCG112A from CGOther for this assessee and year.
                Dim LTCG112A As Double = GetSqlvalue(StrSql, Nothing)
                ' This line spans ten columns so that the long 112A sentence is not clipped to the
                ' first column's width.
                sprCGWorkSheet_Sheet1.AddSpanCell(i + 5, 0, 1, 10)
                ' The allowable exemption is LTCG112A minus the value in cell (2,1) of
                ' frmTaxDetail's LTCG grid. The result therefore depends on that form's current
                ' contents.
                sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Text = "LTCG u/s 112A (exempt upto 1 lakhs) included in above LTCG Taxable @10 Rs. " & LTCG112A.ToString & " allowable exemption u/s 112A Rs. " & (LTCG112A - Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Value)).ToString
            Else
                ' This is the path for years before 2019-20. It reports the sum collected from
                ' records that have zero LTCG and zero STCG.
                sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Text = "LTCG Exempt u/s 10(38) Rs." & dblCGIncomeExempt.ToString
            End If
            sprCGWorkSheet_Sheet1.Cells(i + 1, 0).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 2, 0).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 3, 0).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 4, 0).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(i + 5, 0).Font = New System.Drawing.Font("MS Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        End If
    End Sub
    ''' <summary>
    ''' Closing the form only discards the grid. Nothing is written back to the database.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
    Private Sub btnOk_MouseHover(sender As Object, e As EventArgs) Handles btnOk.MouseHover
        ' Hover and leave styling is delegated to the shared MouseHoverEvent and MouseLeaveEvent
        ' helpers.
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnOk_MouseLeave(sender As Object, e As EventArgs) Handles btnOk.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub


    ''' <summary>
    ''' When the user moves forward past the end of the sheet, one row is added and the alternating
    ''' colours are reapplied so the new row matches the others.
    ''' </summary>
    Private Sub sprCGWorkSheet_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGWorkSheet.Advance
        If e.AdvanceNext = True Then
            sprCGWorkSheet_Sheet1.RowCount += 1
            Call SetSpreadAlternatingRowColor(sprCGWorkSheet_Sheet1)
        End If
    End Sub

    Private Sub btnPreiew_Click(sender As Object, e As EventArgs) Handles btnPreiew.Click
        Dim strheader1 As String = ""
        ' In FarPoint headers, /n starts a new line and /c centres the text that follows. This
        ' header puts AY and name on separate lines, then a blank line, then a centred title.
        strheader1 = "AY: " & strAY.ToString & "/nName: " & strAssesseeName.ToString & "  /n" & "     " + "/n" & "/c Capital Gain Worksheet"
        ' Landscape orientation gives room for the fourteen worksheet columns.
        sprCGWorkSheet_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        sprCGWorkSheet_Sheet1.PrintInfo.Margin.Left = (50)
        sprCGWorkSheet_Sheet1.PrintInfo.Margin.Top = (20)
        ' header
        sprCGWorkSheet_Sheet1.PrintInfo.Header = strheader1
        sprCGWorkSheet_Sheet1.PrintInfo.Footer = "TaxPro IT"
        ' With Preview and ShowPrintDialog both on, the user sees the preview and printer choice
        ' before anything prints.
        sprCGWorkSheet_Sheet1.PrintInfo.Preview = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowPrintDialog = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowShadows = False
        sprCGWorkSheet_Sheet1.PrintInfo.ShowGrid = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowColor = False
        sprCGWorkSheet_Sheet1.PrintInfo.JobName = "TaxPro IT"
        ' Only the active sheet is printed, using the PrintInfo settings above.
        sprCGWorkSheet.PrintSheet(sprCGWorkSheet.ActiveSheetIndex)

    End Sub

    Private Sub sprCGWorkSheet_MouseDown(sender As Object, e As MouseEventArgs) Handles sprCGWorkSheet.MouseDown
        ' Records this grid in the shared activeSpread variable when it is clicked.
        activeSpread = sprCGWorkSheet
    End Sub
    Private Sub btnPreiew_MouseHover(sender As Object, e As EventArgs) Handles btnPreiew.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnPreiew_MouseLeave(sender As Object, e As EventArgs) Handles btnPreiew.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' Hides the column of the active cell for this session only. Nothing is saved.
        sprCGWorkSheet_Sheet1.Columns(sprCGWorkSheet_Sheet1.ActiveColumnIndex).Visible = False
    End Sub
    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        ' With On Error Resume Next, any failing statement is skipped and the export continues. A
        ' missing bookmark or table cell can therefore leave parts of the document empty without
        ' raising an error.
        On Error Resume Next
        Dim oPath As Object
        Dim Row1 As Integer
        Dim intRow As Integer
        Cursor = Cursors.WaitCursor
        oPath = Application.StartupPath & "\Report\CGWord"
        ' Opens the CGWord template, which has no file extension, from the Report folder under the
        ' startup path, read as Docx.
        Dim document As New WordDocument(Application.StartupPath & "\Report\CGWord", Syncfusion.DocIO.FormatType.Docx)
        Dim BM As BookmarksNavigator = New BookmarksNavigator(document)
        Dim Format As WCharacterFormat = New WCharacterFormat(document)
        Dim FormatNotBold As WCharacterFormat = New WCharacterFormat(document)
        Format.Bold = True
        Format.FontSize = 09
        Format.FontName = "Times New Roman"
        FormatNotBold.Bold = False
        FormatNotBold.FontSize = 09
        FormatNotBold.FontName = "Times New Roman"
        ' The template must contain the AY and AssesseName bookmarks. The text is inserted at each
        ' bookmark in bold 9-point Times New Roman.
        BM.MoveToBookmark("AY")
        BM.InsertText("AY - " & strAY).ApplyCharacterFormat(Format)
        BM.MoveToBookmark("AssesseName")
        BM.InsertText("Assesse Name - " & strAssesseeName).ApplyCharacterFormat(Format)
        Dim iRow As Integer
        Dim Ext As Boolean = False
        Dim lastPara As IWTextRange
        ' Walks the non-empty grid rows. Rows up to and including the "Total : " row go to the
        ' first table, and every later row goes to the second table.
        For Row1 = 0 To sprCGWorkSheet_Sheet1.NonEmptyRowCount - 1
            iRow = Row1 + 1
            If Ext = False Then
                Dim Table2 As IWTable
                Table2 = document.Sections(0).Tables(0)
                ' Data is written to table row Row1 + 1, which keeps row 0 of the template table
                ' untouched. A new row is appended unless this is the last non-empty grid row.
                If Row1 < sprCGWorkSheet_Sheet1.NonEmptyRowCount - 1 Then
                    Table2.AddRow(True, True)
                End If
                ' The first column holds a running serial number starting at 1.
                Table2.Item(iRow, 0).AddParagraph().AppendText(Row1 + 1).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 1).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 0).Text & "-" & sprCGWorkSheet_Sheet1.Cells(Row1, 1).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 2).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 2).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 3).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 3).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 4).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 4).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 5).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 5).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 6).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 6).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 7).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 7).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 8).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 8).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 9).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 9).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 10).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 10).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 11).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 11).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 12).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 12).Text).ApplyCharacterFormat(Format)
                Table2.Item(iRow, 13).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 13).Text).ApplyCharacterFormat(Format)
                lastPara.ApplyCharacterFormat(Format)
                CType(lastPara, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right
                ' Ext is set only after the total row has been written to the first table, so the
                ' total row stays in that table and the summary lines that follow go to the
                ' second.
                If sprCGWorkSheet_Sheet1.Cells(Row1, 0).Text.StartsWith("Total : ") = True Then
                    Ext = True
                End If
            Else
                If Ext = True Then
                    Dim Table6 As IWTable
                    ' The first summary line reuses the template's existing row 0. Each later line
                    ' appends a row before writing, so intRow always points at the row just added.
                    Table6 = document.Sections(0).Tables(1)
                    If intRow > 0 Then Table6.AddRow(True, True)
                    Table6.Item(intRow, 0).AddParagraph().AppendText(sprCGWorkSheet_Sheet1.Cells(Row1, 0).Text).ApplyCharacterFormat(Format)
                    intRow = intRow + 1
                    lastPara.ApplyCharacterFormat(Format)
                    CType(lastPara, IParagraphItem).OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right
                End If
            End If
        Next
        ' Buyer details come straight from CGBuyer, sorted by AssetNo, and do not depend on the
        ' grid contents.
        StrSql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by AssetNo"
        Dim dt As DataTable = GetTable(StrSql)
        For Row1 = 0 To dt.Rows.Count - 1
            iRow = Row1 + 1
            Dim Table3 As IWTable
            Table3 = document.Sections(0).Tables(2)
            ' This uses the same row layout as the first table: data starts at row 1, and a row is
            ' appended for every record except the last.
            If Row1 < dt.Rows.Count - 1 Then
                Table3.AddRow(True, True)
            End If
            Table3.Item(iRow, 0).AddParagraph().AppendText(Row1 + 1).ApplyCharacterFormat(Format)
            Table3.Item(iRow, 1).AddParagraph().AppendText(dt.Rows(Row1)("AssetNo").ToString).ApplyCharacterFormat(Format)
            Table3.Item(iRow, 2).AddParagraph().AppendText(dt.Rows(Row1)("BuyName").ToString).ApplyCharacterFormat(Format)
            Table3.Item(iRow, 3).AddParagraph().AppendText(dt.Rows(Row1)("BuyPAN").ToString).ApplyCharacterFormat(Format)
            Table3.Item(iRow, 4).AddParagraph().AppendText(dt.Rows(Row1)("BuyAadhar").ToString).ApplyCharacterFormat(Format)
            ' The percentage and amount pass through Val, so blank or non-numeric values are
            ' written as 0.
            Table3.Item(iRow, 5).AddParagraph().AppendText(Val(dt.Rows(Row1)("BuyPer").ToString)).ApplyCharacterFormat(Format)
            Table3.Item(iRow, 6).AddParagraph().AppendText(Val(dt.Rows(Row1)("BuyAmount").ToString)).ApplyCharacterFormat(Format)
            Table3.Item(iRow, 7).AddParagraph().AppendText(dt.Rows(Row1)("BuyAddress").ToString & " " & dt.Rows(Row1)("BuyPin").ToString & " " & dt.Rows(Row1)("Buystate").ToString).ApplyCharacterFormat(Format)
        Next
        ' The file name uses the first four characters of AY. For example, "2020-21" is saved as
        ' "CGWord- AY 2020.docx" in the ITRWord folder, which replaces any earlier export for the
        ' same year.
        document.Save(Application.StartupPath & "\ITRWord\CGWord- AY " & Microsoft.VisualBasic.Left(strAY, 4).ToString & ".docx")
        ' The saved path is passed to Process.Start, so the application associated with .docx
        ' files opens it.
        System.Diagnostics.Process.Start(Application.StartupPath & "\ITRWord\CGWord- AY " & Microsoft.VisualBasic.Left(strAY, 4).ToString & ".docx")
    End Sub
End Class
