' Recomputes tax-return figures whenever grid cells or text boxes change, writing the results back
' into other cells and text boxes. House property figures for one column go from inputs through
' deductions, a 30 percent allowance and interest to a net income, and then into totals across all
' columns. Several text-box handlers form a chain: changing txtTotal or the current-year losses
' rewrites txtBalanceAftSetOff, whose own TextChanged handler then rewrites txtGrossTotalIncome.
' Panel buttons sum detail-sheet rows into button cells on the capital gains sheet and rerun its
' change handler, and the delete-row menu reruns the change handler of whichever grid lost rows.
Imports System.Xml


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


#Region " HOUSE PROPERTY "

    ''' <summary>
    ''' Fills the derived rows of one column: row 12 is rows 10 plus 11, row 13 is row 9 minus row
    ''' 12, row 14 is row 13 (scaled by row 5 when row 4 matches "True"), row 15 is 30 percent of a
    ''' positive row 14, row 17 is rows 15 plus 16, and row 18 is row 14 minus row 17. Example:
    ''' 100000, 10000 and 5000 give 85000; an unscaled 85000 gives 25500, and with 20000 in row 16,
    ''' row 17 is 45500 and row 18 is 39500.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Int16)
        Dim dblAnnualChargeable As Double
        Dim dblTaxRouts As Double
        Dim dblTaxesPaid As Double
        Dim dblTotalDeduction As Double

        dblAnnualChargeable = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        dblTaxRouts = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        dblTaxesPaid = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        dblTotalDeduction = dblTaxRouts + dblTaxesPaid
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblTotalDeduction
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = dblAnnualChargeable - dblTotalDeduction
        ' Only a cell value equal to "True" applies the multiplier in row 5; any other value keeps
        ' the full row 13 balance, rounded.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then 'case34
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If
        ' A zero or negative row 14 gets no allowance, so row 15 is 0 and row 18 becomes row 14
        ' minus the interest in row 16.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If

        sprHouseProperty_Sheet1.Cells(17, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(18, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value)

        'Added Newly
        txtTotalAnnualLetableValue.Text = ""
        ' This box and the others are emptied here so that the loop below restarts each running
        ' total and does not add onto the previous run.
        txtRentUnrealised.Text = ""
        txtTaxesPaidToLA.Text = ""
        txtTotalBPlusC.Text = ""
        txtTotalBalance.Text = ""
        txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = ""
        txtTotalInterestPayable.Text = ""
        txtTotalHPIncome.Text = ""
        txtTotalHousePropIncome.Text = ""

        Dim intRow As Integer
        Dim dblIncomeFromHP As Double
        ' Columns 1 up to one less than the non-empty column count are summed, so column 0 is left
        ' out. Each box holds its running sum as text and is reparsed with Val on every pass, and
        ' rows 14 and 18 are rounded per column before they are added.
        For intRow = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1
            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intRow).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intRow).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intRow).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intRow).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intRow).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intRow).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intRow).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intRow).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intRow).Value)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intRow).Value))
        Next
    End Sub
    ''' <summary>
    ''' Toggles the tenant group box; when shown, it gets a fixed position and size and is raised
    ''' above the other controls.
    ''' </summary>
    Private Sub btnTenantDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTenantDetails.Click
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub
#End Region


#Region "Panels"

    ''' <summary>
    ''' Hands the detail sheet, 62 and 4 to TotalLTCGDetails and then hides the panel.
    ''' </summary>
    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        'name of buyers-Show details
        TotalLTCGDetails(sprDeduct2_Sheet1, 62, 4)
        pnlLTCG2.Visible = False
    End Sub

    ''' <summary>
    ''' Adds column 4 of the sprDeduct7 rows, shows the sum as the caption of a button cell at row
    ''' 65, column 4 of sprLTCG, and stores the same number as its value. It then calls
    ''' sprLTCG_Change directly with Nothing arguments so the dependent capital gains figures
    ''' recompute. Example: rows of 1000 and 2500 give 3500.
    ''' </summary>
    Private Sub btnLTCG7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG7.Click
        'name of buyers-Show details
        Dim intTemp As Int32
        Dim dblValue As Double
        pnlLTCG7.Visible = False
        Dim CellDetails As New FarPoint.Win.Spread.CellType.ButtonCellType
        dblValue = 0
        ' With no non-empty rows, the range is 0 To -1, so the loop is skipped and the cell
        ' receives 0.
        For intRow As Int16 = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
            dblValue += Val(sprDeduct7_Sheet1.Cells(intRow, 4).Value)
        Next
        CellDetails.Text = dblValue
        sprLTCG_Sheet1.Cells(65, 4).CellType = CellDetails
        sprLTCG_Sheet1.Cells(65, 4).Value = dblValue

        sprLTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same pattern as btnLTCG7, but it sums column 5 of sprDeduct8 into row 68, column 4 of
    ''' sprLTCG.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        'name of buyers-Show details
        Dim intTemp As Int32
        Dim dblValue As Double
        pnlLTCG8.Visible = False
        Dim CellDetails As New FarPoint.Win.Spread.CellType.ButtonCellType
        dblValue = 0
        For intRow As Int16 = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            dblValue += Val(sprDeduct8_Sheet1.Cells(intRow, 5).Value)
        Next
        CellDetails.Text = dblValue
        sprLTCG_Sheet1.Cells(68, 4).CellType = CellDetails
        sprLTCG_Sheet1.Cells(68, 4).Value = dblValue
        sprLTCG_Change(Nothing, Nothing)
    End Sub

#End Region

#Region "Income Deemed to be Received : Case 34"

    Private Sub txtDTAA_TextChanged(sender As Object, e As EventArgs) Handles txtDTAA.TextChanged
        ' Special-rate income is the sum of three boxes, but it is recomputed only when txtDTAA
        ' changes, not when either of the other two changes.
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub
#End Region


#Region "XML VALIDATION"

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        ' Passes "6" and an empty string to SchemaValidation.
        SchemaValidation("6", "")
    End Sub

    Private Sub picValidateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

#End Region

    'Case32-Incorrect tax of other provision deducting from the tax on deemed income u/s 115 JB
    Private Sub sprOS2_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim intRow As Int16 = 0
        Dim intRowCount As Int16 = 0

        ' txtDTAA is reset and then added to once per row. Each assignment raises
        ' txtDTAA_TextChanged, so txtIncChrgAtSpecialRate is recomputed on every step and ends on
        ' the full column 6 total.
        txtDTAA.Text = 0
        intRowCount = sprOS2_Sheet1.NonEmptyRowCount - 1

        For intRow = 0 To intRowCount
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(intRow, 6).Value)
        Next
    End Sub

    'case 37B
    Private Sub sprMATC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMATC.Change
        ' Copies row 10, columns 5 and 6 of the MATC sheet through Val, so a non-numeric cell
        ' shows as 0.
        txtAmtTaxCredUs115JAA.Text = Val(sprMATC_Sheet1.Cells(10, 5).Value)
        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(sprMATC_Sheet1.Cells(10, 6).Value)
    End Sub
    'case 39
    Private Sub sprCGSetOffLOsses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        ' Column 8, rows 1 to 5 are copied as stored, without Val, so the boxes show the raw cell
        ' contents and not parsed numbers.
        txtSTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value
        txtSTCG30Per.Text = sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value
        txtSTGCAppRate.Text = sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value
        txtLTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value
        txtLTCG20Per.Text = sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value
    End Sub
    'CASE 39
    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceAftSetOff.TextChanged
        ' Gross total income is the balance after set-off minus brought-forward losses, floored at
        ' 0. Example: 50000 minus 60000 gives 0, and 50000 minus 20000 gives 30000.
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged
        ' Floored at 0. Writing txtBalanceAftSetOff fires its own handler, which then recomputes
        ' txtGrossTotalIncome.
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If
    End Sub
    Private Sub txtLossesOfCurrentYear_TextChanged(sender As Object, e As EventArgs) Handles txtLossesOfCurrentYear.TextChanged
        ' Repeats the txtTotal logic so that a change to either input refreshes the balance and,
        ' through the chain, the gross total income.
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If
    End Sub
    Private Sub txtBfLossesSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBfLossesSetOff.TextChanged
        ' Mirrors txtBalanceAftSetOff_TextChanged so that a change to either operand refreshes the
        ' gross total income.
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub


    'case 37B
    Private Sub txtTaxUs115JBCurrAssYr_TextChanged(sender As Object, e As EventArgs) Handles txtTaxUs115JBCurrAssYr.TextChanged
        ' Only one side of the difference is kept. A higher 115JB tax puts the excess in MATC cell
        ' (9, 2) and 0 in txtAmtOfTaxWithCred; a higher other-provisions tax does the reverse;
        ' equal values give 0 in both. Example: 120000 against 100000 puts 20000 in the cell.
        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(9, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(9, 2).Value = 0
        End If
        If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If
    End Sub
    'case 37B
    Private Sub txtTaxOthProvCurrAssYr_TextChanged(sender As Object, e As EventArgs) Handles txtTaxOthProvCurrAssYr.TextChanged
        ' Same computation as the 115JB handler, so that editing either tax figure refreshes both
        ' outputs.
        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(9, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(9, 2).Value = 0
        End If
        If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If
    End Sub
#Region "Generic Functions for Controls"
    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        ' Works on whichever grid activeSpread refers to when the menu is clicked.
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        If activeSpread.Name = "sprHouseProperty" Then
            'Delete Row not allowed in case of ITR-6, as going to mismatch.
        Else
            DeleteRows(activeSpread)
            ' After the deletion, the grid's own change handler is called with Nothing so that
            ' totals built from its remaining rows recompute. Grids not named here get no
            ' recalculation.
            If activeSpread.Name = "sprCGDeduct" Then
                sprCGDeduct_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOS2" Then
                sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDeduction" Then
                sprDeduction_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GA" Then
                spr80GA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GB" Then
                spr80GB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GC" Then
                spr80GC_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GD" Then
                spr80GD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
                sprIncChargebleIT3_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprAdvanceTax" Then
                sprAdvanceTax_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16A" Then
                sprTDS16A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS26QB" Then
                sprTDS26QB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTCS" Then
                sprTCS_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then
                sprITR2SchdTR_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSchUD" Then
                sprSchUD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSch10A" Then
                sprSch10A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprSch10AA" Then
                sprSch10AA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprAOPShare" Then
                sprAOPShare_Change(Nothing, Nothing)
            End If
        End If
    End Sub
#End Region
End Class
