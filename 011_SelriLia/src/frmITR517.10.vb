' Keeps the form's tax computation figures consistent by recomputing derived text boxes and grid
' cells whenever an input changes. Most handlers listen to the TextChanged of their inputs, and
' each one writes the box the next handler listens to, so one edit ripples down a chain. One chain
' runs from total less losses through gross total income and balance total income to aggregate
' income. The other runs from tax and cess through gross liability, net liability and aggregate
' liability to payable or refund. The house property grid holds one property per column from
' column 1 onward; it computes each column row by row and sums all columns into total boxes, which
' flow into the current-year set-off grid, as business schedule edits also do. Several grids grow
' by a row or column when the user advances past their end.
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Net of current-year losses is floored at zero, e.g. a total of 50000 with losses of 80000
    ''' gives 0 rather than -30000; writing the result raises the next handler in the chain.
    ''' </summary>
    Private Sub txtTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ''' <summary>
    ''' The same zero floor is applied after brought-forward losses; the result becomes gross total
    ''' income and triggers the deduction step.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ''' <summary>
    ''' Subtracts both the 10A deduction and the combined Chapter VI-A figure, flooring at zero;
    ''' e.g. 300000 - 0 - 150000 gives 150000.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged, txtDeduction10A.TextChanged, txtDeductionChapVIA.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the combined deduction as the sum of its two parts, which in turn reruns the gross
    ''' total income handler.
    ''' </summary>
    Private Sub txtDeductVIAI_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDeductVIAI.TextChanged, txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    Public Sub txtBalanceTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceTotalIncome.TextChanged, txtSchSITotalIncome.TextChanged, txtAgriIncome.TextChanged
        ' Writing the rounded value back raises this same handler again, because it listens to
        ' this box, so the aggregate below is computed from the rounded figure.
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))
        ' Aggregate income is the balance less Schedule SI income plus agricultural income,
        ' floored at zero; e.g. 500000 - 100000 + 20000 gives 420000.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        Else
            txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
        End If
        ' Pushes the balance into the first row of the AMT schedule grid and runs that grid's
        ' change handler directly so its dependent cells recompute.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        sprSCHAMT_Change(Nothing, Nothing)
    End Sub

    Private Sub txtdeemedIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeemedIncome.TextChanged, txtDeemedSurcharge.TextChanged, txtdeemedEducation.TextChanged
        ' Surcharge is 12 percent of deemed income only when the AMT schedule cell (6,3) exceeds
        ' the fixed threshold, otherwise zero; the handler also listens to the surcharge and cess
        ' boxes it writes, so each write re-enters it.
        If Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) > 10000100 Then
            txtDeemedSurcharge.Text = Math.Round(Val(txtdeemedIncome.Text) * 0.12)
        Else
            txtDeemedSurcharge.Text = 0
        End If
        ' Cess is 3 percent of income plus surcharge, rounded to a whole number; e.g. an income of
        ' 10000 with no surcharge gives 300 and a deemed tax of 10300.
        txtdeemedEducation.Text = CInt(Math.Round(Val((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text))) * 0.03))
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtdeemedTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdeemedTax.TextChanged, txtGrossTaxLiability.TextChanged
        ' Gross tax payable takes the larger of deemed tax and normal gross liability, e.g. 10300
        ' against 8000 gives 10300; the deemed tax is also copied to the AMT credit grid.
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
    End Sub

    Private Sub txtNormalRateTax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
        ' Tax on total income is normal plus special rate tax less rebate, and is set to zero
        ' unless the result is positive.
        If Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text) > 0 Then
            txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
        Else
            txtTaxPayableOnTotalIncome.Text = 0
        End If
    End Sub

    Private Sub txtTaxPayableOnTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged, txtTotSurcharge.TextChanged, txtEduCess.TextChanged
        ' Applies the same 3 percent cess on tax plus surcharge; this handler also listens to the
        ' cess box, so writing the cess re-enters it. Gross liability is then tax + surcharge +
        ' cess, e.g. 20000 + 0 + 600 = 20600.
        txtEduCess.Text = CInt(Math.Round(Val((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtTotSurcharge.Text))) * 0.03))
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtGrossTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        ' Tax already paid under 115JD is deducted, with a zero floor.
        If Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text) < 0 Then
            txtTaxPayable115JD.Text = 0
        Else
            txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
        End If
    End Sub

    Private Sub txtTaxPayable115JD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayable115JD.TextChanged, txtTotalRelief.TextChanged
        ' Relief under the two sections is deducted with a zero floor to give the net liability.
        If Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
        End If
    End Sub

    Private Sub txtRelief90_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRelief90.TextChanged, txtRelief91.TextChanged
        ' Total relief is the plain sum of both relief boxes, with no floor.
        txtTotalRelief.Text = Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    Private Sub txtNetTaxLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetTaxLiability.TextChanged, txtTotalInterest.TextChanged
        ' Aggregate liability adds total interest to net liability.
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtInt234A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged
        ' Total interest sums the three interest boxes and feeds the aggregate liability.
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtAggregateLiability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAggregateLiability.TextChanged, txtTotalTaxesPaid.TextChanged
        ' Payable and refund are never both nonzero, and both are 0 when liability equals taxes
        ' paid; e.g. a liability of 20600 with 25000 paid gives payable 0 and refund 4400.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub

    Private Sub txtAdvTaxPaid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        ' Total taxes paid sums advance tax, TDS, TCS and self-assessment tax, which reruns the
        ' payable and refund split.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        ' AdvanceNext is true when the user moves forward past the last cell, so the grid gains an
        ' empty row to keep typing into.
        If e.AdvanceNext Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTenantDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTenantDetails.Advance
        If e.AdvanceNext Then
            sprTenantDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprHouseProperty_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        ' Properties are laid out as columns, so advancing adds a column rather than a row.
        If e.AdvanceNext = True Then
            HPAdvanceNext()
        End If
    End Sub

    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        ' The button toggles the co-owner panel; it is brought to the front when shown so
        ' overlapping controls do not hide it.
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    Private Sub btnTenantDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTenantDetails.Click
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            ' The tenant panel is placed at a fixed position and size each time it opens.
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprHouseProperty_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        ' Records the grid the user last clicked into the shared activeSpread field; the other two
        ' MouseDown handlers do the same for their grids.
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprTenantDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        activeSpread = sprITR2CoOwnerProp
    End Sub

    ''' <summary>
    ''' Appends a property column that copies the previous column's header width and font. For each
    ''' row below NonEmptyRowCount it also copies the font, cell type and formula, so the new column
    ''' behaves like its neighbours. The header label becomes the new column's zero-based index.
    ''' </summary>
    Private Sub HPAdvanceNext()
        sprHouseProperty_Sheet1.ColumnCount += 1
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = sprHouseProperty_Sheet1.ColumnCount - 1.ToString
        sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font
        For count = 0 To sprHouseProperty_Sheet1.NonEmptyRowCount - 1 Step 1
            sprHouseProperty_Sheet1.Cells(count, sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.Cells(count, sprHouseProperty_Sheet1.ColumnCount - 2).Font
            sprHouseProperty_Sheet1.Cells(count, sprHouseProperty_Sheet1.ColumnCount - 1).CellType = sprHouseProperty_Sheet1.Cells(count, sprHouseProperty_Sheet1.ColumnCount - 2).CellType
            sprHouseProperty_Sheet1.Cells(count, sprHouseProperty_Sheet1.ColumnCount - 1).Formula = sprHouseProperty_Sheet1.Cells(count, sprHouseProperty_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    Private Sub sprHouseProperty_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Column 0 is skipped for calculation, since property columns start at 1.
        If e.Column > 0 Then
            Call HPCalculation(e.Column)
        End If
        ' Whenever the row 4 flag reads False, the share in row 5 is set to 1.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub


    ''' <summary>
    ''' Computes one property column, then re-sums all property columns into the total boxes. Rows
    ''' 10 and 11 are summed into row 12, and row 13 is row 9 less that sum. If row 4 reads True,
    ''' row 14 is row 5's share of row 13, otherwise the full row 13. Row 15 is 30 percent of a
    ''' positive row 14, row 17 adds row 16, and row 18 is row 14 less row 17. Example: 100000 and
    ''' 10000 with share 0.5 and 20000 in row 16 give 90000, 45000, 13500, 33500 and 11500.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim dblAnnualValue As Double
        Dim dblUnrealisedRent As Double
        Dim dblTaxPaid As Double
        Dim dblTotalDeduc As Double
        dblAnnualValue = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        dblUnrealisedRent = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        dblTaxPaid = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        dblTotalDeduc = dblUnrealisedRent + dblTaxPaid
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblTotalDeduc
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = dblAnnualValue - dblTotalDeduc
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
        ' Totals are cleared and rebuilt from every property column, from 1 to NonEmptyColumnCount
        ' - 1, so an edit to any one column refreshes all totals; an empty text reads as 0 through
        ' Val.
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
        For intCtr = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intCtr).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intCtr).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intCtr).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intCtr).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intCtr).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCtr).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intCtr).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intCtr).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intCtr).Value)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intCtr).Value))
        Next
    End Sub

    ''' <summary>
    ''' Both handlers compute the same sum, so editing either the house property total or the
    ''' arrears rent keeps the head total current.
    ''' </summary>
    Private Sub txtArrearRent25B_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArrearRent25B.TextChanged
        txtHPTotal.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearRent25B.Text)
    End Sub

    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalHousePropIncome.TextChanged
        txtHPTotal.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearRent25B.Text)
    End Sub

    Private Sub txtHPTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPTotal.TextChanged
        ' A zero or positive total becomes income; a negative total gives income 0 and is shown as
        ' a positive loss, e.g. -15000 gives a loss of 15000, while the set-off grid receives 0.
        txtHPIncome.Text = IIf(Val(txtHPTotal.Text) < 0, 0, Val(txtHPTotal.Text))
        If Val(txtHPTotal.Text) < 0 Then
            Dim dblNegVal As Double
            dblNegVal = -(Val(txtHPTotal.Text))
            txtHPLoss.Text = Val(dblNegVal)
            sprCurrYearSetoff_Sheet1.Cells(0, 1).Value = 0
        Else
            txtHPLoss.Text = ""
            sprCurrYearSetoff_Sheet1.Cells(0, 1).Value = txtHPTotal.Text
        End If
        ' The set-off grid's change handler is called directly, with arguments naming its cell
        ' (0,0), so the set-off figures recompute after the programmatic write.
        sprCurrYearSetoff_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0))
    End Sub


    Private Sub sprHouseProperty_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHouseProperty.ButtonClicked
        ' Only clicks on the row 4 button cell change row 5: a False value sets the share to 1,
        ' and anything else clears it to 0.
        If e.Row = 4 Then
            If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = False Then
                sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
            Else
                sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 0
            End If
        End If
    End Sub
    Private Sub sprSchBP_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        ' Rows 13 and 37 hold detail buttons that open their entry panels; the total from row 13's
        ' panel is written back by btnBP1_Click.
        Select Case e.Row
            Case 13
                pnlBP1.Visible = True
                pnlBP1.BringToFront()
            Case 37
                grbBPSec.Visible = True
                grbBPSec.BringToFront()
        End Select
    End Sub

    Private Sub sprSchBP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        ' The column 5 value of row 67 is copied to row 68, which then drives the business loss
        ' set-off and the current-year set-off grid; this handler ignores its arguments, so it can
        ' be called with Nothing.
        sprSchBP_Sheet1.Cells(68, 5).Value = sprSchBP_Sheet1.Cells(67, 5).Value
        Call BPSetOff(sprSchBP_Sheet1.Cells(68, 5).Value)
        sprCurrYearSetoff_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprCurrYearSetoff), 0, 0))
    End Sub

    Private Sub btnBP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBP1.Click
        Dim CelTemp As FarPoint.Win.Spread.CellType.ButtonCellType
        CelTemp = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TotalAmount As Double
        ' Sums column 1 over every filled row of the detail grid; non-numeric cells count as 0.
        For count = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1 Step 1
            TotalAmount = TotalAmount + Val(sprBP1_Sheet1.Cells(count, 1).Value)
        Next
        ' A zero total restores the Details caption on the button cell; otherwise the button shows
        ' the amount, e.g. 12000 + 8000 shows and stores 20000.
        If TotalAmount = 0 Then
            CelTemp.Text = "Details"
            sprSchBP_Sheet1.Cells(13, 5).CellType = CelTemp
            sprSchBP_Sheet1.Cells(13, 5).Value = 0
        Else
            CelTemp.Text = TotalAmount
            sprSchBP_Sheet1.Cells(13, 5).CellType = CelTemp
            sprSchBP_Sheet1.Cells(13, 5).Value = TotalAmount
        End If
        ' The schedule handler runs directly so the new amount reaches the set-off figures before
        ' the panel is hidden.
        Call sprSchBP_Change(Nothing, Nothing)
        pnlBP1.Visible = False
    End Sub

    Private Sub sprBP1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBP1.Advance
        ' Same row growth on advance as the other detail grids.
        If e.AdvanceNext Then
            sprBP1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBPSetOff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSetOff.Change
        ' Set-off changes rerun BPSetOff with the figure last stored in row 68, column 5 of the
        ' business schedule.
        Call BPSetOff(sprSchBP_Sheet1.Cells(68, 5).Value)
    End Sub

End Class
