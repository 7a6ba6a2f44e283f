' Builds, loads, saves and formats final-account sheets, such as a balance sheet or a receipt and
' payment account, held in FarPoint spreadsheet grids. Each grid has two sides of four columns: a
' To/By label, particulars and two amount columns. CalculateTotalinSheet adds or removes a SUM
' formula under the active amount. The financial-year and saved-account combos feed the account
' combos and move focus into the matching grid. The save handlers delete the stored rows for an
' assessee, year and account, then write every grid row back in order. Handlers share the form
' fields StrSql, dr, sprFont and sprSpreadSheet, so each one overwrites what the last one left
' there.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Math

Partial Public Class frmFinalAccount
    Inherits System.Windows.Forms.Form

#Region "Calculate formula for Respective Account"
    'Calculate Formula for Sum for Perticular Column
    Private Sub CalculateTotalinSheet(ByRef sprSpread As FarPoint.Win.Spread.SheetView)
        ' Toggles a subtotal at the active cell of sprSpread. A second call on the same cell
        ' removes the formula and restores the plain border. Only columns 2, 3, 6 and 7 (C, D, G
        ' and H) are handled; other columns only get their active cell reset. intRowno marks where
        ' the new sum range starts.
        Dim introw As Object, intCol As Object, strFormula As String, intRowno As Short, I As Integer
        introw = sprSpread.ActiveRowIndex
        intCol = sprSpread.ActiveColumnIndex
        strFormula = ""
        intRowno = 0

        ' The formulas below are built as A1-style text, so the sheet must read them that way.
        sprSpread.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        ' For columns D and H, find the last row at or above the active row whose formula in the
        ' same column mentions that column. The new sum starts at that row.
        If intCol = 3 Or intCol = 7 Then
            For I = 0 To introw
                If sprSpread.Cells(I, intCol).Formula <> "" Then
                    If intCol = 3 Then
                        If sprSpread.Cells(I, intCol).Formula.ToString.Contains("D") Then
                            intRowno = I
                        End If
                    End If
                    If intCol = 7 Then
                        If sprSpread.Cells(I, intCol).Formula.ToString.Contains("H") Then
                            intRowno = I
                        End If
                    End If
                End If
            Next
        End If
        ' The formula lives one row below the active cell. If one is already there, the call
        ' clears it; otherwise it adds one.
        If intCol = 3 Or intCol = 7 Then
            If sprSpread.Cells(introw + 1, intCol).Formula <> "" Then
                sprSpread.Cells(introw + 1, intCol).Formula = ""
                sprSpread.Cells(introw + 1, intCol).Text = ""
                ' Border sides are left, top, right and bottom, so this keeps only a right edge
                ' and drops the underline.
                Dim bb As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, False)
                sprSpread.Cells(introw, intCol).Border = bb
            Else
                ' Right edge plus bottom edge, which underlines the amount being totalled.
                Dim bb As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, True)
                sprSpread.Cells(introw, intCol).Border = bb
                If intCol = 3 Then
                    ' Example: active row index 5 and a previous D formula at index 2 give
                    ' SUM($D3:$D6) in index 6. The range starts at the previous formula's own row.
                    ' With no earlier formula it starts at row 1.
                    strFormula = "SUM($D" & intRowno + 1 & ":$D" & introw + 1 & ")"
                Else
                    strFormula = "SUM($H" & intRowno + 1 & ":$H" & introw + 1 & ")"
                End If
                sprSpread.Cells(introw + 1, intCol).Formula = strFormula
            End If
        End If

        ' For columns C and G, the total goes into the next column (D or H) on the same row,
        ' summing the column to its left.
        If intCol = 2 Or intCol = 6 Then
            For I = 0 To introw
                ' intRowno becomes the row after the last D/H formula mentioning C/G, so the new
                ' range starts below the previous subtotal.
                If sprSpread.Cells(I, intCol + 1).Formula <> "" Then
                    If intCol = 2 Then
                        If sprSpread.Cells(I, intCol + 1).Formula.ToString.Contains("C") Then
                            intRowno = I + 1
                        End If
                    End If
                    If intCol = 6 Then
                        If sprSpread.Cells(I, intCol + 1).Formula.ToString.Contains("G") Then
                            intRowno = I + 1
                        End If
                    End If
                End If
            Next
            ' A formula already beside the active cell means this call removes that subtotal
            ' instead of adding one.
            If sprSpread.Cells(introw, intCol + 1).Formula <> "" Then
                sprSpread.Cells(introw, intCol + 1).Formula = ""
                Dim bb As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, False)
                sprSpread.Cells(introw, intCol).Border = bb
                sprSpread.Cells(introw, intCol + 1).Text = ""
            Else
                Dim bb As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised, Color.Black, Color.Black, 1, False, False, True, True)

                If intCol = 2 Then
                    ' Example: active row index 4 and a prior formula at index 1 give intRowno 2
                    ' and SUM($C3:$C5), placed in column D of the same row.
                    strFormula = "SUM($C" & intRowno + 1 & ":$C" & introw + 1 & ")"
                Else
                    strFormula = "SUM($G" & intRowno + 1 & ":$G" & introw + 1 & ")"
                End If
                sprSpread.Cells(introw, intCol).Border = bb
                sprSpread.Cells(introw, intCol + 1).Formula = strFormula
            End If
        End If
        ' Restores the active cell that the formula edits were based on.
        sprSpread.SetActiveCell(introw, intCol)
    End Sub

#End Region

    ''' <summary>
    ''' Picks the column captions and the mode passed to LoadLRSpradCombo from the chosen account
    ''' name: 1 for Capital Account, 2 for Balance Sheet, 0 otherwise. Captions change only for
    ''' Balance Sheet and Receipt and Payment Account; other choices keep whatever captions were set
    ''' before.
    ''' </summary>
    Private Sub fpcboAccount1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fpcboAccount1.SelectedIndexChanged
        Dim intCond As Short
        If fpcboAccount1.Text = "Capital Account" Then
            intCond = 1
        ElseIf fpcboAccount1.Text = "Balance Sheet" Then
            sprAccount1_Sheet1.Columns(1).Label = "Liabilities"
            sprAccount1_Sheet1.Columns(5).Label = "Assets"

            intCond = 2
        ElseIf fpcboAccount1.Text = "Receipt and Payment Account" Then
            intCond = 0
            sprAccount1_Sheet1.Columns(1).Label = "Receipts"
            sprAccount1_Sheet1.Columns(5).Label = "Payments"
        Else
            intCond = 0
        End If
        ' Clears data and formatting over the whole sheet before loading, so no rows from the
        ' previous account remain.
        sprAccount1_Sheet1.ClearRange(0, 0, sprAccount1_Sheet1.RowCount, sprAccount1_Sheet1.ColumnCount, False)
        ' Combos are set up first, then the saved details for this account and strFY are loaded
        ' into them.
        LoadLRSpradCombo(sprAccount1_Sheet1, intCond)
        LoadFinAccountDetails(sprAccount1_Sheet1, fpcboAccount1.Text, strFY)
        ' Calls the change handler directly for cell (0,0) so any work it does runs once after
        ' loading, as if the user had edited the sheet.
        sprAccount1_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAccount1), 0, 0))
        sprAccount1.Focus()

        sprAccount1_Sheet1.SetActiveCell(0, 1)

    End Sub

    'Load Saved FY from database
    Private Sub cboFYAcc2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFYAcc2.SelectedIndexChanged
        ' Lists the account IDs already saved for this assessee and year. Single quotes in the
        ' year are doubled to keep the SQL literal intact.
        StrSql = "Select distinct AccountID from FinAccountSheet where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & Replace(cboFYAcc2.Text, "'", "''") & "'"
        ' The same list goes into both cboSavedFA2 and cboSavedFA3, so either grid can reopen any
        ' saved account.
        Combofill(StrSql, cboSavedFA2, "FinAccountSheet", "AccountID", "AccountID")
        StrSql = "Select distinct AccountID from FinAccountSheet where AssesseeNo='" & intAssesseeNo.ToString() & "' AND FY='" & Replace(cboFYAcc2.Text, "'", "''") & "'"
        Combofill(StrSql, cboSavedFA3, "FinAccountSheet", "AccountID", "AccountID")
        lblFYAcc2.Text = cboFYAcc2.Text
    End Sub

    Private Sub cboSavedFA1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSavedFA1.SelectedIndexChanged
        ' A data-bound combo can briefly report the row object's type name as its text. That value
        ' and empty text are ignored. Otherwise the saved ID is copied into the account combo and
        ' focus moves to the grid's first particulars cell.
        If cboSavedFA1.Text <> "" And cboSavedFA1.Text <> "System.Data.DataRowView" Then
            fpcboAccount1.Text = cboSavedFA1.Text

            sprAccount1.Focus()
            sprAccount1_Sheet1.SetActiveCell(0, 1)
        End If
    End Sub

    Private Sub cboSavedFA2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSavedFA2.SelectedIndexChanged
        If cboSavedFA2.Text <> "" And cboSavedFA2.Text <> "System.Data.DataRowView" Then
            fpcboAccountList1.Text = cboSavedFA2.Text

            sprFinancialAccount.Focus()
            sprFinancialAccount_Sheet1.SetActiveCell(0, 1)
        End If
    End Sub

    Private Sub cboSavedFA3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSavedFA3.SelectedIndexChanged
        If cboSavedFA3.Text <> "" And cboSavedFA3.Text <> "System.Data.DataRowView" Then
            fpcboAccount2.Text = cboSavedFA3.Text

            sprAccount2.Focus()
            sprAccount2_Sheet1.SetActiveCell(0, 1)
        End If
    End Sub

    ''' <summary>
    ''' sprFont records the sheet last clicked, so the bold, italic and underline buttons act on
    ''' that grid's active cell.
    ''' </summary>
    Private Sub sprAccount1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAccount1.MouseUp
        sprFont = sprAccount1_Sheet1
    End Sub

    Private Sub sprAccount2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAccount2.MouseUp
        sprFont = sprAccount2_Sheet1
    End Sub

    Private Sub sprFinancialAccount_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFinancialAccount.MouseUp
        sprFont = sprFinancialAccount_Sheet1
    End Sub

    ''' <summary>
    ''' Replaces the stored copy of sprAccount2: it deletes the rows for this assessee, year and
    ''' account, then inserts one row per grid row.
    ''' </summary>
    Private Sub btnSaveAcc2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAcc2.Click
        StrSql = "Delete from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString() & " AND FY='" & Replace(cboFYAcc2.Text, "'", "''") & "' AND AccountID='" & Replace(fpcboAccount2.Text, "'", "''") & "'"
        RunSql(StrSql)
        ' Once the delete has run, this query returns no rows. It is used only to get a table with
        ' FinAccountSheet's columns to fill and send back through UpdateDataSet.
        StrSql = "Select * from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString() & " AND FY='" & Replace(cboFYAcc2.Text, "'", "''") & "' AND AccountID='" & Replace(fpcboAccount2.Text, "'", "''") & "'"
        Dim dtData As DataTable
        dtData = GetTable(StrSql)
        Dim Index As Integer
        ' Rows 0 to NonEmptyRowCount - 1 are saved, empty ones in between included, so row
        ' positions survive a reload.
        For Index = 0 To sprAccount2_Sheet1.NonEmptyRowCount - 1
            dr = dtData.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString()
            dr("FY") = Trim(cboFYAcc2.Text)
            dr("AccountID") = fpcboAccount2.Text
            dr("LTo") = sprAccount2_Sheet1.Cells(Index, 0).Text
            dr("ToTag") = sprAccount2_Sheet1.Cells(Index, 0).Tag
            dr("LParticulars") = sprAccount2_Sheet1.Cells(Index, 1).Text
            dr("LPTag") = sprAccount2_Sheet1.Cells(Index, 1).Tag
            ' Amounts go through Val, so text that does not start with a number is stored as 0.
            ' Tags are kept beside each cell value.
            dr("LAmt1") = Val(sprAccount2_Sheet1.Cells(Index, 2).Value)
            dr("LAmt1Tag") = sprAccount2_Sheet1.Cells(Index, 2).Tag
            dr("LAmt2") = Val(sprAccount2_Sheet1.Cells(Index, 3).Value)
            dr("LAmt2Tag") = sprAccount2_Sheet1.Cells(Index, 3).Tag
            dr("RBy") = sprAccount2_Sheet1.Cells(Index, 4).Text
            dr("ByTag") = sprAccount2_Sheet1.Cells(Index, 4).Tag
            dr("RParticulars") = sprAccount2_Sheet1.Cells(Index, 5).Text
            dr("RPTag") = sprAccount2_Sheet1.Cells(Index, 5).Tag
            dr("RAmt1") = Val(sprAccount2_Sheet1.Cells(Index, 6).Value)
            dr("RAmt1Tag") = sprAccount2_Sheet1.Cells(Index, 6).Tag
            dr("RAmt2") = Val(sprAccount2_Sheet1.Cells(Index, 7).Value)
            dr("RAmt2Tag") = sprAccount2_Sheet1.Cells(Index, 7).Tag
            ' SrNo holds the grid row index, which keeps the row order for reloading.
            dr("SrNo") = Index.ToString()
            dtData.Rows.Add(dr)

        Next
        ' The rows are written to the database only here, after the loop. The success message is
        ' shown after this call returns.
        UpdateDataSet(StrSql, dtData)
        ShowMessage("Data Saved Successfully.")
        SaveAccountFormula(sprAccount2_Sheet1, fpcboAccountList1.Text)

    End Sub

    ''' <summary>
    ''' Same delete-then-insert save as btnSaveAcc2, for sprFinancialAccount under the account named
    ''' in fpcboAccountList1.
    ''' </summary>
    Private Sub btnSaveAcc3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAcc3.Click
        ' Any runtime error anywhere in the sub, including after the delete, jumps to L0; no
        ' success message is shown.
        On Error GoTo L0
        StrSql = "Delete from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString() & " AND FY='" & Replace(cboFYAcc2.Text, "'", "''") & "' AND AccountID='" & Replace(fpcboAccountList1.Text, "'", "''") & "'"
        RunSql(StrSql)
        StrSql = "Select * from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString() & " AND FY='" & Replace(cboFYAcc2.Text, "'", "''") & "' AND AccountID='" & Replace(fpcboAccountList1.Text, "'", "''") & "'"
        Dim dtData As DataTable
        dtData = GetTable(StrSql)
        Dim Index As Integer
        For Index = 0 To sprFinancialAccount_Sheet1.NonEmptyRowCount - 1
            dr = dtData.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString()
            dr("FY") = Trim(cboFYAcc2.Text)
            dr("AccountID") = fpcboAccountList1.Text
            dr("LTo") = sprFinancialAccount_Sheet1.Cells(Index, 0).Text
            dr("ToTag") = sprFinancialAccount_Sheet1.Cells(Index, 0).Tag
            dr("LParticulars") = sprFinancialAccount_Sheet1.Cells(Index, 1).Text
            dr("LPTag") = sprFinancialAccount_Sheet1.Cells(Index, 1).Tag
            dr("LAmt1") = Val(sprFinancialAccount_Sheet1.Cells(Index, 2).Value)
            dr("LAmt1Tag") = sprFinancialAccount_Sheet1.Cells(Index, 2).Tag
            dr("LAmt2") = Val(sprFinancialAccount_Sheet1.Cells(Index, 3).Value)
            dr("LAmt2Tag") = sprFinancialAccount_Sheet1.Cells(Index, 3).Tag
            dr("RBy") = sprFinancialAccount_Sheet1.Cells(Index, 4).Text
            dr("ByTag") = sprFinancialAccount_Sheet1.Cells(Index, 4).Tag
            dr("RParticulars") = sprFinancialAccount_Sheet1.Cells(Index, 5).Text
            dr("RPTag") = sprFinancialAccount_Sheet1.Cells(Index, 5).Tag
            dr("RAmt1") = Val(sprFinancialAccount_Sheet1.Cells(Index, 6).Value)
            dr("RAmt1Tag") = sprFinancialAccount_Sheet1.Cells(Index, 6).Tag
            dr("RAmt2") = Val(sprFinancialAccount_Sheet1.Cells(Index, 7).Value)
            dr("RAmt2Tag") = sprFinancialAccount_Sheet1.Cells(Index, 7).Tag
            dr("SrNo") = Index.ToString()
            dtData.Rows.Add(dr)

        Next
        UpdateDataSet(StrSql, dtData)
        ShowMessage("Data Saved Successfully.")
        SaveAccountFormula(sprFinancialAccount_Sheet1, fpcboAccountList1.Text)

        Exit Sub
' Logs the error under this form's name and reports it, then the sub ends.
L0:
        LogError("frmFinalAccount - SaveAccount3")
        ReportErrors()
    End Sub

    Private Sub sprFinancialAccount_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinancialAccount.ComboCloseUp
        ' After a value is picked from an in-cell combo, a Tab moves the cursor on to the next
        ' cell.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprAccount1_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAccount1.ComboCloseUp
        SendKeys.Send("{Tab}")

    End Sub

    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAdd.Click
        ' Only the particulars columns (1 and 5) can take the "Add: " marker. Pressing again
        ' removes it. Replace removes every occurrence, not only a leading one. "Less: Rent"
        ' becomes "Add: Less: Rent".
        If sprSpreadSheet.ActiveColumnIndex = 1 Or sprSpreadSheet.ActiveColumnIndex = 5 Then
            Dim strAdd As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text.ToString
            If strAdd.Contains("Add: ") Then
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = Replace(strAdd, "Add: ", "")
            Else
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = "Add: " & strAdd
            End If
        End If
    End Sub

    Private Sub tsbLess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLess.Click
        ' Same toggle as tsbAdd, using the "Less: " marker.
        If sprSpreadSheet.ActiveColumnIndex = 1 Or sprSpreadSheet.ActiveColumnIndex = 5 Then
            Dim strLess As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text.ToString
            If strLess.Contains("Less: ") Then
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = Replace(strLess, "Less: ", "")
            Else
                sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = "Less: " & strLess
            End If
        End If
    End Sub

    Private Sub tsbBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBold.Click
        FontBold(sprFont, "B", sprFont.ActiveRowIndex, sprFont.ActiveColumnIndex, False)
    End Sub

    Private Sub tsbItalic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbItalic.Click
        FontBold(sprFont, "I", sprFont.ActiveRowIndex, sprFont.ActiveColumnIndex, False)
    End Sub

    Private Sub tsbUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUnderline.Click
        FontBold(sprFont, "U", sprFont.ActiveRowIndex, sprFont.ActiveColumnIndex, False)
    End Sub

    Private Sub tsbOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOut.Click
        ' Removes up to eight leading spaces, the width one tsbIndentIn press adds. Text with ten
        ' leading spaces keeps two. Empty text is left as it is.
        If sprSpreadSheet.ActiveColumnIndex = 1 Or sprSpreadSheet.ActiveColumnIndex = 5 Then
            Dim strOut As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text.ToString
            Dim strOneChar As String
            Dim shtLoop As Short = 0
            ' The loop runs at most eight times (shtLoop 0 to 7) and stops at the first non-space
            ' character.
            Do
                If strOut.Length = 0 Then Exit Do
                strOneChar = strOut.Substring(0, 1)
                If strOneChar = " " Then
                    strOut = strOut.Remove(0, 1)
                    sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = strOut
                Else
                    sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = strOut
                    Exit Do
                End If
                shtLoop = shtLoop + 1
            Loop While shtLoop <= 7
        End If
    End Sub

    Private Sub tsbIndentIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbIndentIn.Click
        If sprSpreadSheet.ActiveColumnIndex = 1 Or sprSpreadSheet.ActiveColumnIndex = 5 Then
            Dim strOut As String = sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text.ToString
            ' Indents the particulars text by eight spaces. tsbOut removes the same number.
            sprSpreadSheet.Cells(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex).Text = "        " & strOut
        End If
    End Sub

End Class
