' Drives three FarPoint grids on the final-account form: the two account sheets and the
' financial-account sheet. Each grid has matching handlers. Edits in columns 0 and 4 become fixed
' "To"/"By" labels, keyboard shortcuts run formatting and recalculation, and focus or mouse events
' write the current sheet into shared DorraRex fields. Each sheet has a left side (columns 0–3,
' amount in column 3) and a right side (columns 4–7, amount in column 7); the row insert and
' delete routines shift only one side of the sheet. Other routines fill the particulars dropdowns
' for an account group, and fill empty Fin tables from the desktop database.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmFinalAccount
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Rebuilds both totals from scratch on every change. The text boxes are reset to 0, then column
  ''' 3 of each non-empty row is added to txtLHSTotal2 and column 7 to txtRHSTotal2. Example: column
  ''' 3 values 100 and 50 with column 7 value 30 give totals of 150 and 30.
  ''' </summary>
  Private Sub sprFinancialAccount_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprFinancialAccount.Change
    Dim intRow As Integer
    txtLHSTotal2.Text = 0
    txtRHSTotal2.Text = 0
    For intRow = 0 To sprFinancialAccount_Sheet1.NonEmptyRowCount - 1
      ' A "#NAME?" in either amount column ends the handler at once, so the totals keep only the
      ' rows summed before that row.
      If sprFinancialAccount_Sheet1.Cells(intRow, 3).Text = "#NAME?" Or sprFinancialAccount_Sheet1.Cells(intRow, 7).Text = "#NAME?" Then
        Exit Sub
      Else
        ' The text boxes are the running accumulators; Val turns their current text back into a
        ' number before each addition.
        txtLHSTotal2.Text = Val(txtLHSTotal2.Text) + sprFinancialAccount_Sheet1.Cells(intRow, 3).Value
        txtRHSTotal2.Text = Val(txtRHSTotal2.Text) + sprFinancialAccount_Sheet1.Cells(intRow, 7).Value
      End If
    Next
  End Sub

  ''' <summary>
  ''' Any edit in column 0 or 4 is replaced with the label "To" or "By" and the cell becomes plain
  ''' text, so those columns always show the label whatever was typed; other columns are untouched.
  ''' </summary>
  Private Sub sprAccount1_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAccount1.EditChange
    Dim LabelCellType As New FarPoint.Win.Spread.CellType.TextCellType
    If e.Column = 0 Then
      sprAccount1_Sheet1.Cells(e.Row, 0).Text = "To"
      sprAccount1_Sheet1.Cells(e.Row, 0).CellType = LabelCellType
    ElseIf e.Column = 4 Then
      sprAccount1_Sheet1.Cells(e.Row, 4).Text = "By"
      sprAccount1_Sheet1.Cells(e.Row, 4).CellType = LabelCellType
    End If
  End Sub

  ''' <summary>
  ''' Same labelling rule as sprAccount1_EditChange, applied to sprAccount2's sheet.
  ''' </summary>
  Private Sub sprAccount2_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAccount2.EditChange
    Dim LabelCellType As New FarPoint.Win.Spread.CellType.TextCellType
    If e.Column = 0 Then
      sprAccount2_Sheet1.Cells(e.Row, 0).Text = "To"
      sprAccount2_Sheet1.Cells(e.Row, 0).CellType = LabelCellType
    ElseIf e.Column = 4 Then
      sprAccount2_Sheet1.Cells(e.Row, 4).Text = "By"
      sprAccount2_Sheet1.Cells(e.Row, 4).CellType = LabelCellType
    End If
  End Sub

  ''' <summary>
  ''' Same labelling rule, applied to the financial-account sheet.
  ''' </summary>
  Private Sub sprFinancialAccount_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFinancialAccount.EditChange
    Dim LabelCellType As New FarPoint.Win.Spread.CellType.TextCellType
    If e.Column = 0 Then
      sprFinancialAccount_Sheet1.Cells(e.Row, 0).Text = "To"
      sprFinancialAccount_Sheet1.Cells(e.Row, 0).CellType = LabelCellType
    ElseIf e.Column = 4 Then
      sprFinancialAccount_Sheet1.Cells(e.Row, 4).Text = "By"
      sprFinancialAccount_Sheet1.Cells(e.Row, 4).CellType = LabelCellType
    End If
  End Sub

  ''' <summary>
  ''' Every key press first sets sprFont to this sheet. Then at most one shortcut runs: Alt+numpad
  ''' decimal calls tsbDecimal_Click, Alt+R recalculates the sheet, and Ctrl+B/I/U pass "B", "I" or
  ''' "U" with the active cell to DorraRex.FontBold.
  ''' </summary>
  Private Sub sprAccount1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAccount1.KeyDown
    sprFont = Me.sprAccount1_Sheet1
    If e.Alt = True AndAlso e.KeyCode = Keys.Decimal Then
      tsbDecimal_Click(sender, e)
    ElseIf e.Alt = True AndAlso e.KeyCode = Keys.R Then
      'Alt and R key simultaneously pressed for Recalculate
      CalculateTotalinSheet(sprAccount1_Sheet1)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.B Then '66
      DorraRex.FontBold(sprAccount1_Sheet1, "B", sprAccount1_Sheet1.ActiveRowIndex, sprAccount1_Sheet1.ActiveColumnIndex, False)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.I Then '73
      DorraRex.FontBold(sprAccount1_Sheet1, "I", sprAccount1_Sheet1.ActiveRowIndex, sprAccount1_Sheet1.ActiveColumnIndex, False)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.U Then '85
      DorraRex.FontBold(sprAccount1_Sheet1, "U", sprAccount1_Sheet1.ActiveRowIndex, sprAccount1_Sheet1.ActiveColumnIndex, False)
    End If
    ' Separately from the shortcut chain, Delete pressed in a label column (0 or 4) blanks that
    ' cell's text.
    If sprAccount1_Sheet1.ActiveColumnIndex = 0 Then
      If e.KeyCode = Keys.Delete Then
        sprAccount1_Sheet1.Cells(sprAccount1_Sheet1.ActiveRowIndex, sprAccount1_Sheet1.ActiveColumnIndex).Text = ""
      End If
    ElseIf sprAccount1_Sheet1.ActiveColumnIndex = 4 Then
      If e.KeyCode = Keys.Delete Then
        sprAccount1_Sheet1.Cells(sprAccount1_Sheet1.ActiveRowIndex, sprAccount1_Sheet1.ActiveColumnIndex).Text = ""
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same shortcut and Delete handling as sprAccount1_KeyDown, applied to sprAccount2's sheet.
  ''' </summary>
  Private Sub sprAccount2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAccount2.KeyDown
    sprFont = Me.sprAccount2_Sheet1
    If e.Alt = True AndAlso e.KeyCode = Keys.Decimal Then
      tsbDecimal_Click(sender, e)
    ElseIf e.Alt = True AndAlso e.KeyCode = Keys.R Then
      'Alt and R key simultaneously pressed for Recalculate
      CalculateTotalinSheet(sprAccount2_Sheet1)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.B Then '66
      DorraRex.FontBold(sprAccount2_Sheet1, "B", sprAccount2_Sheet1.ActiveRowIndex, sprAccount2_Sheet1.ActiveColumnIndex, False)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.I Then '73
      DorraRex.FontBold(sprAccount2_Sheet1, "I", sprAccount2_Sheet1.ActiveRowIndex, sprAccount2_Sheet1.ActiveColumnIndex, False)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.U Then '85
      DorraRex.FontBold(sprAccount2_Sheet1, "U", sprAccount2_Sheet1.ActiveRowIndex, sprAccount2_Sheet1.ActiveColumnIndex, False)
    End If
    If sprAccount2_Sheet1.ActiveColumnIndex = 0 Then
      If e.KeyCode = Keys.Delete Then
        sprAccount2_Sheet1.Cells(sprAccount2_Sheet1.ActiveRowIndex, sprAccount2_Sheet1.ActiveColumnIndex).Text = ""
      End If
    ElseIf sprAccount2_Sheet1.ActiveColumnIndex = 4 Then
      If e.KeyCode = Keys.Delete Then
        sprAccount2_Sheet1.Cells(sprAccount2_Sheet1.ActiveRowIndex, sprAccount2_Sheet1.ActiveColumnIndex).Text = ""
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same shortcut and Delete handling, applied to the financial-account sheet.
  ''' </summary>
  Private Sub sprFinancialAccount_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprFinancialAccount.KeyDown
    sprFont = Me.sprFinancialAccount_Sheet1
    If e.Alt = True AndAlso e.KeyCode = Keys.Decimal Then
      tsbDecimal_Click(sender, e)
    ElseIf e.Alt = True AndAlso e.KeyCode = Keys.R Then
      'Alt and R key simultaneously pressed for Recalculate
      CalculateTotalinSheet(sprFinancialAccount_Sheet1)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.B Then '66
      DorraRex.FontBold(sprFinancialAccount_Sheet1, "B", sprFinancialAccount_Sheet1.ActiveRowIndex, sprFinancialAccount_Sheet1.ActiveColumnIndex, False)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.I Then '73
      DorraRex.FontBold(sprFinancialAccount_Sheet1, "I", sprFinancialAccount_Sheet1.ActiveRowIndex, sprFinancialAccount_Sheet1.ActiveColumnIndex, False)
    ElseIf e.Control = True AndAlso e.KeyCode = Keys.U Then '85
      DorraRex.FontBold(sprFinancialAccount_Sheet1, "U", sprFinancialAccount_Sheet1.ActiveRowIndex, sprFinancialAccount_Sheet1.ActiveColumnIndex, False)
    End If
    If sprFinancialAccount_Sheet1.ActiveColumnIndex = 0 Then
      If e.KeyCode = Keys.Delete Then
        sprFinancialAccount_Sheet1.Cells(sprFinancialAccount_Sheet1.ActiveRowIndex, sprFinancialAccount_Sheet1.ActiveColumnIndex).Text = ""
      End If
    ElseIf sprFinancialAccount_Sheet1.ActiveColumnIndex = 4 Then
      If e.KeyCode = Keys.Delete Then
        sprFinancialAccount_Sheet1.Cells(sprFinancialAccount_Sheet1.ActiveRowIndex, sprFinancialAccount_Sheet1.ActiveColumnIndex).Text = ""
      End If
    End If
  End Sub

  ''' <summary>
  ''' A mouse-down makes this grid and its sheet the values of DorraRex.activeSpread and
  ''' sprActiveSheet, so those shared fields name the grid clicked most recently.
  ''' </summary>
  Private Sub sprAccount1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAccount1.MouseDown
    DorraRex.activeSpread = Me.sprAccount1
    DorraRex.sprActiveSheet = Me.sprAccount1_Sheet1
  End Sub

  Private Sub sprAccount2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAccount2.MouseDown
    DorraRex.activeSpread = Me.sprAccount2
    DorraRex.sprActiveSheet = Me.sprAccount2_Sheet1
  End Sub

  Private Sub sprFinancialAccount_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFinancialAccount.MouseDown
    DorraRex.activeSpread = Me.sprFinancialAccount
    DorraRex.sprActiveSheet = Me.sprFinancialAccount_Sheet1
  End Sub

  ''' <summary>
  ''' Entering a cell while fpcboAccountList1 is empty shows a prompt and moves focus to that combo;
  ''' the cell entry itself is not cancelled.
  ''' </summary>
  Private Sub sprFinancialAccount_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprFinancialAccount.EnterCell
    If fpcboAccountList1.Text = "" Then
      DorraRex.ShowMessage("Select Account List.")
      fpcboAccountList1.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Same guard as above, using fpcboAccount1 for this grid.
  ''' </summary>
  Private Sub sprAccount1_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprAccount1.EnterCell
    If fpcboAccount1.Text = "" Then
      DorraRex.ShowMessage("Select Account List.")
      fpcboAccount1.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Same guard, using fpcboAccount2.
  ''' </summary>
  Private Sub sprAccount2_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprAccount2.EnterCell
    If fpcboAccount2.Text = "" Then
      DorraRex.ShowMessage("Select Account List.")
      fpcboAccount2.Focus()
    End If
  End Sub

  Private Sub sprAccount1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprAccount1.KeyPress
    If e.KeyChar = "1" AndAlso e.KeyChar = "110" Then
      tsbDecimal_Click(sender, e)
    End If
  End Sub

  Private Sub sprAccount2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    If e.KeyChar = "1" AndAlso e.KeyChar = "110" Then
      tsbDecimal_Click(sender, e)
    End If
  End Sub

  Private Sub sprFinancialAccount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprFinancialAccount.KeyPress
    If e.KeyChar = "1" AndAlso e.KeyChar = "110" Then
      tsbDecimal_Click(sender, e)
    End If
  End Sub

  ''' <summary>
  ''' Focus sets DorraRex.sprSpreadSheet, a shared field separate from sprActiveSheet (set on
  ''' mouse-down) and sprFont (set on key-down).
  ''' </summary>
  Private Sub sprAccount1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprAccount1.GotFocus
    DorraRex.sprSpreadSheet = sprAccount1_Sheet1
  End Sub
  Private Sub sprAccount2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprAccount2.GotFocus
    DorraRex.sprSpreadSheet = sprAccount2_Sheet1
  End Sub
  Private Sub sprFinancialAccount_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprFinancialAccount.GotFocus
    DorraRex.sprSpreadSheet = sprFinancialAccount_Sheet1
  End Sub

  Private Sub mnuInsertRowAbove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  ''' <summary>
  ''' Opens a blank entry on one side of the sheet at the active row. The active column picks the
  ''' side: columns 0–3 give amount column 3, any higher column gives 7. After the RowCount grows by
  ''' one, that side's three text columns are copied one row down, working from the last non-empty
  ''' row back to the active row. Finally the active row's four cells on that side are cleared.
  ''' Example: active cell (5,1) with 8 non-empty rows copies rows 7, 6, 5 into 8, 7, 6 and clears
  ''' row 5 columns 0–3.
  ''' </summary>
  Private Sub InsertRowHorizontal(ByRef sprSpread As SheetView)

    Dim rwNo, colNo As Int16
    Dim strCellFormula As String
    Dim irow As Int16
    ' result is a shared field; choosing Cancel leaves the sheet unchanged.
    result = MessageBox.Show("Applied formula will be deleted", "Confirmation", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
    If result = DialogResult.OK Then
      sprSpread.RowCount += 1
      rwNo = sprSpread.ActiveRowIndex
      colNo = sprSpread.ActiveColumnIndex
      If colNo <= 3 Then ' LHS Columns
        colNo = 3
      Else ' RHS Columns
        colNo = 7
      End If
      strCellFormula = ""
      ' The loop runs bottom-up so each row is copied before the row above overwrites it; a
      ' top-down pass would repeat one row all the way down.
      For irow = sprSpread.NonEmptyRowCount - 1 To rwNo Step -1
        ' When a row's amount cell holds a formula, the formula and its text are cleared and a
        ' lowered black bevel border is put on the amount cell and the cell to its left; the
        ' amount itself is never moved.
        If sprSpread.Cells(irow, colNo).Formula <> "" Then
          strCellFormula = sprSpread.Cells(irow, colNo).Formula
          sprSpread.Cells(irow, colNo).Formula = ""
          sprSpread.Cells(irow, colNo).Text = ""
          If colNo = 3 Then
            sprSpread.Cells(irow + 1, 0).Text = sprSpread.Cells(irow, 0).Text
            sprSpread.Cells(irow + 1, 1).Text = sprSpread.Cells(irow, 1).Text
            sprSpread.Cells(irow + 1, 2).Text = sprSpread.Cells(irow, 2).Text
          Else
            sprSpread.Cells(irow + 1, 4).Text = sprSpread.Cells(irow, 4).Text
            sprSpread.Cells(irow + 1, 5).Text = sprSpread.Cells(irow, 5).Text
            sprSpread.Cells(irow + 1, 6).Text = sprSpread.Cells(irow, 6).Text
          End If
          sprSpread.Cells(irow, colNo).Text = ""
          Dim border As New BevelBorder(FarPoint.Win.BevelBorderType.Lowered, Color.Black, Color.Black, 1, False, False, True, False)
          sprSpread.Cells(irow, colNo).Border = border
          sprSpread.Cells(irow, colNo - 1).Border = border

        Else
          If colNo = 3 Then
            sprSpread.Cells(irow + 1, 0).Text = sprSpread.Cells(irow, 0).Text
            sprSpread.Cells(irow + 1, 1).Text = sprSpread.Cells(irow, 1).Text
            sprSpread.Cells(irow + 1, 2).Text = sprSpread.Cells(irow, 2).Text
          Else
            sprSpread.Cells(irow + 1, 4).Text = sprSpread.Cells(irow, 4).Text
            sprSpread.Cells(irow + 1, 5).Text = sprSpread.Cells(irow, 5).Text
            sprSpread.Cells(irow + 1, 6).Text = sprSpread.Cells(irow, 6).Text
          End If
        End If
      Next irow
      ' The active row is cleared last, after its contents have been copied down to the next row.
      If colNo = 3 Then
        sprSpread.Cells(rwNo, 0).Text = ""
        sprSpread.Cells(rwNo, 1).Text = ""
        sprSpread.Cells(rwNo, 2).Text = ""
        sprSpread.Cells(rwNo, 3).Text = ""
      Else
        sprSpread.Cells(rwNo, 4).Text = ""
        sprSpread.Cells(rwNo, 5).Text = ""
        sprSpread.Cells(rwNo, 6).Text = ""
        sprSpread.Cells(rwNo, 7).Text = ""
      End If
    End If
  End Sub

  ''' <summary>
  ''' Closes up one side of the sheet at the active row, choosing the side from the active column in
  ''' the same way as InsertRowHorizontal. Each row from the active row to the last non-empty row
  ''' takes the next row's text, so lower entries move up by one. Example: active row 2 with 5
  ''' non-empty rows copies rows 3, 4, 5 into 2, 3, 4. The amount column is blanked, not moved.
  ''' </summary>
  Private Sub DeleteRowHorizontal(ByRef sprSpread As SheetView)
    Dim rwNo, colNo As Int16
    Dim strCellFormula As String
    Dim irow As Int16
    strCellFormula = ""

    result = MessageBox.Show("Applied formula will be deleted", "Confirmation", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
    If result = DialogResult.OK Then
      sprSpread.RowCount = sprSpread.RowCount + 1
      rwNo = sprSpread.ActiveRowIndex
      colNo = sprSpread.ActiveColumnIndex
      If colNo <= 3 Then ' LHS Columns
        colNo = 3
      Else ' RHS Columns
        colNo = 7
      End If
      ' The loop runs top-down because each row reads from the row below it before that row is
      ' itself overwritten.
      For irow = rwNo To sprSpread.NonEmptyRowCount - 1
        If sprSpread.Cells(irow, colNo).Formula <> "" Then
          sprSpread.Cells(irow, colNo).Formula = ""
          sprSpread.Cells(irow, colNo).Text = ""
          ' On a formula row only the two columns just left of the amount move up (columns 1–2 on
          ' the left side, 5–6 on the right), so the label column keeps its "To" or "By".
          sprSpread.Cells(irow, colNo - 2).Text = sprSpread.Cells(irow + 1, colNo - 2).Text
          sprSpread.Cells(irow, colNo - 1).Text = sprSpread.Cells(irow + 1, colNo - 1).Text
          Dim border As New BevelBorder(FarPoint.Win.BevelBorderType.Lowered, Color.Black, Color.Black, 1, False, False, True, False)
          sprSpread.Cells(irow, colNo - 1).Border = border
          sprSpread.Cells(irow - 1, colNo).Border = border
        Else
          If colNo = 3 Then
            sprSpread.Cells(irow, 0).Text = sprSpread.Cells(irow + 1, 0).Text
            sprSpread.Cells(irow, 1).Text = sprSpread.Cells(irow + 1, 1).Text
            sprSpread.Cells(irow, 2).Text = sprSpread.Cells(irow + 1, 2).Text
            sprSpread.Cells(irow, 3).Text = ""
          Else
            sprSpread.Cells(irow, 4).Text = sprSpread.Cells(irow + 1, 4).Text
            sprSpread.Cells(irow, 5).Text = sprSpread.Cells(irow + 1, 5).Text
            sprSpread.Cells(irow, 6).Text = sprSpread.Cells(irow + 1, 6).Text
            sprSpread.Cells(irow, 7).Text = ""
          End If
        End If
      Next irow
    End If
  End Sub

  ''' <summary>
  ''' Builds the particulars dropdowns for account group AcId. Each AccountParticulars value from
  ''' FinLHSAccountParticulars becomes one item of column 1, and each from FinRHSAccountParticulars
  ''' one item of column 5. Both dropdowns are editable and show up to 10 entries. If a query
  ''' returns no rows, that column keeps its existing cell type.
  ''' </summary>
  Private Sub LoadLRSpradCombo(ByRef Spread As SheetView, ByVal AcId As Int16)
    On Error GoTo L0

    Dim itempLHS() As String
    Dim itempRHS() As String
    Dim i As Int16
    Dim LHSAccParticular As New DataTable
    Dim RHSAccParticular As DataTable

    ' AcId is an Int16, so the number is concatenated directly into the WHERE clause without
    ' quotes.
    StrSql = "Select * From FinLHSAccountParticulars where AccountGroupID=" & AcId.ToString & ""
    LHSAccParticular = Connect.GetTable(StrSql)
    If LHSAccParticular.Rows.Count > 0 Then
      ReDim itempLHS(LHSAccParticular.Rows.Count - 1)
      For i = 0 To LHSAccParticular.Rows.Count - 1
        itempLHS(i) = LHSAccParticular.Rows(i)("AccountParticulars").ToString
      Next i
      Dim LHSCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
      LHSCombo.Editable = True
      LHSCombo.MaxDrop = 10
      LHSCombo.ListOffset = 0
      LHSCombo.Items = itempLHS
      Spread.Columns(1).CellType = LHSCombo
    End If
    LHSAccParticular.Clear()
    StrSql = "Select * From FinRHSAccountParticulars where AccountGroupID=" & AcId.ToString & ""
    RHSAccParticular = Connect.GetTable(StrSql)
    If RHSAccParticular.Rows.Count > 0 Then
      ReDim itempRHS(RHSAccParticular.Rows.Count - 1)
      For i = 0 To RHSAccParticular.Rows.Count - 1
        itempRHS(i) = RHSAccParticular.Rows(i)("AccountParticulars").ToString
      Next i
      Dim RHSCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
      RHSCombo.Editable = True
      RHSCombo.MaxDrop = 10
      RHSCombo.ListOffset = 0
      RHSCombo.Items = itempRHS
      Spread.Columns(5).CellType = RHSCombo
    End If
    Exit Sub
' A runtime error anywhere above comes here: it is logged under this method's name and reported,
' and any remaining steps are skipped.
L0:
    LogError("frmFinalAccount - LoadLRSpradCombo()")
    ReportErrors()
  End Sub

  ''' <summary>
  ''' Fills three Fin tables (LHS particulars, RHS particulars, account names) from their
  ''' desktop-database counterparts, but only when a table has no rows. Each step loads the Fin
  ''' table through Connect.GetTable, reads the source with an OleDbCommand on
  ''' DorraRex.cnOleFinDeskTop, and appends new DataRows. Connect.UpdateDataSet then writes them
  ''' back. A table that already holds rows is left alone, so running this again does not duplicate
  ''' data.
  ''' </summary>
  Private Sub CopyPreviousDataBase()
    On Error GoTo L0
    Dim strFinSql As String
    Dim cmd As OleDbCommand
    Dim RdTempYearly As OleDbDataReader
    Dim RowTempYearly As DataRow
    strFinSql = "SELECT * FROM FinLHSAccountParticulars"
    Dim AccParticular As DataTable
    AccParticular = Connect.GetTable(strFinSql)
    If AccParticular.Rows.Count <= 0 Then
      StrSql = "Select * from LHSAccountParticulars"
      cmd = New OleDbCommand(StrSql, DorraRex.cnOleFinDeskTop)
      RdTempYearly = cmd.ExecuteReader
      If RdTempYearly.HasRows Then
        Do While RdTempYearly.Read
          RowTempYearly = AccParticular.NewRow
          ' A null group ID is stored as "0" and a null particular as an empty string.
          RowTempYearly("AccountGroupID") = IIf(IsDBNull(RdTempYearly("AccountGroupID")), "0", RdTempYearly("AccountGroupID"))
          RowTempYearly("AccountParticulars") = IIf(IsDBNull(RdTempYearly("AccountParticulars")), "", RdTempYearly("AccountParticulars"))
          AccParticular.Rows.Add(RowTempYearly)
        Loop
      End If
      ' The reader is closed before the write-back and before cmd is reused for the next table.
      RdTempYearly.Close()
      Connect.UpdateDataSet(strFinSql, AccParticular)
    End If

    strFinSql = "SELECT * FROM FinRHSAccountParticulars"
    AccParticular = Connect.GetTable(strFinSql)
    If AccParticular.Rows.Count <= 0 Then
      StrSql = "Select * from RHSAccountParticulars"
      AccParticular = Connect.GetTable(strFinSql)
      cmd = New OleDbCommand(StrSql, DorraRex.cnOleFinDeskTop)
      RdTempYearly = cmd.ExecuteReader
      If RdTempYearly.HasRows Then
        Do While RdTempYearly.Read
          RowTempYearly = AccParticular.NewRow
          RowTempYearly("AccountGroupID") = IIf(IsDBNull(RdTempYearly("AccountGroupID")), "0", RdTempYearly("AccountGroupID"))
          RowTempYearly("AccountParticulars") = IIf(IsDBNull(RdTempYearly("AccountParticulars")), "", RdTempYearly("AccountParticulars"))
          AccParticular.Rows.Add(RowTempYearly)
        Loop
      End If
      RdTempYearly.Close()
      Connect.UpdateDataSet(strFinSql, AccParticular)
    End If

    strFinSql = "SELECT * FROM FinAccountNames"
    AccParticular = Connect.GetTable(strFinSql)
    Dim StrAccName As String
    If AccParticular.Rows.Count <= 0 Then
      StrSql = "Select * from AccountNames"
      cmd = New OleDbCommand(StrSql, DorraRex.cnOleFinDeskTop)
      RdTempYearly = cmd.ExecuteReader
      StrAccName = ""
      If RdTempYearly.HasRows Then
        Do While RdTempYearly.Read
          RowTempYearly = AccParticular.NewRow
          RowTempYearly("AccountName") = IIf(IsDBNull(RdTempYearly("AccountName")), "", RdTempYearly("AccountName"))
          ' The numeric group code is stored as a name: "0" becomes "General", "1" "Capital" and
          ' "2" "Balance Sheet"; any other value, including an empty string from a null, is stored
          ' as read. Example: AccountGroupId 1 becomes "Capital".
          StrAccName = IIf(IsDBNull(RdTempYearly("AccountGroupId")), "", RdTempYearly("AccountGroupId"))
          If StrAccName = "0" Then
            StrAccName = "General"
          ElseIf StrAccName = "1" Then
            StrAccName = "Capital"
          ElseIf StrAccName = "2" Then
            StrAccName = "Balance Sheet"
          End If
          RowTempYearly("AccountGroupID") = StrAccName
          AccParticular.Rows.Add(RowTempYearly)
        Loop
      End If
      RdTempYearly.Close()
      Connect.UpdateDataSet(strFinSql, AccParticular)
    End If
    Exit Sub
' An error in any of the three copies is logged and reported here, and the copies not yet done are
' skipped.
L0:
    LogError("frmFinancialDesktop - CopyPreviousDataBase()")
    ReportErrors()
  End Sub
End Class
