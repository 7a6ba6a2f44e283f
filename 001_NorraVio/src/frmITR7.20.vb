' Splits combined "code - description" entries in column 0 of several Spread grids into two cells,
' adds a row when the user advances past the end of a grid, and handles printing, the tenant
' panel, amount totals and row insertion or deletion. Every grid handler uses the same split: text
' before the first hyphen goes to column 1, and text between the first and second hyphen stays in
' column 0. After one split, column 0 has no hyphen left, so later key or combo events on that row
' change nothing. The amount-sheet Change handlers keep running totals in dblDeemedInc and
' dblTaxPaid115JD, copying each total into a text box and reading it back. Deleting a row through
' the menu re-runs the matching sheet's Change handler so its totals reflect the removed row.
Partial Public Class frmITR7
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Acts on column 0 of the active row on every key release, whichever column is active. The
	''' text is read once into strGetString, so both halves come from the original value even though
	''' column 0 is overwritten last.
	''' </summary>
	Private Sub sprITR2SchdTR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
			' Example: "101 - Rent" gives column 1 = "101" and column 0 = "Rent". With "A-B-C"
			' only A and B are kept and C is dropped. A leading hyphen, as in "-X", leaves column
			' 1 empty.
			sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
		
	End Sub
	
	''' <summary>
	''' Does the same split as the TR handler, but only while the active column is 0. Running it
	''' again, as the KeyUp handler below does, is harmless because the first split removes every
	''' hyphen from column 0.
	''' </summary>
	Private Sub sprITR2SchdFSI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
			Dim strGetString As String = ""
			If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
				strGetString = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
				sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
				sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
			End If
		End If
		
	End Sub
	Private Sub sprITR2SchdFSI_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
			Dim strGetString As String = ""
			If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
				strGetString = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
				sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
				sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
			End If
		End If
		
	End Sub
	
	
	
	''' <summary>
	''' Adds one row when the user advances forward (AdvanceNext) past the last cell, so entry can
	''' continue without an explicit insert. Advancing backward adds nothing. The handlers below
	''' apply the same rule to their own sheets.
	''' </summary>
	Private Sub sprSchITR2FAA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
		If e.AdvanceNext Then
			sprSchITR2FAA_Sheet1.RowCount += 1
		End If
	End Sub
	Private Sub sprITR2SchFAB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
		If e.AdvanceNext Then
			sprITR2SchFAB_Sheet1.RowCount += 1
		End If
	End Sub
	Private Sub sprITR2SchFAC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
		If e.AdvanceNext Then
			sprITR2SchFAC_Sheet1.RowCount += 1
		End If
	End Sub
	Private Sub sprITR2SchFAD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
		If e.AdvanceNext Then
			sprITR2SchFAD_Sheet1.RowCount += 1
		End If
	End Sub
	Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
		If e.AdvanceNext Then
			sprITR2SchFAE_Sheet1.RowCount += 1
		End If
	End Sub
	Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
		If e.AdvanceNext Then
			sprITR2SchFAF_Sheet1.RowCount += 1
		End If
	End Sub
	Private Sub sprITR2SchFAG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
		If e.AdvanceNext Then
			sprITR2SchFAG_Sheet1.RowCount += 1
		End If
	End Sub
	
	''' <summary>
	''' Uses e.Row, the row whose combo just closed, not ActiveRowIndex, so the split lands on the
	''' edited row.
	''' </summary>
	Private Sub sprSchITR2FAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
		
		Dim strGetString As String = ""
		If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
			strGetString = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
			sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strGetString, "-")(0))
			sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
		' Moves focus to column 2 of the same row, past column 1, which the split has just filled.
		' This happens whether or not a hyphen was found.
		sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
		
	End Sub
	Private Sub sprITR2SchFAB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
			sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
		sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
		
	End Sub
	Private Sub sprITR2SchFAC_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
			sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
		sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
		
	End Sub
	Private Sub sprITR2SchFAD_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
			sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
		sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
		
	End Sub
	Private Sub sprITR2SchFAF_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
			sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
		sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
		
	End Sub
	
	''' <summary>
	''' These key handlers split the active row without checking the active column. A hyphen left in
	''' column 0 is therefore split on any key event, even while the user types in another column.
	''' </summary>
	Private Sub sprSchITR2FAA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strGetString = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
        End If
	End Sub
	Private Sub sprSchITR2FAA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
			sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	
	
	Private Sub sprITR2SchFAF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	
	
	
	''' <summary>
	''' Unlike the other ComboCloseUp handlers, this one splits the row but leaves the active cell
	''' where it is.
	''' </summary>
	Private Sub sprITR2SchFAG_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
			sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
		
	End Sub
	
	Private Sub sprITR2SchFAG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	Private Sub sprITR2SchFAG_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		
		Dim strGetString As String = ""
		If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
			strGetString = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
			sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strGetString, "-")(0))
			sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strGetString, "-")(1))
		End If
	End Sub
	''' <summary>
	''' Runs WordPrint under a wait cursor. On failure the handler logs and reports the error, then
	''' resumes at L0, so the cursor is reset on both the normal path and the error path.
	''' </summary>
	Private Sub PicPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		On Error GoTo L1
		Cursor = Cursors.WaitCursor
		
		WordPrint()
L0: 
		Cursor = Cursors.Default
		Exit Sub
L1: 
		Dim strError As String = "frmITR7 - PicPrint_Click"
		Call ClsError.LogError(strError)
		Call ClsError.ReportErrors()
		' Resume clears the pending error and returns to L0, which restores the default cursor
		' before leaving.
		Resume L0
	End Sub
	''' <summary>
	''' Toggles the tenant group box. Each time it is shown it is moved to (11, 56), brought in
	''' front of other controls and sized to 428 x 155, so any earlier move or resize is undone.
	''' </summary>
	Private Sub btnTenantDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		If grbTenant.Visible = False Then
			grbTenant.Visible = True
			grbTenant.Location = New System.Drawing.Point(11, 56)
			grbTenant.BringToFront()
			grbTenant.Size = New System.Drawing.Size(428, 155)
		Else
			grbTenant.Visible = False
		End If
	End Sub
	Private Sub sprSCHAMT_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
		' Adds the value at row 7, column 3 (zero-based) to the stored dblDeemedInc and writes the
		' sum to the text box, then back into dblDeemedInc. Each Change adds on top of the
		' previous total. Example: starting at 1000 with the cell at 200, the first change gives
		' 1200, and a second change with the cell still at 200 gives 1400. Val reads non-numeric
		' text as 0.
		txtdeemedIncome.Text = CStr(dblDeemedInc + Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
        dblDeemedInc = Val(txtdeemedIncome.Text)
    End Sub
	''' <summary>
	''' Acts only when strAY is "2015-16" and reads row 12, column 5. The 2016-17 handler below
	''' reads row 13 instead.
	''' </summary>
	Private Sub sprSchAMTC15_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
		If strAY = "2015-16" Then
			' The amount builds up only while the gross tax liability exceeds the deemed tax.
			' Otherwise the box is set to 0, and because the box is copied back into
			' dblTaxPaid115JD, the running total restarts from 0. Example: stored 5000, liability
			' 900, deemed 700, cell 300 gives 5300; if liability falls to 600, the result is 0.
			If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
				txtTaxPaid115JD.Text = CStr(dblTaxPaid115JD + Val(sprSchAMTC15_Sheet1.Cells(12, 5).Value))
			Else
				txtTaxPaid115JD.Text = CStr(0)
			End If
			dblTaxPaid115JD = Val(txtTaxPaid115JD.Text)
		End If
	End Sub
	''' <summary>
	''' Applies the same rule only when strAY is "2016-17". Both handlers share dblTaxPaid115JD, but
	''' for any given strAY only one of them acts.
	''' </summary>
	Private Sub sprSchAMTC16_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs)
		If strAY = "2016-17" Then
			If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
				txtTaxPaid115JD.Text = CStr(dblTaxPaid115JD + Val(sprSchAMTC16_Sheet1.Cells(13, 5).Value))
			Else
				txtTaxPaid115JD.Text = CStr(0)
			End If
			dblTaxPaid115JD = Val(txtTaxPaid115JD.Text)
		End If
	End Sub
	''' <summary>
	''' Inserts rows into whichever spread activeSpread currently holds. Unlike the delete path, no
	''' totals are recomputed here.
	''' </summary>
	Private Sub mnuInsertRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		InsertRows(activeSpread)
	End Sub
	Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		
		' Rows cannot be deleted from the house-property grid through this menu.
		If activeSpread.Name = "sprHouseProperty" Then
			Exit Sub
		End If
		
		DeleteRows(activeSpread)
		' Each listed Change handler is called with Nothing for sender and e, so its recalculation
		' must not depend on those arguments. Grids not named here lose the rows with no
		' recalculation.
		If activeSpread.Name = "sprOSOther" Then
			sprOSOther_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprAmtAccumulatedDetail" Then 
			sprAmtAccumulatedDetail_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprSchKPartB" Then 
			sprSchKPartB_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprSchKPartc" Then 
			sprSchKPartC_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprSchKPartD" Then 
			sprSchKPartD_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprSchKPartE" Then 
			sprSchKPartE_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprIncChargebleIT3" Then 
			sprIncChargebleIT3_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprAdvanceTax" Then 
			sprAdvanceTax_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprTDS16A" Then 
			sprTDS16A_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprTDS26QB" Then 
			sprTDS26QB_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprTCS" Then 
			sprTCS_Change(Nothing, Nothing)
		ElseIf activeSpread.Name = "sprITR2SchdTR" Then 
			sprITR2SchdTR_Change(Nothing, Nothing)
		End If
	End Sub
End Class
