' Sets up the set-off and deductions screen when it loads: it titles the window, runs the default,
' depreciation, assessment-year and deduction loaders in order, then recalculates current-year
' set-off or copies current losses across. blnFormLoad stays True during setup and is cleared on
' both the normal and the error exit. The TextChanged and ButtonClicked handlers are attached only
' after the initial values are written, so those writes are not passed to them. Clicking a button
' in the brought-forward grid recomputes the total loss.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

	Private Sub frmDeduction_Load(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim ColCount As Short
		Dim LoopCount As Short
		Dim intCount1 As Short
        On Error GoTo FormLoad_Err
		blnFormLoad = True
		blnNoteChange = False
		' Makes the last row active in the column five from the right, then scrolls the grid to
		' its top-left corner.
		sprBfLosses_Sheet1.SetActiveCell(sprBfLosses_Sheet1.RowCount - 1, sprBfLosses_Sheet1.ColumnCount - 5)
        sprBfLosses.ShowCell(0, 0, 0, sprBfLosses_Sheet1.ColumnCount - 5, FarPoint.Win.Spread.VerticalPosition.Top, HorizontalPosition.Left)
		pnlDeduction.Dock = System.Windows.Forms.DockStyle.Fill
		pnlDeduction.Visible = True
		pnlDeduction.BringToFront()
        If blnNewTaxRegime Then
            Me.Text = "GalreRen IT - Set off/Deductions - A.Y. " & vbNullString & strAY & vbNullString & " - " & vbNullString & strAssesseeName & " (" & vbNullString & strAssesseeStatus & " ) " & labSeniorCitizen & " (Opted New Tax Regime)"
        Else
            Me.Text = "GalreRen IT - Set off/Deductions - A.Y. " & vbNullString & strAY & vbNullString & " - " & vbNullString & strAssesseeName & " (" & vbNullString & strAssesseeStatus & " ) " & labSeniorCitizen
        End If
        pnlSetoff.Visible = False
		System.Windows.Forms.Application.DoEvents()
		DefaultSetting()
		DeprecationYear()
		PopulateAYInBFLosses()
        LoadDeductions()
        System.Windows.Forms.Application.DoEvents()
        If chkAutoCurrSetoff.Checked = True Then
            ReSetOffLosses()
        Else
            ' Copies with a one-row shift: current-loss rows 1 to 13 (column 5) go to set-off rows
            ' 0 to 12 (column 1).
            For LoopCount = 1 To 13
                sprPrevLossSetOff_Sheet1.Cells(LoopCount - 1, 1).Value = sprCurrLosses_Sheet1.Cells(LoopCount, 5).Value
            Next
        End If
        sprDeduction.Focus()
        sprDeduction_Sheet1.SetActiveCell(sprDeduction_Sheet1.NonEmptyRowCount, 0)
        blnFormLoad = False
        ' Setting an already-checked box to True raises no CheckedChanged, so the box is cleared
        ' and checked again; with blnFormLoad now False, the handler runs fully.
        If chkAutoBFSetOff.Checked = True Then
            chkAutoBFSetOff.Checked = False
            chkAutoBFSetOff.Checked = True
        End If

        'Remove zero from Loss table
        System.Windows.Forms.Application.DoEvents()
        ' Rows 3 to 18, columns 1 to 8. Val returns 0 for non-numeric text too, so such cells are
        ' also blanked.
        For LoopCount = 3 To 18
            For intCount1 = 1 To 8
                If Val(sprBfLosses_Sheet1.Cells(LoopCount, intCount1).Value) = 0 Then
                    sprBfLosses_Sheet1.Cells(LoopCount, intCount1).Text = ""
                End If
            Next
        Next
        'End of removing zero from table
        If strAY >= "2019-20" Then
            StrSql = "select sum(AddLessAmt) from BussAddLess where AssesseeNo=" & intAssesseeNo.ToString & _
         " and AY ='" & strAY.Replace("\", "\\").Replace("'", "''") & "' and AddLessType='Less' and AddLessDesc in('Depreciation allowable as per Income Tax act','Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)') "

            dblDepreciation = Val(GetSqlvalue(StrSql, Nothing).ToString)
            ' The carried-forward business loss is held as a negative number. Loss -50000 and
            ' depreciation 30000 give txtDep -30000. Loss -20000 and depreciation 30000 give
            ' -20000. Zero depreciation gives 0.
            If dblDepreciation > 0 And -Val(txtBussLossCF.Text) >= dblDepreciation Then
                txtDep.Text = -dblDepreciation
            ElseIf dblDepreciation > 0 And -Val(txtBussLossCF.Text) <= dblDepreciation Then
                txtDep.Text = Val(txtBussLossCF.Text)
            Else
                txtDep.Text = 0
            End If
        End If
        AddHandler txtBussLossCF.TextChanged, AddressOf txtBussLossCF_TextChanged
        AddHandler txtDep.TextChanged, AddressOf txtDep_TextChanged
        AddHandler txtCapital.TextChanged, AddressOf txtCapital_TextChanged
        AddHandler sprBfLosses.ButtonClicked, AddressOf sprBfLosses_ButtonClicked
        ' Called once by hand so the loaded depreciation value takes effect, since the handler was
        ' attached after txtDep was set.
        txtDep_TextChanged(Nothing, Nothing)
        ' For each year column in header row 0, finds the first "Original" return row for that
        ' year that has a non-empty column 1, and writes that value into row 2.
        For ColCount = 1 To sprBfLosses_Sheet1.ColumnCount - 1
            For LoopCount = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                If Trim(sprBfLosses_Sheet1.Cells(0, ColCount).Text) = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(LoopCount, 0).Text) And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(LoopCount, 1).Text) <> "" And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(LoopCount, 3).Text) = "Original" Then
                    sprBfLosses_Sheet1.Cells(2, ColCount).Text = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(LoopCount, 1).Text)
                    Exit For
                End If
            Next
        Next

        ' Stops at the first 80TTA row, or at the first 80TTB row from 2022-23 on. 80TTA is zeroed
        ' when set-off cell (8,5) is zero. For 80TTB, if (8,5)=40000 and column 3 holds 50000, the
        ' claim becomes 40000.
        For lopRow As Short = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(lopRow, 0).Text.StartsWith("80TTA") Then
                If CInt(Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value)) = 0 Then
                    sprDeduction_Sheet1.Cells(lopRow, 2).Text = 0
                    CalTotalDeduction(lopRow, 2)
                End If
                Exit For
            ElseIf sprDeduction_Sheet1.Cells(lopRow, 0).Text.StartsWith("80TTB") And strAY >= "2022-23" Then
                If Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) <= Val(sprDeduction_Sheet1.Cells(lopRow, 3).Value) Then
                    sprDeduction_Sheet1.Cells(lopRow, 2).Text = Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value)
                    CalTotalDeduction(lopRow, 2)
                End If
                Exit For
            End If

        Next
        ' From 2021-22, shows the new-regime text and compares total deductions with the
        ' new-regime figure.
        If strAY >= "2021-22" Then
            Dim objNrt As clsNewRegimeInc
            objNrt = New clsNewRegimeInc
            objNrt.VisibleNewRegimeText("Deduction")
            objNrt.MatchIncome(Val(txtDeductibleAmtTotal.Text), Val(txtNewTaxRegime.Text))
        End If
FormLoad_Exit:
        blnFormLoad = False
        Exit Sub
' Logs and reports the error, then resumes at the exit label so the load flag is still cleared.
FormLoad_Err:
        ClsError.LogError("frmDeduction - frmDeduction_Load")
        ClsError.ReportErrors()
        Resume FormLoad_Exit
    End Sub


#Region "---------------Set Off and Loss Carry--------------- "

    Private Sub sprBfLosses_ButtonClicked(sender As Object, e As EditorNotifyEventArgs)
        CalculateTotalLoss()
    End Sub

#End Region
End Class
