' Keeps a return-entry form's derived figures in step with what the user types, using event
' handlers on its spreadsheet grids, text boxes and combo boxes. On the two capital-gain schedule
' grids (sprCG112A and sprCG115AD), editing a cell recomputes that row. Any change to a grid
' re-totals all its rows into summary text boxes, copies rounded totals into fixed rows of column
' 4 of the LTCG sheet, and then runs the LTCG sheet's own change handler so figures based on those
' cells refresh. Other handlers add up donation boxes and exempt amounts, and fill or enable
' dependent inputs from combo selections.
Imports System.Math
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the entry panel and shows the typed amount in LTCG row 97, column 4, as a button cell.
    ''' The button caption keeps the raw text, while the cell value is the parsed number: "1500abc"
    ''' shows as "1500abc" but stores 1500.
    ''' </summary>
    Private Sub btnLTCG9_Click(sender As Object, e As EventArgs) Handles btnLTCG9.Click
        pnlLTCG9.Visible = False

        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        btn.Text = txtLTCGNotChargeableTaxDTAA.Text
        sprLTCG_Sheet1.Cells(97, 4).CellType = btn
        sprLTCG_Sheet1.Cells(97, 4).Value = Val(txtLTCGNotChargeableTaxDTAA.Text)
    End Sub

    Private Sub spr80GGA_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GGA.EditChange
        ' Recomputes the edited row's column 9 as column 7 plus column 8. Val turns blank or
        ' non-numeric cells into 0, so a half-filled row still gets a total.
        spr80GGA_Sheet1.Cells(e.Row, 9).Value = Val(spr80GGA_Sheet1.Cells(e.Row, 7).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 8).Value)
    End Sub

    Private Sub spr80RA_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80RA.EditChange
        ' Same row total as the 80GGA grid, shifted one column left: column 8 = column 6 + column
        ' 7.
        spr80RA_Sheet1.Cells(e.Row, 8).Value = Val(spr80RA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80RA_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub cboAsseseeRepFlg_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAsseseeRepFlg.SelectedIndexChanged
        ' Only the exact text "Yes" enables the representative fields; any other selection leaves
        ' their enabled state as it was.
        If cboAsseseeRepFlg.Text = "Yes" Then
            txtReprName.Enabled = True
            txtReprAddress.Enabled = True
            mskReprPAN.Enabled = True
        End If
    End Sub

    Private Sub sprEmtDTAA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprEmtDTAA.Change
        ' Resets the total before summing so earlier changes are not added twice. The loop then
        ' adds column 0 of every row up to the last non-empty one.
        txtExemptDTAA.Text = 0
        For i As Int16 = 0 To sprEmtDTAA_Sheet1.NonEmptyRowCount - 1
            txtExemptDTAA.Text = Val(txtExemptDTAA.Text) + Val(sprEmtDTAA_Sheet1.Cells(i, 0).Value)
        Next
    End Sub

    Private Sub cboStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStatus.SelectedIndexChanged
        ' Clears the sub-status list first so switching status never mixes options from two
        ' statuses. "Local authority" and any unlisted status leave the list empty.
        cboSubStatus.Items.Clear()

        Select Case cboStatus.Text
            Case "Firm"
                cboSubStatus.Items.Add("Partnership Firm")
                cboSubStatus.Items.Add("Limited Liability Partnership")
            Case "Local authority"
            Case "AOP/BOI"
                cboSubStatus.Items.Add("Cooperative Society")
                cboSubStatus.Items.Add("Any Other AOP/BOI")
                cboSubStatus.Items.Add("Society Registered under Societies Registration act-1860 or any other law corresponding to that Act")
                cboSubStatus.Items.Add("Trust other than trust eligible to file return in ITR-7")
                cboSubStatus.Items.Add("Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank")
                cboSubStatus.Items.Add("Rural Development Bank")
                cboSubStatus.Items.Add("Other Cooperative Bank")
                cboSubStatus.Items.Add("Business Trust")
                cboSubStatus.Items.Add("Investment Fund")
            Case "Artificial juridical person"
                cboSubStatus.Items.Add("Estate of the deseased")
                cboSubStatus.Items.Add("Estate of the insolvent")
                cboSubStatus.Items.Add("Other AJP")
        End Select
    End Sub

    Private Sub txtCashDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtCashDonationA.TextChanged, txtCashDonationB.TextChanged, txtCashDonationC.TextChanged, txtCashDonationd.TextChanged
        ' One handler serves all four cash-donation boxes, so editing any of them recomputes the
        ' whole total. Val stops at the first non-numeric character, so "1,000" counts as 1 and a
        ' blank box counts as 0.
        txtTotalCashDonat80G.Text = Val(txtCashDonationA.Text) + Val(txtCashDonationB.Text) + Val(txtCashDonationC.Text) + Val(txtCashDonationd.Text)
    End Sub

    Private Sub txtOthDonationa_TextChanged(sender As Object, e As EventArgs) Handles txtOthDonationA.TextChanged, txtOthDonationB.TextChanged, txtOthDonationC.TextChanged, txtOthDonationD.TextChanged
        ' Same four-box total for the other-mode donations, rebuilt from scratch on every
        ' keystroke in any of the boxes.
        txtTotalOthDonat80G.Text = Val(txtOthDonationA.Text) + Val(txtOthDonationB.Text) + Val(txtOthDonationC.Text) + Val(txtOthDonationD.Text)
    End Sub

    Private Sub txtAmtDonationa_TextChanged(sender As Object, e As EventArgs) Handles txtAmtDonationA.TextChanged, txtAmtDonationB.TextChanged, txtAmtDonationC.TextChanged, txtAmtDonationD.TextChanged
        ' Same pattern for total donation amounts; the result is written as the number's text
        ' form.
        txtTotalDonations.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationa_TextChanged(sender As Object, e As EventArgs) Handles txtELgAmtDonationA.TextChanged, txtELgAmtDonationB.TextChanged, txtELgAmtDonationC.TextChanged, txtELgAmtDonationD.TextChanged
        ' Same pattern for eligible donation amounts. Together these four handlers keep every
        ' total box in line with its four inputs.
        txtTotalElgDonation.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub sprLTCG_MouseEnter(sender As Object, e As EventArgs) Handles sprLTCG.MouseEnter
        ' Sets a fixed height for the LTCG grid whenever the pointer enters it.
        sprLTCG.Height = 2200
    End Sub

    Private Sub sprSTCG_MouseEnter(sender As Object, e As EventArgs) Handles sprSTCG.MouseEnter
        ' Sets a fixed height for the STCG grid whenever the pointer enters it.
        sprSTCG.Height = 1400
    End Sub

    Private Sub sprUnlisted_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprUnlisted.Advance
        ' Adds one row each time the grid reports a forward advance, so the user can keep entering
        ' lines without a preset row limit.
        If e.AdvanceNext Then
            sprUnlisted_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprUnlisted_Enter(sender As Object, e As EventArgs) Handles sprUnlisted.Enter
        ' Calls MaximiseSpread when the grid gains focus; MinimisedSprad is called on leaving, so
        ' the two always come in pairs around focus.
        MaximiseSpread(sprUnlisted)
    End Sub

    Private Sub sprUnlisted_Leave(sender As Object, e As EventArgs) Handles sprUnlisted.Leave
        MinimisedSprad(sprUnlisted)
    End Sub

    Private Sub sprCG112A_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCG112A.Advance
        ' Adds a row when the user advances forward, so the schedule grows as entries are made.
        If e.AdvanceNext Then
            sprCG112A_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprCG112A_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCG112A.Change
        ' Blanks every total first; inside the loop Val("") gives 0, so the first row starts each
        ' sum from zero.
        txtSaleValue112A.Text = ""
        txtCostAcqWithoutIndx112A.Text = ""
        txtAcquisitionCost112A.Text = ""
        txtLTCGBeforelowerB1B2112A.Text = ""
        txtFairMktValueCapAst112A.Text = ""
        txtFullValueConsdr112A.Text = ""
        txtCostImprvWithoutIndx112A.Text = ""
        txtExpExclCnctTransfer112A.Text = ""
        txtDeductions112A.Text = ""
        txtBalance112A.Text = ""
        ' Adds each column over rows 0 to NonEmptyRowCount - 1, so blank rows below the last entry
        ' are skipped. Columns 4, 5, 6, 7 and 9 to 14 each feed their own total.
        For i As Int16 = 0 To sprCG112A_Sheet1.NonEmptyRowCount - 1
            txtSaleValue112A.Text = Val(txtSaleValue112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 4).Value)
            txtCostAcqWithoutIndx112A.Text = Val(txtCostAcqWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 5).Value)
            txtAcquisitionCost112A.Text = Val(txtAcquisitionCost112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 6).Value)
            txtLTCGBeforelowerB1B2112A.Text = Val(txtLTCGBeforelowerB1B2112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 7).Value)
            txtFairMktValueCapAst112A.Text = Val(txtFairMktValueCapAst112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 9).Value)
            txtFullValueConsdr112A.Text = Val(txtFullValueConsdr112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 10).Value)
            txtCostImprvWithoutIndx112A.Text = Val(txtCostImprvWithoutIndx112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 11).Value)
            txtExpExclCnctTransfer112A.Text = Val(txtExpExclCnctTransfer112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 12).Value)
            txtDeductions112A.Text = Val(txtDeductions112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 13).Value)
            txtBalance112A.Text = Val(txtBalance112A.Text) + Val(sprCG112A_Sheet1.Cells(i, 14).Value)
        Next
        ' Writes the totals into fixed LTCG rows 27 to 35 of column 4, whole-number rounded.
        ' Math.Round without digits rounds halves to even, so 1234.5 becomes 1234 and 1235.5
        ' becomes 1236. Rows 29 and 30 both receive the cost-without-indexation total.
        sprLTCG_Sheet1.Cells(27, 4).Value = Round(Val(txtSaleValue112A.Text))
        sprLTCG_Sheet1.Cells(29, 4).Value = Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(30, 4).Value = Round(Val(txtCostAcqWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(31, 4).Value = Round(Val(txtLTCGBeforelowerB1B2112A.Text))
        sprLTCG_Sheet1.Cells(32, 4).Value = Round(Val(txtFairMktValueCapAst112A.Text))
        sprLTCG_Sheet1.Cells(33, 4).Value = Round(Val(txtFullValueConsdr112A.Text))
        sprLTCG_Sheet1.Cells(34, 4).Value = Round(Val(txtCostImprvWithoutIndx112A.Text))
        sprLTCG_Sheet1.Cells(35, 4).Value = Round(Val(txtExpExclCnctTransfer112A.Text))
        ' Calls the LTCG change handler directly with Nothing for both arguments, after the new
        ' values are in place, so the LTCG sheet recalculates from them.
        sprLTCG_Change(Nothing, Nothing)

    End Sub

    Private Sub sprCG112A_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCG112A.EditChange
        ' Recalculates only the row being edited; the totals are refreshed later by the grid's
        ' Change event.
        Cal_Capital112A(e.Row)
    End Sub
    ''' <summary>
    ''' Derives one schedule row, where each step reads cells written by an earlier step, so the
    ''' order matters. Column 4 = column 2 × column 3, and column 10 copies it. Column 9 = column 2
    ''' × column 8. Column 7 is the smaller of columns 9 and 4, and column 5 is the larger of
    ''' columns 7 and 6. Column 13 = columns 11 + 12 + 5, and column 14 = column 4 − column 13.
    ''' Example: 100 × 50.25 gives 5025; 100 × 40 gives 4000; min is 4000; with column 6 = 4500, max
    ''' is 4500; with column 12 = 25, column 13 is 4525 and column 14 is 500.
    ''' </summary>
    Private Sub Cal_Capital112A(intRow As Int16)
        sprCG112A_Sheet1.Cells(intRow, 4).Value = Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 3).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 10).Value = Val(sprCG112A_Sheet1.Cells(intRow, 4).Value)
        sprCG112A_Sheet1.Cells(intRow, 9).Value = Round(Val(sprCG112A_Sheet1.Cells(intRow, 2).Value) * Val(sprCG112A_Sheet1.Cells(intRow, 8).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 9).Value) > Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 4).Value), Val(sprCG112A_Sheet1.Cells(intRow, 9).Value))
        sprCG112A_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG112A_Sheet1.Cells(intRow, 7).Value) < Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 6).Value), Val(sprCG112A_Sheet1.Cells(intRow, 7).Value))
        sprCG112A_Sheet1.Cells(intRow, 13).Value = Round(Val(sprCG112A_Sheet1.Cells(intRow, 11).Value) + Val(sprCG112A_Sheet1.Cells(intRow, 12).Value) + Val(sprCG112A_Sheet1.Cells(intRow, 5).Value), 2)
        sprCG112A_Sheet1.Cells(intRow, 14).Value = Round(Val(sprCG112A_Sheet1.Cells(intRow, 4).Value) - Val(sprCG112A_Sheet1.Cells(intRow, 13).Value), 2)
    End Sub

    Private Sub sprCG115AD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCG115AD.Change
        ' Mirrors the 112A totalling for this grid: totals are blanked, then rebuilt from every
        ' non-empty row.
        txtSaleValue115AD.Text = ""
        txtCostAcqWithoutIndx115AD.Text = ""
        txtAcquisitionCost115AD.Text = ""
        txtLTCGBeforelowerB1B2115AD.Text = ""
        txtFairMktValueCapAst115AD.Text = ""
        txtFullValueConsdr115AD.Text = ""
        txtCostImprvWithoutIndx115AD.Text = ""
        txtExpExclCnctTransfer115AD.Text = ""
        txtDeductions115AD.Text = ""
        txtBalance115AD.Text = ""
        For i As Int16 = 0 To sprCG115AD_Sheet1.NonEmptyRowCount - 1
            txtSaleValue115AD.Text = Val(txtSaleValue115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 4).Value)
            txtCostAcqWithoutIndx115AD.Text = Val(txtCostAcqWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 5).Value)
            txtAcquisitionCost115AD.Text = Val(txtAcquisitionCost115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 6).Value)
            txtLTCGBeforelowerB1B2115AD.Text = Val(txtLTCGBeforelowerB1B2115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 7).Value)
            txtFairMktValueCapAst115AD.Text = Val(txtFairMktValueCapAst115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 9).Value)
            txtFullValueConsdr115AD.Text = Val(txtFullValueConsdr115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 10).Value)
            txtCostImprvWithoutIndx115AD.Text = Val(txtCostImprvWithoutIndx115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 11).Value)
            txtExpExclCnctTransfer115AD.Text = Val(txtExpExclCnctTransfer115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 12).Value)
            txtDeductions115AD.Text = Val(txtDeductions115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 13).Value)
            txtBalance115AD.Text = Val(txtBalance115AD.Text) + Val(sprCG115AD_Sheet1.Cells(i, 14).Value)
        Next
        ' Posts the rounded totals into LTCG rows 61 to 69, column 4, the 115AD block. Both rows
        ' 63 and 64 get the cost-without-indexation total.
        sprLTCG_Sheet1.Cells(61, 4).Value = Round(Val(txtSaleValue115AD.Text))
        sprLTCG_Sheet1.Cells(63, 4).Value = Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(64, 4).Value = Round(Val(txtCostAcqWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(65, 4).Value = Round(Val(txtLTCGBeforelowerB1B2115AD.Text))
        sprLTCG_Sheet1.Cells(66, 4).Value = Round(Val(txtFairMktValueCapAst115AD.Text))
        sprLTCG_Sheet1.Cells(67, 4).Value = Round(Val(txtFullValueConsdr115AD.Text))
        sprLTCG_Sheet1.Cells(68, 4).Value = Round(Val(txtCostImprvWithoutIndx115AD.Text))
        sprLTCG_Sheet1.Cells(69, 4).Value = Round(Val(txtExpExclCnctTransfer115AD.Text))
        ' Runs the LTCG recalculation once the 115AD figures are in place.
        sprLTCG_Change(Nothing, Nothing)

    End Sub
    ''' <summary>
    ''' Uses the same cell-by-cell derivation as Cal_Capital112A on this grid's columns, including
    ''' the min-then-max step, so a change to one formula needs the same change in the other.
    ''' </summary>
    Private Sub Cal_Capital115AD(intRow As Int16)
        sprCG115AD_Sheet1.Cells(intRow, 4).Value = Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 3).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 10).Value = Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value)
        sprCG115AD_Sheet1.Cells(intRow, 9).Value = Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 8).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value) > Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value))
        sprCG115AD_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value) < Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value))
        sprCG115AD_Sheet1.Cells(intRow, 13).Value = Round(Val(sprCG115AD_Sheet1.Cells(intRow, 11).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 12).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 5).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 14).Value = Round(Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value) - Val(sprCG115AD_Sheet1.Cells(intRow, 13).Value), 2)
    End Sub

    Private Sub sprCG115AD_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCG115AD.EditChange
        ' Per-row recalculation while editing; column totals follow from the Change handler.
        Cal_Capital115AD(e.Row)
    End Sub
    Private Sub sprCG115AD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCG115AD.Advance
        ' Extends the grid by one row on each forward advance, as the other schedule grids do.
        If e.AdvanceNext Then
            sprCG115AD_Sheet1.RowCount += 1
        End If
    End Sub


End Class
