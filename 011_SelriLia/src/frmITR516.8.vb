' Income-tax return worksheet logic: text-box handlers feed one another in a chain, from gross
' income down to tax payable or refund. Assigning a box's Text raises that box's TextChanged,
' which drives the next step. The house-property grid keeps one property per column. Its
' per-column results are totalled into text boxes, and the net figure is passed on to the
' current-year set-off grid. The business-income grid copies its final figure into the set-off
' routine, and a pop-up detail grid supplies one of its cells.
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Balance income is gross income less the 10A and Chapter VI-A deductions, never below zero.
    ''' For example, 500000 − 0 − 150000 gives 350000, while deductions of 600000 give 0. Writing
    ''' the balance box fires the rounding and aggregation handler below.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged, txtDeduction10A.TextChanged, txtDeductionChapVIA.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub

    ''' <summary>
    ''' The Chapter VI-A total is the sum of its two parts. Writing it re-runs the balance
    ''' calculation above.
    ''' </summary>
    Private Sub txtDeductVIAI_TextChanged(sender As Object, e As System.EventArgs) Handles txtDeductVIAI.TextChanged, txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    ''' <summary>
    ''' The balance is rounded in place with RoundNumberToNearest10 and then Math.Round. Writing the
    ''' box raises this handler again, but a WinForms Text assignment that leaves the text unchanged
    ''' raises no event, so the loop ends once the rounded value is stable.
    ''' </summary>
    Public Sub txtBalanceTotalIncome_TextChanged(sender As Object, e As System.EventArgs) Handles txtBalanceTotalIncome.TextChanged, txtAgriIncome.TextChanged, txtSchSITotalIncome.TextChanged
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))
        ' Aggregate income is balance less the Schedule SI income plus agricultural income,
        ' floored at zero.
        If (Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        Else
            txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
        End If
        ' The rounded balance is pushed into the AMT grid, and that grid's Change handler is
        ' called directly with Nothing for both arguments.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub

	''' <summary>
	''' The cess is 3% of deemed income plus surcharge, converted with CInt, so it rounds to the
	''' nearest whole number. For example, (100000 + 10000) × 0.03 gives 3300. This handler also
	''' listens to the cess box, so writing the cess re-enters it once, recomputes the same value
	''' and stops.
	''' </summary>
	Private Sub txtdeemedIncome_TextChanged(sender As Object, e As System.EventArgs) Handles txtdeemedIncome.TextChanged, txtdeemedEducation.TextChanged, txtDeemedSurcharge.TextChanged
		txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
		' Deemed tax is deemed income + surcharge + cess.
		txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
	End Sub

	Private Sub txtdeemedTax_TextChanged(sender As Object, e As System.EventArgs) Handles txtdeemedTax.TextChanged, txtGrossTaxLiability.TextChanged
		' Gross tax payable is the larger of deemed tax and the normal gross tax liability. When
		' the two are equal, the liability value is used.
		txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
		' The deemed tax is mirrored into the AMT credit grid, at row 0, column 5.
		sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
	End Sub

	Private Sub txtNormalRateTax_TextChanged(sender As Object, e As System.EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
		' Tax on total income is normal-rate tax plus special-rate tax less rebate. It is set to 0
		' whenever that result is zero or negative.
		If Val(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)) > 0 Then
            txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
        Else
            txtTaxPayableOnTotalIncome.Text = 0
        End If
    End Sub

	Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As System.EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged, txtSurcharge.TextChanged, txtEduCess.TextChanged
		' The same 3% cess rule as the deemed-tax handler applies here, on tax plus surcharge.
		' Because the handler also watches the cess box, writing it triggers one extra pass that
		' changes nothing. The resulting liability feeds the gross-tax-payable comparison.
		txtEduCess.Text = CInt(Val(Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.03)
		txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
	End Sub

    Private Sub txtGrossTaxPayable_TextChanged(sender As Object, e As System.EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        ' Tax paid under 115JD is credited against gross tax payable, with the result never below
        ' zero.
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then
            txtTaxPayable115JD.Text = 0
        Else
            txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
        End If
    End Sub

    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As System.EventArgs) Handles txtTaxPayable115JD.TextChanged, txtTotalRelief.TextChanged
        ' Relief is deducted next, with the result again floored at zero, giving the net tax
        ' liability.
        If Val(Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
        End If
    End Sub

    Private Sub txtRelief90_TextChanged(sender As Object, e As System.EventArgs) Handles txtRelief90.TextChanged, txtRelief91.TextChanged
        ' Total relief is the sum of the two relief boxes.
        txtTotalRelief.Text = Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As System.EventArgs) Handles txtNetTaxLiability.TextChanged, txtTotalInterest.TextChanged
        ' Aggregate liability is net tax plus total interest.
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtInt234A_TextChanged(sender As Object, e As System.EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged
        ' Total interest is the sum of the three interest boxes.
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtAggregateLiability_TextChanged(sender As Object, e As System.EventArgs) Handles txtAggregateLiability.TextChanged, txtTotalTaxesPaid.TextChanged
        ' At most one of tax payable and refund is non-zero, and both are 0 when liability equals
        ' taxes paid. For example, a liability of 12000 with 15000 paid gives payable 0 and refund
        ' 3000.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        ' Total taxes paid is the sum of advance tax, TDS, TCS and self-assessment tax. Writing it
        ' updates payable or refund.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

#Region "ITR2 Sch.HP"

    'ITR2 PROPERTIES HELD BY CO-OWNER
    Private Sub sprITR2CoOwnerProp_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        ' When the user advances past the last cell, a row is added, so the grid grows as entries
        ' are typed.
        If e.AdvanceNext Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub


    'TENANT
    Private Sub sprTenantDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTenantDetails.Advance
        If e.AdvanceNext Then
            sprTenantDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' In this grid each property occupies a column, so advancing adds a column instead of a row.
    ''' </summary>
    Private Sub sprHouseProperty_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext Then
            HPAdvanceNext()
        End If
    End Sub

    Private Sub cmdDetailsOfCoOwner_Click(sender As System.Object, e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        ' Each click toggles the co-owner panel, bringing it to the front when it is shown.
        If Not grpITR2CoOwnProperty.Visible Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    Private Sub btnTenantDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnTenantDetails.Click
        If Not grbTenant.Visible Then
            grbTenant.Visible = True
            ' The tenant panel is given a fixed position and size each time it is opened.
            grbTenant.Location = New System.Drawing.Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New System.Drawing.Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprHouseProperty_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        ' These MouseDown handlers record the most recently clicked grid in the form-level
        ' activeSpread field.
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprTenantDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub

    ''' <summary>
    ''' A new property column is appended and set up from the column before it. Its header width and
    ''' font are copied, and for each non-empty row the cell font, cell type and formula are copied
    ''' too.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        ' Operator precedence makes 1.ToString() evaluate first, so the label is ColumnCount minus
        ' "1", coerced to a number. That equals the new column's index: with three columns already
        ' present, the new count is 4 and the label is 3.
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString()
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        For i As Integer = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(i, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    Private Sub sprHouseProperty_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Column 0 is left out of the calculation. Only columns from 1 onward are computed.
        If e.Column > 0 Then
            HPCalculation(e.Column)
        End If
        ' When the row-4 flag reads "False", the row-5 multiplier is reset to 1.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Each column is computed top-down. Row 12 is rows 10 + 11, row 13 is row 9 − row 12, row 14
    ''' is row 13 (scaled by row 5 when row 4 is "True"), row 15 is 30% of row 14 when positive, row
    ''' 17 is row 15 + row 16, and row 18 is row 14 − row 17. For example, 240000, 0 and 12000 give
    ''' 228000, then 68400, then with interest of 50000 give 118400 and 109600.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Int16)
        Dim TotalHPA, TotalHPBC, balanceHP As Double
        TotalHPA = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        TotalHPBC = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = TotalHPBC
        balanceHP = TotalHPA - TotalHPBC
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = balanceHP
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        sprHouseProperty_Sheet1.Cells(17, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(18, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value)

        ' The totals are cleared first because the loop below accumulates by reading each box's
        ' own text back. Without the reset, every recalculation would add onto the previous
        ' totals.
        txtTotalAnnualLetableValue.Text = ""
        txtRentUnrealised.Text = ""
        txtTaxesPaidToLA.Text = ""
        txtTotalBPlusC.Text = ""
        txtTotalBalance.Text = ""
        txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = ""
        txtTotalInterestPayable.Text = ""
        txtTotalHPIncome.Text = ""
        txtTotalHousePropIncome.Text = ""

        ' All filled property columns are summed, not just the edited one. Each write to the final
        ' total box fires the house-property total handler, and only the last pass leaves the
        ' final value.
        For j = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, j).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, j).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, j).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, j).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, j).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, j).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, j).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, j).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, j).Value)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, j).Value))
        Next

    End Sub

    Private Sub txtRentEalier25A_TextChanged(sender As Object, e As System.EventArgs) Handles txtRentEalier25A.TextChanged
        ' The house-property total is net property income plus the 25A and 25B amounts. The same
        ' formula appears in all three handlers, so whichever input changes produces the same
        ' result.
        txtHPTotal.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEalier25A.Text) + Val(txtArrearRent25B.Text)
    End Sub
    Private Sub txtArrearRent25B_TextChanged(sender As Object, e As System.EventArgs) Handles txtArrearRent25B.TextChanged
        txtHPTotal.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEalier25A.Text) + Val(txtArrearRent25B.Text)
    End Sub

    Private Sub txtTotalHousePropIncome_TextChanged(sender As Object, e As System.EventArgs) Handles txtTotalHousePropIncome.TextChanged
        txtHPTotal.Text = Val(txtTotalHousePropIncome.Text) + Val(txtRentEalier25A.Text) + Val(txtArrearRent25B.Text)
    End Sub

	Private Sub txtHPTotal_TextChanged(sender As Object, e As System.EventArgs) Handles txtHPTotal.TextChanged
        ' A negative total becomes a zero income and a positive loss amount. For example, −40000
        ' gives income 0 and loss 40000.
        txtHPIncome.Text = IIf(Val(txtHPTotal.Text) < 0, 0, Val(txtHPTotal.Text))

        If Val(txtHPTotal.Text) < 0 Then
            txtHPLoss.Text = Val(-(Val(txtHPTotal.Text)))
            ' The set-off grid receives only a non-negative figure: 0 on a loss, otherwise the
            ' total as text.
            sprCurrYearSetoff_Sheet1.Cells(0, 1).Value = 0
        Else
            txtHPLoss.Text = ""
            sprCurrYearSetoff_Sheet1.Cells(0, 1).Value = txtHPTotal.Text
        End If
        ' A synthetic change event at row 0, column 0 is built so that the set-off grid's handler
        ' recalculates immediately.
        sprCurrYearSetoff_Change(sender, New ChangeEventArgs(New SpreadView(sprCurrYearSetoff), 0, 0))
    End Sub
    Private Sub sprHouseProperty_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHouseProperty.ButtonClicked
        ' Only the row-4 button matters. It sets the row-5 multiplier to 1 when the flag reads
        ' False and to 0 otherwise.
        If e.Row = 4 Then
            If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = False Then
                sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
            Else
                sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 0
            End If
        End If
    End Sub

#End Region


#Region "ITR2 SCH.BP"
	Private Sub sprSchBP_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
		' The detail button at row 12, column 5 opens the pop-up detail panel.
		If e.Column = 5 Then
			Select Case e.Row
				Case 12
					pnlBP1.Visible = True
					pnlBP1.BringToFront()
			End Select
		End If
	End Sub

	Private Sub sprSchBP_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        ' The figure in row 64 is copied to row 65 and passed to BPSetOff, and the set-off grid is
        ' then recalculated. btnBP1 calls this handler with Nothing arguments, so it does not read
        ' them.
        sprSchBP_Sheet1.Cells(65, 5).Value = sprSchBP_Sheet1.Cells(64, 5).Value
        BPSetOff(sprSchBP_Sheet1.Cells(65, 5).Value)
        sprCurrYearSetoff_Change(sender, New ChangeEventArgs(New SpreadView(sprCurrYearSetoff), 0, 0))
    End Sub

	Private Sub btnBP1_Click(sender As Object, e As System.EventArgs) Handles btnBP1.Click
		Dim sumAmount As Double
		Dim but As New ButtonCellType
		' The detail amounts in column 1 of every non-empty row are summed.
		For i = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
			sumAmount = sumAmount + Val(sprBP1_Sheet1.Cells(i, 1).Value)
		Next
		' A zero sum restores the "Details" caption and stores 0. Otherwise the sum becomes both
		' the button caption and the cell value, so the button displays the amount.
		If sumAmount = 0 Then
			but.Text = "Details"
			sprSchBP_Sheet1.Cells(12, 5).CellType = but
			sprSchBP_Sheet1.Cells(12, 5).Value = 0
		Else
			but.Text = sumAmount
			sprSchBP_Sheet1.Cells(12, 5).CellType = but
			sprSchBP_Sheet1.Cells(12, 5).Value = sumAmount
		End If
		' The business-income recalculation runs before the panel is hidden, so the new amount
		' reaches the set-off immediately.
		sprSchBP_Change(Nothing, Nothing)
		pnlBP1.Visible = False
	End Sub

	Private Sub sprBP1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBP1.Advance
		If e.AdvanceNext Then
			' As with the other entry grids, advancing past the end adds a row.
			sprBP1_Sheet1.RowCount += 1
		End If
	End Sub
#End Region

	Private Sub sprBPSetOff_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change
        ' Editing the set-off grid re-applies BPSetOff using the business figure currently held in
        ' row 65, column 5.
        BPSetOff(sprSchBP_Sheet1.Cells(65, 5).Value)
	End Sub
End Class
