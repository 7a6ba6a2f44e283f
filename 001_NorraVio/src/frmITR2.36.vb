' Event handlers on the form that recompute derived cells and summary text boxes whenever grids or
' detail panels change. They cover house property, capital-gain deductions, TDS/TCS and
' advance-tax grids, the four 80G grids, and special-rate income. Totals are always rebuilt from
' scratch: each handler clears its text boxes, then adds up the grid rows up to NonEmptyRowCount
' (or columns up to NonEmptyColumnCount) with Val. Closing a deduction panel writes that panel's
' grid total into a button cell on the LTCG sheet, then triggers the capital-gain recalculation.
' Writing a per-grid total fires TextChanged handlers, which roll those totals into grand totals.
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports NorraVio.GenXML
Imports ElvaTec
Imports Microsoft
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes derived rows 12 to 18 for one column only, then re-sums every column into the
    ''' text boxes. Worked case: row 9 = 100000, row 10 = 10000, row 11 = 5000 gives 12 = 15000 and
    ''' 13 = 85000. With row 4 not "True", 14 = 85000 and 15 = 25500. With row 16 = 20000, 17 =
    ''' 45500 and 18 = 39500.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim dblStage As Double
        Dim dblTax As Double
        Dim dblLocal As Double
        Dim dblStage1 As Double
        dblStage = Val(sprHouseProperty_Sheet1.Cells.Item(9, intCol).Value)
        dblTax = Val(sprHouseProperty_Sheet1.Cells.Item(10, intCol).Value)
        dblLocal = Val(sprHouseProperty_Sheet1.Cells.Item(11, intCol).Value)
        ' Rows 10 and 11 are combined into row 12, and that sum is taken off row 9 to give row 13.
        dblStage1 = (dblTax + dblLocal)
        sprHouseProperty_Sheet1.Cells.Item(12, intCol).Value = dblStage1
        sprHouseProperty_Sheet1.Cells.Item(13, intCol).Value = dblStage - dblStage1
        ' Row 14 is row 13 scaled by row 5 only when row 4 compares equal to the string "True".
        ' Otherwise it is row 13 unchanged. Both branches round to a whole number.
        If sprHouseProperty_Sheet1.Cells.Item(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells.Item(14, intCol).Text = Math.Round((Val(sprHouseProperty_Sheet1.Cells.Item(5, intCol).Value) * (Val(sprHouseProperty_Sheet1.Cells.Item(13, intCol).Value))))
        Else
            sprHouseProperty_Sheet1.Cells.Item(14, intCol).Text = Math.Round(Val(sprHouseProperty_Sheet1.Cells.Item(13, intCol).Value))
        End If
        ' The 30 percent in row 15 applies only to a positive row 14, so a zero or negative row 14
        ' gives 0 rather than a negative figure.
        If Val(sprHouseProperty_Sheet1.Cells.Item(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells.Item(15, intCol).Text = Math.Round((Val(sprHouseProperty_Sheet1.Cells.Item(14, intCol).Value) * 0.3))
        Else
            sprHouseProperty_Sheet1.Cells.Item(15, intCol).Value = 0
        End If
        ' Rows 17 and 18 are built from the freshly written rows 14 and 15, so they must come
        ' after them.
        sprHouseProperty_Sheet1.Cells.Item(17, intCol).Text = Val(sprHouseProperty_Sheet1.Cells.Item(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells.Item(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells.Item(18, intCol).Text = Val(sprHouseProperty_Sheet1.Cells.Item(14, intCol).Text) - Val(sprHouseProperty_Sheet1.Cells.Item(17, intCol).Text)

        ' Clearing to "" makes Val start each accumulation at zero, so repeated calls never
        ' double-count.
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
        ' Column 0 is skipped, and summing starts at column 1. Rows 14 and 18 are rounded again as
        ' they are added, so the totals stay whole numbers.
        For inti As Integer = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(9, inti).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(10, inti).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(11, inti).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(12, inti).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(13, inti).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells.Item(14, inti).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(15, inti).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(16, inti).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells.Item(17, inti).Value)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells.Item(18, inti).Value))
        Next
    End Sub
    ''' <summary>
    ''' Adds up column 1 of the given detail sheet and shows the result as a button caption on
    ''' sprLTCG_Sheet1 at the given row and column. The LTCG sheet is written even though a sheet is
    ''' passed in. A new ButtonCellType is created per call so each target cell keeps its own
    ''' caption.
    ''' </summary>
    Private Sub SetTotalDeduction(ByRef Spread As SheetView, ByVal RowToSet As Integer, ByVal ColToSet As Integer)
        Dim btnCell13 As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim TotalVal As Double = 0
        ' Val treats blank or non-numeric cells as 0, so empty rows inside the used range add
        ' nothing.
        For intRow As Integer = 0 To Spread.NonEmptyRowCount - 1
            TotalVal += Val(Spread.Cells(intRow, 1).Value)
        Next
        ' A zero total shows the caption "Details" instead of 0, so the button still invites
        ' opening the panel, while the cell value stays 0 for calculations.
        If TotalVal = 0 Then
            btnCell13.Text = "Details"
            sprLTCG_Sheet1.Cells.Item(RowToSet, ColToSet).CellType = btnCell13
            sprLTCG_Sheet1.Cells.Item(RowToSet, ColToSet).Value = 0
        Else
            btnCell13.Text = TotalVal
            sprLTCG_Sheet1.Cells.Item(RowToSet, ColToSet).CellType = btnCell13
            sprLTCG_Sheet1.Cells.Item(RowToSet, ColToSet).Value = TotalVal
        End If
    End Sub
    ''' <summary>
    ''' Each panel button follows the same order: hide the panel, post its total to column 4 of its
    ''' fixed LTCG row, then recalculate capital gains so the new value is included.
    ''' </summary>
    Private Sub btnLTCG1_Click(sender As Object, e As EventArgs) Handles btnLTCG1.Click
        pnlLTCG1.Visible = False
        SetTotalDeduction(sprDeduct1_Sheet1, 11, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG2_Click(sender As Object, e As EventArgs) Handles btnLTCG2.Click
        pnlLTCG2.Visible = False
        SetTotalDeduction(sprDeduct2_Sheet1, 21, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG31_Click(sender As Object, e As EventArgs) Handles btnLTCG31.Click
        pnlLTCG31.Visible = False
        SetTotalDeduction(sprDeduct31_Sheet1, 31, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG4_Click(sender As Object, e As EventArgs) Handles btnLTCG4.Click
        pnlLTCG4.Visible = False
        SetTotalDeduction(sprDeduct4_Sheet1, 35, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG51_Click(sender As Object, e As EventArgs) Handles btnLTCG51.Click
        pnlLTCG51.Visible = False
        SetTotalDeduction(sprDeduct51_Sheet1, 50, 4)
        CalculateTotalCG()
    End Sub
    Private Sub btnLTCG6_Click(sender As Object, e As EventArgs) Handles btnLTCG6.Click
        pnlLTCG6.Visible = False
        SetTotalDeduction(sprDeduct6_Sheet1, 72, 4)
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Unlike the other panels, this one sums column 4 of its grid, never shows a "Details"
    ''' caption, and recalculates through sprLTCG_Change.
    ''' </summary>
    Private Sub btnLTCG7_Click(sender As Object, e As EventArgs) Handles btnLTCG7.Click
        pnlLTCG7.Visible = False
        Dim btnCell30 As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim intRow As Short
        Dim dblTotal As Double = 0
        For intRow = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
            dblTotal += Val(sprDeduct7_Sheet1.Cells.Item(intRow, 4).Value)
        Next
        btnCell30.Text = dblTotal
        sprLTCG_Sheet1.Cells.Item(75, 4).CellType = btnCell30
        sprLTCG_Sheet1.Cells.Item(75, 4).Value = dblTotal
        ' Both arguments are Nothing, so the recalculation reached this way cannot depend on
        ' sender or e.
        sprLTCG_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The caption shows the text box exactly as typed, while the cell value is Val of it. For
    ''' example, "1500abc" displays as typed but stores 1500.
    ''' </summary>
    Private Sub btnLTCG8_Click(sender As Object, e As EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim btnCell31 As New FarPoint.Win.Spread.CellType.ButtonCellType
        btnCell31.Text = txtLTCGNotChargeableTaxDTAA.Text
        sprLTCG_Sheet1.Cells.Item(78, 4).CellType = btnCell31
        ' CalculateTotalCG runs after the cell is updated, so the new value is counted.
        sprLTCG_Sheet1.Cells.Item(78, 4).Value = Val(txtLTCGNotChargeableTaxDTAA.Text)
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Each edit re-sums the whole grid rather than adjusting by the changed cell, so deleted or
    ''' overwritten rows are reflected too. Column 2 feeds the salary total and column 3 feeds the
    ''' TDS total.
    ''' </summary>
    Private Sub sprTDS16_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16.Change
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""
        For intRow As Integer = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells.Item(intRow, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells.Item(intRow, 3).Value)
        Next
    End Sub
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        For intRow As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells.Item(intRow, 10).Value)
        Next
    End Sub
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For intRow As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells.Item(intRow, 3).Value)
        Next
    End Sub
    Private Sub sprAdvanceTax_Change(sender As Object, e As ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""
        For intRow As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells.Item(intRow, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' Column 6 feeds the amount total and column 7 feeds the eligible-amount total. The same shape
    ''' is repeated for the 80GB, 80GD and 80GC grids.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For intRow As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            ' Cell values are added directly without Val. An empty cell adds as zero.
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells.Item(intRow, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells.Item(intRow, 7).Value
        Next
    End Sub
    Private Sub spr80GB_Change(sender As Object, e As ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For intRow As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells.Item(intRow, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells.Item(intRow, 7).Value
        Next
    End Sub
    Private Sub spr80GD_Change(sender As Object, e As ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For intRow As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells.Item(intRow, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells.Item(intRow, 7).Value
        Next
    End Sub
    Private Sub spr80GC_Change(sender As Object, e As ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For intRow As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells.Item(intRow, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells.Item(intRow, 7).Value
        Next
    End Sub
    ''' <summary>
    ''' Entering any cell of a row pre-fills column 7 from column 6, but only while column 7 is
    ''' blank, so a value the user typed there is never overwritten. 80GA and 80GC copy the full
    ''' amount.
    ''' </summary>
    Private Sub spr80GA_EnterCell(ByVal sender As Object, ByVal e As EnterCellEventArgs) Handles spr80GA.EnterCell
        If spr80GA_Sheet1.Cells.Item(e.Row, 6).Text <> "" And spr80GA_Sheet1.Cells.Item(e.Row, 7).Text = "" Then
            spr80GA_Sheet1.Cells.Item(e.Row, 7).Value = spr80GA_Sheet1.Cells.Item(e.Row, 6).Value
        End If
    End Sub
    Private Sub spr80GB_EnterCell(ByVal sender As Object, ByVal e As EnterCellEventArgs) Handles spr80GB.EnterCell
        If spr80GB_Sheet1.Cells.Item(e.Row, 6).Text <> "" And spr80GB_Sheet1.Cells.Item(e.Row, 7).Text = "" Then
            ' 80GB and 80GD pre-fill half of column 6, rounded to two decimals. For example, 2501
            ' becomes 1250.5.
            spr80GB_Sheet1.Cells.Item(e.Row, 7).Value = Math.Round(spr80GB_Sheet1.Cells.Item(e.Row, 6).Value / 2, 2)
        End If
    End Sub
    Private Sub spr80GC_EnterCell(ByVal sender As Object, ByVal e As EnterCellEventArgs) Handles spr80GC.EnterCell
        If spr80GC_Sheet1.Cells.Item(e.Row, 6).Text <> "" And spr80GC_Sheet1.Cells.Item(e.Row, 7).Text = "" Then
            spr80GC_Sheet1.Cells.Item(e.Row, 7).Value = spr80GC_Sheet1.Cells.Item(e.Row, 6).Value
        End If
    End Sub
    Private Sub spr80GD_EnterCell(ByVal sender As Object, ByVal e As EnterCellEventArgs) Handles spr80GD.EnterCell
        If spr80GD_Sheet1.Cells.Item(e.Row, 6).Text <> "" And spr80GD_Sheet1.Cells.Item(e.Row, 7).Text = "" Then
            spr80GD_Sheet1.Cells.Item(e.Row, 7).Value = Math.Round(spr80GD_Sheet1.Cells.Item(e.Row, 6).Value / 2, 2)
        End If
    End Sub
    ''' <summary>
    ''' Every repaint reruns the Change handler, so the totals follow the grid whenever it is
    ''' redrawn, not only after an edit. The ChangeEventArgs built from the active cell only
    ''' satisfies the signature, since the Change handlers do not read e.
    ''' </summary>
    Private Sub spr80GA_Paint(sender As Object, e As PaintEventArgs) Handles spr80GA.Paint
        spr80GA_Change(sender, New ChangeEventArgs(New SpreadView(spr80GA), spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GB_Paint(sender As Object, e As PaintEventArgs) Handles spr80GB.Paint
        spr80GB_Change(sender, New ChangeEventArgs(New SpreadView(spr80GB), spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GC_Paint(sender As Object, e As PaintEventArgs) Handles spr80GC.Paint
        spr80GC_Change(sender, New ChangeEventArgs(New SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GD_Paint(sender As Object, e As PaintEventArgs) Handles spr80GD.Paint
        spr80GD_Change(sender, New ChangeEventArgs(New SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub
    ''' <summary>
    ''' One handler serves all four per-grid totals. It fires on each intermediate write inside the
    ''' Change loops, and the grand total is consistent once the loop finishes.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GD.TextChanged, txtTotal80GC.TextChanged, txtTotal80GB.TextChanged, txtTotal80GA.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub
    ''' <summary>
    ''' Reacts only to a choice in column 0 and writes the matching rate into column 1 as a
    ''' fraction. For example, "111A ..." gives 15, stored as 0.15.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        Dim percentage As Integer
        If sprIncChargebleIT3_Sheet1.Cells.Item(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                ' Matching is on the exact item text, so any change to the combo's list must be
                ' mirrored in these cases.
                Select Case sprIncChargebleIT3_Sheet1.Cells.Item(e.Row, e.Column).Text
                    Case "111A (STCG on shares where STT paid)"
                        percentage = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        percentage = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"
                        percentage = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                        percentage = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        percentage = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"
                        percentage = 10
                    Case "115AD (LTCG for FIIs on securities)"
                        percentage = 10
                    Case "115E(b) - Income by way of long term capital gains"
                        percentage = 10
                    Case "112 (LTCG on others)"
                        percentage = 20
                    Case "115BBDA -Dividend income from domestic company"
                        percentage = 10
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        percentage = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        percentage = 10
                    ' Unmatched text leaves percentage at its default 0, so column 1 becomes 0.
                    Case Else
                End Select
                ' percentage / 100 is floating division in VB, so 10 yields 0.1 rather than 0.
                sprIncChargebleIT3_Sheet1.Cells.Item(e.Row, 1).Text = percentage / 100
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the long-term figure is floored at zero, not the short-term one. Worked cases: STCG
    ''' 5000 with LTCG -2000 gives 5000, and STCG -1000 with LTCG 3000 gives 2000.
    ''' </summary>
    Private Sub txtTotalLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalLTCG.TextChanged, txtTotalCGSTCG.TextChanged
        txtTotalCG.Text = Val(txtTotalCGSTCG.Text) + If(Val(txtTotalLTCG.Text) < 0, 0, Val(txtTotalLTCG.Text))
    End Sub


End Class
