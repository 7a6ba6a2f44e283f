' Keeps the form's computed fields in step with what the user types. Each TextChanged handler
' recomputes one total from its inputs with Val, which reads blank text as 0. Writing that total
' raises its own TextChanged, so one edit ripples down a chain: income heads, total income, the
' balance after deductions, tax with surcharge and the 4% levy, and finally the larger of deemed
' tax and normal tax. Spread Change handlers rebuild totals from grid columns into text boxes that
' feed the same chain, and Advance handlers add a grid row on demand. Many formulas are copied
' into one handler per input, so changing a formula means changing every copy.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    '' 21/02/2015
    Private Sub sprSchITR2FA2_ComboCloseUp1(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA2.ComboCloseUp
        Dim str As String = ""
        With sprSchITR2FA2_Sheet1
            If sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                str = sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text
                sprSchITR2FA2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
                sprSchITR2FA2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
            End If

            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Same split of a "code - text" combo pick into columns 0 and 1 as the FA2 handler, applied to
    ''' the FA3 grid.
    ''' </summary>
    Private Sub sprSchITR2FA3_ComboCloseUp1(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA3.ComboCloseUp
        Dim str As String = ""
        With sprSchITR2FA3_Sheet1
            If sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                str = sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text
                sprSchITR2FA3_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
                sprSchITR2FA3_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
            End If

            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Same split of a "code - text" combo pick into columns 0 and 1 as the FA2 handler, applied to
    ''' the FA4 grid.
    ''' </summary>
    Private Sub sprSchITR2FA4_ComboCloseUp1(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FA4.ComboCloseUp
        Dim str As String = ""
        With sprSchITR2FA4_Sheet1
            If sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                str = sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text
                sprSchITR2FA4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(str, "-")(0))
                sprSchITR2FA4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(str, "-")(1))
            End If

            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Records this grid in activeSpread on any mouse press, so code that reads that field acts on
    ''' the grid the user last clicked.
    ''' </summary>
    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    ''' <summary>
    ''' Advance fires when the user moves past the sheet's edge. Only forward movement adds a row,
    ''' so entry can keep going down the grid without a fixed row count.
    ''' </summary>
    Private Sub sprTDS16A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext = True Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprTDS26QB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext = True Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext = True Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the TCS total from column 5 over rows 0 to NonEmptyRowCount - 1. The text box
    ''' doubles as the running sum: each pass reads it back with Val, and clearing it first makes
    ''' that start at 0. For example, amounts 100 and 250 give 350.
    ''' </summary>
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Totals column 8 into txtTDS16A the same way. Every intermediate write raises
    ''' txtTDS16A_TextChanged, so txtTDSPaid is recomputed on each row, not just at the end.
    ''' </summary>
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 8).Value)
        Next

    End Sub

    ''' <summary>
    ''' Totals column 8 of the seller grid, starting from 0. Each write re-runs
    ''' txtSellerTDS_TextChanged and updates txtTDSPaid.
    ''' </summary>
    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        txtSellerTDS.Text = 0
        For i = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(i, 8).Value
        Next

    End Sub

    ''' <summary>
    ''' A button cell opens the detail panel. BringToFront keeps it from being drawn behind other
    ''' controls; btnDDTDetailClose only hides it, so its grid keeps its rows.
    ''' </summary>
    Private Sub sprDDT_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprDDT.ButtonClicked
        pnlDDTDetail.Visible = True
        pnlDDTDetail.BringToFront()
    End Sub
    ''' <summary>
    ''' Opens the BBS detail panel on top, in the same way as the DDT panel; btnBBSDetailClose hides
    ''' it again.
    ''' </summary>
    Private Sub sprBBS_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprBBS.ButtonClicked
        pnlBBSDetail.Visible = True
        pnlBBSDetail.BringToFront()
    End Sub

    Private Sub sprDDTDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDDTDetails.Advance
        If e.AdvanceNext = True Then
            sprDDTDetails_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprBBSDetail_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBBSDetail.Advance
        If e.AdvanceNext = True Then
            sprBBSDetail_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub btnDDTDetailClose_Click(sender As Object, e As EventArgs) Handles btnDDTDetailClose.Click
        pnlDDTDetail.Visible = False
    End Sub
    Private Sub btnBBSDetailClose_Click(sender As Object, e As EventArgs) Handles btnBBSDetailClose.Click
        pnlBBSDetail.Visible = False
    End Sub

    '' Fill All field value till 26/02/2015

    Private Sub txtPGFromBusiness_TextChanged(sender As Object, e As EventArgs) Handles txtPGFromBusiness.TextChanged, txtPFFromSpecifiedBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txt115BBF.TextChanged, txt115BBG.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txt115BBF.Text) + Val(txt115BBG.Text)
    End Sub

    ''' <summary>
    ''' Splits house-property income by sign. A gain goes to txtHPIncome and to row 1, column 1 of
    ''' the set-off grid. A loss is stored as a positive amount in row 0, column 2, and txtHPIncome
    ''' drops to 0. For example, -50000 gives 50000 in row 0, column 2 and 0 in the other two
    ''' places.
    ''' </summary>
    Private Sub txtHousePropIncome_TextChanged(sender As Object, e As EventArgs) Handles txtHousePropIncome.TextChanged
        If Val(txtHousePropIncome.Text) >= 0 Then
            txtHPIncome.Text = Val(txtHousePropIncome.Text)
            sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(txtHousePropIncome.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = -Val(txtHousePropIncome.Text)
            sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0

            txtHPIncome.Text = 0
        End If
        ' Re-runs the set-off grid's Change logic directly so its totals reflect the cells just
        ' written. Because it passes Nothing for sender and e, that handler must not read them.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' txtOtherIncome and txtRaceHorseIncome have their own handlers with this same three-way sum;
    ''' all three must stay identical.
    ''' </summary>
    Private Sub txtIncSplRate_TextChanged(sender As Object, e As EventArgs) Handles txtIncSplRate.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    Private Sub txtTotalSch10AA_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSch10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10AA.Text)
    End Sub

    Private Sub txtSTGCAppRate_TextChanged(sender As Object, e As EventArgs) Handles txtSTGCAppRate.TextChanged, txtSTCG15Per.TextChanged, txtSTCG30Per.TextChanged, txtSTCGDTAARate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text) + Val(txtSTCGDTAARate.Text)
    End Sub

    ''' <summary>
    ''' Long-term gains are summed but floored at zero. For example, 10000 and -15000 give -5000, so
    ''' txtLTCG shows 0.
    ''' </summary>
    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG15Per.TextChanged, txtLTCG20Per.TextChanged, txtLTCGDTAARate.TextChanged
        If Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) + Val(txtLTCGDTAARate.Text) > 0 Then
            txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) + Val(txtLTCGDTAARate.Text)
        Else
            txtLTCG.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Shared by both capital-gain totals; txtCGIncome is their sum, floored at zero like txtLTCG.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        If Val(txtTotalSTCG.Text) + Val(txtLTCG.Text) > 0 Then
            txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
        Else
            txtCGIncome.Text = 0
        End If
    End Sub

    Private Sub txtAmtTaxCredUs115JAA_TextChanged(sender As Object, e As EventArgs) Handles txtAmtTaxCredUs115JAA.TextChanged
        txtTaxPaid115JD.Text = Val(txtAmtTaxCredUs115JAA.Text)
    End Sub

    Private Sub txtTotIncDTAAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = Val(txtTotIncDTAAppl.Text)
    End Sub

    Private Sub txtTotIncDTANotAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = Val(txtTotIncDTANotAppl.Text)
    End Sub

    ''' <summary>
    ''' txtTDSPaid is always the sum of both TDS totals; txtSellerTDS_TextChanged repeats this so an
    ''' edit to either side updates it.
    ''' </summary>
    Private Sub txtTDS16A_TextChanged(sender As Object, e As EventArgs) Handles txtTDS16A.TextChanged
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    Private Sub txtSellerTDS_TextChanged(sender As Object, e As EventArgs) Handles txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    Private Sub txtOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    Private Sub txtRaceHorseIncome_TextChanged(sender As Object, e As EventArgs) Handles txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub


    ''' <summary>
    ''' This and the next three handlers each rebuild txtTotal from the same four heads, so a change
    ''' in any head reaches the total.
    ''' </summary>
    Private Sub txtTotalOtherSourceIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtherSourceIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)

    End Sub

    Private Sub txtHPIncome_TextChanged(sender As Object, e As EventArgs) Handles txtHPIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    Private Sub txtBusinessIncome_TextChanged(sender As Object, e As EventArgs) Handles txtBusinessIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)

    End Sub

    Private Sub txtCGIncome_TextChanged(sender As Object, e As EventArgs) Handles txtCGIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)

    End Sub

    Private Sub txtDeductVIAI_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAI.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    Private Sub txtDeductVIAII_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    ''' <summary>
    ''' The balance is gross income minus both deductions, never below zero. For example, 300000 -
    ''' 50000 - 400000 gives 0. The next two handlers repeat this for each deduction field.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If

    End Sub

    Private Sub txtDeduction10A_TextChanged(sender As Object, e As EventArgs) Handles txtDeduction10A.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If

    End Sub

    Private Sub txtDeductionChapVIA_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionChapVIA.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If

    End Sub

    ''' <summary>
    ''' Writing the rounded figure back into this box raises this handler again, and the normal-rate
    ''' amount is then taken from the rounded value. Income at special rates is subtracted and the
    ''' result floored at zero.
    ''' </summary>
    Private Sub txtBalanceTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceTotalIncome.TextChanged
        txtBalanceTotalIncome.Text = RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text))
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
            txtIncChargeableNormalRate.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)
        Else
            txtIncChargeableNormalRate.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the normal-rate step above for when the special-rate income changes rather than the
    ''' balance.
    ''' </summary>
    Private Sub txtSchSITotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSchSITotalIncome.TextChanged
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
            txtIncChargeableNormalRate.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)
        Else
            txtIncChargeableNormalRate.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' CalSurcharge must run first so the levy uses the surcharge for the new income. Its write to
    ''' txtDeemedSurcharge also triggers that box's handler, which computes the same two fields. The
    ''' levy is 4% of income plus surcharge, through Math.Round. For example, 100000 and 7000 give
    ''' 4280 and a tax of 111280.
    ''' </summary>
    Private Sub txtdeemedIncome_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedIncome.TextChanged
        CalSurcharge()
        txtdeemedEducation.Text = Math.Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.04)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub
    ''' <summary>
    ''' Chooses a surcharge on txtdeemedIncome from the size of txtDeemedncome115JB: 12% above
    ''' 100000000 and 7% above 10000000. Just above each threshold, surchargeMRa caps it and the
    ''' smaller figure wins. For example, 101000000 with a deemed income of 30000000 gives 3600000
    ''' against 1500000 + 1000000 = 2500000, so 2500000. Values are rounded to whole numbers when
    ''' stored in the Long variables.
    ''' </summary>
    Private Sub CalSurcharge()

        Dim surcharge, surchargeMRa As Long
        If (Val(txtDeemedncome115JB.Text) >= 100000010 And Val(txtDeemedncome115JB.Text) <= 102238810) Then
            surcharge = Val(txtdeemedIncome.Text) * 0.12
            surchargeMRa = (1500000 + (Val(txtDeemedncome115JB.Text) - 100000000 - (Val(txtdeemedIncome.Text) - 30000000)))
            If surchargeMRa < surcharge Then
                surcharge = surchargeMRa
            End If
        ElseIf (Val(txtDeemedncome115JB.Text) > 100000000) Then
            surcharge = Val(txtdeemedIncome.Text) * 0.12
        ElseIf (Val(txtDeemedncome115JB.Text) >= 10000010 And Val(txtDeemedncome115JB.Text) <= 10218980) Then
            surcharge = Val(txtdeemedIncome.Text) * 0.07
            surchargeMRa = (Val(txtDeemedncome115JB.Text) - 10000000) * 0.7
            If surchargeMRa < surcharge Then
                surcharge = surchargeMRa
            End If
        ElseIf (Val(txtDeemedncome115JB.Text) > 10000000) Then
            surcharge = Val(txtdeemedIncome.Text) * 0.07
        Else
            surcharge = 0
        End If
        txtDeemedSurcharge.Text = surcharge
    End Sub
    Private Sub txtDeemedSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSurcharge.TextChanged
        txtdeemedEducation.Text = Math.Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.04)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtdeemedEducation_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedEducation.TextChanged
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub


    ''' <summary>
    ''' Tax on total income is normal-rate tax plus special-rate tax; txtSplRateTax_TextChanged
    ''' repeats the same sum.
    ''' </summary>
    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text)
    End Sub

    Private Sub txtSplRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtSplRateTax.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text)
    End Sub

    ''' <summary>
    ''' The levy and gross liability follow the deemed-tax pattern: 4% of tax plus txtSurcharge,
    ''' rounded, then all three added. Only a change in this box triggers the recompute.
    ''' </summary>
    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        txtEduCess.Text = Math.Round((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.04)
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub
    ''' <summary>
    ''' The payable figure is the larger of deemed tax and normal gross liability; ties take the
    ''' liability. Each side also copies its own value into the current-year field for its
    ''' provision.
    ''' </summary>
    Private Sub txtdeemedTax_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedTax.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        txtTaxUs115JBCurrAssYr.Text = Val(txtdeemedTax.Text)


    End Sub
    Private Sub txtGrossTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        txtTaxOthProvCurrAssYr.Text = Val(txtGrossTaxLiability.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds all four donation totals from columns 6 to 9 over the non-empty rows. Each total
    ''' starts at 0 and accumulates through Val of its own text, as the other grid totals do.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        txtCashDonationA.Text = 0
        txtOthDonationA.Text = 0

        For i As Int16 = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtCashDonationA.Text = Val(txtCashDonationA.Text) + spr80GA_Sheet1.Cells(i, 6).Value
            txtOthDonationA.Text = Val(txtOthDonationA.Text) + spr80GA_Sheet1.Cells(i, 7).Value
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(i, 8).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(i, 9).Value
        Next
    End Sub

End Class
