' Shows an assessee's capital gain records for the current assessment year in a Spread grid, adds
' a bold totals row and five tax summary lines under it, and lets the user print the sheet or
' export it to Word. Loading runs once, from the form's Load event: LoadDetails reads the
' CapitalGain and CGInstallmentBreakup tables and, from 2019-20 on, a CGOther sum and a cell on
' frmTaxDetail's LTCG sheet. The Word export reads the grid itself, not the database, for its
' first two tables, so it picks up any edits or added rows; it then queries CGBuyer for a third
' table. Assessee number, year, name and status come from shared variables.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Public Class frmCapitalGainWorkSheet
    Private Sub frmCapitalGainWorkSheet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.StartPosition = FormStartPosition.CenterScreen
        ' The caption joins the shared year, name, status and senior citizen label, so these must
        ' be set before the form is shown.
        Me.Text = "TaxPro IT - Capital Gain Worksheet - A.Y. " + strAY + " - " + strAssesseeName + " (" + strAssesseeStatus + " ) " + labSeniorCitizen
        TextBackColor(pnlCG)
        MouseLeaveEvent(btnOk)
        MouseLeaveEvent(btnPreiew)
        TextBackColor(pnlCG1)
        SetSpreadAlternatingRowColor(sprCGWorkSheet_Sheet1)
        ' LoadDetails runs after the alternating row colour is applied, so rows it adds later are
        ' not part of that first colour pass.
        LoadDetails()
    End Sub
    ''' <summary>
    ''' Fills one grid row per CapitalGain record, then a totals row and five summary rows. For 3
    ''' records the data uses rows 0 to 2, totals go in row 3 and the summaries in rows 4 to 8.
    ''' Nothing is written when there are no records.
    ''' </summary>
    Private Sub LoadDetails()
        Dim dblSale As Double = 0, dblFMV As Double = 0
        Dim dblCOA As Double = 0, dblPurchase As Double = 0
        Dim dblLTCG As Double = 0, dblSTCG As Double = 0
        Dim dblDebtLTCG As Double = 0, dblDebtLTCG20 As Double = 0
        Dim dblSTCG10 As Double = 0, dblSTCGRegular As Double = 0
        Dim dblCgAmountShares As Double = 0
        Dim dttable As New DataTable
        Dim I As Integer
        Dim rowht As Integer
        Dim SaleSharePrice As Double = 0, SaleSharePriceTo As Double = 0

        rowht = 0
        ' Selects every column for this assessee and year; the columns are read back by name
        ' below.
        StrSql = "Select * From CapitalGain where AssesseeNo=" + intAssesseeNo.ToString + " And AY='" + strAY.ToString + "'"
        dttable = GetTable(StrSql)
        If dttable.Rows.Count > 0 Then
            For I = 0 To dttable.Rows.Count - 1
                ' Keeps at least one spare row below the row being filled. With RowCount 10,
                ' writing row 9 raises it to 11.
                If I >= sprCGWorkSheet_Sheet1.RowCount - 1 Then
                    sprCGWorkSheet_Sheet1.RowCount += 1

                End If
                sprCGWorkSheet_Sheet1.Cells(I, 0).Text = Trim(dttable.Rows(I).Item("AssetType").ToString + "-" + dttable.Rows(I).Item("AssetDesc").ToString())
                sprCGWorkSheet_Sheet1.Cells(I, 1).Text = dttable.Rows(I).Item("ISINCode").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 2).Value = dttable.Rows(I).Item("NoofShare").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 3).Value = dttable.Rows(I).Item("SalePricePerShare").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 4).Value = dttable.Rows(I).Item("SalePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 5).Text = dttable.Rows(I).Item("SaleDate").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 6).Text = dttable.Rows(I).Item("FMV").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 7).Value = dttable.Rows(I).Item("PurchasePrice").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 8).Text = dttable.Rows(I).Item("PurchaseDate").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 9).Text = dttable.Rows(I).Item("COA").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 10).Value = dttable.Rows(I).Item("TransferExpences").ToString
                ' The indexed cost column is filled only when IndexCast is non-zero. It shows a
                ' rounded formula string; for IndexCast 150000.4, PurchasePrice 100000 and
                ' IndexCastRate 1.5 it reads "150000=100000*1.5".
                If Val(dttable.Rows(I).Item("IndexCast").ToString) <> 0 Then
                    sprCGWorkSheet_Sheet1.Cells(I, 11).Value = Math.Round(Val(dttable.Rows(I).Item("IndexCast").ToString)).ToString + "=" + Math.Round(Val(dttable.Rows(I).Item("PurchasePrice").ToString)).ToString + "*" + dttable.Rows(I).Item("IndexCastRate").ToString
                End If
                sprCGWorkSheet_Sheet1.Cells(I, 12).Value = dttable.Rows(I).Item("TotalImprovement").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 13).Value = dttable.Rows(I).Item("TotalInvestment").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 14).Value = dttable.Rows(I).Item("TotalLTCG").ToString
                sprCGWorkSheet_Sheet1.Cells(I, 15).Value = dttable.Rows(I).Item("TotalSTCG").ToString
                ' These two are overwritten on each row, not summed, so the totals row shows the
                ' last record's values in columns 2 and 3.
                SaleSharePrice = Val(sprCGWorkSheet_Sheet1.Cells(I, 2).Value)
                SaleSharePriceTo = Val(sprCGWorkSheet_Sheet1.Cells(I, 3).Value)
                ' Totals come from the cell values just written, which hold the record fields as
                ' strings; Val turns blank or non-numeric text into 0.
                dblSale += Val(sprCGWorkSheet_Sheet1.Cells(I, 4).Value)
                dblFMV += Val(sprCGWorkSheet_Sheet1.Cells(I, 6).Value)
                dblPurchase += Val(sprCGWorkSheet_Sheet1.Cells(I, 7).Value)
                dblCOA += Val(sprCGWorkSheet_Sheet1.Cells(I, 9).Value)
                dblLTCG += Val(sprCGWorkSheet_Sheet1.Cells(I, 14).Value)
                dblSTCG += Val(sprCGWorkSheet_Sheet1.Cells(I, 15).Value)
                ' CapitalGainShares is added only for records whose LTCG and STCG totals are both
                ' zero; this sum feeds the 10(38) exemption line used before 2019-20.
                If Val(dttable.Rows(I).Item("TotalLTCG").ToString) = 0 And Val(dttable.Rows(I).Item("TotalSTCG").ToString) = 0 Then
                    dblCgAmountShares += Val(dttable.Rows(I).Item("CapitalGainShares").ToString)
                End If
                ' Sets each row to its preferred height so the long asset description text fits.
                rowht = CInt(sprCGWorkSheet_Sheet1.Rows(I).GetPreferredHeight)
                sprCGWorkSheet_Sheet1.Rows(I).Height = rowht
            Next
            sprCGWorkSheet_Sheet1.RowCount = I + 6
            sprCGWorkSheet_Sheet1.Cells(I, 0).Text = "Total : "
            sprCGWorkSheet_Sheet1.Cells(I, 2).Value = SaleSharePrice
            sprCGWorkSheet_Sheet1.Cells(I, 3).Value = SaleSharePriceTo
            sprCGWorkSheet_Sheet1.Cells(I, 4).Value = dblSale
            sprCGWorkSheet_Sheet1.Cells(I, 6).Value = dblFMV
            sprCGWorkSheet_Sheet1.Cells(I, 7).Value = dblPurchase
            sprCGWorkSheet_Sheet1.Cells(I, 9).Value = dblCOA
            sprCGWorkSheet_Sheet1.Cells(I, 14).Value = dblLTCG
            sprCGWorkSheet_Sheet1.Cells(I, 15).Value = dblSTCG
            sprCGWorkSheet_Sheet1.Cells(I, 0).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 2).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 3).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 4).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 6).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 9).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 7).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 14).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I, 15).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            dttable = New DataTable
            ' Installments are read in Installmentno order; the sums below depend on that order
            ' because the last row is left out.
            StrSql = "Select * From CGInstallmentBreakup Where  AssesseeNo = '" + intAssesseeNo.ToString + "' and AY = '" + strAY + "' order by Installmentno"
            dttable = GetTable(StrSql)
            If dttable.Rows.Count > 0 Then
                ' The loop stops at Count - 2, so every installment row except the last is added
                ' into the four rate buckets. With 4 installment rows, rows 0 to 2 are summed.
                For J As Int16 = 0 To dttable.Rows.Count - 2
                    dblSTCG10 += Val(dttable.Rows(J).Item("STCG10").ToString)
                    dblSTCGRegular += Val(dttable.Rows(J).Item("STCG").ToString)
                    dblDebtLTCG += Val(dttable.Rows(J).Item("LTCG10").ToString)
                    dblDebtLTCG20 += Val(dttable.Rows(J).Item("LTCG20").ToString)
                Next
            End If
            sprCGWorkSheet_Sheet1.Cells(I + 1, 0).Text = "STCG Taxable @ 15% Rs. " + dblSTCG10.ToString
            sprCGWorkSheet_Sheet1.Cells(I + 2, 0).Text = "STCG Taxable @ Regular Rate Rs. " + dblSTCGRegular.ToString
            sprCGWorkSheet_Sheet1.Cells(I + 3, 0).Text = "LTCG Taxable @ 10% Rs. " + dblDebtLTCG.ToString
            sprCGWorkSheet_Sheet1.Cells(I + 4, 0).Text = "LTCG Taxable @ 20% Rs. " + dblDebtLTCG20.ToString
            ' The years are compared as text, which orders correctly for year strings of the same
            ' form, for example "2020-21" against "2019-20".
            If ((strAY >= "2019-20")) Then
                StrSql = "Select sum(LTCG112A) as CGIncome From CGOther Where  AssesseeNo = '" + intAssesseeNo.ToString + "' and AY = '" + strAY + "'"
                ' Sums LTCG112A across the assessee's CGOther rows for this year.
                Dim CGIncome As Double = CDbl(GetSqlvalue(StrSql, Nothing))
                ' Row I+5 spans ten columns so the long 112A sentence is not cut off at column 0.
                sprCGWorkSheet_Sheet1.AddSpanCell(I + 5, 0, 1, 10)
                ' The exemption is CGIncome minus the value in row 2, column 1 of frmTaxDetail's
                ' LTCG sheet. With CGIncome 150000 and that cell at 50000 it shows 100000, so that
                ' sheet must already be filled.
                sprCGWorkSheet_Sheet1.Cells(I + 5, 0).Text = "LTCG u/s 112A (exempt upto 1 lakhs) included in above LTCG Taxable @10 Rs. " + CGIncome.ToString + " allowable exemption u/s 112A Rs. " + (CGIncome - Val(frmTaxDetail.sprLTCG_Sheet1.Cells(2, 1).Value)).ToString
            Else
                ' Before 2019-20 the last summary line shows the CapitalGainShares sum gathered
                ' above.
                sprCGWorkSheet_Sheet1.Cells(I + 5, 0).Text = "LTCG Exempt u/s 10(38) Rs." + dblCgAmountShares.ToString
            End If
            sprCGWorkSheet_Sheet1.Cells(I + 1, 0).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I + 2, 0).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I + 3, 0).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I + 4, 0).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
            sprCGWorkSheet_Sheet1.Cells(I + 5, 0).Font = New Font("MS Sans Serif", 9, FontStyle.Bold)
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub btnOk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' When the user moves past the last cell, one row is added and the alternating colours are
    ''' applied again so the new row matches.
    ''' </summary>
    Private Sub sprCGWorkSheet_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGWorkSheet.Advance
        If e.AdvanceNext = True Then
            sprCGWorkSheet_Sheet1.RowCount = sprCGWorkSheet_Sheet1.RowCount + 1
            SetSpreadAlternatingRowColor(sprCGWorkSheet_Sheet1)
        End If
    End Sub

    Private Sub btnPreiew_Click(sender As Object, e As EventArgs) Handles btnPreiew.Click
        Dim headerData As String
        ' In the Spread print header, /n breaks the line and /c centres the title text that
        ' follows.
        headerData = "AY: " + strAY.ToString + "/nName: " + strAssesseeName.ToString + "  /n     /n/c Capital Gain Worksheet"

        sprCGWorkSheet_Sheet1.PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape
        sprCGWorkSheet_Sheet1.PrintInfo.Margin.Left = 50
        sprCGWorkSheet_Sheet1.PrintInfo.Margin.Top = 20
        sprCGWorkSheet_Sheet1.PrintInfo.Header = headerData
        sprCGWorkSheet_Sheet1.PrintInfo.Footer = "TaxPro IT"
        sprCGWorkSheet_Sheet1.PrintInfo.Preview = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowPrintDialog = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowShadows = False
        sprCGWorkSheet_Sheet1.PrintInfo.ShowGrid = True
        sprCGWorkSheet_Sheet1.PrintInfo.ShowColor = False
        sprCGWorkSheet_Sheet1.PrintInfo.JobName = "TaxPro IT"
        ' With Preview and ShowPrintDialog on, the active sheet opens in a preview with a print
        ' dialog instead of going straight to the printer.
        sprCGWorkSheet.PrintSheet(sprCGWorkSheet.ActiveSheetIndex)
    End Sub

    Private Sub sprCGWorkSheet_MouseDown(sender As Object, e As MouseEventArgs) Handles sprCGWorkSheet.MouseDown
        ' Stores this grid in the shared activeSpread variable when it is clicked.
        activeSpread = sprCGWorkSheet
    End Sub

    Private Sub btnPreiew_MouseHover(sender As Object, e As EventArgs) Handles btnPreiew.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreiew_MouseLeave(sender As Object, e As EventArgs) Handles btnPreiew.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Hides the column of the active cell in the grid only. The Word export reads cells by
        ' index, so the hidden column still appears in the document.
        sprCGWorkSheet_Sheet1.Columns.Item(sprCGWorkSheet_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        ' With On Error Resume Next a failing statement is skipped and the rest still run, so the
        ' cursor is always reset at the end.
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim filePath As Object = Application.StartupPath + "\Report\CGWord"
        ' The Word template is loaded from Report\CGWord under the startup folder and read as Docx
        ' even though the path has no extension.
        Dim wordDocument As Syncfusion.DocIO.DLS.WordDocument = New Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\Report\CGWord", Syncfusion.DocIO.FormatType.Docx)
        Dim doc As Syncfusion.DocIO.DLS.WordDocument = wordDocument
        Dim navigator As Syncfusion.DocIO.DLS.BookmarksNavigator = New Syncfusion.DocIO.DLS.BookmarksNavigator(doc)
        Dim HeaderCharacter As Syncfusion.DocIO.DLS.WCharacterFormat = New Syncfusion.DocIO.DLS.WCharacterFormat(doc)
        Dim CellCharacter As Syncfusion.DocIO.DLS.WCharacterFormat = New Syncfusion.DocIO.DLS.WCharacterFormat(doc)
        HeaderCharacter.Bold = True
        HeaderCharacter.FontSize = 9
        HeaderCharacter.FontName = "Times New Roman"
        CellCharacter.Bold = False
        CellCharacter.FontSize = 9
        CellCharacter.FontName = "Times New Roman"
        Dim i As Integer
        ' The template must contain the AY and AssesseName bookmarks; the text is inserted at each
        ' one in bold 9pt Times New Roman.
        navigator.MoveToBookmark("AY")
        navigator.InsertText("AY - " + strAY).ApplyCharacterFormat(HeaderCharacter)
        Dim j As Integer = 0
        Dim line As Integer
        Dim noteRow As Integer = 0
        navigator.MoveToBookmark("AssesseName")
        navigator.InsertText("Assesse Name - " + strAssesseeName).ApplyCharacterFormat(HeaderCharacter)
        ' Walks grid rows up to the last non-empty one. Rows through the "Total : " row go into
        ' template table 0; the line flag then switches, and each later summary row goes into
        ' table 1.
        For i = 0 To sprCGWorkSheet_Sheet1.NonEmptyRowCount - 1
            ' Row 0 of table 0 is the header, so grid row i is written to table row i+1.
            j = i + 1
            Dim table1 As Syncfusion.DocIO.DLS.IWTable
            Dim table As Syncfusion.DocIO.DLS.IWTextRange

            If line = 0 Then
                table1 = doc.Sections(0).Tables(0) 'First Table Index =0


                ' Each pass adds a row, copying format, while more grid rows remain, so the next
                ' pass has a row to fill.
                If i < sprCGWorkSheet_Sheet1.NonEmptyRowCount - 1 Then
                    table1.AddRow(True, True)

                End If
                table1(j, 0).AddParagraph.AppendText((i + 1).ToString).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 1).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 0).Text + "-" + sprCGWorkSheet_Sheet1.Cells(i, 1).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 2).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 2).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 3).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 3).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 4).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 4).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 5).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 5).Text).ApplyCharacterFormat(HeaderCharacter)


                table1(j, 6).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 6).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 7).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 7).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 8).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 8).Text).ApplyCharacterFormat(HeaderCharacter)

                table1(j, 9).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 9).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 10).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 10).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 11).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 11).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 12).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 12).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 13).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 13).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 14).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 14).Text).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 15).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 15).Text).ApplyCharacterFormat(HeaderCharacter)


                table.ApplyCharacterFormat(HeaderCharacter)
                table.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right
                ' The totals row is found by its "Total : " text, which LoadDetails writes in
                ' column 0.
                If sprCGWorkSheet_Sheet1.Cells(i, 0).Text.StartsWith("Total : ") Then
                    line = 1
                End If
            Else
                If line = 1 Then
                    Dim Table2 As Syncfusion.DocIO.DLS.IWTable
                    Table2 = doc.Sections(0).Tables(1) 'Second Table Index =1
                    ' The first summary line uses table 1's existing row 0, and each later one
                    ' adds a row first. Five summary lines fill rows 0 to 4.
                    If noteRow > 0 Then
                        Table2.AddRow(True, True)
                    End If
                    Table2(noteRow, 0).AddParagraph.AppendText(sprCGWorkSheet_Sheet1.Cells(i, 0).Text).ApplyCharacterFormat(HeaderCharacter)
                    noteRow += 1
                    table.ApplyCharacterFormat(HeaderCharacter)
                    table.OwnerParagraph.ParagraphFormat.HorizontalAlignment = Syncfusion.DocIO.DLS.HorizontalAlignment.Right

                End If
            End If
        Next

        ' Buyers are read in AssetNo order and listed with a running serial number in column 0.
        strSql = "select * From CGBuyer where AssesseeNo='" + intAssesseeNo.ToString + "' and AY='" + strAY + "' order by AssetNo"
        Dim dt As DataTable = GetTable(strSql)
        'table 3 buyer 
        For K As Integer = 0 To dt.Rows.Count - 1
            Dim table1 As Syncfusion.DocIO.DLS.IWTable
            j = K + 1


            table1 = doc.Sections(0).Tables(2) 'Third Table Index =2

            ' The same pattern as table 0: row 0 is the header, buyer K goes to row K+1, and a row
            ' is added while more buyers remain.
            If K < dt.Rows.Count - 1 Then
                table1.AddRow(True, True)
            End If
                table1(j, 0).AddParagraph.AppendText((K + 1).ToString).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 1).AddParagraph.AppendText(dt.Rows(K)("AssetNo").ToString).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 2).AddParagraph.AppendText(dt.Rows(K)("BuyName").ToString).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 3).AddParagraph.AppendText(dt.Rows(K)("BuyPAN").ToString).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 4).AddParagraph.AppendText(dt.Rows(K)("BuyAadhar").ToString).ApplyCharacterFormat(HeaderCharacter)
                ' Share percentage and amount pass through Val, so blank values appear as 0.
                table1(j, 5).AddParagraph.AppendText(CStr(Val(dt.Rows(K)("BuyPer").ToString))).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 6).AddParagraph.AppendText(CStr(Val(dt.Rows(K)("BuyAmount").ToString))).ApplyCharacterFormat(HeaderCharacter)
                table1(j, 7).AddParagraph.AppendText(dt.Rows(K)("BuyAddress").ToString + " " + dt.Rows(K)("BuyPin").ToString + " " + dt.Rows(K)("Buystate").ToString).ApplyCharacterFormat(HeaderCharacter)
        Next

        ' The file name uses the first four characters of the year; for "2020-21" it becomes
        ' "CGWord- AY 2020.docx" in the ITRWord folder. Process.Start then opens it with the
        ' default program for .docx.
        doc.Save(Application.StartupPath + "\ITRWord\CGWord- AY " + Strings.Left(strAY, 4).ToString + ".docx")
        Process.Start(Application.StartupPath + "\ITRWord\CGWord- AY " + Strings.Left(strAY, 4).ToString + ".docx")
        Cursor = Cursors.Default
    End Sub
End Class
