' Keeps the form's running totals in step with its spreadsheet grids and text boxes. Most handlers
' re-sum a grid's non-empty rows, or a set of text boxes, and write the result into a total text
' box; that box's own TextChanged handler may then feed a further total, so one edit can ripple
' through several boxes in turn. HPCalculation works out one property column of sprHouseProperty
' and then re-totals every property column. Totals are stored as text and read back with Val, so a
' blank box counts as 0.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Interaction
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the derived rows of one property column from its input rows. Row 12 is rows
    ''' 10+11, and row 13 is row 9 minus row 12. Row 14 is row 13 scaled by row 5 when row 4 reads
    ''' "True", otherwise row 13 itself, rounded. Row 15 is 30% of row 14, row 17 is rows 15+16, and
    ''' row 18 is row 14 minus row 17. Example: rows 9/10/11/16 = 100000/10000/5000/20000 gives
    ''' 15000, 85000, 85000, 25500, 45500 and 39500.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Int16)
        Dim GrsRent, RentUnRealised, TaxesPaid, TRDOPM, TRNOPN As Double
        Dim intColumn As Integer
        GrsRent = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        RentUnRealised = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        TaxesPaid = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        TRDOPM = RentUnRealised + TaxesPaid
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = TRDOPM
        TRNOPN = GrsRent - TRDOPM
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = TRNOPN
        ' With row 4 "True" and row 5 = 0.5, the example's row 14 becomes 42500 and row 15 becomes
        ' 12750.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If
        ' A zero or negative row 14 gives a row 15 of 0 rather than a negative 30% figure, so a
        ' loss is not enlarged by this step.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        sprHouseProperty_Sheet1.Cells(17, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(18, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Text) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Text)
        ' Each total is blanked first so that Val reads 0 when the loop starts accumulating.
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

        ' Sums every non-empty column from 1 upward, not just intCol, so the totals include
        ' columns calculated on earlier calls; column 0 is never added. Rows 14 and 18 are rounded
        ' per column before adding, and rows 15 and 17 are read through Text.
        For intColumn = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intColumn).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intColumn).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intColumn).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intColumn).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intColumn).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intColumn).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intColumn).Text)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intColumn).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intColumn).Text)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intColumn).Value))
        Next
    End Sub


    ''' <summary>
    ''' Mirrors the house-property figure into txtHPIncome and routes it by sign in
    ''' sprCurrYearSetoff. A loss goes as a positive amount into row 0 column 2 with row 2 column 1
    ''' zeroed, and income goes the other way. Example: -20000 puts 20000 in (0,2) and 0 in (2,1).
    ''' </summary>
    Private Sub txtHousePropIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHousePropIncome.TextChanged

        txtHPIncome.Text = Val(txtHousePropIncome.Text)
        If Val(txtHousePropIncome.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(-Val(txtHousePropIncome.Text))
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = txtHousePropIncome.Text
        End If

        ' Copies rows 1 to 13 of the set-off grid's last column into rows 0 to 12 of column 1 of
        ' sprSetoffBfLosses, one row up, so the brought-forward grid follows this year's figures.
        For intRow = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intRow, 1).Value = sprCurrYearSetoff_Sheet1.Cells(intRow + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    ''' <summary>
    ''' Salary goes into row 1 column 1 of the set-off grid; Val turns non-numeric text into 0.
    ''' </summary>
    Private Sub txtSalaryIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSalaryIncome.TextChanged
        txtSalIncome.Text = Val(txtSalaryIncome.Text)
        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(txtSalaryIncome.Text)

        ' Same one-row-offset copy as in the house-property handler, but it assigns Text instead
        ' of Value.
        For intRow = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intRow, 1).Text = sprCurrYearSetoff_Sheet1.Cells(intRow + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub
    ''' <summary>
    ''' Resets both totals to 0 and then adds column 6 (amount) and column 7 (eligible amount) over
    ''' the non-empty rows. Example: rows of 5000/2500 and 3000/3000 give 8000 and 5500. Writing the
    ''' totals raises the shared TextChanged handlers that keep the overall donation totals current.
    ''' </summary>
    Private Sub spr80GA_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        Dim intRowCount As Integer
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For intRowCount = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(intRowCount, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(intRowCount, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Same column 6/column 7 totalling as the 80GA grid, for its own pair of boxes.
    ''' </summary>
    Private Sub spr80GB_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        Dim intRowCount As Integer
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For intRowCount = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(intRowCount, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(intRowCount, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Same column 6/column 7 totalling as the 80GA grid, for its own pair of boxes.
    ''' </summary>
    Private Sub spr80GD_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        Dim intRowCount As Integer
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For intRowCount = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(intRowCount, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(intRowCount, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Same column 6/column 7 totalling as the 80GA grid, for its own pair of boxes.
    ''' </summary>
    Private Sub spr80GC_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        Dim intRowCount As Integer
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For intRowCount = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(intRowCount, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(intRowCount, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Reruns the change handler on every repaint, so the totals are recomputed whenever the grid
    ''' redraws, not only after an edit. The handler ignores its event arguments, so the active cell
    ''' indices passed here have no effect on the result.
    ''' </summary>
    Private Sub spr80GA_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GA.Paint
        spr80GA_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))
    End Sub
    ''' <summary>
    ''' Repaint-driven recalculation, as for the 80GA grid.
    ''' </summary>
    Private Sub spr80GB_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GB.Paint
        spr80GB_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))
    End Sub
    ''' <summary>
    ''' Repaint-driven recalculation, as for the 80GA grid.
    ''' </summary>
    Private Sub spr80GC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub
    ''' <summary>
    ''' Repaint-driven recalculation, as for the 80GA grid.
    ''' </summary>
    Private Sub spr80GD_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' One handler serves all four per-grid totals and re-adds all four each time, so the order of
    ''' updates does not matter.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged, txtTotal80GB.TextChanged, txtTotal80GC.TextChanged, txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub
    ''' <summary>
    ''' The same four-way re-add, applied to the eligible-amount totals.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged, txtElgAmtTotal80GB.TextChanged, txtElgAmtTotal80GC.TextChanged, txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' An edit in either capital-gain grid leads to the same recalculation through
    ''' CalculateTotalCG.
    ''' </summary>
    Private Sub sprLTCG_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub
    Private Sub sprSTCG_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub
    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        ' A negative long-term total counts as 0, while the short-term total is added with its
        ' sign. Example: short -5000 and long -10000 give -5000; short 5000 and long 20000 give
        ' 25000.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub

    ''' <summary>
    ''' Shows the wait cursor while PopulateWordAcknowledgement16 runs and restores the default
    ''' afterwards.
    ''' </summary>
    Private Sub PicNonEReturnAckno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sums column 1 over the non-empty rows of the given sheet and shows the result on a button
    ''' cell at RowToSet/ColToSet. The target cell is always in sprLTCG_Sheet1; the Spread argument
    ''' is only the source of the sum. A new ButtonCellType is built on each call.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim dblSum As Double
        Dim Btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        dblSum = 0
        For intRowCount As Integer = 0 To Spread.NonEmptyRowCount - 1
            dblSum = dblSum + Val(Spread.Cells(intRowCount, 1).Value)
        Next
        ' A zero sum, which also occurs when entries cancel out (for example 500 and -500), shows
        ' the caption "Details" and stores 0.
        If dblSum = 0 Then
            Btn.Text = "Details"
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = Btn
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = 0
        Else
            Btn.Text = dblSum
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = Btn
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = dblSum
        End If
    End Sub

    ''' <summary>
    ''' The set-off total is row 12 columns 2, 3 and 4 added together.
    ''' </summary>
    Private Sub sprSetoffBfLosses_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(12, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 4).Value)
    End Sub

    ''' <summary>
    ''' Each exempt-income handler recomputes the full five-box sum, so editing any of these boxes
    ''' gives the same total.
    ''' </summary>
    Private Sub txtOtherExemptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherExemptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ''' <summary>
    ''' Same five-box sum as the other-exempt-income handler.
    ''' </summary>
    Private Sub txtInterestExmptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterestExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ''' <summary>
    ''' Same five-box sum as the other-exempt-income handler.
    ''' </summary>
    Private Sub txtDividendExmptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDividendExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ''' <summary>
    ''' Same five-box sum as the other-exempt-income handler.
    ''' </summary>
    Private Sub txtLTCGExmptIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLTCGExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ''' <summary>
    ''' Blanks the three totals and then accumulates columns 2, 3 and 4 over the non-empty rows; the
    ''' result is picked up by the copy handler below.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        txtSchdSITotal.Text = ""
        txtSITotInc.Text = ""
        txtSITAXTotal.Text = ""
        For intRowCount As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSITotInc.Text = Val(txtSITotInc.Text) + sprIncChargebleIT3_Sheet1.Cells(intRowCount, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRowCount, 3).Value
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRowCount, 4).Value
        Next
    End Sub
    ''' <summary>
    ''' One handler for all three totals recopies all three values whenever any one of them changes.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchdSITotal.TextChanged, txtSITotInc.TextChanged, txtSITAXTotal.TextChanged
        txtSplIncome.Text = txtSITotInc.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    ''' <summary>
    ''' Column 4 is summed over every non-empty row whether or not blnAutoCalculate is set.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""

        For intRow = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
        Next
        ' When the flag is True, the same column is also split by the text in column 0. Only an
        ' exact "Advance Tax" goes to txtAdvTaxPaid, and any other text, including blank, goes to
        ' txtSATaxPaid. Example: "Advance Tax" 10000 and another row of 4000 give 10000 and 4000.
        If blnAutoCalculate = True Then
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0

            For intRow = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                If sprAdvanceTax_Sheet1.Cells(intRow, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 2 accumulates into the chargeable-salary total and column 3 into the TDS total; the
    ''' TDS total feeds txtTDSPaid through the shared handler.
    ''' </summary>
    Private Sub sprTDS16_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16.Change
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""

        For intRow = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(intRow, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(intRow, 3).Value)
        Next
    End Sub
    ''' <summary>
    ''' Only column 10 of each non-empty row is added.
    ''' </summary>
    Private Sub sprTDS16A_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""

        For intRow = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(intRow, 10).Value)
        Next
    End Sub

    ''' <summary>
    ''' Column 5 is summed; the result is then mirrored into txtTCSPaid.
    ''' </summary>
    Private Sub sprTCS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For intRow = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(intRow, 5).Value)
        Next
    End Sub
    Private Sub txtTotalTCS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ''' <summary>
    ''' Any of the three source boxes changing re-adds all three, so txtTDSPaid always reflects the
    ''' latest value of each.
    ''' </summary>
    Private Sub txtTotalTDS16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

End Class
