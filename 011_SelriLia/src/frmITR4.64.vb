' Event handlers for this part of frmITR4 keep summary text boxes in step with the FarPoint
' spreadsheet grids on the form. A user edit fires a grid's Change handler, which rebuilds a
' running total from the sheet's rows into a text box. That box's TextChanged handler then copies
' the total, or combines it with others, into further boxes, so one cell edit can ripple through
' several fields. Where blnAutoCalculate is True, some handlers also fill derived fields or fixed
' cells of another sheet. The Advance handlers let sheets grow a row at a time, and one click
' handler refills the whole form.
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports SelriLia.modITR2Code

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each row's column 3 is rebuilt as column 2 times column 1, rounded to a whole number; for
    ''' example 1000 × 0.15 gives 150. Math.Round with zero digits rounds halves to even, so 12.5
    ''' becomes 12 and 13.5 becomes 14. Both totals are blanked first and then rebuilt, so an empty
    ''' sheet leaves them blank rather than "0".
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIncChargebleIT3.Change
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value * sprIncChargebleIT3_Sheet1.Cells(i, 1).Value, 0)
            ' Each assignment fires txtSchdSITotal_TextChanged, so the mirrored boxes pass through
            ' every partial sum and end on the final total.
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 2).Value
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(i, 3).Value
        Next
    End Sub

    ''' <summary>
    ''' Copies the running total into two other boxes unchanged, including the blank value set
    ''' before summing starts.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(sender As Object, e As EventArgs) Handles txtSchdSITotal.TextChanged
        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub

    Private Sub txtSITAXTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub

    ''' <summary>
    ''' The grand total is column 4 summed over all rows, whatever their kind; Val turns a blank or
    ''' non-numeric cell into 0.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        txtTotalAdvanceTax.Text = ""
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next

        ' Only with blnAutoCalculate set is column 4 split by the text in column 0. For example,
        ' rows "Advance Tax" 5000 and any other label 2000 give txtAdvTaxPaid 5000, txtSATaxPaid
        ' 2000 and a grand total of 7000.
        If blnAutoCalculate = True Then
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0
            For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                ' The match is exact text, so a row whose label differs in case or spacing falls
                ' into the second total.
                If sprAdvanceTax_Sheet1.Cells(i, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Two totals come from one pass: column 2 into txtIncChargableSal and column 3 into
    ''' txtTotalTDS16. The second feeds txtTDSPaid through txtTotalTDS16_TextChanged.
    ''' </summary>
    Private Sub sprTDS16_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16.Change
        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""
        For i = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(i, 2).Value)
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    ''' <summary>
    ''' Column 6 of each row is summed into txtTDS16A, which also feeds the combined txtTDSPaid
    ''' figure.
    ''' </summary>
    Private Sub sprTDS16A_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Column 5 of each row is summed into txtTotalTCS, which is then mirrored into txtTCSPaid.
    ''' </summary>
    Private Sub sprTCS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        ' Val makes the copy numeric, so a blank total shows as "0" here.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    ''' <summary>
    ''' One handler serves all three boxes, so a change to any one of them recomputes the full sum.
    ''' For example, 300, blank and 50 give 350.
    ''' </summary>
    Private Sub txtTotalTDS16_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    ''' <summary>
    ''' Totals start at 0 rather than blank, so an empty sheet shows zeros. Columns 3 and 4 are
    ''' summed for every row, and column 4 is also routed by the code in column 5.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            ' Rows coded "90" or "90A" add column 4 to the applicable total, and "91" adds it to
            ' the other. Any other code, or a blank, is counted only in the overall column 4
            ' total. For example, rows (90, 400), (91, 100) and (blank, 50) give 400, 100 and 550.
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Negative totals are clamped to zero, so −200 gives 0 and 350 gives 350.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub

    ''' <summary>
    ''' Applies the same clamp to the second total, so a negative value gives 0.
    ''' </summary>
    Private Sub txtTotIncDTANotAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub

    ''' <summary>
    ''' Hooked to the sheet's CellChanged event rather than the grid's Change event. It resets the
    ''' total to 0 and sums column 1 of each row.
    ''' </summary>
    Private Sub sprDeduction_Sheet1_CellChanged(sender As Object, e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprDeduction_Sheet1.CellChanged
        txtTotalDeduction.Text = 0
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(i, 1).Value
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the deduction total as a number, so a blank total becomes 0.
    ''' </summary>
    Private Sub txtTotalDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction.TextChanged
        txtDeductionChapVIA.Text = Val(txtTotalDeduction.Text)
    End Sub

    ''' <summary>
    ''' Runs only with blnAutoCalculate set, and copies fixed cells by zero-based index. Rows 124
    ''' and 136 of column 6 are added into row 1, column 5 of sprSchBP, and row 123 goes to row 22.
    ''' Moving rows in either sheet changes which values are carried across.
    ''' </summary>
    Private Sub sprPLAccount_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(1, 5).Value = Val(sprPLAccount_Sheet1.Cells(124, 6).Value) + Val(sprPLAccount_Sheet1.Cells(136, 6).Value)
            sprSchBP_Sheet1.Cells(22, 5).Value = Val(sprPLAccount_Sheet1.Cells(123, 6).Value)
        End If
    End Sub

    ''' <summary>
    ''' When the user moves forward past the end of the sheet, one empty row is appended so entry
    ''' can go on; moving backward adds nothing. Each Advance handler below follows this same
    ''' pattern for its own sheet.
    ''' </summary>
    Private Sub sprPLDetails1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext Then sprPLDetails1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprPLDetails2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext Then sprPLDetails2_Sheet1.RowCount += 1
    End Sub

    Private Sub sprPLDetails3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext Then sprPLDetails3_Sheet1.RowCount += 1
    End Sub

    Private Sub sprPLDetails4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext Then sprPLDetails4_Sheet1.RowCount += 1
    End Sub

    Private Sub sprGoodsTraded_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext Then sprGoodsTraded_Sheet1.RowCount += 1
    End Sub

    Private Sub sprRawmaterial_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext Then sprRawmaterial_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFinishedProduct_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext Then sprFinishedProduct_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSalary_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext Then sprSalary_Sheet1.RowCount += 1
    End Sub

    Private Sub sprBP1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBP1.Advance
        If e.AdvanceNext Then sprBP1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSTCG1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext Then sprSTCG1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSTCG2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext Then sprSTCG2_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct1.Advance
        If e.AdvanceNext Then sprDeduct1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct2.Advance
        If e.AdvanceNext Then sprDeduct2_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct31_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct31.Advance
        If e.AdvanceNext Then sprDeduct31_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct32_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct32.Advance
        If e.AdvanceNext Then sprDeduct32_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct4.Advance
        If e.AdvanceNext Then sprDeduct4_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct51_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct51.Advance
        If e.AdvanceNext Then sprDeduct51_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct52_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct52.Advance
        If e.AdvanceNext Then sprDeduct52_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct6_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct6.Advance
        If e.AdvanceNext Then sprDeduct6_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct7_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct7.Advance
        If e.AdvanceNext Then sprDeduct7_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then spr80GA_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then spr80GB_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then spr80GC_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext Then spr80GD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduction_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext Then sprDeduction_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' An appended row has no value in column 4, so it adds nothing to the totals built in
    ''' sprAdvanceTax_Change.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext Then sprAdvanceTax_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTDS16_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext Then sprTDS16_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTDS16A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then sprTDS16A_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then sprTCS_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2CoOwnerProp_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then sprITR2CoOwnerProp_Sheet1.RowCount += 1

    End Sub

    Private Sub sprITR2SchdTR_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext Then sprITR2SchdTR_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext Then sprITR2SchFAB_Sheet1.RowCount += 1

    End Sub

    Private Sub sprITR2SchFAC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext Then sprITR2SchFAC_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext Then sprITR2SchFAD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAE_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext Then sprITR2SchFAE_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAF_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext Then sprITR2SchFAF_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSchITR2FAA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext Then sprSchITR2FAA_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSch10AA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext Then sprSch10AA_Sheet1.RowCount += 1

    End Sub

    Private Sub sprSch10A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10A.Advance
        If e.AdvanceNext Then sprSch10A_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSchUD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext Then sprSchUD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprOSOther_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext Then sprOSOther_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Sets the wait cursor, runs ClearForm and then FillFromDataBase, restores the cursor and
    ''' marks the label as filled.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs) Handles PicFillFrmComputation.Click
        ' Any error jumps to L1, skipping the rest of the normal path. The label is therefore
        ' updated only when both calls complete without error.
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        ClearForm()
        FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
L0:
        Exit Sub
L1:
        Call ClsError.LogError("frmITR4 - PicFillFrmComputation_Click")
        Call ClsError.ReportErrors()
        ' After the error is logged and reported, Resume L0 clears the error state and leaves
        ' through Exit Sub.
        Resume L0

    End Sub

    ''' <summary>
    ''' Column 4 is summed into txtTotalAmtOfShare and column 5 into txtCapitalBalance. Both start
    ''' blank, so an empty sheet leaves them blank.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchIFPartenerDetail.Change
        txtTotalAmtOfShare.Text = ""
        txtCapitalBalance.Text = ""
        For i = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            txtTotalAmtOfShare.Text = Val(txtTotalAmtOfShare.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 4).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Shared by both boxes, so a change to either recomputes the sum; Val treats a blank as 0. For
    ''' example, 1200 and blank give 1200.
    ''' </summary>
    Private Sub txtTotalSch10A_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSch10A.TextChanged, txtTotalSch10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)
    End Sub


End Class
