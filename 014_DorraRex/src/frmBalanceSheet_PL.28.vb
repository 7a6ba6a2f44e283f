' Handles the output and row-editing commands of the balance sheet and profit and loss form. The
' Print, Excel and HTML menu items all act on activeSpread, the spreadsheet the user last chose.
' Without it they show a message and stop, so a sheet-selecting handler such as the MouseDown ones
' below must run first. Each command branches on that control's Name to pick titles, file names
' and which columns to hide. Delete Row also branches on activeSpread.Name and keeps the database
' tables in step with the grid for the depreciation charts. Changing the year combo reloads the
' second depreciation chart from FinDepComAct, or seeds it from the previous year's assets when
' the chosen year has none.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports ElvaTec

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the active sheet with a centred title block and a small footer, both built from the
    ''' first assessee row and the financial year. Every branch reads dtAssessee.Rows(0), so the
    ''' table must hold at least one row.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        If activeSpread Is Nothing Then ShowMessage("Click on sheet after that Click here.") : Exit Sub
        Dim strHead As String, strFoot As String
        If activeSpread.Name = "sprBalSheetInd" Then
            ' The header uses Spread print codes: /fz sets the font size, /c centres, /fb1 and
            ' /fb0 turn bold on and off, and /n starts a new line. The year is the first four
            ' characters of strFY plus one, so "2019-20" gives Val("2019") + 1 = 2020 and the line
            ' reads "as on 31st day of March, 2020".
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Balance Sheet" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Strings.Left(strFY, 4)) + 1).ToString & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Balance Sheet of " & dtAssessee.Rows(0)("AssesseeName").ToString & " /F.Y. " & strFY

            ' Columns 5 and 7 are hidden only while printing and are shown again right after, so
            ' the on-screen layout is the same once the print call returns.
            sprBalSheetInd_Sheet1.Columns(5).Visible = False
            sprBalSheetInd_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHead, strFoot)
            sprBalSheetInd_Sheet1.Columns(5).Visible = True
            sprBalSheetInd_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprBSComp" Then
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Balance Sheet" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Strings.Left(strFY, 4)) + 1).ToString & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Balance Sheet of " & dtAssessee.Rows(0)("AssesseeName").ToString & " /F.Y. " & strFY
            sprBSComp_Sheet1.Columns(5).Visible = False
            sprBSComp_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHead, strFoot)
            sprBSComp_Sheet1.Columns(5).Visible = True
            sprBSComp_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprBSFirm" Then
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Balance Sheet" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Strings.Left(strFY, 4)) + 1).ToString & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Balance Sheet of " & dtAssessee.Rows(0)("AssesseeName").ToString & " /F.Y. " & strFY
            sprBSFirm_Sheet1.Columns(5).Visible = False
            sprBSFirm_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHead, strFoot)
            sprBSFirm_Sheet1.Columns(5).Visible = True
            sprBSFirm_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprPLAccountInd" Then
            ' The profit and loss branches build the same header as the balance sheet ones; only
            ' the title words and the footer wording differ.
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Profit & Loss Account" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Strings.Left(strFY, 4)) + 1).ToString & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Profit & Loss Account of " & dtAssessee.Rows(0)("AssesseeName").ToString & " / F Y. " & strFY
            sprPLAccountInd_Sheet1.Columns(5).Visible = False
            sprPLAccountInd_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHead, strFoot)
            sprPLAccountInd_Sheet1.Columns(5).Visible = True
            sprPLAccountInd_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprPLComp" Then
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Profit & Loss Account" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Strings.Left(strFY, 4)) + 1).ToString & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Profit & Loss Account of " & dtAssessee.Rows(0)("AssesseeName").ToString & " / F Y. " & strFY
            sprPLComp_Sheet1.Columns(5).Visible = False
            sprPLComp_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHead, strFoot)
            sprPLComp_Sheet1.Columns(5).Visible = True
            sprPLComp_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprPLFirm" Then
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Profit & Loss Account" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Strings.Left(strFY, 4)) + 1).ToString & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Profit & Loss Account of " & dtAssessee.Rows(0)("AssesseeName").ToString & " / F Y. " & strFY
            sprPLFirm_Sheet1.Columns(5).Visible = False
            sprPLFirm_Sheet1.Columns(7).Visible = False
            PrintSpreadSheet(activeSpread, strHead, strFoot)
            sprPLFirm_Sheet1.Columns(5).Visible = True
            sprPLFirm_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprDepChart" Then
            ' The depreciation chart prints with all its columns as they are; nothing is hidden
            ' around the call.
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Depreciation Chart" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & (Val(Microsoft.VisualBasic.Strings.Left(strFY, 4)) + 1).ToString & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Depreciation " & dtAssessee.Rows(0)("AssesseeName").ToString & " / F.Y. " & strFY
            PrintSpreadSheet(activeSpread, strHead, strFoot)

        ElseIf activeSpread.Name = "sprDepChart2" Then
            ' This chart takes its year from the combo rather than strFY, and it uses the first
            ' four characters unchanged with nothing added. So "2020-21" prints "as on 31st day of
            ' March, 2020", and the footer shows the full combo text.
            strHead = "/fz""14""/c/fb1" & dtAssessee.Rows(0)("AssesseeName").ToString & "/n/fz""11""" & "/n" & "/c/fb1 Depreciation Chart" & "/fz""11""" & "/n" & "/c/fb0" & "as on 31st day of March, " & Microsoft.VisualBasic.Strings.Left(cboDep2FY.Text, 4) & "/n"
            strFoot = "/fz""8""" & "TaxPro Financial Desktop Depreciation " & dtAssessee.Rows(0)("AssesseeName").ToString & " / F.Y. " & cboDep2FY.Text
            PrintSpreadSheet(activeSpread, strHead, strFoot)
        End If
    End Sub

    ''' <summary>
    ''' Exports the active sheet to Excel under a name made from the assessee name plus a suffix for
    ''' the report type. The three account sheets use the bare name.
    ''' </summary>
    Private Sub mnuExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExcel.Click
        If activeSpread Is Nothing Then ShowMessage("Click on sheet after that Click here.") : Exit Sub
        If activeSpread.Name = "sprBalSheetInd" Then
            ' Column 5 is left out of the export and made visible again once
            ' ExportSpreadsheetToExcel returns.
            sprBalSheetInd_Sheet1.Columns(5).Visible = False
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " BalanceSheet")
            sprBalSheetInd_Sheet1.Columns(5).Visible = True
            sprBalSheetInd_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprBSComp" Then
            sprBSComp_Sheet1.Columns(5).Visible = False
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " BalanceSheet")
            sprBSComp_Sheet1.Columns(5).Visible = True
            sprBSComp_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprBSFirm" Then
            sprBSFirm_Sheet1.Columns(5).Visible = False
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " BalanceSheet")
            sprBSFirm_Sheet1.Columns(5).Visible = True
            sprBSFirm_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprPLAccountInd" Then
            sprPLAccountInd_Sheet1.Columns(5).Visible = False
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " PL")
            sprPLAccountInd_Sheet1.Columns(5).Visible = True
            sprPLAccountInd_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprPLComp" Then
            sprPLComp_Sheet1.Columns(5).Visible = False
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " PL")
            sprPLComp_Sheet1.Columns(5).Visible = True
            sprPLComp_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprPLFirm" Then
            sprPLFirm_Sheet1.Columns(5).Visible = False
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " PL")
            sprPLFirm_Sheet1.Columns(5).Visible = True
            sprPLFirm_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprDepChart" Then
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " Depreciation")

        ElseIf activeSpread.Name = "sprDepChart2" Then
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " Depreciation")
        ElseIf activeSpread.Name = "sprAccount1" Then
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString)
        ElseIf activeSpread.Name = "sprFinancialAccount" Then
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString)
        ElseIf activeSpread.Name = "sprAccount2" Then
            ExportSpreadsheetToExcel(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString)
        End If
    End Sub

    ''' <summary>
    ''' HTML export follows the print pattern. The report sheets hide columns 5 and 7 around the
    ''' call and then restore both, while the depreciation and account sheets export whole.
    ''' </summary>
    Private Sub mnuHtml_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHtml.Click
        If activeSpread Is Nothing Then ShowMessage("Click on sheet after that Click here.") : Exit Sub
        If activeSpread.Name = "sprBalSheetInd" Then
            sprBalSheetInd_Sheet1.Columns(5).Visible = False
            sprBalSheetInd_Sheet1.Columns(7).Visible = False
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " BalanceSheet")
            sprBalSheetInd_Sheet1.Columns(5).Visible = True
            sprBalSheetInd_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprBSComp" Then
            sprBSComp_Sheet1.Columns(5).Visible = False
            sprBSComp_Sheet1.Columns(7).Visible = False
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " BalanceSheet")
            sprBSComp_Sheet1.Columns(5).Visible = True
            sprBSComp_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprBSFirm" Then
            sprBSFirm_Sheet1.Columns(5).Visible = False
            sprBSFirm_Sheet1.Columns(7).Visible = False
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " BalanceSheet")
            sprBSFirm_Sheet1.Columns(5).Visible = True
            sprBSFirm_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprPLAccountInd" Then
            sprPLAccountInd_Sheet1.Columns(5).Visible = False
            sprPLAccountInd_Sheet1.Columns(7).Visible = False
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " PL")
            sprPLAccountInd_Sheet1.Columns(5).Visible = True
            sprPLAccountInd_Sheet1.Columns(7).Visible = True
        ElseIf activeSpread.Name = "sprPLComp" Then
            sprPLComp_Sheet1.Columns(5).Visible = False
            sprPLComp_Sheet1.Columns(7).Visible = False
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " PL")
            sprPLComp_Sheet1.Columns(5).Visible = True
            sprPLComp_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprPLFirm" Then
            sprPLFirm_Sheet1.Columns(5).Visible = False
            sprPLFirm_Sheet1.Columns(7).Visible = False
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " PL")
            sprPLFirm_Sheet1.Columns(5).Visible = True
            sprPLFirm_Sheet1.Columns(7).Visible = True

        ElseIf activeSpread.Name = "sprDepChart" Then
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " Depreciation")

        ElseIf activeSpread.Name = "sprDepChart2" Then
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString & " Depreciation")
        ElseIf activeSpread.Name = "sprAccount1" Then
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString)
        ElseIf activeSpread.Name = "sprFinancialAccount" Then
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString)
        ElseIf activeSpread.Name = "sprFinancialAccount" Then
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString)
        ElseIf activeSpread.Name = "sprAccount2" Then
            ExportToHTML(activeSpread, DtAssessee.Rows(0)("AssesseeName").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Releasing the mouse over either depreciation chart makes the Delete Row menu item available.
    ''' </summary>
    Private Sub sprDepChart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDepChart.MouseUp
        mnuDeleteRow.Visible = True
    End Sub

    Private Sub sprDepChart2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDepChart2.MouseUp
        mnuDeleteRow.Visible = True
    End Sub

    ''' <summary>
    ''' Removes the current row of the active sheet. Some sheets get extra steps so that stored data
    ''' and dependent values follow the grid.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        Select Case activeSpread.Name
            ' The account sheets delete through DeleteRowHorizontal on sprActiveSheet instead of
            ' DeleteRows on the control.
            Case "sprAccount1"
                DeleteRowHorizontal(sprActiveSheet)
            Case "sprAccount2"
                DeleteRowHorizontal(sprActiveSheet)
            Case "sprFinancialAccount"
                DeleteRowHorizontal(sprActiveSheet)

            Case "sprDepChart"
                Dim shtRowId As Short
                ' The 1-based row number is taken before DeleteRows runs, because the active row
                ' index can move once the row is gone. For example, active index 4 gives 5, and
                ' both tables then use 5 to delete and renumber.
                shtRowId = sprDepChart_Sheet1.ActiveRowIndex + 1
                DeleteRows(activeSpread)
                DeleteAndSetNewSrNo("FinDepreciationAddition", shtRowId)
                DeleteAndSetNewSrNo("FinDepreciationDeduction", shtRowId)

            Case "sprBSDetails"
                DeleteRows(activeSpread)
                ' Re-runs the change handler with no sender or arguments, so whatever it derives
                ' from the sheet's contents is worked out again without the removed row.
                sprBSDetails_Change(Nothing, Nothing)

            Case "sprDepChart2"
                ' The stored record is deleted first, by the RowId in column 0 of the active row,
                ' while that row is still the active one. Val turns a blank cell into 0.
                strSQL = "Delete from FinDepComAct where RowId=" & Val(sprDepChart2_Sheet1.Cells(sprDepChart2_Sheet1.ActiveRowIndex, 0).Value).ToString
                RunSql(strSQL)
                DeleteRows(activeSpread)

            Case Else
                DeleteRows(activeSpread)

        End Select
    End Sub

    Private Sub sprAccount1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "1" AndAlso e.KeyChar = "110" Then tsbDecimal_Click(sender, e)
    End Sub

    Private Sub sprAccount2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "1" AndAlso e.KeyChar = "110" Then tsbDecimal_Click(sender, e)
    End Sub

    Private Sub sprFinancialAccount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "1" AndAlso e.KeyChar = "110" Then tsbDecimal_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds the second depreciation chart for the year picked in the combo, then refreshes its
    ''' totals.
    ''' </summary>
    Private Sub cboDep2FY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDep2FY.SelectedIndexChanged
        ' Clears the data in every used cell, so rows from the year shown before do not stay under
        ' the new data.
        sprDepChart2_Sheet1.ClearRange(0, 0, sprDepChart2_Sheet1.NonEmptyRowCount, sprDepChart2_Sheet1.NonEmptyColumnCount, True)
        ' Loads all chart columns for the current assessee and the selected year. Single quotes in
        ' the year text are doubled so the value stays a valid SQL literal.
        strSQL = "Select RowId, AssetType,AssetName,PurchaseDate,OriginalCost,WDV,AdditionAmount,UseFullLife,SalvageValue,DepreciableValue,SaleAmount,SaleDate,BalanceDays,DayUsed,DepRate,DepAmount,NetBlock,DepProfit from FinDepComAct where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & cboDep2FY.Text.Replace("'", "''") & "' "
        Dim dtDepCmp2 As DataTable
        dtDepCmp2 = GetTable(strSQL)
        ' Turning off automatic cell types, column sizing and headings keeps the sheet's designed
        ' layout when a table is bound to it.
        sprDepChart2_Sheet1.DataAutoCellTypes = False
        sprDepChart2_Sheet1.DataAutoSizeColumns = False
        sprDepChart2_Sheet1.DataAutoHeadings = False
        sprDepChart2_Sheet1.DataMember = "FinDepComAct"
        ' A year that already has stored rows is simply bound. Otherwise, if the text is long
        ' enough to hold a year range, the chart is seeded from the year before.
        If dtDepCmp2.Rows.Count > 0 Then
            sprDepChart2_Sheet1.DataSource = dtDepCmp2
        ElseIf cboDep2FY.Text.Length >= 7 Then
            Dim strONLYF1 As String, i As Short
            ' Builds the previous year label from the first four characters. "2020-21" gives 2020
            ' - 1 = 2019, then "-", then the last two digits of 2020, which makes "2019-20".
            strONLYF1 = (Convert.ToDouble(Microsoft.VisualBasic.Left(cboDep2FY.Text, 4)) - 1).ToString & "-" & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(cboDep2FY.Text, 4), 2)
            ' Only the asset identity, cost, life and NetBlock columns are read, ordered by RowId,
            ' so the seeded rows keep the previous year's order.
            strSQL = "Select AssetType,AssetName,PurchaseDate,OriginalCost,UseFullLife,NetBlock from FinDepComAct where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strONLYF1 & "' order by RowId "
            dtDepCmp2 = New DataTable
            dtDepCmp2 = GetTable(strSQL)

            For i = 0 To dtDepCmp2.Rows.Count - 1
                ' A row is added whenever i reaches RowCount - 1, so row i always exists with one
                ' more row below it. With RowCount 3, rows 0 and 1 fit as they are, at i = 2 the
                ' count grows to 4, and at i = 3 it grows to 5.
                If i < sprDepChart2_Sheet1.RowCount - 1 Then
                Else
                    sprDepChart2_Sheet1.RowCount += 1
                End If
                ' Column 0, which the delete path reads as RowId, is left blank on these seeded
                ' rows. The previous NetBlock goes into column 5 and UseFullLife into column 7.
                sprDepChart2_Sheet1.Cells(i, 1).Text = dtDepCmp2.Rows(i)("AssetType").ToString
                sprDepChart2_Sheet1.Cells(i, 2).Text = dtDepCmp2.Rows(i)("AssetName").ToString
                sprDepChart2_Sheet1.Cells(i, 3).Text = dtDepCmp2.Rows(i)("PurchaseDate").ToString
                ' Val turns an empty or non-numeric value into 0 before it is written to the cell.
                sprDepChart2_Sheet1.Cells(i, 4).Text = Val(dtDepCmp2.Rows(i)("OriginalCost").ToString)
                sprDepChart2_Sheet1.Cells(i, 5).Text = Val(dtDepCmp2.Rows(i)("NetBlock").ToString)
                sprDepChart2_Sheet1.Cells(i, 7).Text = Val(dtDepCmp2.Rows(i)("UseFullLife").ToString)
                ' Called once for each seeded row, right after that row's cells are filled.
                DepreciationCompanyAct(i)
            Next
            ' One more empty row is added after the seeded rows.
            sprDepChart2_Sheet1.RowCount += 1
        End If
        dtDepCmp2.Dispose()
        ' Totals are recalculated in every case, including when the year text is shorter than
        ' seven characters and the chart was only cleared.
        TotDepCompanyAct()
    End Sub

    ''' <summary>
    ''' Function keys switch the form between its sections. F6 is matched but has no action.
    ''' </summary>
    Private Sub frmBalanceSheet_PL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only the F1 path calls PanelVisibleFalse before its button handler.
        If e.KeyCode = Keys.F1 Then PanelVisibleFalse(btnBalanceSheet) : btnBalanceSheet_Click(sender, e) 'Balance Sheet 
        If e.KeyCode = Keys.F2 Then btnPLAccount_Click(sender, e) 'P/L Account
        If e.KeyCode = Keys.F3 Then btnDepreciation_Click(sender, e) 'Depreciation Chart
        If e.KeyCode = Keys.F5 Then btnFinalAccount2_Click(sender, e) ' Final Account

        If e.KeyCode = Keys.F6 Then

        End If
    End Sub

    ''' <summary>
    ''' Inserts through InsertRowHorizontal on sprActiveSheet, whichever control is active.
    ''' </summary>
    Private Sub mnuInsertRowAbove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertRowAbove.Click
        InsertRowHorizontal(sprActiveSheet)
    End Sub

    ''' <summary>
    ''' Pressing on the company balance sheet makes it the target of print, export and delete, and
    ''' hides the insert-row item, which these report sheets do not offer.
    ''' </summary>
    Private Sub sprBSComp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBSComp.MouseDown
        mnuInsertRowAbove.Visible = False
        activeSpread = sprBSComp
    End Sub

    Private Sub sprBSFirm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBSFirm.MouseDown
        mnuInsertRowAbove.Visible = False
        activeSpread = sprBSFirm
    End Sub

    ''' <summary>
    ''' Gives the balance sheet panel the whole client area and brings it to the front. Setting
    ''' Visible last leaves it shown, whatever PanelVisibleFalse changed.
    ''' </summary>
    Private Sub btnBalanceSheet_GotFocus(sender As Object, e As EventArgs) Handles btnBalanceSheet.GotFocus
        pnlBS.Dock = DockStyle.Fill
        pnlBS.BringToFront()
        PanelVisibleFalse(btnBalanceSheet)
        pnlBS.Visible = True
    End Sub
End Class
