' Recalculates the tax-return figures on this form whenever its grids change: house-property rows,
' long-term capital gain deductions, tax credits and donation schedules. Each routine reads
' numeric cells with Val, writes derived cells back into the same grid, and then rebuilds the
' matching summary text boxes from scratch by clearing them and re-accumulating every non-empty
' row. The LTCG deduction panels feed the main LTCG grid through SetTotalDeduction before
' CalculateTotalCG runs. The donation totals chain into txtTotalDonations through TextChanged, so
' any routine that rewrites a schedule total also refreshes the grand total.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Summary boxes for the house-property grid; HPCalculation rebuilds each one as a column-wise
    ''' sum of one grid row.
    ''' </summary>
    Friend WithEvents txtTotalInterestPayable As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal30Perct As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalBalance As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalHPIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalBPlusC As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxesPaidToLA As System.Windows.Forms.TextBox
    Friend WithEvents txtRentUnrealised As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAnnualLetableValue As System.Windows.Forms.TextBox

#Region "House Property"
    ''' <summary>
    ''' Recomputes rows 12 to 18 of one property column from its inputs in rows 9 to 11, then
    ''' re-totals every property column. Example: row 9 = 100000, row 10 = 10000, row 11 = 20000
    ''' gives row 12 = 30000 and row 13 = 70000.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim dblARV, dblTotalExp, dblTaxLA, dblBalAmt, dblIncomeHP, dblHPIncome As Double
        dblARV = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)        'ARV
        dblTaxLA = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)     'Taxes paid to local authorities
        dblIncomeHP = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)  'Interest on capital- borrowed
        dblTotalExp = dblTaxLA + dblIncomeHP            'Total expense =b+c
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblTotalExp       'Total expense
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = dblARV - dblTotalExp 'balance amount =a-total expense

        ' When row 4 holds True, row 14 is row 5 times the balance, e.g. 0.5 × 70000 = 35000;
        ' otherwise it is the balance rounded.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))      'owned by each assess
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))     'owned by each assess
        End If
        ' The 30% figure is taken only on a positive row 14; zero or negative gives 0. Math.Round
        ' rounds halves to even, so 35 × 0.3 = 10.5 becomes 10.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)  'ded @ 30%
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        ' Row 17 is row 15 plus row 16, and row 18 is row 14 less row 17. Continuing the example
        ' with row 16 empty: 35000 − 10500 = 24500.
        sprHouseProperty_Sheet1.Cells(17, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)  'Income from houseproperty

        sprHouseProperty_Sheet1.Cells(18, intCol).Text = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Text) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Text)
        ' Each total is emptied first because Val("") is 0, so the loop below starts every sum
        ' from zero.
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

        ' Column 0 is left out of the totals. The loop runs to NonEmptyColumnCount − 1, so
        ' property columns must be contiguous from column 1.
        For i As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val((sprHouseProperty_Sheet1.Cells(9, i).Value))
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val((sprHouseProperty_Sheet1.Cells(10, i).Value))
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val((sprHouseProperty_Sheet1.Cells(11, i).Value))
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val((sprHouseProperty_Sheet1.Cells(12, i).Value))
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val((sprHouseProperty_Sheet1.Cells(13, i).Value))
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val((sprHouseProperty_Sheet1.Cells(14, i).Value)))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val((sprHouseProperty_Sheet1.Cells(15, i).Value))
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val((sprHouseProperty_Sheet1.Cells(16, i).Value))
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val((sprHouseProperty_Sheet1.Cells(17, i).Value))
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val((sprHouseProperty_Sheet1.Cells(18, i).Value)))
        Next
    End Sub
#End Region
#Region "LTCG"
    ''' <summary>
    ''' Sums column 1 of every non-empty row of the given deduction grid. It shows the result as a
    ''' button in the given cell of sprLTCG_Sheet1; the cell's Value carries the number used in
    ''' later calculations.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim totspr As New ButtonCellType
        Dim TotDed As Double = 0
        For r As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotDed = TotDed + Val(Spread.Cells(r, 1).Value)
        Next
        ' A zero total, including an empty grid, leaves the button captioned "Details" with value
        ' 0. This keeps the cell clickable for opening the panel again.
        If TotDed = 0 Then
            totspr.Text = "Details"
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = totspr
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = 0
        Else
            totspr.Text = TotDed
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).CellType = totspr
            sprLTCG_Sheet1.Cells(RowToSet, ColToSet).Value = TotDed
        End If
    End Sub
    ''' <summary>
    ''' Each LTCG handler hides its deduction panel, stores that panel's total in its own LTCG cell,
    ''' and then recomputes the capital-gain totals. The 3x and 5x pairs share a row and use columns
    ''' 4 and 5.
    ''' </summary>
    Private Sub btnLTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG1.Click, Button6.Click
        pnlLTCG1.Visible = False
        SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        pnlLTCG2.Visible = False
        SetTotalDeduction(sprDeduct2_Sheet1, 21, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG31.Click
        pnlLTCG31.Visible = False
        SetTotalDeduction(sprDeduct31_Sheet1, 31, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG32.Click
        pnlLTCG32.Visible = False
        SetTotalDeduction(sprDeduct32_Sheet1, 31, 5)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG4.Click
        pnlLTCG4.Visible = False
        SetTotalDeduction(sprDeduct4_Sheet1, 36, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG51.Click
        pnlLTCG51.Visible = False
        SetTotalDeduction(sprDeduct51_Sheet1, 46, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG52.Click
        pnlLTCG52.Visible = False
        SetTotalDeduction(sprDeduct52_Sheet1, 46, 5)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG6.Click
        pnlLTCG6.Visible = False
        SetTotalDeduction(sprDeduct6_Sheet1, 64, 4)
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Sums column 4 of the deduction grid rather than column 1. The button caption becomes the
    ''' number even when the total is 0.
    ''' </summary>
    Private Sub btnLTCG7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG7.Click
        pnlLTCG7.Visible = False
        Dim totspr As New ButtonCellType
        Dim TotDed As Double = 0
        For r As Short = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
            TotDed = TotDed + Val(sprDeduct7_Sheet1.Cells(r, 4).Value)
        Next
        totspr.Text = TotDed
        sprLTCG_Sheet1.Cells(67, 4).CellType = totspr
        sprLTCG_Sheet1.Cells(67, 4).Value = TotDed
    End Sub
    ''' <summary>
    ''' Sums column 5 of its grid into cell (70, 4), then recomputes the capital-gain totals.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim totspr As New ButtonCellType
        Dim TotDed As Double = 0
        For r As Short = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            TotDed = TotDed + Val(sprDeduct8_Sheet1.Cells(r, 5).Value)
        Next
        totspr.Text = TotDed
        sprLTCG_Sheet1.Cells(70, 4).CellType = totspr
        sprLTCG_Sheet1.Cells(70, 4).Value = TotDed
        CalculateTotalCG()
    End Sub
#End Region
#Region "Tax Credit"
    ''' <summary>
    ''' Each change rebuilds both totals from all non-empty rows. Column 2 gives chargeable salary
    ''' and column 3 gives tax deducted.
    ''' </summary>
    Private Sub sprTDS16_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16.Change
        ' Both boxes are cleared so that Val of the empty text starts each sum at 0.
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""
        For i As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(i, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(i, 3).Value)
        Next
    End Sub
    ''' <summary>
    ''' Totals column 6 of every non-empty row.
    ''' </summary>
    Private Sub sprTDS16A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        For i As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 6).Value)
        Next
    End Sub
    ''' <summary>
    ''' Totals column 3 of every non-empty row.
    ''' </summary>
    Private Sub sprTCS_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For i As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 3).Value)
        Next
    End Sub
    ''' <summary>
    ''' Totals column 4 of every non-empty row.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""
        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next
    End Sub
#End Region
#Region "80G"
    ''' <summary>
    ''' Resets both totals to 0 and re-adds columns 6 and 7 of each non-empty row. Each assignment
    ''' to txtTotal80GA raises TextChanged, so txtTotalDonations ends on the final sum.
    ''' </summary>
    Private Sub spr80GA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For i As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    Private Sub spr80GB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For i As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For i As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For i As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' On entering any cell of a row, column 7 is filled from column 6 only when column 6 has text
    ''' and column 7 is still empty. A value the user typed in column 7 is therefore never
    ''' overwritten.
    ''' </summary>
    Private Sub spr80GA_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles spr80GA.EnterCell
        If spr80GA_Sheet1.Cells(e.Row, 6).Text <> "" And spr80GA_Sheet1.Cells(e.Row, 7).Text = "" Then
            spr80GA_Sheet1.Cells(e.Row, 7).Value = spr80GA_Sheet1.Cells(e.Row, 6).Value
        End If
    End Sub
    Private Sub spr80GB_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles spr80GB.EnterCell
        If spr80GB_Sheet1.Cells(e.Row, 6).Text <> "" And spr80GB_Sheet1.Cells(e.Row, 7).Text = "" Then
            ' Column 7 defaults to half of column 6 rounded to two places, e.g. 1001 gives 500.5.
            spr80GB_Sheet1.Cells(e.Row, 7).Value = Math.Round(spr80GB_Sheet1.Cells(e.Row, 6).Value / 2, 2)
        End If
    End Sub
    Private Sub spr80GC_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles spr80GC.EnterCell
        If spr80GC_Sheet1.Cells(e.Row, 6).Text <> "" And spr80GC_Sheet1.Cells(e.Row, 7).Text = "" Then
            spr80GC_Sheet1.Cells(e.Row, 7).Value = spr80GC_Sheet1.Cells(e.Row, 6).Value
        End If
    End Sub
    Private Sub spr80GD_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles spr80GD.EnterCell
        If spr80GD_Sheet1.Cells(e.Row, 6).Text <> "" And spr80GD_Sheet1.Cells(e.Row, 7).Text = "" Then
            ' Uses the same halving default as spr80GB, e.g. 250 gives 125.
            spr80GD_Sheet1.Cells(e.Row, 7).Value = Math.Round(spr80GD_Sheet1.Cells(e.Row, 6).Value / 2, 2)
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the schedule totals on every repaint by calling the Change handler. The handler
    ''' never reads its event arguments, so the args built from the active cell only satisfy its
    ''' signature.
    ''' </summary>
    Private Sub spr80GA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GA.Paint
        spr80GA_Change(sender, New ChangeEventArgs(New SpreadView(spr80GA), spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GB.Paint
        spr80GB_Change(sender, New ChangeEventArgs(New SpreadView(spr80GB), spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New ChangeEventArgs(New SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New ChangeEventArgs(New SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub
    ''' <summary>
    ''' Shared by all four schedule totals. Whichever one changes, the grand total is re-added from
    ''' all four boxes, with Val treating an empty box as 0.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal80GA.TextChanged, txtTotal80GB.TextChanged, txtTotal80GC.TextChanged, txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub
#End Region
End Class
