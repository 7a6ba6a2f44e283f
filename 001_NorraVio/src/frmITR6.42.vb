' Keeps the figures on an income-return entry form in step as the user types, using FarPoint
' Spread grids for row-based schedules and text boxes for running totals. Grid handlers split
' "code - description" entries into two columns, add a row when the user moves forward past the
' grid's end, and re-sum a fixed column into a total box. Text-box handlers copy or combine values
' into downstream boxes, and each write to a box's Text raises that box's TextChanged. This
' cascades, for example from the TDS grid to txtTDS16A to txtTDSPaid, or from section totals to
' txtTotal. Inputs are read with Val, so blank or non-numeric text counts as 0 and "12abc" counts
' as 12.
Imports FarPoint.Win.Spread

Partial Public Class frmITR6
    Inherits Form

    ''' <summary>
    ''' Splits a dash-joined entry in column 0 of the active row into a code and a description.
    ''' Split("12 - Land - X", "-") gives "12 " and " Land " after trimming to "12" and "Land", and
    ''' any text after a second dash is dropped. Index 1 always exists because the text is known to
    ''' contain a dash.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim Value As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            Value = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(Value, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(Value, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Fires on key release and acts only if column 0 of the active row still contains a dash at
    ''' that point.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim Value As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            Value = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(Value, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(Value, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Records this grid in the form's activeSpread field so other code can tell which grid the
    ''' user last clicked.
    ''' </summary>
    Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub

    ''' <summary>
    ''' Splits the chosen combo entry on the row reported by the event, not the active row, and then
    ''' moves the cursor to column 2 of that row so entry continues after the two filled columns.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp1(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim Value As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            Value = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(Value, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Value, "-")(1))
        End If
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim Value As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            Value = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(Value, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(Value, "-")(1))
        End If
    End Sub
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim Value As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            Value = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(Value, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(Value, "-")(1))
        End If
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    ''' <summary>
    ''' AdvanceNext is true only when moving forward, so moving backward never adds rows, and each
    ''' forward advance past the end adds exactly one row.
    ''' </summary>
    Private Sub sprTDS16A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS26QB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Re-sums column 5 over rows 0 to NonEmptyRowCount - 1 after any edit. Clearing the box first
    ''' makes the first Val read 0. Because each loop step writes the box, its TextChanged fires
    ''' once per row.
    ''' </summary>
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For i As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Totals column 10 of the 16A grid into txtTDS16A, whose TextChanged then refreshes
    ''' txtTDSPaid.
    ''' </summary>
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        For i As Integer = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 10).Value)
        Next
    End Sub
    ''' <summary>
    ''' Totals column 10 of the 26QB grid into txtSellerTDS, which also feeds txtTDSPaid through its
    ''' TextChanged.
    ''' </summary>
    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        txtSellerTDS.Text = 0
        For i As Integer = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(i, 10).Value
        Next
    End Sub

    ''' <summary>
    ''' Any editor button in the grid shows the DDT detail panel, and BringToFront keeps it above
    ''' overlapping controls.
    ''' </summary>
    Private Sub sprDDT_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprDDT.ButtonClicked
        pnlDDTDetail.Visible = True
        pnlDDTDetail.BringToFront()
    End Sub

    Private Sub sprBBS_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprBBS.ButtonClicked
        pnlBBSDetail.Visible = True
        pnlBBSDetail.BringToFront()
    End Sub

    Private Sub sprDDTDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDDTDetails.Advance
        If e.AdvanceNext Then
            sprDDTDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBBSDetail_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBBSDetail.Advance
        If e.AdvanceNext Then
            sprBBSDetail_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Hides the panel only; rows typed into the detail grid stay in place.
    ''' </summary>
    Private Sub btnDDTDetailClose_Click(sender As Object, e As EventArgs) Handles btnDDTDetailClose.Click
        pnlDDTDetail.Visible = False
    End Sub
    Private Sub btnBBSDetailClose_Click(sender As Object, e As EventArgs) Handles btnBBSDetailClose.Click
        pnlBBSDetail.Visible = False
    End Sub


    ''' <summary>
    ''' Shared by five input boxes, so a change to any one of them re-adds all five into
    ''' txtBusinessIncome.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(sender As Object, e As EventArgs) Handles txtPGFromBusiness.TextChanged, txtPFFromSpecifiedBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txt115BBF.TextChanged, txt115BBG.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txt115BBF.Text) + Val(txt115BBG.Text)
    End Sub

    ''' <summary>
    ''' Routes a non-negative amount to the income side of the set-off grid (cell 1,1) and a
    ''' negative amount as a positive loss to cell (0,2). The other cell is zeroed so an earlier
    ''' value does not linger. For -5000, cell (0,2) becomes 5000, cell (1,1) becomes 0, and
    ''' txtHPIncome becomes 0.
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

        ' The grid's Change handler is called directly with Nothing for both arguments, so it must
        ' not depend on sender or e.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Clamps the displayed other income at zero, while a negative amount goes to the set-off grid
    ''' as a positive loss in cell (0,4).
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            txtOtherIncome.Text = 0
        Else
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
        End If

        ' The combined box includes the normal-rate part only when it is non-negative, and the
        ' special-rate part is always added.
        If Val(txtIncomeFrmOthSrc.Text) >= 0 Then
            sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Value = 0
            txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(txtIncomeFrmOthSrc.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Value = -Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(10, 1).Value = 0
            txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text)
        End If
    End Sub

    ''' <summary>
    ''' Keeps three boxes in step with the special-rate amount. The balance can go negative because
    ''' it is not clamped.
    ''' </summary>
    Private Sub txtIncChrgAtSpecialRate_TextChanged(sender As Object, e As EventArgs) Handles txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(txtIncomeFrmOthSrc.Text)
    End Sub

    ''' <summary>
    ''' The displayed race-horse income is clamped at zero.
    ''' </summary>
    Private Sub txtBalanceRaceHorseIncome_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceRaceHorseIncome.TextChanged
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            txtRaceHorseIncome.Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            txtRaceHorseIncome.Text = 0
        End If

        ' A negative balance leaves cell (11,1) as it was instead of zeroing it.
        If Val(txtBalanceRaceHorseIncome.Text) >= 0 Then
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(txtBalanceRaceHorseIncome.Text)
        End If
        ' Adds the raw balance, so a negative amount here lowers txtOtherSourceIncome.
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' The same three-part sum is recomputed from each of its inputs' handlers, so a change to any
    ''' one of them refreshes the total.
    ''' </summary>
    Private Sub txtIncSplRate_TextChanged(sender As Object, e As EventArgs) Handles txtIncSplRate.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub
    Private Sub txtTotalSch10AA_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSch10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10AA.Text)
    End Sub


    ''' <summary>
    ''' Shared by all three agriculture inputs. Net income is gross minus expenditure minus
    ''' unabsorbed, floored at 0; for example, 100000 - 30000 - 80000 gives 0.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(sender As Object, e As EventArgs) Handles txtExpenditureIncome.TextChanged, txtGrossAgri.TextChanged, txtUnabsorbedAgriIncome.TextChanged
        If Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text) > 0 Then
            txtNetAgriIncome.Text = Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        Else
            txtNetAgriIncome.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Sums the four short-term boxes with no floor, so the total can be negative.
    ''' </summary>
    Private Sub txtSTGCAppRate_TextChanged(sender As Object, e As EventArgs) Handles txtSTGCAppRate.TextChanged, txtSTCG15Per.TextChanged, txtSTCG30Per.TextChanged, txtSTCGDTAARate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text) + Val(txtSTCGDTAARate.Text)
    End Sub

    ''' <summary>
    ''' Long-term gains are floored at 0 when their sum is not positive.
    ''' </summary>
    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG15Per.TextChanged, txtLTCG20Per.TextChanged, txtLTCGDTAARate.TextChanged
        If Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) + Val(txtLTCGDTAARate.Text) > 0 Then
            txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) + Val(txtLTCGDTAARate.Text)
        Else
            txtLTCG.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Capital-gains income is the short-term plus long-term sum floored at 0. A short-term loss of
    ''' -40000 with long-term 25000 gives 0, not -15000.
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
    ''' Both TDS handlers compute the same sum, so a change to either part refreshes the paid total.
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
    ''' The grand total is recomputed by each of the four section handlers so that it follows
    ''' whichever section changed.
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
    ''' The same floored subtraction is repeated for each of its three inputs. With gross 500000,
    ''' 10A 0 and VI-A 150000, the balance is 350000; when deductions exceed gross, it is 0.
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
    ''' Writing this box's own Text re-enters the handler. Because WinForms raises TextChanged only
    ''' when the text actually changes, the re-entry ends once the rounded text equals the current
    ''' text.
    ''' </summary>
    Private Sub txtBalanceTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceTotalIncome.TextChanged
        txtBalanceTotalIncome.Text = RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text))
        ' Income at the normal rate is the rounded balance minus the Schedule SI total, floored at
        ' 0.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
            txtIncChargeableNormalRate.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)
        Else
            txtIncChargeableNormalRate.Text = 0
        End If
    End Sub

    Private Sub txtSchSITotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSchSITotalIncome.TextChanged
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
            txtIncChargeableNormalRate.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)
        Else
            txtIncChargeableNormalRate.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' CalSurcharge must run first because the 3% step reads txtDeemedSurcharge. Math.Round
    ''' defaults to banker's rounding, so halves go to the even whole number. With income 1000000
    ''' and surcharge 0, the 3% amount is 30000 and the tax is 1030000.
    ''' </summary>
    Private Sub txtdeemedIncome_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedIncome.TextChanged
        CalSurcharge()
        txtdeemedEducation.Text = Math.Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub
    ''' <summary>
    ''' Picks a surcharge rate from the band of txtDeemedncome115JB but applies it to
    ''' txtdeemedIncome. Within the two narrow bands, the result is capped by Temp. The bands are
    ''' tested before the broader "greater than" checks, so their order matters: an amount of
    ''' 100000005 is above 1 * 10 ^ 8 but below the first band, so it gets the uncapped 12%.
    ''' </summary>
    Private Sub CalSurcharge()
        Dim Surchg As Int64
        Dim Temp As Int64
        ' With a band amount of 101000000 and income of 31000000, Surchg is 3720000 and Temp is
        ' 1500000 + (1000000 - 1000000) = 1500000, so the cap gives 1500000.
        If Val(txtDeemedncome115JB.Text) >= 1.0000001 * 10 ^ 8 And Val(txtDeemedncome115JB.Text) <= 1.0223881 * 10 ^ 8 Then
            Surchg = Val(txtdeemedIncome.Text) * 0.12
            Temp = 1500000 + (Val(txtDeemedncome115JB.Text) - 1 * 10 ^ 8 - (Val(txtdeemedIncome.Text) - 3 * 10 ^ 7))
            If Temp < Surchg Then
                Surchg = Temp
            End If
        ElseIf (Val(txtDeemedncome115JB.Text)) > 1 * 10 ^ 8 Then
            Surchg = Val(txtdeemedIncome.Text) * 0.12
        ElseIf Val(txtDeemedncome115JB.Text) >= 10000010 And Val(txtDeemedncome115JB.Text) <= 10218980 Then
            Surchg = Val(txtdeemedIncome.Text) * 0.07
            Temp = (Val(txtDeemedncome115JB.Text) - 1 * 10 ^ 7) * 0.7
            If Temp < Surchg Then
                Surchg = Temp
            End If
        ElseIf Val(txtDeemedncome115JB.Text) > 10000000 Then
            Surchg = Val(txtdeemedIncome.Text) * 0.07
        Else
            Surchg = 0
        End If
        ' Surchg is Int64, so each Double result was already rounded to a whole number when
        ' assigned, and writing this box lets the caller read the new value.
        txtDeemedSurcharge.Text = Surchg
    End Sub
End Class
