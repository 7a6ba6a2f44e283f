' Keeps the totals on an income-tax return form in step with what the user types. It recomputes
' them from textboxes and FarPoint Spread grids whenever one of these raises TextChanged or
' Change. Results are written back as text, and each write raises that box's own TextChanged, so
' handlers chain. For example, HPCalculation rewrites txtTotalHousePropIncome, which updates
' txtHousePropIncome, which fills sprCurrYearSetoff and copies its last column into
' sprSetoffBfLosses. Amounts are read with Val, so text that does not begin with a number counts
' as 0. The four 80G donation grids also recompute their totals on every repaint.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all four paid-tax boxes, so a change in any of them rebuilds the sum. For
    ''' example, 1000, 250, "abc" and 50 give 1300, because Val reads "abc" as 0.
    ''' </summary>
    Private Sub txtAdvTaxPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ''' <summary>
    ''' Sorts each row of sprOSOther by the label in column 0 and adds the column 1 amount to the
    ''' matching sub-total. For example, rows "115BBDA -…" 500, "Others" 200 and any other label 300
    ''' give 500 and 300 in the two sub-totals and 1000 toward gross.
    ''' </summary>
    Private Sub sprOSOther_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        ' The boxes are cleared before the loop so that each pass rebuilds the totals from zero
        ' rather than adding onto the previous result.
        txtOtherGrossIncome.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOS115BBDA.Text = ""
        txtOS115BBF.Text = ""
        For intCntr = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            Dim strColumnHead As String = sprOSOther_Sheet1.Cells(intCntr, 0).Text
            ' Labels must match exactly, including spacing and case, or a row falls to Case Else.
            Select Case strColumnHead
                Case "115BBDA -Dividend income from domestic company"
                    txtOS115BBDA.Text = Val(txtOS115BBDA.Text) + Val(sprOSOther_Sheet1.Cells(intCntr, 1).Value)
                ' An "Others" row adds to neither sub-total but still reaches the gross sum after
                ' End Select.
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(intCntr, 1).Value)
            End Select
            ' Every row adds to gross, whatever its label.
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(intCntr, 1).Value)
        Next
        ' Rows 0 and 7 of sprOtherGross column 1 are added once, after the loop.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    ''' <summary>
    ''' HPCalculation writes txtTotalHousePropIncome, so this handler runs after each property
    ''' recalculation and passes the sum on to txtHousePropIncome_TextChanged.
    ''' </summary>
    Private Sub txtTotalHousePropIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalHousePropIncome.TextChanged, txtArrearsOfRent.TextChanged
        txtHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Val(txtArrearsOfRent.Text)
    End Sub

    ''' <summary>
    ''' Sums column 1 over the grid's non-empty rows, starting again from 0 on each change.
    ''' </summary>
    Private Sub sprCGDeduct_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduct.Change
        txtTotalDeductClaim.Text = 0
        For intCntr = 0 To sprCGDeduct_Sheet1.NonEmptyRowCount - 1
            txtTotalDeductClaim.Text = Val(txtTotalDeductClaim.Text) + Val(sprCGDeduct_Sheet1.Cells(intCntr, 1).Value)
        Next
    End Sub

    Private Sub txtBalanceOtherSources_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBalanceOtherSources.TextChanged, txtTotalSec57.TextChanged
        ' Net income can go negative here, since nothing clamps it at 0.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    ''' <summary>
    ''' Column 0 is never recalculated, and HPCalculation's totals loop also starts at column 1.
    ''' </summary>
    Private Sub sprHouseProperty_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        If e.Column > 0 Then
            Call HPCalculation(e.Column)
        End If
        ' The row 4 flag is compared as the text "False". Row 5 is the multiplier HPCalculation
        ' uses only when row 4 is "True", so this reset takes effect at the column's next
        ' recalculation.
        If (sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False") Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Derives rows 12 to 18 of one property column from rows 9 to 11, then re-totals every
    ''' property column into the summary boxes. For example, row 9 = 100000, row 10 = 5000, row 11 =
    ''' 0, row 4 "True", row 5 = 0.5 and row 16 = 10000 give row 12 = 5000, row 13 = 95000, row 14 =
    ''' 47500, row 15 = 14250, row 17 = 24250 and row 18 = 23250.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim dblAnnualLetOutVal As Double
        Dim dblTaxesPaidLA As Double
        Dim dblInterestForLeFinance As Double
        Dim dblTotalBplusC As Double

        dblAnnualLetOutVal = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        dblTaxesPaidLA = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        dblInterestForLeFinance = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        ' Row 12 is row 10 plus row 11, and row 13 is row 9 minus that sum.
        dblTotalBplusC = dblTaxesPaidLA + dblInterestForLeFinance
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblTotalBplusC
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = dblAnnualLetOutVal - dblTotalBplusC

        ' Math.Round here rounds to even at .5, so 2.5 becomes 2. Row 14 is rounded before the 30
        ' percent step.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value)) 'new logic of round off before calculating 30per
        End If

        ' The 30 percent is taken only from a positive row 14. A zero or negative value sets row
        ' 15 to 0, so a loss is not reduced further.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If

        sprHouseProperty_Sheet1.Cells(17, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        ' Row 17 is read through its displayed Text, while the other rows are read through Value.
        sprHouseProperty_Sheet1.Cells(18, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Text)

        ' Every summary box is cleared and then summed over all property columns, not only intCol,
        ' so editing one column refreshes the grand totals. Each clear also raises that box's
        ' TextChanged.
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
        Dim intCountHead As Integer
        ' Sums rows 9 to 18 of columns 1 to NonEmptyColumnCount - 1 into the summary boxes. By the
        ' code, txtRentUnrealised takes row 10 and txtTaxesPaidToLA takes row 11.
        For intCountHead = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intCountHead).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intCountHead).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intCountHead).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intCountHead).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intCountHead).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCountHead).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intCountHead).Text)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intCountHead).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intCountHead).Text)
            ' This box is rewritten on every pass, so the house-property cascade runs once per
            ' column on each running total, and the last pass leaves the final figure.
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intCountHead).Value))
        Next
    End Sub

    ''' <summary>
    ''' A negative amount goes into sprCurrYearSetoff cell (0,2) as a positive loss, and cell (2,1)
    ''' is set to 0. A positive amount goes into (2,1), and the loss cell is set to 0. For example,
    ''' -20000 gives (0,2) = 20000 and (2,1) = 0.
    ''' </summary>
    Private Sub txtHousePropIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHousePropIncome.TextChanged
        txtHPIncome.Text = Val(txtHousePropIncome.Text)
        If Val(txtHousePropIncome.Text) < 0 Then
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(-Val(txtHousePropIncome.Text))
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = 0
            sprCurrYearSetoff_Sheet1.Cells(2, 1).Value = txtHousePropIncome.Text
        End If

        Dim intSpreadCount As Integer
        ' Copies the displayed text of rows 1 to 13 of sprCurrYearSetoff's last column into rows 0
        ' to 12 of column 1 of sprSetoffBfLosses, one row up, over a fixed count of 13 rows.
        For intSpreadCount = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intSpreadCount, 1).Value = sprCurrYearSetoff_Sheet1.Cells(intSpreadCount + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    ''' <summary>
    ''' Puts salary into row 1, column 1 of the current-year set-off grid, then refreshes the
    ''' brought-forward grid with the same one-row-up copy.
    ''' </summary>
    Private Sub txtSalaryIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalaryIncome.TextChanged
        txtSalIncome.Text = Val(txtSalaryIncome.Text)
        sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(txtSalaryIncome.Text)

        Dim intSpreadCount As Integer
        For intSpreadCount = 0 To 12
            sprSetoffBfLosses_Sheet1.Cells(intSpreadCount, 1).Text = sprCurrYearSetoff_Sheet1.Cells(intSpreadCount + 1, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next
    End Sub

    ''' <summary>
    ''' Column 6 holds the donated amount and column 7 the eligible amount. Both totals start again
    ''' from 0 on each call.
    ''' </summary>
    Private Sub spr80GA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For intRow = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(intRow, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(intRow, 7).Value
        Next
    End Sub

    ''' <summary>
    ''' Same summing as spr80GA_Change, over the 80GB grid.
    ''' </summary>
    Private Sub spr80GB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For intRow = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(intRow, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(intRow, 7).Value
        Next
    End Sub

    ''' <summary>
    ''' Same summing as spr80GA_Change, over the 80GD grid.
    ''' </summary>
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For intRow = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(intRow, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(intRow, 7).Value
        Next
    End Sub

    ''' <summary>
    ''' Same summing as spr80GA_Change, over the 80GC grid.
    ''' </summary>
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For intRow = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(intRow, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(intRow, 7).Value
        Next
    End Sub

    ''' <summary>
    ''' Reruns the totals on each repaint by calling the Change handler with arguments built from
    ''' the active cell. The handler ignores those arguments, so they only satisfy its signature.
    ''' Each repaint rewrites the totals and so fires the donation-sum handlers again.
    ''' </summary>
    Private Sub spr80GA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GA.Paint
        spr80GA_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GA), spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' Same repaint-driven refresh, for the 80GB grid.
    ''' </summary>
    Private Sub spr80GB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GB.Paint
        spr80GB_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GB), spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' Same repaint-driven refresh, for the 80GC grid.
    ''' </summary>
    Private Sub spr80GC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' Same repaint-driven refresh, for the 80GD grid.
    ''' </summary>
    Private Sub spr80GD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' Any of the four grid totals changing rebuilds the overall donations figure.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged, txtTotal80GB.TextChanged, txtTotal80GC.TextChanged, txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' Mirrors the handler above, for the eligible amounts.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged, txtElgAmtTotal80GB.TextChanged, txtElgAmtTotal80GC.TextChanged, txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' Both capital-gain grids recompute through CalculateTotalCG.
    ''' </summary>
    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub

    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub

    Private Sub txtTotalLTCG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        ' A negative long-term total is clamped to 0, but the short-term total is not. For
        ' example, STCG -5000 with LTCG -3000 gives -5000, and STCG 1000 with LTCG 4000 gives
        ' 5000.
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub

    Private Sub PicNonEReturnAckno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        ' The wait cursor stays on while the acknowledgement is built.
        Me.Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Sums column 1 of the given sheet and shows the result as a button in sprLTCG_Sheet1 at
    ''' (RowToSet, ColToSet), whichever sheet is passed in. For example, rows of 1200 and 800 give a
    ''' button captioned 2000 with value 2000.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dblToralAmt As Double
        dblToralAmt = 0
        For intCntr = 0 To Spread.NonEmptyRowCount - 1
            dblToralAmt = dblToralAmt + Val(Spread.Cells(intCntr, 1).Value)
        Next

        ' A sum of exactly 0 shows the caption "Details" and stores 0. Any other total, negative
        ' ones included, becomes the caption.
        If dblToralAmt = 0 Then
            btn.Text = "Details"
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = btn
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = 0
        Else
            btn.Text = dblToralAmt
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = btn
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = dblToralAmt
        End If
    End Sub

    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' The set-off amount is row 12, columns 2 to 4, of the brought-forward grid.
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(12, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(12, 4).Value)
        Dim intCntr As Short
        ' For the rows labelled exactly 111A or 112, the figures from column 5 (row 5 for 111A,
        ' row 9 for 112) are copied into columns 2 and 4. If neither label is found, nothing is
        ' copied.
        For intCntr = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            If sprIncChargebleIT3_Sheet1.Cells(intCntr, 0).Text = "111A (STCG on shares where STT paid)" Then
                sprIncChargebleIT3_Sheet1.Cells(intCntr, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value)
                sprIncChargebleIT3_Sheet1.Cells(intCntr, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(5, 5).Value)
                ' Passing Nothing works because sprIncChargebleIT3_Change reads neither sender nor
                ' e, and this call refreshes the schedule totals after each copy.
                Call sprIncChargebleIT3_Change(Nothing, Nothing)
            End If
            If sprIncChargebleIT3_Sheet1.Cells(intCntr, 0).Text = "112 (LTCG on others)" Then
                sprIncChargebleIT3_Sheet1.Cells(intCntr, 4).Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value)
                sprIncChargebleIT3_Sheet1.Cells(intCntr, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 5).Value)
                Call sprIncChargebleIT3_Change(Nothing, Nothing)
            End If
        Next
    End Sub

    ''' <summary>
    ''' This handler and the three below compute the same five-field total. Each reacts to one box
    ''' only, and none of the four handles txtGrossAgri changing on its own.
    ''' </summary>
    Private Sub txtOtherExemptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherExemptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    Private Sub txtInterestExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterestExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    Private Sub txtDividendExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    Private Sub txtLTCGExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTCGExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ''' <summary>
    ''' Sums column 2 into txtSchdSITotal and column 3 into txtSITAXTotal over the grid's non-empty
    ''' rows, after clearing both boxes. Neither argument is read.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For intRow = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value
        Next
    End Sub


End Class
