' Keeps the return form's derived figures current: each TextChanged or grid Change handler
' re-reads its inputs with Val, so blank or non-numeric text counts as 0, and writes totals back
' into other controls. Writing a text box's Text raises that box's own TextChanged, so results
' cascade through chained handlers. For example, a Change on the special-income grid rebuilds the
' schedule totals, which are mirrored into txtSplRateTax, which recomputes tax payable, then the
' amount after txtRebate87A, then the 4% add-on and the gross liability. Grid handlers rebuild
' their totals from scratch on every edit, so no running state is carried between events.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG10Per.TextChanged, txtLTCG20Per.TextChanged
            ' Both handled boxes feed one sum, so an edit to either one refreshes txtLTCG.
            txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text)
        End Sub

    Private Sub txtdeemedIncome_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedIncome.TextChanged
            ' The add-on is 4% of income plus surcharge, rounded by CInt (ties go to the even
            ' integer). For example, 10000 + 500 gives 10500 * 0.04 = 420. Writing it fires
            ' txtdeemedEducation_TextChanged, and the next statement then sets the tax total again
            ' from the new value.
            txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.04)
            txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtDeemedSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSurcharge.TextChanged
        ' Same calculation as in the income handler, so an edit to either input leads to the same
        ' add-on and total.
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.04)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtdeemedEducation_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedEducation.TextChanged
            ' Covers direct edits to the add-on box as well as the writes made by the two handlers
            ' above.
            txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
            ' The result is floored at zero. For example, 5000 + 2000 - 8000 = -1000, so 0 is
            ' written.
            If Val(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)) > 0 Then
                txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
            Else
                txtTaxPayableOnTotalIncome.Text = 0
            End If
    End Sub

    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        ' Unlike the sum above, this difference is not floored at zero. Writing it triggers the
        ' add-on and gross liability handler.
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtRebate87A_TextChanged(sender As Object, e As EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtTaxPybleOnRebate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPybleOnRebate.TextChanged, txtTotSurcharge.TextChanged
            ' Math.Round uses round-half-to-even by default. For example, 312 * 0.04 = 12.48 gives
            ' 12.
            txtEduCess.Text = System.Math.Round((Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.04)
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
            ' Lets a manual edit of the add-on flow straight into gross liability.
            txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtGrossTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPaid115JD.TextChanged, txtGrossTaxPayable.TextChanged
        ' Floored at zero: a paid amount larger than the gross amount gives 0, not a negative
        ' value. The result then drives txtTaxPayable115JD_TextChanged.
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then
            txtTaxPayable115JD.Text = 0
        Else
            txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
        End If
    End Sub

    Private Sub txtRelief89_TextChanged(sender As Object, e As EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        ' The relief total feeds the net liability handler below, which is also triggered by this
        ' box.
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable115JD.TextChanged, txtTotalRelief.TextChanged
        ' Net liability is never negative. For example, 3000 payable minus 5000 relief writes 0.
        If Val(Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
        End If
    End Sub

    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234C.TextChanged, txtInt234B.TextChanged, txtInt234A.TextChanged, txtInt234F.TextChanged
        ' Recomputes when any of the four interest fields changes; the total then drives
        ' txtAggregateLiability.
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text) + Val(txtInt234F.Text)
    End Sub

    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInterest.TextChanged, txtNetTaxLiability.TextChanged
        ' Aggregate liability is net liability plus total interest, with no floor.
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged, txtTDSPaid.TextChanged, txtAdvTaxPaid.TextChanged
        ' txtAdvTaxPaid and txtSATaxPaid are also written by sprAdvanceTax_Change, so this total
        ' follows the grid when auto-calculation is on.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub sprHouseProperty_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Column 0 is skipped for the calculation, but the row-4 check below still runs for it.
        If e.Column > 0 Then
            HPCalculation(e.Column)
        End If

        ' If the row-4 flag reads "False", row 5 is reset to 1. HPCalculation reads row 5 only
        ' when the flag reads "True".
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Works on one property column, then recomputes the form totals over every used column. Rows
    ''' 12 and 13 are derived from rows 9 to 11, row 14 from 13 (scaled by row 5 when row 4 reads
    ''' "True"), row 15 from 14, row 17 from 15 and 16, and row 19 from 14 and 17. Example: 120000,
    ''' 0, 10000, factor 0.5, interest 20000 gives 10000, 110000, 55000, 16500, 36500 and 18500.
    ''' </summary>
    Private Sub HPCalculation(intCol As Int16)
        Dim dblBCVal As Double
        Dim dblCVal As Double
        Dim dblDVal As Double
        'Part A  : Gross Rent Received or receivable/receipt
        dblBCVal = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        dblCVal = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        dblDVal = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblCVal + dblDVal
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = dblBCVal - (dblCVal + dblDVal)

        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = System.Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = System.Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            ' Row 15 is 30% of row 14, but only when row 14 is positive; otherwise it is 0.
            sprHouseProperty_Sheet1.Cells(15, intCol).Text = System.Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If

        sprHouseProperty_Sheet1.Cells(17, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(19, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Text) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Text)
        ' The totals are blanked so the loop below starts each accumulation from Val("") = 0.
        txtTotalHousePropIncome.Text = ""
        txtTotalHPIncome.Text = ""
        txtTotalAnnualLetableValue.Text = ""
        txtRentUnrealised.Text = ""
        txtTaxesPaidToLA.Text = ""
        txtTotalBPlusC.Text = ""
        txtTotalBalance.Text = ""
        txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = ""
        txtTotalInterestPayable.Text = ""
        ' Starts at column 1, matching the handler's skip of column 0.
        For c As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, c).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, c).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, c).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, c).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, c).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + System.Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, c).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, c).Text)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, c).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, c).Text)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + System.Math.Round(Val(sprHouseProperty_Sheet1.Cells(19, c).Value))
        Next

    End Sub

    Private Sub txtHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtHousePropIncome.TextChanged
        txtHPIncome.Text = Val(txtHousePropIncome.Text)
        If Val(txtHousePropIncome.Text) < 0 Then
            ' A negative income is stored as a positive amount in cell (0, 2) and cell (2, 1) is
            ' zeroed. For example, -150000 puts 150000 in (0, 2). A positive income goes to (2, 1)
            ' instead.
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(-Val(txtHousePropIncome.Text))
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = txtHousePropIncome.Text
        End If
        ' Copies the last column of setoff rows 1 to 13 into column 1, rows 0 to 12, of the
        ' brought-forward sheet, shifting each row up by one. The displayed Text is copied, not
        ' the raw value.
        For intCol As Integer = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intCol, 1).Value = sprCurrYearSetoff_Sheet1.Cells(intCol + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    Private Sub txtSalaryIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalaryIncome.TextChanged
        txtSalIncome.Text = Val(txtSalaryIncome.Text)
        ' Salary goes into row 1 of the setoff grid. The same last-column copy as above follows so
        ' both sheets stay aligned.
        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(txtSalaryIncome.Text)
        For intCol As Integer = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intCol, 1).Text = sprCurrYearSetoff_Sheet1.Cells(intCol + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    Private Sub sprLTCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        ' Row 96 is row 94 minus row 95. When row 94 is positive the result is floored at zero:
        ' 50000 - 60000 gives 0. When row 94 is zero or negative the difference is kept: -20000 -
        ' 5000 gives -25000.
        If Val(sprLTCG_Sheet1.Cells(94, 4).Value) > 0 Then
            If Val(sprLTCG_Sheet1.Cells(95, 4).Value) >= Val(sprLTCG_Sheet1.Cells(94, 4).Value) Then
                sprLTCG_Sheet1.Cells(96, 4).Value = 0
            Else
                sprLTCG_Sheet1.Cells(96, 4).Value = Val(sprLTCG_Sheet1.Cells(94, 4).Value) - Val(sprLTCG_Sheet1.Cells(95, 4).Value)
            End If
        Else
            sprLTCG_Sheet1.Cells(96, 4).Value = Val(sprLTCG_Sheet1.Cells(94, 4).Value) - Val(sprLTCG_Sheet1.Cells(95, 4).Value)
        End If
        CalculateTotalCG()
    End Sub

    Private Sub sprSTCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub

    Private Sub txtTotalLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalCGSTCG.TextChanged, txtTotalLTCG.TextChanged
        ' A negative long-term figure adds nothing, while a negative short-term figure still
        ' lowers the total. For example, STCG -10000 and LTCG -5000 gives -10000.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))

    End Sub

    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        ' The wait cursor is shown only while the acknowledgement is being built.
        Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums column 1 over the rows of the given sheet and shows the result as a button in
    ''' sprLTCG_Sheet1, not in the given sheet. A zero sum gives the caption "Details" and value 0;
    ''' otherwise the sum is both caption and value. A new ButtonCellType is created on each call.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim intRow As Integer
        Dim dblLoans As Double
        Dim intButton As New FarPoint.Win.Spread.CellType.ButtonCellType

        dblLoans = 0
        For intRow = 0 To Spread.NonEmptyRowCount - 1
            dblLoans += Val(Spread.Cells(intRow, 1).Value)
        Next
        If dblLoans = 0 Then
            intButton.Text = "Details"
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = intButton
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = 0
        Else
            intButton.Text = dblLoans
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = intButton
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = dblLoans
        End If
    End Sub

    Private Sub sprSetoffBfLosses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' Adds row 15 across columns 2 to 4 of the brought-forward sheet.
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(15, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(15, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(15, 4).Value)
        For intRow As Int16 = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Rows are found by exact label text in column 0, so changing a label stops that row
            ' from being filled. The values written here feed the totals in
            ' sprIncChargebleIT3_Change.
            If sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "111A (STCG on shares where STT paid)" Then
                sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value)
            End If
            If sprIncChargebleIT3_Sheet1.Cells(intRow, 0).Text = "112 (LTCG on others)" Then
                sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(10, 5).Value)
            End If
        Next
    End Sub

    Private Sub txtOtherExemptIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherExemptIncome.TextChanged, txtDividendExmptIncome.TextChanged, txtInterestExmptIncome.TextChanged, txtGrossAgri.TextChanged, txtExemptPass.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtExemptPass.Text)
    End Sub

    Private Sub sprIncChargebleIT3_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        ' The totals are blanked so each change rebuilds them from zero instead of adding to the
        ' old sums.
        txtSchdSITotal.Text = ""
        txtSITotInc.Text = ""
        txtSITAXTotal.Text = ""
        For intRow As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSITotInc.Text = Val(txtSITotInc.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 4).Value
        Next
    End Sub

    Private Sub txtSchdSITotal_TextChanged(sender As Object, e As EventArgs) Handles txtSITAXTotal.TextChanged, txtSchdSITotal.TextChanged, txtSITotInc.TextChanged
        ' Mirrors the schedule totals into the main computation. Writing txtSplRateTax re-runs the
        ' tax-payable chain.
        txtSplIncome.Text = txtSITotInc.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    Private Sub sprAdvanceTax_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""
        For intRow As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' The overall total counts every row, whatever its type.
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
        Next
        ' Only when blnAutoCalculate is True are the paid-tax boxes split by row type. Both are
        ' reset to 0 first because the loop adds to them. Rows labelled exactly "Advance Tax" go
        ' to txtAdvTaxPaid and every other row goes to txtSATaxPaid.
        If blnAutoCalculate = True Then
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0
            For intRow As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                If sprAdvanceTax_Sheet1.Cells(intRow, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
                End If
            Next
        End If
    End Sub

    Private Sub sprTDS16_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16.Change
        ' Both totals restart from blank, so they match the grid's current rows.
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""
        For intRow As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(intRow, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(intRow, 3).Value)
        Next
    End Sub

    Private Sub sprTDS16A_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        For intRow As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            ' Only column 8 of each used row feeds the total.
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(intRow, 8).Value)
        Next
    End Sub


End Class
