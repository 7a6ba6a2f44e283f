' Recalculates derived figures on a tax-return form made of FarPoint Spread grids and text boxes.
' Most grid Change handlers clear a total box and re-sum a fixed column over the non-empty rows,
' so totals are rebuilt from scratch on every edit. The house-property, special-rate income and
' loss sheets compute cells from hard-coded row and column positions. TextChanged handlers then
' pass those totals on to further boxes, so one edit can ripple through several handlers.
' Inserting or reordering rows or columns in any sheet changes what these formulas read.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by txtSITAXTotal_TextChanged from the special-rate totals.
    ''' </summary>
    Friend WithEvents txtSchSITotalIncome As TextBox
    Friend WithEvents txtSplRateTax As TextBox

    ''' <summary>
    ''' Recomputes one property column of the house-property sheet from its input rows, then
    ''' rebuilds every summary box from all property columns, not just intCol.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Int16)
        Dim grossRent As Double
        Dim rentUnrealised As Double
        Dim taxesPaid As Double
        Dim stdDedForNVAV As Double

        grossRent = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        rentUnrealised = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        taxesPaid = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        ' Rows 10 and 11 together form the deduction in row 12, which row 13 takes off row 9. For
        ' example, 100000 gross, 10000 unrealised and 5000 taxes give 15000 and 85000.
        stdDedForNVAV = rentUnrealised + taxesPaid
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = stdDedForNVAV
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = grossRent - stdDedForNVAV
        ' When row 4 holds "True", row 13 is scaled by the fraction in row 5: 85000 × 0.5 = 42500.
        ' Otherwise the full row 13 value is used. Math.Round's default rounds .5 cases to the
        ' even number.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If
        ' The 30% deduction applies only to a positive row 14 (42500 gives 12750). A zero or
        ' negative value gives 0.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        sprHouseProperty_Sheet1.Cells(17, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)

        ' Row 19 is row 14 minus row 17 plus row 18. With 12750 and 20000 interest in row 17, and
        ' nothing in row 18, this is 42500 − 32750 + 0 = 9750.
        sprHouseProperty_Sheet1.Cells(19, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Text) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Text) + Val(sprHouseProperty_Sheet1.Cells(18, intCol).Text)

        ' Totals are blanked first because the loop accumulates through Val of each box's own
        ' text, and Val("") is 0.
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
        txtHPArrears.Text = ""

        ' Starts at column 1, matching the change handler, which never sends column 0. Columns
        ' past the last non-empty one are not summed.
        For i As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, i).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, i).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, i).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, i).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, i).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, i).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, i).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, i).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, i).Value)
            txtHPArrears.Text = Val(txtHPArrears.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, i).Value))
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(19, i).Value))
        Next i

    End Sub

    ''' <summary>
    ''' Hides the entry panel and totals column 4 of sprDeduct7. The sum becomes both the button
    ''' caption and the value of LTCG cell (92, 4).
    ''' </summary>
    Private Sub btnLTCG7_Click(sender As Object, e As EventArgs) Handles btnLTCG7.Click
        pnlLTCG7.Visible = False
        Dim celltype As New ButtonCellType
        Dim total As Double = 0
        For p As Int16 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
            total += Val(sprDeduct7_Sheet1.Cells(p, 4).Value)
        Next p

        celltype.Text = total
        sprLTCG_Sheet1.Cells(92, 4).CellType = celltype
        sprLTCG_Sheet1.Cells(92, 4).Value = total

        ' Called with Nothing for both arguments, so sprLTCG_Change must not rely on sender or e.
        sprLTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Puts the raw text on the button caption but stores Val of it as the cell value.
    ''' CalculateTotalCG then refreshes the capital-gains totals.
    ''' </summary>
    Private Sub btnLTCG8_Click(sender As Object, e As EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim celltype As New ButtonCellType
        celltype.Text = txtLTCGNotChargeableTaxDTAA.Text

        sprLTCG_Sheet1.Cells(98, 4).CellType = celltype
        sprLTCG_Sheet1.Cells(98, 4).Value = Val(txtLTCGNotChargeableTaxDTAA.Text)

        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Sums salary (column 2) and TDS (column 3) over the non-empty rows into two boxes.
    ''' </summary>
    Private Sub sprTDS16_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16.Change
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""

        For i As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1

            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(i, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(i, 3).Value)

        Next i

    End Sub

    ''' <summary>
    ''' Rebuilds the TDS total from column 8 of each non-empty row.
    ''' </summary>
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""

        For i As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 8).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Rebuilds the TCS total from column 3.
    ''' </summary>
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""

        For i As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 3).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Rebuilds the advance-tax total from column 4.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(sender As Object, e As ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""
        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Forces a recalculation at the active cell on every repaint, so the 80GC totals stay current
    ''' even when no Change event fired.
    ''' </summary>
    Private Sub spr80GC_Paint(sender As Object, e As PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GD_Paint(sender As Object, e As PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub

    ''' <summary>
    ''' After a section is picked in column 0, writes its rate as a fraction to column 1. For
    ''' example, "111A …" gives 15, written as 0.15. Text that matches no case leaves rate at 0, so
    ''' column 1 gets 0.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        ' An empty selection leaves column 1 untouched.
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text = "" Then
            Exit Sub
        End If
        If e.Column = 0 Then
            Dim rate As Integer
            Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                Case Is = "111A (STCG on shares where STT paid)"
                    rate = 15
                Case Is = "115AD (STCG for FIIs on securities where STT not paid)"
                    rate = 30
                Case Is = "112 proviso (LTCG on listed securities/ units without indexation)"
                    rate = 10
                Case Is = "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                    rate = 10
                Case Is = "115AC (LTCG for non-resident on bonds/GDR)"
                    rate = 10
                Case Is = "115ACA (LTCG for an employee of specified company on GDR)"
                    rate = 10
                Case Is = "115AD (LTCG for FIIs on securities)"
                    rate = 10
                Case Is = "115E(b) - Income by way of long term capital gains"
                    rate = 10
                Case Is = "112 (LTCG on others)"
                    rate = 20
                Case Is = "115BBDA -Dividend income from domestic company"
                    rate = 10
                Case Is = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    rate = 30
                Case Is = "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                    rate = 10
            End Select
            sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = rate / 100
        End If
    End Sub

    ''' <summary>
    ''' Total capital gain is STCG plus LTCG, with a negative LTCG counted as 0. So −5000 and −2000
    ''' give −5000, while 3000 and 4000 give 7000. Either box changing recomputes it.
    ''' </summary>
    Private Sub txtTotalLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))

    End Sub

    ''' <summary>
    ''' Sums columns 2, 3 and 4 into three boxes. Their TextChanged events in turn feed
    ''' txtSITAXTotal_TextChanged.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(sender As Object, e As ChangeEventArgs) Handles sprIncChargebleIT3.Change
        txtSchdSITotal.Text = ""
        txtSIincTot.Text = ""
        txtSITAXTotal.Text = ""
        For i As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSIincTot.Text = Val(txtSIincTot.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 3).Value
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 4).Value
        Next
    End Sub

    ''' <summary>
    ''' For each column from 2 on, sets row 11 from rows 8, 9 and 10. Column 5 compares row 9
    ''' against row 4; every other column compares it against row 0.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(sender As Object, e As ChangeEventArgs) Handles sprBfCfLosses.Change
        Dim c As Int16
        For c = 2 To sprBfCfLosses_Sheet1.ColumnCount - 1
            Dim sXCG, sLTCG As Double
            If c = 5 Then
                ' If row 9 exceeds the reference row, row 11 is row 8 − row 9 + row 10. Otherwise
                ' the gap between them is also subtracted.
                If Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) > Val(sprBfCfLosses_Sheet1.Cells(4, c).Value) Then
                    sprBfCfLosses_Sheet1.Cells(11, c).Text = Val(sprBfCfLosses_Sheet1.Cells(8, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, c).Value)
                Else
                    sLTCG = Val(sprBfCfLosses_Sheet1.Cells(4, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(9, c).Value)
                    sprBfCfLosses_Sheet1.Cells(11, c).Text = Val(sprBfCfLosses_Sheet1.Cells(8, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) - sLTCG
                End If
            Else
                If Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) > Val(sprBfCfLosses_Sheet1.Cells(0, c).Value) Then
                    sprBfCfLosses_Sheet1.Cells(11, c).Text = Val(sprBfCfLosses_Sheet1.Cells(8, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, c).Value)
                Else
                    ' With row 0 at 50000, row 9 at 30000, row 8 at 40000 and row 10 at 0, the gap
                    ' is 20000. Row 11 becomes 40000 − 30000 + 0 − 20000 = −10000.
                    sXCG = Val(sprBfCfLosses_Sheet1.Cells(0, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(9, c).Value)
                    sprBfCfLosses_Sheet1.Cells(11, c).Text = Val(sprBfCfLosses_Sheet1.Cells(8, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) - sXCG
                End If
            End If
        Next c

        ' Totals row 10 over columns 2 up to the last non-empty column into the current-year
        ' losses box.
        txtLossesOfCrYear.Text = 0
        For i As Integer = 2 To sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, i).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Runs when any of the three special-rate totals changes. A negative tax total is shown as 0.
    ''' The income total is copied unclamped into both income boxes.
    ''' </summary>
    Private Sub txtSITAXTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSchdSITotal.TextChanged, txtSITAXTotal.TextChanged, txtSIincTot.TextChanged
        txtSplRateTax.Text = IIf(Val(txtSITAXTotal.Text) < 0, 0, Val(txtSITAXTotal.Text))
        txtSplIncome.Text = Val(txtSIincTot.Text)
        txtSchSITotalIncome.Text = Val(txtSIincTot.Text)
    End Sub

    Private Sub txtTotIncDTANotAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        ' Relief is taken as the same text as the income on which DTAA is not applicable.
        txtRelief91.Text = txtTotIncDTANotAppl.Text
    End Sub


    ''' <summary>
    ''' Column 0 is skipped, so HPCalculation only runs for property columns.
    ''' </summary>
    Private Sub sprHouseProperty_Change(sender As Object, e As ChangeEventArgs) Handles sprHouseProperty.Change
        If e.Column > 0 Then
            HPCalculation(e.Column)
        End If

        ' When the row 4 flag is "False", the share in row 5 is reset to 1. HPCalculation ignores
        ' row 5 in that case, so doing this after the calculation does not change its figures.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub


End Class
