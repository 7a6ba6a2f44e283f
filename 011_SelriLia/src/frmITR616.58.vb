' Event handlers for a form that keep its grid sheets and text boxes in step as the user edits.
' The Advance handlers add a row whenever the user moves forward past the last cell, so entry can
' continue without a separate insert. The Change and TextChanged handlers recompute derived
' values, and several of them trigger each other: editing txtTotal or txtLossesOfCurrentYear
' rewrites txtBalanceAftSetOff, whose own TextChanged then recomputes txtGrossTotalIncome. Some
' Change handlers are also called directly with Nothing arguments to force a recalculation, and
' the shown ones called this way never read sender or e. Row insert and delete act on whichever
' grid activeSpread holds, and after a deletion that grid's Change handler is run again so its
' totals leave out the removed rows.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AdvanceNext is true only when the user moves forward off the last cell, so one row is
    ''' appended and entry can continue; moving backward adds nothing. The Advance handlers that
    ''' follow work the same way on their own sheets.
    ''' </summary>
    Private Sub sprTenantDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTenantDetails.Advance
        If (e.AdvanceNext) Then
            sprTenantDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchdFSI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If (e.AdvanceNext) Then sprITR2SchdFSI_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If (e.AdvanceNext) Then
            sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If (e.AdvanceNext) Then
            sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If (e.AdvanceNext) Then
            sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If (e.AdvanceNext) Then
            sprITR2SchFAE_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If (e.AdvanceNext) Then
            sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If (e.AdvanceNext) Then
            sprITR2SchFAG_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If (e.AdvanceNext) Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchITR2FAA_Advance1(sender As Object, e As AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If (e.AdvanceNext) Then
            sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The PAN text, the strefilingPwd field and the masked date-of-birth text are passed to
    ''' DITLogin exactly as entered, with no checks here.
    ''' </summary>
    Private Sub PicUploadReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.Click
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub
    ''' <summary>
    ''' Unlike the other grids, forward advance here goes through HPAdvanceNext instead of just
    ''' adding a row.
    ''' </summary>
    Private Sub sprHouseProperty_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        If e.AdvanceNext Then
            HPAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Column 0 is not recalculated, which matches the totals loop in HPCalculation starting at
    ''' column 1.
    ''' </summary>
    Private Sub sprHouseProperty_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        If e.Column > 0 Then
            HPCalculation(CShort(e.Column))
        End If
        ' This check runs after HPCalculation, so the 1 written to row 5 is not used in this pass.
        ' When row 4 is "False", HPCalculation ignores row 5 anyway.
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub
    ''' <summary>
    ''' Recalculates one property column from rows 9 to 16, then rebuilds every total text box from
    ''' all property columns. Example: rows 9, 10 and 11 of 100000, 10000 and 5000 give row 12 =
    ''' 15000 and row 13 = 85000. With row 4 "True" and row 5 = 0.5, row 14 = 42500 and row 15 =
    ''' 12750. Row 16 of 2000 then gives row 17 = 14750 and row 18 = 27750.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim dblAnnualLetVal As Double
        Dim dblTaxesLocalAuth As Double
        Dim dblRUR As Double
        Dim dblBplusC As Double
        dblAnnualLetVal = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        dblRUR = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        dblTaxesLocalAuth = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)
        dblBplusC = (dblRUR + dblTaxesLocalAuth)
        sprHouseProperty_Sheet1.Cells(12, intCol).Value = dblBplusC
        sprHouseProperty_Sheet1.Cells(13, intCol).Value = (dblAnnualLetVal - dblBplusC)
        ' Row 5 scales the balance only when row 4 holds "True"; otherwise the balance is rounded
        ' and used as is.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If
        ' The 30 percent figure is taken only from a positive row 14, so a zero or negative value
        ' gives 0 rather than a negative allowance.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If
        sprHouseProperty_Sheet1.Cells(17, intCol).Value = (Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value))
        sprHouseProperty_Sheet1.Cells(18, intCol).Value = (Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value))
        ' Each total is cleared so that Val of the empty text starts the sum at 0. Without this,
        ' totals would keep adding to their previous values on every edit.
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

        ' Sums columns 1 up to one less than NonEmptyColumnCount, one text box per row. Each box
        ' is read back through Val and added to, so the running total lives in the box text. Rows
        ' 14 and 18 are rounded per column before being added.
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

    ''' <summary>
    ''' Toggles the tenant group box. When shown, it is brought to the front and given a fixed
    ''' position and size each time.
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

    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        TotalLTCGDetails(sprDeduct2_Sheet1, 62, 4)
        pnlLTCG2.Visible = False
    End Sub

    ''' <summary>
    ''' Sums column 4 over the non-empty rows of sprDeduct7. The total is shown both as the button
    ''' caption and as the value of cell (65, 4) in sprLTCG. For example, rows of 1200 and 800 make
    ''' the button read 2000. sprLTCG_Change is then called directly so that dependent figures pick
    ''' up the new value.
    ''' </summary>
    Private Sub btnLTCG7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG7.Click
        pnlLTCG7.Visible = False
        Dim objbtncell As New ButtonCellType
        Dim intTotal As Double
        Dim bytRow As Short
        For bytRow = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
            intTotal = intTotal + Val(sprDeduct7_Sheet1.Cells(bytRow, 4).Value)
        Next
        objbtncell.Text = intTotal
        sprLTCG_Sheet1.Cells(65, 4).CellType = objbtncell
        sprLTCG_Sheet1.Cells(65, 4).Value = intTotal
        sprLTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same pattern as btnLTCG7, but it sums column 5 of sprDeduct8 and writes to cell (68, 4) of
    ''' sprLTCG.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        pnlLTCG8.Visible = False
        Dim objbtncell As New ButtonCellType
        Dim intTotal As Double
        Dim bytRow As Short
        For bytRow = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            intTotal = intTotal + Val(sprDeduct8_Sheet1.Cells(bytRow, 5).Value)
        Next
        objbtncell.Text = intTotal
        sprLTCG_Sheet1.Cells(68, 4).CellType = objbtncell
        sprLTCG_Sheet1.Cells(68, 4).Value = intTotal
        sprLTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Recomputed only when txtDTAA changes. A change to either of the other two boxes alone does
    ''' not refresh this sum here.
    ''' </summary>
    Private Sub txtDTAA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDTAA.TextChanged
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        SchemaValidation("6", "")
    End Sub

    ''' <summary>
    ''' The tooltip is set again on every mouse enter; this only resets the same text.
    ''' </summary>
    Private Sub picValidateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        Me.ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    ''' <summary>
    ''' txtDTAA is reset to 0 and then rebuilt from column 6 of each non-empty row. Each assignment
    ''' raises txtDTAA_TextChanged, so the special-rate total is recomputed once per row and ends on
    ''' the full sum.
    ''' </summary>
    Private Sub sprOS2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim bytRow As Short
        txtDTAA.Text = 0
        For bytRow = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(bytRow, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Copies row 11, columns 5 and 6, into the two text boxes through Val, so a blank cell shows
    ''' as 0. Because it ignores its arguments, other handlers call it with Nothing.
    ''' </summary>
    Private Sub sprMATC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMATC.Change
        txtAmtTaxCredUs115JAA.Text = Val(sprMATC_Sheet1.Cells(11, 5).Value)
        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(sprMATC_Sheet1.Cells(11, 6).Value)
    End Sub

    ''' <summary>
    ''' Column 8 of rows 1 to 5 is copied without Val, so a blank cell leaves its text box blank
    ''' rather than showing 0.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        txtSTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value
        txtSTCG30Per.Text = sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value
        txtSTGCAppRate.Text = sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value
        txtLTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value
        txtLTCG20Per.Text = sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value
    End Sub
    ''' <summary>
    ''' Gross total income is the balance after set-off minus brought-forward losses, floored at 0.
    ''' For example, 50000 less 60000 gives 0, and 50000 less 20000 gives 30000.
    ''' txtBfLossesSetOff_TextChanged repeats this so that either input refreshes the result.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceAftSetOff.TextChanged
        If (Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ''' <summary>
    ''' The balance is the total less current-year losses, and it is set to 0 unless the result is
    ''' positive. Writing txtBalanceAftSetOff raises its TextChanged, which then recomputes gross
    ''' total income, so one edit updates both figures.
    ''' </summary>
    Private Sub txtTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged
        If (Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If
    End Sub


    Private Sub txtLossesOfCurrentYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLossesOfCurrentYear.TextChanged
        If (Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If
    End Sub

    Private Sub txtBfLossesSetOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBfLossesSetOff.TextChanged
        If (Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ''' <summary>
    ''' Only one of the two outputs can be non-zero. For example, a 115JB tax of 120000 against
    ''' 90000 under other provisions puts 30000 in sprMATC cell (10, 2) and 0 in the credit box;
    ''' equal amounts zero both. txtTaxOthProvCurrAssYr_TextChanged holds the same logic.
    ''' </summary>
    Private Sub txtTaxUs115JBCurrAssYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxUs115JBCurrAssYr.TextChanged
        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(10, 2).Value = 0
        End If
        If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If
        ' Called directly so the row 11 text boxes are refreshed after the grid cell is written.
        sprMATC_Change(Nothing, Nothing)

    End Sub

    Private Sub txtTaxOthProvCurrAssYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxOthProvCurrAssYr.TextChanged
        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(10, 2).Value = 0
        End If
        If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If
        sprMATC_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Works on the grid held in activeSpread, so it depends on that field already pointing to a
    ''' grid.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' The empty branch means delete does nothing on the house property grid.
        If activeSpread.Name = "sprHouseProperty" Then
        Else
            DeleteRows(activeSpread)
            ' After deleting, the matching Change handler is chosen by the grid's Name, so totals
            ' drop the removed rows. A grid not listed here is left without recalculation, and
            ' each name must match the control name exactly.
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
            End If
        End If

    End Sub

End Class
