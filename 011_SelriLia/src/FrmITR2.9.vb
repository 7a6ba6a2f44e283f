' Event handlers for an income tax return form that keep derived figures in text boxes in step
' with what the user types, lock or unlock rows of the capital gains grids by residential status,
' draw the tab captions themselves, and add a blank grid row when the user moves past the filled
' rows. The totals form a chain: each TextChanged handler writes a box whose own TextChanged
' handler computes the next figure, so one edit can ripple from an income box down to tax payable
' or refund. Every figure is read back with Val, so empty or non-numeric text counts as zero.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row locking is applied only when the click leaves tab 5 (short-term grid) or tab 6
    ''' (long-term grid) selected. The status is matched by the exact text "Non-Resident"; any other
    ''' text, including an empty box, takes the unlocking branch, so switching status and clicking
    ''' the tab again undoes the lock.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        If cboResStatus.Text = "Non-Resident" Then
            If TabControl1.SelectedIndex = 5 Then
                ' Rows 27 and 29 sit between locked rows but are never touched here, so they keep
                ' whatever lock state they already had.
                sprSTCG_Sheet1.Rows(25).Locked = True
                sprSTCG_Sheet1.Rows(26).Locked = True
                sprSTCG_Sheet1.Rows(28).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(31).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True
                sprSTCG_Sheet1.Rows(33).Locked = True
                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True
                sprSTCG_Sheet1.Rows(51).Locked = True
            End If
            If TabControl1.SelectedIndex = 6 Then
                sprLTCG_Sheet1.Rows(35).Locked = True
                sprLTCG_Sheet1.Rows(36).Locked = True
                sprLTCG_Sheet1.Rows(37).Locked = True
                sprLTCG_Sheet1.Rows(38).Locked = True
                sprLTCG_Sheet1.Rows(39).Locked = True
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True
                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(45).Locked = True
                sprLTCG_Sheet1.Rows(46).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True
                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True
                sprLTCG_Sheet1.Rows(54).Locked = True
                sprLTCG_Sheet1.Rows(55).Locked = True
                ' Row 70 of the long-term grid is set unlocked in both branches, so residential
                ' status never locks it.
                sprLTCG_Sheet1.Rows(70).Locked = False
            End If
        Else
            ' This branch mirrors the row lists of the non-resident branch one for one; a row
            ' added to one list must be added to the other, or it stays locked after the status
            ' changes back.
            If TabControl1.SelectedIndex = 5 Then
                sprSTCG_Sheet1.Rows(25).Locked = False
                sprSTCG_Sheet1.Rows(26).Locked = False
                sprSTCG_Sheet1.Rows(28).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(31).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False
                sprSTCG_Sheet1.Rows(33).Locked = False
                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False
                sprSTCG_Sheet1.Rows(51).Locked = False
            End If
            If TabControl1.SelectedIndex = 6 Then
                sprLTCG_Sheet1.Rows(35).Locked = False
                sprLTCG_Sheet1.Rows(36).Locked = False
                sprLTCG_Sheet1.Rows(37).Locked = False
                sprLTCG_Sheet1.Rows(38).Locked = False
                sprLTCG_Sheet1.Rows(39).Locked = False
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False
                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(45).Locked = False
                sprLTCG_Sheet1.Rows(46).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False
                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False
                sprLTCG_Sheet1.Rows(54).Locked = False
                sprLTCG_Sheet1.Rows(55).Locked = False
                sprLTCG_Sheet1.Rows(70).Locked = False
            End If
        End If
        ' The check runs on every click that leaves tab 18 selected, not just the first, and is
        ' passed 0.
        If TabControl1.SelectedIndex = 18 Then
            CheckXMLFileForValidation(0)
        End If
    End Sub

    ''' <summary>
    ''' A TabControl raises DrawItem only when its DrawMode is owner draw. The selected tab gets
    ''' bold navy text laid out by a StringFormat over the full tab bounds; other tabs get black
    ''' text at a position worked out by hand from the measured caption size.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tabLabel As System.Windows.Forms.TabControl
        tabLabel = DirectCast(sender, System.Windows.Forms.TabControl)

        Dim g As System.Drawing.Graphics = e.Graphics
        Dim tabName As String = tabLabel.TabPages(e.Index).Text

        Dim sizeF As SizeF = g.MeasureString(tabName, tabLabel.Font)
        Dim x As Integer = e.Bounds.Left + 6
        ' The caption is centred vertically and the Double result is converted to Integer.
        ' Example: bounds top 2, height 20, text height 13 gives 2 + 7 / 2 = 5.5, which becomes 6.
        Dim y As Integer = (e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2)

        If tabLabel.SelectedIndex = e.Index Then

            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim fnt As Font = New Font(TabControl1.Font, FontStyle.Bold)
            ' Set the font and brush to use for the selected tab
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, fnt, System.Drawing.Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            g.DrawString(tabName, Me.Font, Brushes.Black, x, y)

        End If
    End Sub

    ''' <summary>
    ''' txtSATaxPaid is also wired to txtAdvTaxPaid_TextChanged, which adds TCS as well. Which of
    ''' the two sums is left in txtTotalTaxesPaid depends on which handler runs last.
    ''' </summary>
    Private Sub txtSATaxPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ''' <summary>
    ''' Toggles the co-owner panel. Showing it also moves it to a fixed point, puts it above sibling
    ''' controls and resizes it; hiding it leaves its position and size as they were.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.Location = New Point(11, 56)
            grpITR2CoOwnProperty.BringToFront()
            grpITR2CoOwnProperty.Size = New System.Drawing.Size(554, 225)
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Advance is raised when the user tries to move past the edge of the sheet. A row is added
    ''' only for forward movement, and it is inserted at index NonEmptyRowCount. Example: with data
    ''' in rows 0 to 2 the new blank row goes in at index 3. Moving backward adds nothing.
    ''' </summary>
    Private Sub sprSalary_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext = True Then
            sprSalary_Sheet1.AddRows(sprSalary_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same row-adding pattern as the salary grid, applied to the deduction grid.
    ''' </summary>
    Private Sub sprDeduction_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            sprDeduction_Sheet1.AddRows(sprDeduction_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' The four donation grids 80GA to 80GD each have their own copy of this handler, one per grid.
    ''' </summary>
    Private Sub spr80GA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.AddRows(spr80GA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub spr80GB_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub spr80GC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            spr80GC_Sheet1.AddRows(spr80GC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub spr80GD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.AddRows(spr80GD_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again; each grid must have its own handler because each one names its own
    ''' sheet.
    ''' </summary>
    Private Sub sprMinorIncome_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext = True Then
            sprMinorIncome_Sheet1.AddRows(sprMinorIncome_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprIncChargebleIT3_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext = True Then
            sprIncChargebleIT3_Sheet1.AddRows(sprIncChargebleIT3_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the advance tax grid.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.AddRows(sprAdvanceTax_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' The two TDS grids use the same pattern; only the 16A grid also has a Change handler that
    ''' totals a column.
    ''' </summary>
    Private Sub sprTDS16_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext = True Then
            sprTDS16_Sheet1.AddRows(sprTDS16_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTDS16A_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext = True Then
            sprTDS16A_Sheet1.AddRows(sprTDS16A_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Any of the three short-term boxes triggers the sum. Writing txtTotalSTCG in turn fires the
    ''' handler that builds capital gains income.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCG30Per.TextChanged, txtSTCGAppRate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub

    Private Sub txtLTCGwithIndex_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTCG10Per.TextChanged, txtLTCG20Per.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    ''' <summary>
    ''' Capital gains income is the short-term total plus the long-term total. Both inputs are
    ''' written by the two handlers above, so an edit to any rate box reaches this sum.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    ''' <summary>
    ''' This sum is written into txtTotalOtherSourceIncome, which also triggers the gross total
    ''' handler below. txtIncSplRate and txtRaceHorseIncome are filled by other handlers in this
    ''' file.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherIncome.TextChanged, txtIncSplRate.TextChanged, txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Negative house property, capital gains and other-source figures are shown as 0 before
    ''' summing. Salary is not clamped. Writing a clamped value fires TextChanged on that box, which
    ''' re-enters this handler. Example: salary 300000, house property -5000, capital gains 2000,
    ''' other 10000 gives house property 0 and a total of 312000.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalIncome.TextChanged, txtHPIncome.TextChanged, txtCGIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))
        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' Writing the balance fires the next handler, which subtracts brought-forward losses to give
    ''' gross total income. That in turn fires the deduction step.
    ''' </summary>
    Private Sub txtTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
    End Sub

    Private Sub txtBalanceAftSetOff_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
    End Sub

    ''' <summary>
    ''' txtSplIncome only triggers a recompute; its value is not part of the formula. A negative
    ''' result after deductions shows 0. Otherwise the difference goes through
    ''' RoundNumberToNearest10 and then Math.Round.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged, txtSplIncome.TextChanged, txtDeductionChapVIA.TextChanged
        If Val(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)))
        End If
    End Sub

    Private Sub txtBalanceTotalIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBalanceTotalIncome.TextChanged, txtAgriIncome.TextChanged, txtSchSITotalIncome.TextChanged
        ' The aggregate is kept only when it is strictly above 250001, otherwise it shows 0.
        ' Example: 240000 - 0 + 20000 = 260000 is kept; 230000 - 0 + 10000 = 240000 gives 0, and
        ' exactly 250001 also gives 0.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) > 250001 Then
            txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
        Else
            txtAggregateIncome.Text = 0
        End If
    End Sub

    Private Sub txtNormalRateTax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
        ' The unclamped sum is written first and then replaced by 0 if it is negative, so the
        ' TextChanged handler of txtTaxPayableOnTotalIncome can run twice, the first time with a
        ' negative value.
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
        If Val(txtTaxPayableOnTotalIncome.Text) < 0 Then
            txtTaxPayableOnTotalIncome.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' This handler and the one below use the same formula, so a change to either input updates the
    ''' figure. There is no zero floor: if the 87A rebate is larger than the tax, the result is
    ''' negative.
    ''' </summary>
    Private Sub txtTaxPayableOnTotalIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtRebate87A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    ''' <summary>
    ''' The total of the three relief boxes feeds the net liability handler below through its
    ''' TextChanged.
    ''' </summary>
    Private Sub txtRelief89_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    ''' <summary>
    ''' Net liability is gross minus relief, with a floor of 0. Example: 50000 - 8000 = 42000; with
    ''' relief of 60000 it shows 0.
    ''' </summary>
    Private Sub txtGrossTaxLiability_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossTaxLiability.TextChanged, txtTotalRelief.TextChanged
        If Val(Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)) > 0 Then
            txtNetTaxLiability.Text = Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)
        Else
            txtNetTaxLiability.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The three interest boxes are summed, and writing the total fires the aggregate liability
    ''' handler.
    ''' </summary>
    Private Sub txtInt234A_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtNetTaxLiability_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNetTaxLiability.TextChanged, txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    ''' <summary>
    ''' TCS is included here, unlike in txtSATaxPaid_TextChanged. Writing the total fires
    ''' txtTotalTaxesPaid_TextChanged.
    ''' </summary>
    Private Sub txtAdvTaxPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtSATaxPaid.Text) + Val(txtTCSPaid.Text)
    End Sub

    ''' <summary>
    ''' A change to liability splits the difference into payable or refund without rounding. The
    ''' taxes-paid handler below rounds the same difference through RoundNumberToNearest10, so the
    ''' shown figure depends on which side changed last. Example: liability 42000 and paid 30000
    ''' give payable 12000 and refund 0. When the two are equal the Else branch runs and both show
    ''' 0.
    ''' </summary>
    Private Sub txtAggregateLiability_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAggregateLiability.TextChanged
        If Val(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)) > 0 Then
            txtTaxPayable.Text = Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)
            txtRefund.Text = 0
        Else
            txtRefund.Text = Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text)
            txtTaxPayable.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The same split as above, but each side is rounded with RoundNumberToNearest10 and then
    ''' Math.Round. Exactly one of payable or refund is non-zero unless the difference is 0.
    ''' </summary>
    Private Sub txtTotalTaxesPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalTaxesPaid.TextChanged
        If Val(Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text)) > 0 Then
            txtTaxPayable.Text = Math.Round(RoundNumberToNearest10((Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text))))
            txtRefund.Text = 0
        Else
            txtRefund.Text = Math.Round(RoundNumberToNearest10((Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text))))
            txtTaxPayable.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Gross other-source income is the sum of four parts. Writing it fires the handler below,
    ''' which removes income charged at special rates.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    ''' <summary>
    ''' txtBalanceOtherSources is written before the next line reads it back, so the income figure
    ''' uses the new balance. The special-rate amount is also copied to txtIncSplRate, which feeds
    ''' the other-source total used in the income summary.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    Private Sub txtTotalSec57_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    ''' <summary>
    ''' Section 57 expenses plus depreciation give the section total. Writing it fires the handler
    ''' above, which takes it off the balance.
    ''' </summary>
    Private Sub txtExpensesSec57_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExpensesSec57.TextChanged, txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ''' <summary>
    ''' A positive result becomes the other-income figure and clears cell (0, 3) of the current-year
    ''' set-off grid. Zero or negative puts 0 in the other-income box and moves the loss into that
    ''' cell as a positive number. Example: -15000 gives 0 and a cell value of 15000. In both
    ''' branches the special-rate amount is added to the other-source income box.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) > 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = ""
            txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(txtIncomeFrmOthSrc.Text)
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = -Val(txtIncomeFrmOthSrc.Text)
            txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text)
        End If
    End Sub

    ''' <summary>
    ''' The balance can be negative here; clamping happens only where it is used below.
    ''' </summary>
    Private Sub txtReceiptRaceHorse_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub

    ''' <summary>
    ''' A negative race horse balance counts as 0, both in txtRaceHorseIncome and in the amount
    ''' added to txtOtherSourceIncome.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
    End Sub

    ''' <summary>
    ''' Eligible donation amounts from the four donation sections are summed into one total.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged, txtElgAmtTotal80GB.TextChanged, txtElgAmtTotal80GC.TextChanged, txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' The exempt income total uses the same five-part formula as the next four handlers, one
    ''' handler per input box, so editing any of the five refreshes the total. A new exempt
    ''' component must be added to all five copies.
    ''' </summary>
    Private Sub txtOtherExemptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherExemptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    Private Sub txtGrossAgri_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGrossAgri.TextChanged
        ' The agricultural text is copied as typed, not through Val. This fires the aggregate
        ' income handler, which reads it with Val.
        txtAgriIncome.Text = txtGrossAgri.Text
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
    ''' Runs on each cell edit in the 16A grid. The box is reset to 0, then column 6 of every row
    ''' below NonEmptyRowCount is added, and each partial sum is written back to the box. Example:
    ''' rows holding 1200 and 800 make the text go 0, 1200, 2000.
    ''' </summary>
    Private Sub sprTDS16A_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = 0
        For lRow As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + sprTDS16A_Sheet1.Cells(lRow, 6).Value
        Next
    End Sub

End Class
