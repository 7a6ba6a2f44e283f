' Event handlers for a tax return entry form that keep derived totals in step with FarPoint
' spreadsheet grids and text boxes. Advance handlers add a row to a grid when the user moves
' forward past its last cell. Change handlers re-sum grid columns into total boxes, and Paint
' handlers call the matching Change handler so those totals are recomputed on every repaint.
' TextChanged handlers pass totals on to other boxes, and a write can fire that box's own handler
' in turn. MouseDown handlers store the clicked grid in the shared TPITRMod1.activeSpread field.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Private Sub txtTotal10A_TextChanged(sender As Object, e As EventArgs) Handles txtTotal10A.TextChanged, txtTotal10AA.TextChanged
        ' Val turns blank or non-numeric text into 0, so either box left empty counts as zero; for
        ' example "1500" and "" give 1500, which is converted back to text.
        txtDeduction10A.Text = Val(txtTotal10A.Text) + Val(txtTotal10AA.Text)
    End Sub

    ''' <summary>
    ''' AdvanceNext is true only when moving forward, so the grid grows by one empty row for further
    ''' entry, and moving backward past the first cell adds nothing.
    ''' </summary>
    Private Sub spr80GA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GB_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GC_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GD_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Both totals are reset and then rebuilt from rows 0 to NonEmptyRowCount - 1, summing
    ''' zero-based columns 6 and 7. The running sum is kept as text and re-read with Val on each
    ''' pass, so empty cells add 0.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For i As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + Val(spr80GA_Sheet1.Cells(i, 6).Value)
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + Val(spr80GA_Sheet1.Cells(i, 7).Value)
        Next
    End Sub

    Private Sub spr80GB_Change(sender As Object, e As ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For i As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + Val(spr80GB_Sheet1.Cells(i, 6).Value)
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + Val(spr80GB_Sheet1.Cells(i, 7).Value)
        Next
    End Sub

    Private Sub spr80GC_Change(sender As Object, e As ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For i As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + Val(spr80GC_Sheet1.Cells(i, 6).Value)
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + Val(spr80GC_Sheet1.Cells(i, 7).Value)
        Next
    End Sub

    Private Sub spr80GD_Change(sender As Object, e As ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For i As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + Val(spr80GD_Sheet1.Cells(i, 6).Value)
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + Val(spr80GD_Sheet1.Cells(i, 7).Value)
        Next
    End Sub

    Private Sub spr80GA_Paint(sender As Object, e As PaintEventArgs) Handles spr80GA.Paint
        Call spr80GA_Change(sender, New ChangeEventArgs(New SpreadView(spr80GA), spr80GA_Sheet1.ActiveRowIndex, spr80GA_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GB_Paint(sender As Object, e As PaintEventArgs) Handles spr80GB.Paint
        Call spr80GB_Change(sender, New ChangeEventArgs(New SpreadView(spr80GB), spr80GB_Sheet1.ActiveRowIndex, spr80GB_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GC_Paint(sender As Object, e As PaintEventArgs) Handles spr80GC.Paint
        Call spr80GC_Change(sender, New ChangeEventArgs(New SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex))
    End Sub

    Private Sub spr80GD_Paint(sender As Object, e As PaintEventArgs) Handles spr80GD.Paint
        Call spr80GD_Change(sender, New ChangeEventArgs(New SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex))
    End Sub
    Private Sub spr80GA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GA.MouseDown
        TPITRMod1.activeSpread = spr80GA
    End Sub

    Private Sub sprSTCG4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG4.MouseDown
        TPITRMod1.activeSpread = sprSTCG4
    End Sub

    Private Sub spr80GB_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GB.MouseDown
        TPITRMod1.activeSpread = spr80GB
    End Sub

    Private Sub spr80GC_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GC.MouseDown
        TPITRMod1.activeSpread = spr80GC
    End Sub

    Private Sub spr80GD_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GD.MouseDown
        TPITRMod1.activeSpread = spr80GD
    End Sub

    Private Sub sprDeduction_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext Then
            sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Column 0 holds a section code, trimmed before matching. Codes in the first list add their
    ''' column 2 amount to txtDeductVIAI and codes in the second list add it to txtDeductVIAII.
    ''' Every row, matched or not, adds column 1 to the total deduction and column 2 to the
    ''' allowable total. Example: "80C" with 150000 and 150000, plus "80IA" with 50000 and 40000,
    ''' gives VIAI 150000, VIAII 40000, total 200000 and allowable 190000.
    ''' </summary>
    Private Sub sprDeduction_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction.Change
        txtTotalDeduction.Text = 0
        txtTotalDeductionAllowable.Text = 0
        txtDeductVIAI.Text = 0
        txtDeductVIAII.Text = 0
        For i As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            Select Case sprDeduction_Sheet1.Cells(i, 0).Text.Trim
                Case "80C", "80CCC", "80CCDEmployeeOrSE", "80CCDEmployer", "80CCG", "80D", "80DD", "80DDB", "80E", "80EE", "80G", "80GG", "80GGC", "80TTA", "80U"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)

                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80JJAA", "80LA", "80P"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
            End Select

            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
            txtTotalDeductionAllowable.Text = Val(txtTotalDeductionAllowable.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
        Next

    End Sub
    ''' <summary>
    ''' Records this grid as the active spread in the shared module field.
    ''' </summary>
    Private Sub sprDeduction_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduction.MouseDown
        TPITRMod1.activeSpread = sprDeduction
    End Sub

    ''' <summary>
    ''' Writing the total deduction copies its numeric value here, so every recompute in
    ''' sprDeduction_Change also updates txtDeductionChapVIA.
    ''' </summary>
    Private Sub txtTotalDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction.TextChanged
        txtDeductionChapVIA.Text = Val(txtTotalDeduction.Text)
    End Sub

    ''' <summary>
    ''' Row 7 of column 3 is filled only when row 5 of that column is positive, as row 6 times 0.185
    ''' rounded to a whole number. For example, 1000000 gives 185000. Math.Round on a Double rounds
    ''' halves to the nearest even number. Otherwise row 7 is set to 0.
    ''' </summary>
    Private Sub sprSCHAMT_Change(sender As Object, e As ChangeEventArgs) Handles sprSCHAMT.Change
        If Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0 Then
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else
            sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If
        'DeemedIncome
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
        ' Like the deemed income box just above it, this box clamps a negative cell value to 0, so
        ' only zero or positive amounts are shown.
        txtDeemedTot115JC.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(6, 3).Value))
    End Sub
    Private Sub sprSchAMTC_Change(sender As Object, e As ChangeEventArgs) Handles sprSchAMTC.Change
        ' Only the single cell at row 14, column 5 is copied, and Val gives 0 when it is empty.
        txtTaxPaid115JD.Text = Val(sprSchAMTC_Sheet1.Cells(14, 5).Value)
    End Sub

    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The totals are cleared to "" because Val reads that as 0 on the first row. For each row,
    ''' column 3 is set to column 2 times the rate in column 1, rounded to a whole number. For
    ''' example, 100000 at 0.15 gives 15000. Column 2 is added to the income total and the computed
    ''' column 3 to the tax total.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(sender As Object, e As ChangeEventArgs) Handles sprIncChargebleIT3.Change
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For i As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1

            sprIncChargebleIT3_Sheet1.Cells(i, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value * sprIncChargebleIT3_Sheet1.Cells(i, 1).Value, 0)
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Text)
        Next
    End Sub

    ''' <summary>
    ''' After a pick in column 0, the selected label is mapped to a percentage and column 1 is set
    ''' to that value divided by 100; for example, the 111A label gives 15, written as 0.15. Any
    ''' text not listed leaves l at 0, so the rate becomes 0. Once column 1 changes,
    ''' sprIncChargebleIT3_Change can compute tax from it.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Dim l As Integer
                Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                    Case "111A (STCG on shares where STT paid)"
                        l = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        l = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"
                        l = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                        l = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        l = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"
                        l = 10
                    Case "115AD (LTCG for FIIs on securities)"
                        l = 10
                    Case "115E(b) - Income by way of long term capital gains"
                        l = 10
                    Case "112 (LTCG on others)"
                        l = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        l = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        l = 10
                End Select
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = l / 100
            End If
        End If
    End Sub
    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        TPITRMod1.activeSpread = sprIncChargebleIT3
    End Sub

    ''' <summary>
    ''' The special-income total is copied as text into two other boxes, so all three always show
    ''' the same value.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(sender As Object, e As EventArgs) Handles txtSchdSITotal.TextChanged
        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub

    Private Sub txtSITAXTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    ''' <summary>
    ''' Any of the five income boxes triggers a recompute of the exempt-income total. When net
    ''' agricultural income is negative, writing 0 fires this handler again: the nested call sees 0
    ''' and totals normally, and the outer call then continues with 0 as well. For example, gross
    ''' 5000 and expenditure 8000 give -3000, which is reset to 0 and adds nothing to the total.
    ''' </summary>
    Private Sub txtInterestExmptIncome_TextChanged(sender As Object, e As EventArgs) Handles txtInterestExmptIncome.TextChanged, txtDividendExmptIncome.TextChanged, txtLTCGExmptIncome.TextChanged, txtOtherExemptIncome.TextChanged, txtNetAgriIncome.TextChanged
        If Val(txtNetAgriIncome.Text) < 0 Then
            txtNetAgriIncome.Text = 0
        End If
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtNetAgriIncome.Text) + Val(txtOtherExemptIncome.Text)
        txtAgriIncome.Text = Val(txtNetAgriIncome.Text)
    End Sub

    Private Sub txtGrossAgri_TextChanged(sender As Object, e As EventArgs) Handles txtGrossAgri.TextChanged, txtExpenditureIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged
        ' Net agricultural income is gross minus expenditure minus unabsorbed amounts. Writing it
        ' fires txtInterestExmptIncome_TextChanged through txtNetAgriIncome, which clamps a
        ' negative result and refreshes the exempt total.
        txtNetAgriIncome.Text = Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
    End Sub

    ''' <summary>
    ''' Works like the other Advance handlers: moving forward past the last cell adds one row to the
    ''' advance tax grid.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

End Class
