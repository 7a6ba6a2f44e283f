' Keeps the summary text boxes of this tax-return form in step with the spreadsheet grids it
' hosts. Change handlers on the tax-paid, Schedule TR, deduction and partner grids rescan every
' row up to NonEmptyRowCount and rebuild a total box with Val-based sums. TextChanged handlers on
' those totals then copy or add them into further boxes, so one cell edit ripples down a chain of
' events. When the form-level blnAutoCalculate flag is True, extra splits and cross-sheet copies
' also run. Advance handlers let the grids grow by one row on forward navigation, and a
' picture-box click reloads the form through ClearForm and FillFromDataBase.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the text as it is, without Val, so whatever appears in txtSchdSITotal appears
    ''' unchanged in both target boxes, including blank or non-numeric text.
    ''' </summary>
    Private Sub txtSchdSITotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchdSITotal.TextChanged
        txtSplIncome.Text = txtSchdSITotal.Text
        txtSchSITotalIncome.Text = txtSchdSITotal.Text
    End Sub
    Private Sub txtSITAXTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSITAXTotal.TextChanged
        txtSplRateTax.Text = txtSITAXTotal.Text
    End Sub
#Region "Tax Paid"
    ''' <summary>
    ''' Totals are recomputed from scratch on every edit, so a changed or deleted row is reflected
    ''' without tracking earlier values. Column 4 holds the amount. Val turns blank or non-numeric
    ''' cells into 0 and reads only the leading number, so "1,000" counts as 1.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        Dim intRow As Integer

        ' Starting from blank rather than 0 means an empty sheet leaves the total box empty. On
        ' the first pass, Val of the blank text gives 0.
        txtTotalAdvanceTax.Text = ""

        For intRow = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
        Next intRow

        ' The split runs only when blnAutoCalculate is True; otherwise the two paid boxes keep
        ' whatever they held. Example: a row ("Advance Tax", 10000) plus a row with any other
        ' column-0 text and 2000 give txtAdvTaxPaid 10000, txtSATaxPaid 2000 and
        ' txtTotalAdvanceTax 12000.
        If blnAutoCalculate = True Then
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0

            For intRow = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                ' The match is on the exact text "Advance Tax". Every other row, including one
                ' with a blank label, is counted into txtSATaxPaid, so the two paid boxes add up
                ' to the column-4 total.
                If sprAdvanceTax_Sheet1.Cells(intRow, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(intRow, 4).Value)
                End If
            Next intRow
        End If
    End Sub
    ''' <summary>
    ''' Builds two parallel totals in one pass: column 2 goes into txtIncChargableSal and column 3
    ''' into txtTotalTDS16. Both start blank, so an empty sheet leaves both boxes empty.
    ''' </summary>
    Private Sub sprTDS16_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16.Change
        Dim intRow As Integer

        txtIncChargableSal.Text = ""
        txtTotalTDS16.Text = ""

        For intRow = 0 To sprTDS16_Sheet1.NonEmptyRowCount - 1
            txtIncChargableSal.Text = Val(txtIncChargableSal.Text) + Val(sprTDS16_Sheet1.Cells(intRow, 2).Value)
            ' Each write to txtTotalTDS16 fires txtTotalTDS16_TextChanged, so txtTDSPaid is
            ' recomputed once per row and ends on the final sum.
            txtTotalTDS16.Text = Val(txtTotalTDS16.Text) + Val(sprTDS16_Sheet1.Cells(intRow, 3).Value)
        Next intRow

    End Sub
    ''' <summary>
    ''' Only column 6 of this sheet is summed. Like txtTotalTDS16, each update of txtTDS16A
    ''' refreshes txtTDSPaid through the shared handler below.
    ''' </summary>
    Private Sub sprTDS16A_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        Dim intRow As Integer

        txtTDS16A.Text = ""

        For intRow = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(intRow, 6).Value)
        Next intRow

    End Sub
    ''' <summary>
    ''' Column 5 carries the amount. Each write to txtTotalTCS triggers txtTotalTCS_TextChanged,
    ''' which keeps txtTCSPaid in step.
    ''' </summary>
    Private Sub sprTCS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        Dim intRow As Integer

        txtTotalTCS.Text = ""

        For intRow = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(intRow, 5).Value)
        Next intRow

    End Sub
    Private Sub txtTotalTCS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTCS.TextChanged
        ' Because of Val, txtTCSPaid shows 0 while txtTotalTCS is still blank.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub
    ''' <summary>
    ''' One handler serves three sources, so a change in any of them recomputes the full sum. For
    ''' example, 5000, 1200 and 300 give 6500, and a blank box counts as 0.
    ''' </summary>
    Private Sub txtTotalTDS16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub
#End Region
#Region "Schedule TR"
    ''' <summary>
    ''' Resets all four totals to 0 and rebuilds them. Columns 3 and 4 feed the first two totals for
    ''' every row, and the column-4 amount is also routed by the column-5 text.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        Dim intRow As Integer

        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0

        For intRow = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(intRow, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(intRow, 4).Value

            ' Rows marked "90" or "90A" go to the applicable total, "91" goes to the
            ' not-applicable total, and any other text goes to neither. Example: column-4 values
            ' 300 ("90"), 200 ("91") and 100 (blank) give txtTxReliefUS90A 600, txtTotIncDTAAppl
            ' 300 and txtTotIncDTANotAppl 200.
            If sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(intRow, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(intRow, 4).Value)
            End If
        Next intRow
    End Sub
    Private Sub txtTotIncDTAAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTAAppl.TextChanged
        ' Clamps at zero. A negative total such as -500 shows 0 in txtRelief90, while 1200 is
        ' copied as 1200.
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub

    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        ' Applies the same zero floor as txtRelief90, here to the not-applicable total.
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub
#End Region
#Region "Deduction"
    ''' <summary>
    ''' Listens to the sheet's CellChanged event rather than the control's Change event. It sums
    ''' column 1 of every row up to NonEmptyRowCount into txtTotalDeduction, starting from 0.
    ''' </summary>
    Private Sub sprDeduction_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprDeduction_Sheet1.CellChanged
        Dim intRow As Integer


        txtTotalDeduction.Text = 0
        For intRow = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1

            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(intRow, 1).Value
        Next intRow
    End Sub
    Private Sub txtTotalDeduction_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.TextChanged

    End Sub
#End Region
#Region "Books of Accounts"
    ''' <summary>
    ''' Copies fixed P&amp;L cells into Schedule BP only when blnAutoCalculate is True. The row
    ''' numbers are hard positions, so any change to either sheet's row layout changes which values
    ''' get copied.
    ''' </summary>
    Private Sub sprPLAccount_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        If blnAutoCalculate = True Then
            ' Rows 124 and 136 of column 6 are summed into row 1, column 5 of sprSchBP, and row
            ' 123 goes alone into row 22. Val makes empty source cells count as 0.
            sprSchBP_Sheet1.Cells(1, 5).Value = Val(sprPLAccount_Sheet1.Cells(124, 6).Value) + Val(sprPLAccount_Sheet1.Cells(136, 6).Value)
            sprSchBP_Sheet1.Cells(22, 5).Value = Val(sprPLAccount_Sheet1.Cells(123, 6).Value)
        End If
    End Sub
    ''' <summary>
    ''' Advance fires when keyboard navigation tries to move past the edge of the sheet. Only a
    ''' forward move (AdvanceNext) appends one blank row, so the user gets a new entry line at the
    ''' end; a backward move adds nothing.
    ''' </summary>
    Private Sub sprPLDetails1_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext = True Then
            sprPLDetails1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails2_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext = True Then
            sprPLDetails2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails3_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext = True Then
            sprPLDetails3_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprPLDetails4_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext = True Then
            sprPLDetails4_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprGoodsTraded_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext = True Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Follows the same growth rule as the other Advance handlers. Rows are only added here, never
    ''' removed.
    ''' </summary>
    Private Sub sprRawmaterial_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext = True Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprFinishedProduct_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext = True Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSalary_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext = True Then
            sprSalary_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBP1_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBP1.Advance
        If e.AdvanceNext = True Then
            sprBP1_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
#Region "CG"
    Private Sub sprSTCG1_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext = True Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSTCG2_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext = True Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
#Region "Deduction"
    Private Sub sprDeduct1_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct1.Advance
        If e.AdvanceNext = True Then
            sprDeduct1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct2_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct2.Advance
        If e.AdvanceNext = True Then
            sprDeduct2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct31_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct31.Advance
        If e.AdvanceNext = True Then
            sprDeduct31_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct32_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct32.Advance
        If e.AdvanceNext = True Then
            sprDeduct32_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct4_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct4.Advance
        If e.AdvanceNext = True Then
            sprDeduct4_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct51_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct51.Advance
        If e.AdvanceNext = True Then
            sprDeduct51_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct52_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct52.Advance
        If e.AdvanceNext = True Then
            sprDeduct52_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct6_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct6.Advance
        If e.AdvanceNext = True Then
            sprDeduct6_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprDeduct7_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct7.Advance
        If e.AdvanceNext = True Then
            sprDeduct7_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GB_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Grows sprDeduction. Its total is rebuilt by sprDeduction_Sheet1_CellChanged, which reads
    ''' only up to NonEmptyRowCount, so an appended blank row is outside the loop and leaves the sum
    ''' unchanged.
    ''' </summary>
    Private Sub sprDeduction_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
#Region "Tax Paid"
    ''' <summary>
    ''' The appended row lies beyond the last filled row, so sprAdvanceTax_Change ignores it until
    ''' data is entered in it.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprTDS16_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext = True Then
            sprTDS16_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS16A_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext = True Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprTCS_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext = True Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
#Region "Schedule Tr"
    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext = True Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchdTR_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub
#End Region
#Region "Schedule FA"
    Private Sub sprITR2SchFAB_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAE_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then
            ' RowCount = RowCount + 1 has the same effect as the += 1 used in the other handlers.
            sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1
        End If
    End Sub
    ''' <summary>
    ''' When the dropdown in column 10 closes, the text after the first hyphen is copied, trimmed,
    ''' into column 11. Example: "abc - xyz" gives "xyz", "a-b-c" gives only "b", and text without a
    ''' hyphen clears column 11. Other columns are ignored.
    ''' </summary>
    Private Sub sprITR2SchFAE_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        Dim strArray As String

        If e.Column = 10 Then
            strArray = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
            If strArray.Contains("-") Then
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(strArray, "-")(1))
            Else
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = ""
            End If
            ' SendKeys queues a Tab keystroke to the active window, which moves focus on from the
            ' combo cell after column 11 has been set.
            SendKeys.Send("{Tab}")

        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub

#End Region
    ''' <summary>
    ''' This sheet sits outside the Schedule FA region but follows the same one-row growth rule.
    ''' </summary>
    Private Sub sprSchITR2FAA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then
            sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub


#Region "Schedule CYLA etc"

    Private Sub sprSch10AA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext = True Then
            sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSch10A_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10A.Advance
        If e.AdvanceNext = True Then
            sprSch10A_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSchUD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext = True Then
            sprSchUD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprOSOther_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext = True Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Reloads the form. The wait cursor shows while ClearForm and then FillFromDataBase run, and
    ''' the label is marked only after both return.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        ' Any runtime error in this Sub jumps to L1. After logging and reporting, Resume L0 clears
        ' the error and leaves through Exit Sub, so the cursor reset and label update are skipped
        ' when a call fails.
        On Error GoTo L1

        Me.Cursor = Cursors.WaitCursor

        Call ClearForm()
        Call FillFromDataBase()
        Me.Cursor = Cursors.Default

        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue

L0:
        Exit Sub
L1:
        Call LogError("frmITR416 - PicFillFrmComputation_Click")
        Call ReportErrors()
        Resume L0
    End Sub
#End Region

    ''' <summary>
    ''' Builds the partner totals: column 5 into txtTotalAmtOfShare and column 6 into
    ''' txtCapitalBalance. Both are rebuilt from blank on each change, so an empty sheet leaves both
    ''' boxes empty.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchIFPartenerDetail.Change
        Dim i As Integer

        txtTotalAmtOfShare.Text = ""
        txtCapitalBalance.Text = ""

        For i = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            txtTotalAmtOfShare.Text = Val(txtTotalAmtOfShare.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Value)

        Next
    End Sub
    ''' <summary>
    ''' Shared by both schedule totals, so a change in either recomputes the deduction. For example,
    ''' 1500 and 2500 give 4000, and a blank box counts as 0.
    ''' </summary>
    Private Sub txtTotalSch10A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalSch10A.TextChanged, txtTotalSch10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)
    End Sub

End Class
