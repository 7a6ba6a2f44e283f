Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Handlers of frmITR3's events that its code never joined (EVENTS.md), taken from the sibling ITR forms that hold them.
Partial Class frmITR3

    ' From frmITR317 (frmITR317.45.vb).
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' This handler locks or unlocks rows only for the tab being clicked. A change of
        ' residential status therefore takes effect on these grids the next time tab 13 or 14 is
        ' clicked. Both branches must list the same rows.
        If cboResStatus.Text = "Non-Resident" Then
            If TabControl1.SelectedIndex = 13 Then
                sprSTCG_Sheet1.Rows(29).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True
                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True
                sprSTCG_Sheet1.Rows(37).Locked = True
                sprSTCG_Sheet1.Rows(38).Locked = True
                sprSTCG_Sheet1.Rows(39).Locked = True
                sprSTCG_Sheet1.Rows(40).Locked = True
                sprSTCG_Sheet1.Rows(57).Locked = True
            End If
            If TabControl1.SelectedIndex = 14 Then
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True
                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(45).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(49).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True
                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True
                sprLTCG_Sheet1.Rows(54).Locked = True
                sprLTCG_Sheet1.Rows(56).Locked = True
                sprLTCG_Sheet1.Rows(57).Locked = True
                sprLTCG_Sheet1.Rows(58).Locked = True
                sprLTCG_Sheet1.Rows(59).Locked = True
                sprLTCG_Sheet1.Rows(60).Locked = True
                sprLTCG_Sheet1.Rows(61).Locked = True
                sprLTCG_Sheet1.Rows(76).Locked = True
            End If
        Else
            If TabControl1.SelectedIndex = 13 Then
                sprSTCG_Sheet1.Rows(29).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False
                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False
                sprSTCG_Sheet1.Rows(37).Locked = False
                sprSTCG_Sheet1.Rows(38).Locked = False
                sprSTCG_Sheet1.Rows(39).Locked = False
                sprSTCG_Sheet1.Rows(40).Locked = False
                sprSTCG_Sheet1.Rows(57).Locked = False
            End If
            If TabControl1.SelectedIndex = 14 Then
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False
                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(45).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(49).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False
                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False
                sprLTCG_Sheet1.Rows(54).Locked = False
                sprLTCG_Sheet1.Rows(56).Locked = False
                sprLTCG_Sheet1.Rows(57).Locked = False
                sprLTCG_Sheet1.Rows(58).Locked = False
                sprLTCG_Sheet1.Rows(59).Locked = False
                sprLTCG_Sheet1.Rows(60).Locked = False
                sprLTCG_Sheet1.Rows(61).Locked = False
                sprLTCG_Sheet1.Rows(76).Locked = False
            End If
        End If
        ' This runs on every click while tab 27 is selected.
        If TabControl1.SelectedIndex = 27 Then
            CheckXMLFileForValidation(0)
        End If

    End Sub

    ' From frmITR317 (frmITR317.45.vb).
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As TabControl = sender
        Dim g As Graphics = e.Graphics
        Dim sText As String = tc.TabPages(e.Index).Text
        Dim sizeText As SizeF = g.MeasureString(sText, tc.Font)
        Dim x As Integer = e.Bounds.Left + 6
        ' This centres the text vertically, and the Double result is rounded on assignment to
        ' Integer. Example: Top 0, height 20 and text height 13 give 3.5, stored as 4.
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - sizeText.Height) / 2

        ' The selected tab is drawn bold navy inside its bounds. Other tabs are drawn plain black,
        ' 6 pixels in from the left edge.
        If tc.SelectedIndex = e.Index Then
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim font As New Font(TabControl1.Font, FontStyle.Bold)
            e.Graphics.DrawString(TabControl1.TabPages(e.Index).Text, font, Brushes.Navy, e.Bounds, New StringFormat(sf))

        Else
            g.DrawString(sText, Me.Font, Brushes.Black, x, y)
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub spr80GA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub spr80GB_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub spr80GC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub spr80GD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub sprAdvanceTax_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub sprDeduction_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext = True Then
            sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.49.vb).
    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.49.vb).
    Private Sub sprMinorIncome_Advance(sender As Object, e As AdvanceEventArgs) Handles sprMinorIncome.Advance
        If e.AdvanceNext Then
            ' Moving forward past the last cell adds a row, so the grid grows as the user tabs
            ' through it.
            sprMinorIncome_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub sprTDS16_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext = True Then
            sprTDS16_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.48.vb).
    Private Sub sprTDS16A_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext = True Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        ' Brought-forward losses are set off after current-year losses, again with a floor at 0.
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtDeductionChapVIA_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionChapVIA.TextChanged, txtSchSITotalIncome.TextChanged, txtBalanceTotalIncome.TextChanged
        ' txtBalanceTotalIncome is in this handler's Handles list, so this assignment can raise
        ' the handler again. txtDeductionChapVIA also raises the handler that computes this box,
        ' and which handler runs first decides which value gets rounded.
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))


        ' The zero floor counts agricultural income, but the 250001 test below does not. For
        ' example, 300000 - 20000 = 280000 is over 250001, so the aggregate is 280000 + 10000 =
        ' 290000.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        Else
            If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250001 Then
                txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
            Else
                txtAggregateIncome.Text = 0
            End If
        End If
        ' The rounded total income goes into cell (0, 3) first. The sprSCHAMT handler is then
        ' called directly so it recalculates from this value.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        Call sprSCHAMT_Change(Nothing, Nothing)
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalIncome.TextChanged, txtHPIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged, txtCGIncome.TextChanged, txtBPIncome.TextChanged
        ' These boxes are also in this handler's Handles list, so each assignment here can raise
        ' this handler again. A negative head is shown as 0 and adds nothing to the total.
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtBPIncome.Text = IIf(Val(txtBPIncome.Text) < 0, 0, Val(txtBPIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))

        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtBPIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ' From frmITR317 (frmITR317.47.vb).
    Private Sub txtDividendExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ' From frmITR317 (frmITR317.47.vb).
    Private Sub txtElgAmtTotal80GA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtElgAmtTotal80GA.TextChanged, txtElgAmtTotal80GB.TextChanged, txtElgAmtTotal80GC.TextChanged, txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    ' From frmITR317 (frmITR317.55.vb).
    ''' <summary>
    ''' This fires on every change to txtGrossAgri, including the writes made by the gross
    ''' agricultural calculation above.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrossAgri.TextChanged
        ' txtAgriIncome mirrors the gross agricultural figure, including the floored 0. Any edit
        ' to txtGrossAgri overwrites it.
        txtAgriIncome.Text = txtGrossAgri.Text
        ' The Schedule EI total adds five exempt heads through Val, with blanks counting as 0.
        ' Example: 2000 + 5000 + 0 + 30000 + 1000 gives 38000. Only a change to the agricultural
        ' figure refreshes it here.
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
        ' The deduction handler is called directly with Nothing for sender and e, so it has to
        ' work without either argument. It runs after the EI total is written so that it sees the
        ' new figures.
        Call txtDeductionChapVIA_TextChanged(Nothing, Nothing)
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged
        ' The 10A and Chapter VI-A deductions together cannot make the balance negative.
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub

    ' From frmITR317 (frmITR317.45.vb).
    Private Sub txtTotalOtherSourcesIncome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        ' This reads the balance written on the line above, so the two lines must keep their
        ' order. The same difference is recomputed when the section 57 total changes.
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)

    End Sub

    ' From frmITR317 (frmITR317.47.vb).
    Private Sub txtInterestExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterestExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG20Per.TextChanged, txtLTCG10Per.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    ' From frmITR317 (frmITR317.47.vb).
    Private Sub txtLTCGExmptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLTCGExmptIncome.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        ' Current-year losses cannot take the balance below 0. For example, 400000 - 500000 gives
        ' 0.
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ' From frmITR317 (frmITR317.47.vb).
    Private Sub txtOtherExemptIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherExemptIncome.TextChanged
        ' The same five-box sum is repeated in the next three handlers, so any change to the
        ' formula must be made in all four.
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text)
    End Sub

    ' From frmITR2 (FrmITR2.9.vb).
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged, txtOtherGrossIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtRebate87A_TextChanged(sender As Object, e As EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    ' From frmITR317 (frmITR317.46.vb).
    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCGAppRate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub

    ' From frmITR2 (FrmITR2.9.vb).
    Private Sub txtSTCG15Per_TextChanged_ITR2(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSTCG30Per.TextChanged
        ' Val returns 0 for empty or non-numeric text and stops at the first character it cannot
        ' read. A typed "12,500" therefore counts as 12 in every total on this form.
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub

    ' From frmITR4 (frmITR4.63.vb).
    Private Sub txtShareProfitFirm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtShareProfitFirm.TextChanged
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtGrossAgri.Text) + Val(txtOtherExemptIncome.Text) + Val(txtShareProfitFirm.Text)
    End Sub

    ' From frmITR2 (FrmITR2.9.vb).
    Private Sub txtGrossTotalIncome_TextChanged_ITR2(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSplIncome.TextChanged
        ' A negative balance is floored at 0 before any rounding is applied.
        If Val(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtGrossTotalIncome.Text) - Val(txtDeductionChapVIA.Text)))
        End If
    End Sub

    ' From frmITR317 (frmITR317.47.vb).
    Private Sub txtAdvTaxPaid_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtTDSPaid.TextChanged, txtTCSPaid.TextChanged, txtSATaxPaid.TextChanged
        ' Val turns empty or non-numeric text into 0, so a blank box adds nothing.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    ' Written for the two sheet events no sibling joins: a cell changed by the fill or by hand brings the
    ' grid's totals up to date, as a change typed into the grid does.
    Private Sub sprTDS16_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprTDS16_Sheet1.CellChanged
        sprTDS16_Change(sender, Nothing)
    End Sub

    Private Sub sprTDS16A_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprTDS16A_Sheet1.CellChanged
        sprTDS16A_Change(sender, Nothing)
    End Sub

End Class
