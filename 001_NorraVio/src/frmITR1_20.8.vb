' Keeps the derived figures of an income tax return form in step with what the user types, and
' lets the user grow and shrink the return's spreadsheet grids. Most handlers react to a
' TextChanged event by reading the source boxes with Val and writing the result into a total box,
' so setting one box can fire the next handler in a chain. Balance tax and total interest both
' feed the tax-plus-interest box, which then splits into either tax payable or refund. Row
' insertion and deletion act on the grid held in TPITRMod1.activeSpread, and deletion then re-runs
' the matching grid's Change handler so its totals are recomputed.
Imports FarPoint.Win.Spread
Imports System.Drawing.Drawing2D
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.Model

Imports NorraVio.TPITRMod1
Imports NorraVio.ITRMod1

Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Private Sub txtGrossTotalIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged

        ' Val reads only the leading numeric part of the text, so an empty or non-numeric box
        ' counts as 0.
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)

        ' Net income never goes below 0: a deduction of 60,000 against gross of 50,000 gives
        ' -10,000, which is shown as 0.
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
        Else
            txtTotalIncome.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        End If
    End Sub

    Private Sub txtTotalDeduction_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.TextChanged

        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)
        txtTotalIncome.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
        Else
            txtTotalIncome.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        End If

    End Sub

    Private Sub txtTaxPayableIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPayableIncome.TextChanged
        ' This recomputes only when txtTaxPayableIncome changes; editing txt87A alone leaves
        ' txtTaxPayableAfterRebate unchanged.
        txtTaxPayableAfterRebate.Text = Val(txtTaxPayableIncome.Text) - Val(txt87A.Text)
    End Sub

    Private Sub txtTaxPlusSCEduCess_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxPlusSCEduCess.TextChanged
        ' Writing here fires txtBalanceTaxPayable_TextChanged, which carries the new balance on
        ' into the tax-plus-interest total.
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub

    Private Sub txtRelief89_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRelief89.TextChanged
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub
    ''' <summary>
    ''' One handler serves all four interest boxes, so a change in any of them re-sums all four.
    ''' </summary>
    Private Sub txtInterest234C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInterest234C.TextChanged, txtInterest234B.TextChanged, txtInterest234A.TextChanged, txtInterest234F.TextChanged
        txtTotIntrstPayable.Text = Val(txtInterest234A.Text) + Val(txtInterest234B.Text) + Val(txtInterest234C.Text) + Val(txtInterest234F.Text)
    End Sub

    Private Sub txtBalanceTaxPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceTaxPayable.TextChanged
        ' This handler and the next one compute the same sum, so a change from either side
        ' refreshes txtTotTxplsIntrst.
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub

    Private Sub txtTotIntrstPayable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIntrstPayable.TextChanged
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub

    Private Sub txtTotTxplsIntrst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotTxplsIntrst.TextChanged

        ' Only one of payable and refund is non-zero. For a total of 12,345 against 10,000 paid,
        ' payable gets the RoundNumberToNearest10 result of 2,345 and refund is 0. If the two are
        ' equal, the refund branch runs with a difference of 0.
        If Val(txtTotTxplsIntrst.Text) > Val(txtTotalTaxPaid.Text) Then

            txtTaxPayable.Text = TPITRMod1.RoundNumberToNearest10(Val(txtTotTxplsIntrst.Text) - Val(txtTotalTaxPaid.Text))
            txtRefund.Text = 0
        Else
            txtRefund.Text = TPITRMod1.RoundNumberToNearest10(Val(txtTotalTaxPaid.Text) - Val(txtTotTxplsIntrst.Text))
            txtTaxPayable.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' This handler and the three below each re-sum one donation column across its four boxes
    ''' whenever any of them changes.
    ''' </summary>
    Private Sub txtCashDonationA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCashDonationA.TextChanged, txtCashDonationB.TextChanged, txtCashDonationC.TextChanged, txtCashDonationd.TextChanged
        txtTotalCashDonat80G.Text = Val(txtCashDonationA.Text) + Val(txtCashDonationB.Text) + Val(txtCashDonationC.Text) + Val(txtCashDonationd.Text)
    End Sub

    Private Sub txtOthDonationA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOthDonationA.TextChanged, txtOthDonationB.TextChanged, txtOthDonationC.TextChanged, txtOthDonationD.TextChanged
        txtTotalOthDonat80G.Text = Val(txtOthDonationA.Text) + Val(txtOthDonationB.Text) + Val(txtOthDonationC.Text) + Val(txtOthDonationD.Text)
    End Sub

    Private Sub txtAmtDonationA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAmtDonationC.TextChanged, txtAmtDonationB.TextChanged, txtAmtDonationA.TextChanged, txtAmtDonationD.TextChanged
        txtTotalDonat80G.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtELgAmtDonationB.TextChanged, txtELgAmtDonationA.TextChanged, txtELgAmtDonationD.TextChanged, txtELgAmtDonationC.TextChanged
        txtTotEligibleDonat80G.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub spr80GA_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles spr80GA.Advance
        ' AdvanceNext is set when the user moves forward past the grid's end. The new row goes at
        ' index NonEmptyRowCount, just after the last filled row: with 3 filled rows it is
        ' inserted at index 3.
        If (e.AdvanceNext) Then
            spr80GA_Sheet1.AddRows(spr80GA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub spr80GB_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles spr80GB.Advance
        If (e.AdvanceNext) Then
            spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub spr80GC_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles spr80GC.Advance
        If (e.AdvanceNext) Then
            spr80GC_Sheet1.AddRows(spr80GC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub spr80GD_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles spr80GD.Advance
        If (e.AdvanceNext) Then
            spr80GD_Sheet1.AddRows(spr80GD_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub


    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        InsertRows(TPITRMod1.activeSpread)
    End Sub
    ''' <summary>
    ''' The control must actually be an FpSpread or the assignment fails at run time. The active
    ''' sheet is stored in the shared TPITRMod1.sprSpreadSheet field before use, and nothing is
    ''' returned, so callers get Nothing.
    ''' </summary>
    Public Function InsertRows(ByVal crActiveControl As Control)
        Dim sprSpread As FarPoint.Win.Spread.FpSpread
        sprSpread = crActiveControl
        TPITRMod1.sprSpreadSheet = sprSpread.ActiveSheet
        ' The range starts one row below the active cell. If the active row is 4, one row is
        ' inserted at index 5.
        Dim range As New CellRange(TPITRMod1.sprSpreadSheet.ActiveRowIndex + 1, TPITRMod1.sprSpreadSheet.ActiveColumnIndex, 1, 1)
        TPITRMod1.sprSpreadSheet.AddRows(range.Row, range.RowCount)
    End Function

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' After the rows are removed, the grid's own Change handler is called with Nothing
        ' arguments to recompute its totals. Grids not listed below get no recomputation.
        TPITRMod1.DeleteRows(TPITRMod1.activeSpread)
        Select Case TPITRMod1.activeSpread.Name
            Case "sprTDS16AB"
                sprTDS16AB_Change(Nothing, Nothing)
            Case "sprExemptIncome"
                sprExemptIncome_Change(Nothing, Nothing)
            Case "sprTxPayment"
                sprTxPayment_Change(Nothing, Nothing)
            Case "sprTDS16A"
                sprTDS16A_Change(Nothing, Nothing)
            Case "sprTCS"
                sprTCS_Change(Nothing, Nothing)
            Case "spr80GGA"
                spr80GGA_Change(Nothing, Nothing)
            ' Deleting in spr80GA re-runs the handlers of all four 80G grids, not only spr80GA.
            Case "spr80GA"
                spr80GA_Change(Nothing, Nothing)
                spr80GB_Change(Nothing, Nothing)
                spr80GC_Change(Nothing, Nothing)
                spr80GD_Change(Nothing, Nothing)
            Case "sprSchDI"
                sprSchDI_Change(Nothing, Nothing)
        End Select
    End Sub

#Region "Tab Button Colour"
    ''' <summary>
    ''' Owner drawing: the selected tab uses a bold Navy copy of the tab font, aligned left and
    ''' centred vertically within the tab bounds. Other tabs use the form's Font in black, placed
    ''' from a measured position.
    ''' </summary>
    Private Sub ITRTab_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles ITRTab.DrawItem
        Dim tabControl As TabControl = DirectCast(sender, TabControl)
        Dim tabG As Graphics = e.Graphics
        Dim tabName As String = tabControl.TabPages(e.Index).Text
        Dim sizeT As SizeF = tabG.MeasureString(tabName, tabControl.Font)
        Dim textLeft As Integer = e.Bounds.Left + 6  'use left margin
        ' Vertical centring example: a tab 24 high with text 14 high gives a top offset of (24 -
        ' 14) / 2 = 5.
        Dim textTop As Integer = CInt(e.Bounds.Top + (e.Bounds.Height - sizeT.Height) / 2.0F)
        If tabControl.SelectedIndex = e.Index Then
            Dim format As New StringFormat()
            format.Alignment = StringAlignment.Near
            format.LineAlignment = StringAlignment.Center
            Dim f As New Font(ITRTab.Font, FontStyle.Bold)
            ' A new Font is created on every paint of the selected tab.
            e.Graphics.DrawString(ITRTab.TabPages(e.Index).Text, f, Brushes.Navy, e.Bounds, New StringFormat(format))
        Else
            tabG.DrawString(tabName, Font, Brushes.Black, CSng(textLeft), CSng(textTop))
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Same add-a-row-on-advance behaviour as the 80G grids, applied to the TDS and tax-payment
    ''' grids.
    ''' </summary>
    Private Sub sprTDS16AB_Advance1(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprTDS16AB.Advance
        If (e.AdvanceNext) Then
            sprTDS16AB_Sheet1.AddRows(sprTDS16AB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTDS16A_Advance1(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprTDS16A.Advance
        If (e.AdvanceNext) Then
            sprTDS16A_Sheet1.AddRows(sprTDS16A_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTxPayment_Advance1(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprTxPayment.Advance
        If (e.AdvanceNext) Then
            sprTxPayment_Sheet1.AddRows(sprTxPayment_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub sprTDS16AB_Sheet1_CellChanged1(ByVal sender As Object, ByVal e As SheetViewEventArgs) Handles sprTDS16AB_Sheet1.CellChanged
        ' The total is rebuilt from 0 on each cell change. Column 3 is summed over rows 0 to
        ' NonEmptyRowCount - 1, and rows past the last filled row are ignored.
        txtTotTaxDeductedFrmSal.Text = 0
        For i As Integer = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + sprTDS16AB_Sheet1.Cells(i, 3).Value
        Next
    End Sub
    Private Sub sprTxPayment_Sheet1_CellChanged1(ByVal sender As Object, ByVal e As SheetViewEventArgs) Handles sprTxPayment_Sheet1.CellChanged
        ' Same running-total rebuild as above, but summing column 4 of the tax-payment grid into
        ' txtTotAdvTxAmt.
        txtTotAdvTxAmt.Text = 0
        For i As Integer = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + sprTxPayment_Sheet1.Cells(i, 4).Value
        Next
    End Sub

End Class
