' Builds and saves the left and right sides of an assessee's final-account sheets, such as a
' Capital Account, Balance Sheet or Receipt and Payment Account, for one financial year. Choosing
' an account type relabels the sheet's side columns, clears it and reloads its saved rows and
' formulas through LoadFinAccountDetails. The save handler rewrites the sheet's rows and then its
' formulas, both keyed by AssesseeNo, FY and AccountID. Each Change handler sums the two totals
' columns, 3 and 7, into total boxes, and each change to a total box works out which side falls
' short. The handlers share the form-level StrSql, dr, intAssesseeNo and strFY, with strFY set
' when a year is chosen in cboFY.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.SqlClient
Imports System.Math
Imports FarPoint.Win
Imports DITUtility.CurrencyToWord
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.RTFIO
Imports Microsoft.Office.Interop
Partial Public Class frmFinalAccount

    ''' <summary>
    ''' Stores the formulas of one sheet by delete-then-reinsert, so formulas from an earlier save
    ''' cannot survive beside the new ones. Only columns 3 and 7 are scanned, so a formula placed in
    ''' any other column is not kept.
    ''' </summary>
    Private Sub SaveAccountFormula(ByRef sprSpread As FarPoint.Win.Spread.SheetView, ByVal strAccountName As String)

        StrSql = "Delete from FinAccountSheetFormula where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & Replace(cboFY.Text, "'", "''") & "' AND AccountID='" & Replace(strAccountName, "'", "''") & "'"
        Call RunSql(StrSql)

        ' After the delete this select returns no rows for the key, so it only supplies an empty
        ' table with the right columns. The same text is later passed to UpdateDataSet with that
        ' table.
        StrSql = "Select * from FinAccountSheetFormula where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & Replace(cboFY.Text, "'", "''") & "' AND AccountID='" & Replace(strAccountName, "'", "''") & "'"
        Dim i As Int16
        Dim dt As DataTable = GetTable(StrSql)

        ' A row with formulas in both column 3 and column 7 yields two records that differ only in
        ' ColName.
        For i = 0 To sprSpread.NonEmptyRowCount - 1
            If sprSpread.Cells(i, 3).Formula <> "" Then
                dr = dt.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                ' The delete and select match FY on cboFY.Text, while the new row takes strFY,
                ' which cboFY_SelectedIndexChanged copies from cboFY.Text.
                dr("FY") = strFY.ToString
                dr("ColName") = 3
                ' RowName holds the zero-based sheet row, which LoadFinAccountDetails uses to put
                ' the formula back in the same cell.
                dr("RowName") = i.ToString
                dr("AccountID") = strAccountName
                dr("AccountFormula") = sprSpread.Cells(i, 3).Formula
                dt.Rows.Add(dr)

            End If
            If sprSpread.Cells(i, 7).Formula <> "" Then
                dr = dt.NewRow
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("FY") = strFY.ToString
                dr("ColName") = 7
                dr("RowName") = i.ToString
                dr("AccountID") = strAccountName
                dr("AccountFormula") = sprSpread.Cells(i, 7).Formula
                dt.Rows.Add(dr)
            End If
        Next
        UpdateDataSet(StrSql, dt)
    End Sub
    Private Sub cboFY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        Dim strY1 As String
        strFY = cboFY.Text
        strY1 = Val(Microsoft.VisualBasic.Left(cboFY.Text, 4)) + 1
        txtFinalDate.Text = "(as at 31st March, " & strY1 & ")"
        strPreFY = (Convert.ToDouble(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString + "-" + Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(strFY, 4), 2)
        txtFinalDate.Text = "(as at 31st March, " & strY1 & ")"
        ' The three saved-account lists are filled from one query, so they offer the same account
        ' names for the chosen assessee and year.
        StrSql = "Select distinct AccountID from FinAccountSheet where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & Replace(strFY.ToString, "'", "''") & "'"
        Combofill(StrSql, cboSavedFA1, "FinAccountSheet", "AccountID", "AccountID")
        Combofill(StrSql, cboSavedFA2, "FinAccountSheet", "AccountID", "AccountID")
        Combofill(StrSql, cboSavedFA3, "FinAccountSheet", "AccountID", "AccountID")
    End Sub
    ''' <summary>
    ''' Handles both total boxes, so a change on either side is enough to recompute. The short side
    ''' gets the gap and the other side gets 0. With LHS 500 and RHS 800, LHS difference is 300 and
    ''' RHS difference is 0. With equal totals both are 0.
    ''' </summary>
    Private Sub txtLHSTotal1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLHSTotal1.TextChanged, txtRHSTotal1.TextChanged
        If (Val(txtRHSTotal1.Text) - Val(txtLHSTotal1.Text)) > 0 Then
            txtLHSDifference1.Text = Val(txtRHSTotal1.Text) - Val(txtLHSTotal1.Text)
        Else
            txtLHSDifference1.Text = 0
        End If
        If (Val(txtLHSTotal1.Text) - Val(txtRHSTotal1.Text)) > 0 Then
            txtRHSDifference1.Text = Val(txtLHSTotal1.Text) - Val(txtRHSTotal1.Text)
        Else
            txtRHSDifference1.Text = 0
        End If
    End Sub
    Private Sub txtLHSTotal2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLHSTotal2.TextChanged, txtRHSTotal2.TextChanged
        If (Val(txtRHSTotal2.Text) - Val(txtLHSTotal2.Text)) > 0 Then
            txtLHSDifference2.Text = Val(txtRHSTotal2.Text) - Val(txtLHSTotal2.Text)
        Else
            txtLHSDifference2.Text = 0
        End If
        If (Val(txtLHSTotal2.Text) - Val(txtRHSTotal2.Text)) > 0 Then
            txtRHSDifference2.Text = Val(txtLHSTotal2.Text) - Val(txtRHSTotal2.Text)
        Else
            txtRHSDifference2.Text = 0
        End If
    End Sub
    Private Sub txtLHSTotal3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLHSTotal3.TextChanged, txtRHSTotal3.TextChanged
        If (Val(txtRHSTotal3.Text) - Val(txtLHSTotal3.Text)) > 0 Then
            txtLHSDifference3.Text = Val(txtRHSTotal3.Text) - Val(txtLHSTotal3.Text)
        Else
            txtLHSDifference3.Text = 0
        End If
        If (Val(txtLHSTotal3.Text) - Val(txtRHSTotal3.Text)) > 0 Then
            txtRHSDifference3.Text = Val(txtLHSTotal3.Text) - Val(txtRHSTotal3.Text)
        Else
            txtRHSDifference3.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Saves the first sheet the same way as the formulas: every row stored for this assessee, year
    ''' and account is deleted, then each non-empty row is added again. Afterwards
    ''' SaveAccountFormula stores the formulas, and this runs after the success message has been
    ''' shown.
    ''' </summary>
    Private Sub btnFSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFSave.Click
        StrSql = "Delete from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & Replace(cboFY.Text, "'", "''") & "' AND AccountID='" & Replace(fpcboAccount1.Text, "'", "''") & "'"
        Call RunSql(StrSql)
        StrSql = "Select * from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & Replace(cboFY.Text, "'", "''") & "' AND AccountID='" & Replace(fpcboAccount1.Text, "'", "''") & "'"
        Dim dt As DataTable = GetTable(StrSql)
        ' Val turns blank or non-numeric amount cells into 0, so every amount column receives a
        ' number. The cell tags are copied unchanged and read back on load.
        For i = 0 To sprAccount1_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("FY") = strFY.ToString
            dr("AccountID") = fpcboAccount1.Text
            dr("LTo") = sprAccount1_Sheet1.Cells(i, 0).Text
            dr("ToTag") = sprAccount1_Sheet1.Cells(i, 0).Tag
            dr("LParticulars") = sprAccount1_Sheet1.Cells(i, 1).Text
            dr("LPTag") = sprAccount1_Sheet1.Cells(i, 1).Tag
            dr("LAmt1") = Val(sprAccount1_Sheet1.Cells(i, 2).Value)
            dr("LAmt1Tag") = sprAccount1_Sheet1.Cells(i, 2).Tag
            dr("LAmt2") = Val(sprAccount1_Sheet1.Cells(i, 3).Value)
            dr("LAmt2Tag") = sprAccount1_Sheet1.Cells(i, 3).Tag
            dr("RBy") = sprAccount1_Sheet1.Cells(i, 4).Text
            dr("ByTag") = sprAccount1_Sheet1.Cells(i, 4).Tag
            dr("RParticulars") = sprAccount1_Sheet1.Cells(i, 5).Text
            dr("RPTag") = sprAccount1_Sheet1.Cells(i, 5).Tag
            dr("RAmt1") = Val(sprAccount1_Sheet1.Cells(i, 6).Value)
            dr("RAmt1Tag") = sprAccount1_Sheet1.Cells(i, 6).Tag
            dr("RAmt2") = Val(sprAccount1_Sheet1.Cells(i, 7).Value)
            dr("RAmt2Tag") = sprAccount1_Sheet1.Cells(i, 7).Tag
            ' SrNo keeps each row's position on the sheet, and LoadFinAccountDetails uses it both
            ' for ordering and as the target row.
            dr("SrNo") = i.ToString

            dt.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dt)
        ShowMessage("Data Saved Successfully")
        SaveAccountFormula(sprAccount1_Sheet1, fpcboAccount1.Text)
    End Sub
    ''' <summary>
    ''' intID picks the combo set for LoadLRSpradCombo: 1 for Capital Account, 2 for Balance Sheet
    ''' and 0 for all other types. Only Balance Sheet and Receipt and Payment Account rename columns
    ''' 1 and 5, so any other type keeps whatever labels the sheet had before.
    ''' </summary>
    Private Sub fpcboAccountList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fpcboAccountList1.SelectedIndexChanged
        Dim intID As Int16
        If fpcboAccountList1.Text = "Capital Account" Then
            intID = 1
        ElseIf fpcboAccountList1.Text = "Balance Sheet" Then
            intID = 2
            sprFinancialAccount_Sheet1.Columns(1).Label = "Liabilities"
            sprFinancialAccount_Sheet1.Columns(5).Label = "Assets"
            intID = 2
        ElseIf fpcboAccountList1.Text = "Receipt and Payment Account" Then
            intID = 0
            sprFinancialAccount_Sheet1.Columns(1).Label = "Receipts"
            sprFinancialAccount_Sheet1.Columns(5).Label = "Payments"
        Else
            intID = 0
        End If
        sprFinancialAccount_Sheet1.ClearRange(0, 0, sprFinancialAccount_Sheet1.RowCount, sprFinancialAccount_Sheet1.ColumnCount, False)
        LoadLRSpradCombo(sprFinancialAccount_Sheet1, intID)
        ' The year comes from cboFYAcc2 here, whereas the second account sheet takes it from
        ' lblFYAcc2.
        LoadFinAccountDetails(sprFinancialAccount_Sheet1, fpcboAccountList1.Text, cboFYAcc2.Text)
        ' The sheet's Change handler is called directly, with a ChangeEventArgs for cell 0,0, so
        ' its recalculation runs on the freshly loaded data without waiting for an edit.
        sprFinancialAccount_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprFinancialAccount), 0, 0))
        sprFinancialAccount.Focus()
        sprFinancialAccount_Sheet1.SetActiveCell(0, 1)
    End Sub
    Private Sub fpcboAccount2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles fpcboAccount2.SelectedIndexChanged
        Dim intID As Int16
        If fpcboAccount2.Text = "Capital Account" Then
            intID = 1
        ElseIf fpcboAccount2.Text = "Balance Sheet" Then
            intID = 2
            sprAccount2_Sheet1.Columns(1).Label = "Liabilities"
            sprAccount2_Sheet1.Columns(5).Label = "Assets"
            intID = 2
        ElseIf fpcboAccount2.Text = "Receipt and Payment Account" Then
            intID = 0
            sprAccount2_Sheet1.Columns(1).Label = "Receipts"
            sprAccount2_Sheet1.Columns(5).Label = "Payments"
        Else
            intID = 0
        End If
        sprAccount2_Sheet1.ClearRange(0, 0, sprAccount2_Sheet1.RowCount, sprAccount2_Sheet1.ColumnCount, False)
        LoadLRSpradCombo(sprAccount2_Sheet1, intID)
        LoadFinAccountDetails(sprAccount2_Sheet1, fpcboAccount2.Text, lblFYAcc2.Text)
        ' Running sprAccount2_Change here refreshes txtLHSTotal3 and txtRHSTotal3 from the loaded
        ' rows. That in turn fires the difference handler for that pair.
        sprAccount2_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAccount2), 0, 0))
        sprAccount2.Focus()
        sprAccount2_Sheet1.SetActiveCell(0, 1)
    End Sub
    ''' <summary>
    ''' Fills a sheet in three passes: saved cell text, values and tags; bold styling from the tags;
    ''' and saved formulas with a border on a neighbouring cell. Amounts of 0 are shown blank rather
    ''' than as 0.
    ''' </summary>
    Private Sub LoadFinAccountDetails(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal strAccountID As String, ByVal strYear As String)

        Spread.ClearRange(0, 0, Spread.RowCount, Spread.ColumnCount, True)
        StrSql = "Select * from FinAccountSheet Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & Replace(strYear.ToString, "'", "''") & "' AND AccountID='" & Replace(strAccountID, "'", "''") & "' order by SrNo"
        Dim dt As DataTable = GetTable(StrSql)
        'Fix :  1) only 75 rows displayed
        'Solution: Table added  rows upto Count(table rows) -1
        Dim Row As Integer
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Adds a row whenever the loop index reaches the last row, so the sheet keeps a
                ' spare row past the records written so far.
                If i >= Spread.RowCount - 1 Then Spread.RowCount += 1
                ' A null SrNo falls back to the record's position in the result. Otherwise the
                ' stored SrNo decides the target row, so the records land where they were saved.
                Row = IIf(IsDBNull(dt.Rows(i)("SrNo")), i, dt.Rows(i)("SrNo").ToString)
                Spread.Cells(Row, 0).Text = dt.Rows(i)("LTo").ToString
                Spread.Cells(Row, 0).Tag = dt.Rows(i)("ToTag").ToString
                Spread.Cells(Row, 1).Text = dt.Rows(i)("LParticulars").ToString
                Spread.Cells(Row, 1).Tag = dt.Rows(i)("LPTag").ToString
                Spread.Cells(Row, 2).Value = Val(dt.Rows(i)("LAmt1").ToString)
                If Val(Spread.Cells(Row, 2).Value) = 0 Or Val(Spread.Cells(Row, 2).Value) = 0 Then Spread.Cells(Row, 2).Text = ""
                Spread.Cells(Row, 2).Tag = dt.Rows(i)("LAmt1Tag").ToString
                Spread.Cells(Row, 3).Value = Val(dt.Rows(i)("LAmt2").ToString)
                If Val(Spread.Cells(Row, 3).Value) = 0 Or Val(Spread.Cells(i, 3).Value) = 0 Then Spread.Cells(Row, 3).Text = ""
                Spread.Cells(Row, 3).Tag = dt.Rows(i)("LAmt2Tag").ToString
                Spread.Cells(Row, 4).Text = dt.Rows(i)("RBy").ToString
                Spread.Cells(Row, 4).Tag = dt.Rows(i)("ByTag").ToString
                Spread.Cells(Row, 5).Text = dt.Rows(i)("RParticulars").ToString
                Spread.Cells(Row, 5).Tag = dt.Rows(i)("RPTag").ToString
                Spread.Cells(Row, 6).Value = Val(dt.Rows(i)("RAmt1").ToString)
                If Val(Spread.Cells(Row, 6).Value) = 0 Or Val(Spread.Cells(Row, 6).Value) = 0 Then Spread.Cells(Row, 6).Text = ""
                Spread.Cells(Row, 6).Tag = dt.Rows(i)("RAmt1Tag").ToString
                Spread.Cells(Row, 7).Value = Val(dt.Rows(i)("RAmt2").ToString)
                If Val(Spread.Cells(Row, 7).Value) = 0 Or Val(Spread.Cells(Row, 7).Value) = 0 Then Spread.Cells(Row, 7).Text = ""
                Spread.Cells(Row, 7).Tag = dt.Rows(i)("RAmt2Tag").ToString
            Next
        End If

        ' A tag that is empty or "0X" leaves the cell as it is. Any other tag is passed to
        ' FontBold together with the cell's row and column.
        For i = 0 To Spread.NonEmptyRowCount - 1
            If Spread.Cells(i, 0).Tag <> "" And Spread.Cells(i, 0).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 0).Tag, i, 0, True)
            If Spread.Cells(i, 1).Tag <> "" And Spread.Cells(i, 1).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 1).Tag, i, 1, True)
            If Spread.Cells(i, 2).Tag <> "" And Spread.Cells(i, 2).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 2).Tag, i, 2, True)
            If Spread.Cells(i, 3).Tag <> "" And Spread.Cells(i, 3).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 3).Tag, i, 3, True)
            If Spread.Cells(i, 4).Tag <> "" And Spread.Cells(i, 4).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 4).Tag, i, 4, True)
            If Spread.Cells(i, 5).Tag <> "" And Spread.Cells(i, 5).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 5).Tag, i, 5, True)
            If Spread.Cells(i, 6).Tag <> "" And Spread.Cells(i, 6).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 6).Tag, i, 6, True)
            If Spread.Cells(i, 7).Tag <> "" And Spread.Cells(i, 7).Tag <> "0X" Then Call FontBold(Spread, Spread.Cells(i, 7).Tag, i, 7, True)
        Next
        '========================Load Formula==================================

        StrSql = "Select * from FinAccountSheetFormula where AssesseeNo='" & intAssesseeNo.ToString & "' AND FY='" & Replace(cboFY.Text, "'", "''") & "' AND AccountID='" & Replace(strAccountID, "'", "''") & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        Dim iColN As Int16
        Dim iRowN As Int16
        Dim strString As String
        strString = ""
        Dim sCells As Cell


        ' The stored formula strings are applied with A1 references in effect.
        Spread.ReferenceStyle = ReferenceStyle.A1
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                iColN = Val(dt.Rows(i).Item("ColName").ToString)
                iRowN = Val(dt.Rows(i).Item("RowName").ToString)
                strString = dt.Rows(i).Item("AccountFormula").ToString

                Dim border As New FarPoint.Win.BevelBorder(BevelBorderType.Lowered, Color.Black, Color.Black, 1, False, False, True, True)

                ' Column letter C is zero-based column 2 and G is column 6, the amount columns
                ' just left of 3 and 7. If the formula mentions either letter, the left neighbour
                ' gets the border: a formula "C1+C2" stored at row 5, column 3 borders row 5,
                ' column 2. Any other formula borders the cell one row above its own.
                If strString.Contains("C") Then
                    sCells = Spread.Cells(iRowN, iColN - 1)
                ElseIf strString.Contains("G") Then
                    sCells = Spread.Cells(iRowN, iColN - 1)
                Else
                    sCells = Spread.Cells(iRowN - 1, iColN)
                End If
                sCells.Border = border
                Spread.Cells(iRowN, iColN).Formula = strString

            Next
        End If

    End Sub
    ''' <summary>
    ''' Grows the sheet by one row each time the Advance event reports forward movement, so entry
    ''' can continue below the last row. The two handlers that follow do the same for the other
    ''' sheets.
    ''' </summary>
    Private Sub sprAccount1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAccount1.Advance
        If e.AdvanceNext = True Then
            sprAccount1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprFinancialAccount_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinancialAccount.Advance
        If e.AdvanceNext = True Then
            sprFinancialAccount_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprAccount2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAccount2.Advance
        If e.AdvanceNext = True Then
            sprAccount2_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Totals are rebuilt from zero on each change by summing column 3 into the left total and
    ''' column 7 into the right total. Each assignment to a total box fires
    ''' txtLHSTotal1_TextChanged, so the difference boxes follow the totals.
    ''' </summary>
    Private Sub sprAccount1_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAccount1.Change
        txtLHSTotal1.Text = 0 : txtRHSTotal1.Text = 0
        For i = 0 To sprAccount1_Sheet1.NonEmptyRowCount - 1
            ' A "#NAME?" result in either totals column stops the loop, leaving the totals as
            ' summed up to the row before it.
            If sprAccount1_Sheet1.Cells(i, 3).Text = "#NAME?" Or sprAccount1_Sheet1.Cells(i, 7).Text = "#NAME?" Then Exit Sub
            txtLHSTotal1.Text = Val(txtLHSTotal1.Text) + Val(sprAccount1_Sheet1.Cells(i, 3).Value)
            txtRHSTotal1.Text = Val(txtRHSTotal1.Text) + Val(sprAccount1_Sheet1.Cells(i, 7).Value)
        Next
    End Sub
    ''' <summary>
    ''' The second account sheet writes to the third set of total boxes, so txtLHSTotal3_TextChanged
    ''' fills its difference boxes. Example: rows whose column 3 values are 100 and 250 give a left
    ''' total of 350.
    ''' </summary>
    Private Sub sprAccount2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAccount2.Change
        txtLHSTotal3.Text = 0 : txtRHSTotal3.Text = 0
        For i = 0 To sprAccount2_Sheet1.NonEmptyRowCount - 1
            If sprAccount2_Sheet1.Cells(i, 3).Text = "#NAME?" Or sprAccount2_Sheet1.Cells(i, 7).Text = "#NAME?" Then Exit Sub
            txtLHSTotal3.Text = Val(txtLHSTotal3.Text) + Val(sprAccount2_Sheet1.Cells(i, 3).Value)
            txtRHSTotal3.Text = Val(txtRHSTotal3.Text) + Val(sprAccount2_Sheet1.Cells(i, 7).Value)
        Next
    End Sub
End Class
