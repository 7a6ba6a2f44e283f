' Keeps the form's derived fields in step while the user edits, with TextChanged and grid Change
' handlers that read boxes and cells, compute totals, clamps and cess, and write the results
' elsewhere. Setting a TextBox's Text raises that box's own TextChanged, so edits cascade:
' txtTotalHousePropIncome leads to txtHousePropIncome, then to txtHPIncome and the current-year
' set-off grid, and txtTaxPybleOnRebate leads to txtEduCess, then to txtGrossTaxLiability. The
' ComboCloseUp handlers split a picked "code - text" entry across the first two columns, and the
' Advance handlers grow two grids. Val turns blank or non-numeric text into 0 throughout, and the
' import supplies the unqualified Round.
Imports System.Math
Imports FarPoint.Win.Spread

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that txtEduCess_TextChanged can attach to it with a Handles clause.
    ''' </summary>
    Friend WithEvents txtEduCess As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Recomputes the cess as 4 percent of tax plus surcharge, then the gross liability. For
    ''' example, 10000 tax and 1500 surcharge give 11500 * 0.04 = 460, so the gross is 11960.
    ''' </summary>
    Private Sub txtTaxPybleOnRebate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        ' strAY is compared as a string, which orders years correctly only while every value keeps
        ' the same "YYYY-YY" width: "2018-19" selects the first branch and "2016-17" the second.
        If strAY >= "2017-18" Then                                   '***
            ' Round to 2 places comes first, then CInt rounds to a whole number with banker's
            ' rounding, so 12.5 becomes 12 and 13.5 becomes 14. This assignment raises
            ' txtEduCess_TextChanged before the next line runs.
            txtEduCess.Text = CInt(Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.04), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        Else
            ' In this branch the cess handler triggered here sums txtTotSurcharge, but the
            ' assignment on the next line, using txtSurcharge, is the value that remains.
            txtEduCess.Text = CInt(Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.04), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)

        End If
    End Sub

    ''' <summary>
    ''' Shared by both surcharge boxes, so whichever one the user edits, cess and gross are rebuilt
    ''' with the same year-dependent formula as the tax handler.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSurcharge.TextChanged, txtTotSurcharge.TextChanged
        If strAY >= "2017-18" Then                                   '***
            txtEduCess.Text = CInt(Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.04), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
        Else
            txtEduCess.Text = CInt(Round(Val(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text)) * 0.04), 2))
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the cess box is typed into directly and also when the two handlers above assign
    ''' it, and always totals with txtTotSurcharge.
    ''' </summary>
    Private Sub txtEduCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Any of the five income boxes changing rebuilds txtOSTotSI as their plain sum. Blank boxes
    ''' count as 0, and a box such as "12abc" counts as 12.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWinningFromLotteries.TextChanged, txtIncChrgAtSpecialRate.TextChanged, txtOSPFIncome.TextChanged, txtOSTot115BBE.TextChanged, txtOS_SI_PassIncome.TextChanged
        txtOSTotSI.Text = Val(txtWinningFromLotteries.Text) + Val(txtOSTot115BBE.Text) + Val(txtOSPFIncome.Text) + Val(txtOS_SI_PassIncome.Text) + Val(txtIncChrgAtSpecialRate.Text)
    End Sub

    ''' <summary>
    ''' Splits house-property income by sign. For -5000, txtHPIncome gets 0 and set-off cell (0,2)
    ''' gets 5000. For 3000, txtHPIncome gets 3000 and that cell is blanked.
    ''' </summary>
    Private Sub txtHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHousePropIncome.TextChanged
        ' IIf evaluates both branches before choosing, which is harmless here because Val has no
        ' side effects.
        txtHPIncome.Text = IIf(Val(txtHousePropIncome.Text) < 0, 0, Val(txtHousePropIncome.Text))
        If Val(txtHousePropIncome.Text) < 0 Then                                  '************30.04.2017
            ' Negating the value stores the loss as a positive amount in the set-off grid.
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(-Val(txtHousePropIncome.Text))
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clamps salary at 0 for both the display box and set-off cell (1,1), so a negative salary
    ''' never enters the set-off grid.
    ''' </summary>
    Private Sub txtSalaryIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalaryIncome.TextChanged
        txtSalIncome.Text = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text))
        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = IIf(Val(txtSalaryIncome.Text) < 0, 0, Val(txtSalaryIncome.Text)) '28.07.2016
    End Sub

    ''' <summary>
    ''' Copies column 4 of set-off rows 1 to 11 into column 1 of brought-forward rows 0 to 10. The
    ''' row index is shifted by one, so set-off row 1 feeds brought-forward row 0.
    ''' </summary>
    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        Dim i As Integer
        For i = 1 To 11
            sprSetoffBfLosses_Sheet1.Cells(i - 1, 1).Text = Val(sprCurrYearSetoff_Sheet1.Cells(i, 4).Value)
        Next
        ' Row 12 columns 2 and 3 are added to give the current-year loss total.
        txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value) + Val(sprCurrYearSetoff_Sheet1.Cells(12, 3).Value)
    End Sub

    ''' <summary>
    ''' Column 7 of the edited row becomes the smaller of columns 5 and 6. With 800 and 500 it gets
    ''' 500, and when the two are equal column 5 is used.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdFSI.Change
        If Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value) > Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value) Then
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 6).Value)
        Else
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 7).Value = Val(sprITR2SchdFSI_Sheet1.Cells(e.Row, 5).Value)
        End If
    End Sub

    ''' <summary>
    ''' After a pick such as "X - Y", column 0 keeps "X" and column 1 gets "Y". Text without a
    ''' hyphen is left alone. Only the first two pieces are used, so in "A-B-C" the piece "C" is
    ''' dropped.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strArrText As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Resets every total, then rescans all non-empty rows, so edits and deletions are both
    ''' reflected. Column 3 feeds the tax total and column 4 feeds the relief total.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        Dim i As Integer
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        ' This starts blank rather than 0, so the box stays empty when no row has "91".
        txtTotIncDTANotAppl.Text = ""
        For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            ' Rows whose column 5 is exactly "90" or "90A" add their column 4 to one total, "91"
            ' rows add it to the other, and rows with any other text add to neither.
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Either source box changing sets txtHousePropIncome to their sum, which in turn fires
    ''' txtHousePropIncome_TextChanged and its sign split.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalHousePropIncome.TextChanged, txtHPPassInc.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtHPPassInc.Text) '28.07.2016
    End Sub

    ''' <summary>
    ''' Each non-empty row gets column 8 = column 2 + column 4 + column 6, and the grand total sums
    ''' column 8. For example, rows giving 500 + 200 + 0 and 1000 + 0 + 50 yield 700 and 1050, a
    ''' total of 1750.
    ''' </summary>
    Private Sub sprSalary_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change
        Dim i As Integer
        txtTotalGrossSalary.Text = 0
        For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(i, 8).Value = Val(sprSalary_Sheet1.Cells(i, 2).Value) + Val(sprSalary_Sheet1.Cells(i, 4).Value) + Val(sprSalary_Sheet1.Cells(i, 6).Value)
            txtTotalGrossSalary.Text = Val(txtTotalGrossSalary.Text) + Val(sprSalary_Sheet1.Cells(i, 8).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Sets the brought-forward total from row 11 column 2, then pushes two specific rows' column 3
    ''' values into the matching rows of the income-chargeable grid.
    ''' </summary>
    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        Dim i As Int16
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value)
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Matching relies on exact label text, so any change to these labels in that grid's
            ' rows stops the copy silently.
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)" Then
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value)
            End If
            If sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 (LTCG on others)" Then
                sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Index -1 means nothing is selected, so the handler exits without touching the grid.
    ''' </summary>
    Private Sub cboYesNo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSch5A.SelectedIndexChanged
        If cboSch5A.SelectedIndex = -1 Then Exit Sub
        If cboSch5A.Text = "Yes" Then
            sprITR2Sch5A.Enabled = True
            ' "Yes" unlocks the grid and moves the cursor to the first data cell.
            sprITR2Sch5A_Sheet1.SetActiveCell(0, 2)
        Else
            ' A filled first cell means there is data to lose, so the user is asked first.
            ' Answering No leaves the grid enabled with its data even though the combo no longer
            ' says "Yes".
            If sprITR2Sch5A_Sheet1.Cells(0, 2).Text <> "" Then
                If MsgBox("Do you want to clear the details of Schedule 5A", MsgBoxStyle.YesNo) = vbYes Then
                    ' Clears from column 2 rightward in rows 0 and 1, then from row 3 downward,
                    ' leaving row 2 as it is.
                    sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                    sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                    sprITR2Sch5A.Enabled = False
                End If
            Else
                ' The first cell is empty, so the same clearing and disabling happens without
                ' asking.
                sprITR2Sch5A_Sheet1.ClearRange(0, 2, 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A_Sheet1.ClearRange(3, 2, sprITR2Sch5A_Sheet1.RowCount - 2, sprITR2Sch5A_Sheet1.ColumnCount, True)
                sprITR2Sch5A.Enabled = False
            End If
        End If
    End Sub

    Private Sub sprSchITR2FAA_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strArrText As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprSchITR2FA2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA2.ComboCloseUp
        Dim strArrText As String = ""
        If sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprSchITR2FA2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprSchITR2FA3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA3.ComboCloseUp
        Dim strArrText As String = ""
        If sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprSchITR2FA3_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprSchITR2FA4_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA4.ComboCloseUp
        Dim strArrText As String = ""
        If sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprSchITR2FA4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strArrText As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAC_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strArrText As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strArrText As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAF_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strArrText As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strArrText As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strArrText = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strArrText, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strArrText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then

        End If
    End Sub

    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then

        End If
    End Sub

    ''' <summary>
    ''' Each forward Advance adds one row, so the grid grows as the user keeps moving forward.
    ''' </summary>
    Private Sub sprITR2CoOwnerProp_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprHouseProperty_Advance(sender As Object, e As AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext Then
            HPAdvanceNext()
        End If
    End Sub
    ''' <summary>
    ''' Appends one column shaped like the current last one. The header width, label and font are
    ''' copied from the previous column, and the font, cell type and formula are copied cell by
    ''' cell.
    ''' </summary>
    Private Sub HPAdvanceNext()
        Dim i As Integer = 0
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = (sprHouseProperty_Sheet1.ColumnCount - 1.ToString)
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        ' Only rows up to NonEmptyRowCount get the copied formatting and formulas, so rows below
        ' them stay default in the new column.
        For i = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub
End Class
