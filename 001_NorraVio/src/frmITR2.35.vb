' Event handlers on the return form keep derived totals in step as the user edits text boxes and
' grids. Many of them write a text box whose own TextChanged handler then fires, so results
' cascade. For example, the salary grid sets txtSalaryIncome, which updates txtSalIncome and the
' current-year set-off grid. That grid then feeds the brought-forward loss grid, which feeds the
' special-rate income rows. Tax payable and surcharge drive cess and gross liability, with the
' surcharge source chosen by the form-wide strAY. The ComboCloseUp handlers split a picked "code -
' description" entry into two cells.
Imports Microsoft.Win32

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cess is 3% of tax plus surcharge: Math.Round to two places, then CInt rounds to a whole
    ''' number. For example, 12345 + 0 gives 370.35, which becomes 370. strAY is compared as a
    ''' string, so "2018-19" takes the first branch and "2016-17" the second.
    ''' </summary>
    Private Sub txtTaxPybleOnRebate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        If strAY >= "2017-18" Then
            ' Assigning txtEduCess raises txtEduCess_TextChanged before the next line runs, so the
            ' next line's write to txtGrossTaxLiability is the one that remains.
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        Else
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
        End If

    End Sub

    ''' <summary>
    ''' Does the same work as txtTaxPybleOnRebate_TextChanged, so a change to either surcharge box
    ''' recomputes cess and gross liability with the same year rule.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtTotSurcharge.TextChanged
        If strAY >= "2017-18" Then
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        Else
            txtEduCess.Text = CInt(Math.Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.03), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
        End If

    End Sub

    ''' <summary>
    ''' Fires both when the user types a cess figure and when the handlers above assign one, so
    ''' gross liability follows a manual override of cess as well.
    ''' </summary>
    Private Sub txtEduCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Income charged at special rates is the plain sum of six boxes, and Val treats a blank box as
    ''' 0. This handler also listens to its own output box.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWinningFromLotteries.TextChanged, txtOthIncomeUndXIIA.TextChanged, txtIncChrgAtSpecialRate.TextChanged, txtDTAA.TextChanged, txtOS115BBF.TextChanged, txtOS115BBE.TextChanged, txtOS115BBDA.TextChanged
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOS115BBDA.Text) + Val(txtOS115BBE.Text) + Val(txtOS115BBF.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub

    ''' <summary>
    ''' A negative house-property figure is a loss. The income box gets 0, and the loss is moved as
    ''' a positive number into row 0, column 2 of the current-year set-off grid. For example, -20000
    ''' gives txtHPIncome 0 and set-off cell "20000". A non-negative figure clears that cell.
    ''' </summary>
    Private Sub txtHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHousePropIncome.TextChanged
        ' IIf evaluates both branches before choosing, which is harmless here because both are
        ' plain Val calls.
        txtHPIncome.Text = IIf(Val(txtHousePropIncome.Text) < 0, 0, Val(txtHousePropIncome.Text))
        If Val(txtHousePropIncome.Text) < 0 Then
            Me.sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(-(Val(txtHousePropIncome.Text)))
        Else
            Me.sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Salary is clamped at 0 and written both to the summary box and to row 1, column 1 of the
    ''' set-off grid. A negative salary is not carried as a loss, unlike house property.
    ''' </summary>
    Private Sub txtSalaryIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalaryIncome.TextChanged
        txtSalIncome.Text = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text))
        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text))
    End Sub

    ''' <summary>
    ''' Rows 1 to 9, column 4 of the current-year set-off grid are copied one row up into rows 0 to
    ''' 8, column 1 of the brought-forward grid. Row 10 of the set-off grid holds totals, and its
    ''' columns 2 and 3 are added to give current-year losses.
    ''' </summary>
    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        Dim i As Integer
        For i = 1 To 9
            Me.sprSetoffBfLosses_Sheet1.Cells(i - 1, 1).Text = Val(Me.sprCurrYearSetoff_Sheet1.Cells(i, 4).Value)
        Next i
        txtLossesOfCurrentYear.Text = Val(Me.sprCurrYearSetoff_Sheet1.Cells(10, 2).Value) + Val(Me.sprCurrYearSetoff_Sheet1.Cells(10, 3).Value)
    End Sub

    ''' <summary>
    ''' Column 7 of the edited row receives the smaller of columns 5 and 6. For example, 5000 and
    ''' 3000 give 3000, and on a tie column 5 is used.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdFSI.Change
        If Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value) > Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value) Then
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value)
        Else
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value)
        End If
    End Sub

    ''' <summary>
    ''' When the picked entry contains a hyphen, the text before the first hyphen stays in column 0
    ''' and the text after it goes to column 1, both trimmed. For example, "US - United States"
    ''' becomes "US" and "United States". Text after a second hyphen is dropped. Once split, column
    ''' 0 has no hyphen, so closing the combo again does nothing.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strVal As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strVal = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strVal, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' The totals are rebuilt from scratch on every edit, so each one is reset before the loop.
    ''' Column 3 adds up to tax on foreign income and column 4 to relief. Column 4 is then split by
    ''' the section in column 5: "90" or "90A" against "91". Any other value counts only toward
    ''' overall relief.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        ' Starting this total blank rather than 0 leaves the box empty when no row is under "91",
        ' because Val("") is 0 once a row adds to it.
        txtTotIncDTANotAppl.Text = ""
        For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Total house-property income plus arrears of rent becomes txtHousePropIncome, which then
    ''' triggers the loss and clamp logic in txtHousePropIncome_TextChanged.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArrearsOfRent.TextChanged, txtTotalHousePropIncome.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearsOfRent.Text)
    End Sub

    ''' <summary>
    ''' For each filled row, column 16 is columns 6, 12, 13 and 14 minus column 15. For example,
    ''' 500000 + 20000 + 0 + 0 - 50000 gives 470000. The row results are summed into
    ''' txtSalaryIncome, and each assignment raises its TextChanged cascade.
    ''' </summary>
    Private Sub sprSalary_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change
        txtSalaryIncome.Text = 0
        For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(i, 16).Value = Val(sprSalary_Sheet1.Cells(i, 6).Value) + Val(sprSalary_Sheet1.Cells(i, 12).Value) + Val(sprSalary_Sheet1.Cells(i, 13).Value) + Val(sprSalary_Sheet1.Cells(i, 14).Value) - Val(sprSalary_Sheet1.Cells(i, 15).Value)
            txtSalaryIncome.Text = Val(txtSalaryIncome.Text) + sprSalary_Sheet1.Cells(i, 16).Value
        Next
    End Sub

    ''' <summary>
    ''' Row 9, column 2 of the brought-forward grid is taken as the total set off. The special-rate
    ''' rows are found by exact label text, so any change to those labels stops column 4 from being
    ''' filled. Row 2 feeds the 111A row and row 6 feeds the 112 row, both from column 3.
    ''' </summary>
    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value)
        For i As Int16 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)" Then
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value)
            End If
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 (LTCG on others)" Then
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' "Yes" enables the Schedule 5A grid and puts the cursor in row 0, column 2. Any other choice
    ''' clears and disables the grid. If row 0, column 2 already holds text, the user is asked
    ''' first, and answering No leaves the grid enabled with its data. The two ClearRange calls
    ''' clear data only from column 2 onward and skip row 2.
    ''' </summary>
    Private Sub cboYesNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSch5A.SelectedIndexChanged
        If cboSch5A.SelectedIndex = -1 Then Exit Sub
        If cboSch5A.Text = "Yes" Then
            sprITR2Sch5A.Enabled = True
            sprITR2Sch5A_Sheet1.SetActiveCell(0, 2)
        Else
            If sprITR2Sch5A_Sheet1.Cells(0, 2).Text <> "" Then
                If MsgBox("Do you want to clear the details of Schedule 5A", MsgBoxStyle.YesNo) = vbYes Then
                    sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                    sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                    sprITR2Sch5A.Enabled = False
                End If
            Else
                sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits the combo choice into code and description in the same way as
    ''' sprITR2SchdFSI_ComboCloseUp.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strVal As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strVal = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strVal, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Splits the combo choice into code and description in the same way as
    ''' sprITR2SchdFSI_ComboCloseUp.
    ''' </summary>
    Private Sub sprITR2SchFAB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strVal As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strVal = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strVal, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Splits the combo choice into code and description in the same way as
    ''' sprITR2SchdFSI_ComboCloseUp.
    ''' </summary>
    Private Sub sprITR2SchFAC_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strVal As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strVal = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strVal, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Splits the combo choice into code and description in the same way as
    ''' sprITR2SchdFSI_ComboCloseUp.
    ''' </summary>
    Private Sub sprITR2SchFAD_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strVal As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strVal = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strVal, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Splits the combo choice into code and description in the same way as
    ''' sprITR2SchdFSI_ComboCloseUp.
    ''' </summary>
    Private Sub sprITR2SchFAF_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strVal As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strVal = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strVal, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Splits the combo choice into code and description in the same way as
    ''' sprITR2SchdFSI_ComboCloseUp.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strVal As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strVal = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strVal, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strVal, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdFSI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
        End If
    End Sub
    Private Sub sprITR2SchdFSI_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
        End If

    End Sub


    ''' <summary>
    ''' Moving forward past the last cell appends a blank co-owner row, so the list grows as the
    ''' user tabs through it.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' In the house-property grid each property is a column, so advancing past the end adds a
    ''' column instead of a row.
    ''' </summary>
    Private Sub sprHouseProperty_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext Then
            HPAdvanceNext()
        End If
    End Sub
    ''' <summary>
    ''' The new last column copies width and header font from the column before it. Each filled row
    ''' also copies that column's font, cell type and formula. Precedence makes the label
    ''' ColumnCount minus 1: 1.ToString gives "1", which is converted back to a number for the
    ''' subtraction. For example, after growing to 4 columns the label is "3".
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        For i As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next

    End Sub
End Class
