' Keeps the return-entry screen's derived figures current as the user edits grids and text boxes.
' Combo and key handlers split a "text - text" entry in a grid's first column across the first two
' columns. Advance handlers add a row when the user moves forward past a grid's edge, and Change
' handlers total one grid column into a text box. Most other handlers recompute a total whenever
' one of its inputs changes. Writing a text box raises that box's own TextChanged, so a single
' edit cascades through several handlers, for example txtIncSplRate to txtTotalOtherSourceIncome
' to txtTotal. Each formula reads the other boxes as they stand at that moment, so a total is only
' current if every input was set first.
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing

Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the active row's first-column text at its dashes. Column 0 keeps the trimmed first
    ''' part and column 1 takes the trimmed second part, so "X - Y" becomes "X" and "Y".
    ''' Contains("-") guarantees at least two parts, so index 1 always exists. For "A-B-C", only "A"
    ''' and "B" are kept. For "A-", column 1 becomes empty.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim strData As String = ""

        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strData = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If


    End Sub

    ''' <summary>
    ''' Key-down runs before key-up and has already removed the dash from column 0 in the simple
    ''' case. This branch therefore acts only when column 0 still holds a dash at key release.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim strData As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strData = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If

    End Sub

    ''' <summary>
    ''' Records this grid in the form-level activeSpread field when it is clicked.
    ''' </summary>
    Private Sub sprITR2SchFAF_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    ''' <summary>
    ''' Performs the same name/second-part split as the key handlers, but on the row the closed
    ''' combo belongs to (e.Row) rather than the active row.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim strData As String = ""

        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strData = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If


    End Sub

    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim strData As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strData = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If

    End Sub
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim strData As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strData = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub


    ''' <summary>
    ''' Splits the chosen combo entry across columns 0 and 1. Focus then moves to column 2 of the
    ''' same row, whether or not a split happened.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp1(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strData As String = ""

        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strData = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If
        ' Moves entry past both filled columns to the next input cell.
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)


    End Sub

    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim strData As String = ""

        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strData = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If

    End Sub

    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim strData As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strData = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strData, "-")(0)) 'Set Name
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strData, "-")(1)) 'Set PAN
        End If

    End Sub

    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    ''' <summary>
    ''' When the spread reports a forward advance past its edge, one row is appended so entry can
    ''' continue. A backward advance adds nothing.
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
    ''' Rebuilds the TCS total from scratch on every cell change, adding column 5 of each counted
    ''' row. The box starts at "", which Val reads as 0. Each pass re-reads the running text, so
    ''' values 100 and 250 give "100" and then "350". Non-numeric cells count as 0.
    ''' </summary>
    Private Sub sprTCS_Change(sender As Object, e As ChangeEventArgs) Handles sprTCS.Change
        Dim i As Integer

        txtTotalTCS.Text = ""
        For i = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(i, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Totals column 6 of the grid into txtTDS16A. That box's own TextChanged then refreshes
    ''' txtTDSPaid.
    ''' </summary>
    Private Sub sprTDS16A_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS16A.Change
        Dim i As Integer

        txtTDS16A.Text = ""
        For i = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Totals column 6 into txtSellerTDS, starting from 0. Unlike the other grid totals, each
    ''' cell's Value is added directly rather than through Val. Writing the box triggers the
    ''' txtTDSPaid recomputation.
    ''' </summary>
    Private Sub sprTDS26QB_Change(sender As Object, e As ChangeEventArgs) Handles sprTDS26QB.Change
        Dim i As Integer

        txtSellerTDS.Text = 0
        For i = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(i, 6).Value
        Next
    End Sub

    ''' <summary>
    ''' Any button cell in the grid opens the DDT detail panel on top of the other controls.
    ''' btnDDTDetailClose hides it again.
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

    ''' <summary>
    ''' One handler serves all four inputs, so editing any of them recomputes the business-income
    ''' sum. Val reads text up to the first non-numeric character: "" gives 0 and "12abc" gives 12.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(sender As Object, e As EventArgs) Handles txtPGFromBusiness.TextChanged, txt115BBF.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txtPFFromSpecifiedBusiness.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txt115BBF.Text)
    End Sub

    ''' <summary>
    ''' Routes house-property income by sign. A non-negative amount goes to txtHPIncome and set-off
    ''' grid cell (1,1), and cell (0,2) is cleared. A loss is stored as a positive amount in cell
    ''' (0,2). For example, -5000 puts 5000 in (0,2) and 0 in both (1,1) and txtHPIncome.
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
        ' Calls the set-off grid's change handler directly, so its dependent figures refresh after
        ' these cell writes. Both arguments are Nothing, so that handler must not depend on them.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Never lets txtOtherIncome go below 0. A negative amount is instead recorded as a positive
    ''' loss in set-off cell (0,4), and cell (10,1) is set to 0. For example, -300 with 1000 at
    ''' special rate gives txtOtherIncome 0, cell (0,4) 300, and txtOtherIncomeOthSource 1000.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(sender As Object, e As EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            txtOtherIncome.Text = 0
        Else
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
        End If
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
    ''' Copies the special-rate amount into txtIncSplRate, whose handler refreshes the other-sources
    ''' total. The balance is the other-sources total minus the special-rate part. The combined
    ''' figure is recomputed here as well as in txtIncomeFrmOthSrc's handler, so it stays right
    ''' whichever box changes.
    ''' </summary>
    Private Sub txtIncChrgAtSpecialRate_TextChanged(sender As Object, e As EventArgs) Handles txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(txtIncomeFrmOthSrc.Text)
    End Sub
    ''' <summary>
    ''' Clamps the displayed race-horse income at 0.
    ''' </summary>
    Private Sub txtBalanceRaceHorseIncome_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceRaceHorseIncome.TextChanged
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            txtRaceHorseIncome.Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            txtRaceHorseIncome.Text = 0
        End If
        ' Set-off cell (11,1) is written only for non-negative values. A negative entry leaves
        ' whatever that cell held before.
        If Val(txtBalanceRaceHorseIncome.Text) >= 0 Then
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(txtBalanceRaceHorseIncome.Text)
        End If

        ' Uses the raw, possibly negative, balance rather than the clamped txtRaceHorseIncome. A
        ' loss here therefore reduces txtOtherSourceIncome.
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)

    End Sub

    Private Sub txtIncSplRate_TextChanged(sender As Object, e As EventArgs) Handles txtIncSplRate.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' The two 10A handlers use the same formula, so the combined deduction follows whichever box
    ''' changes.
    ''' </summary>
    Private Sub txtTotalSch10A_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSch10A.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)

    End Sub

    Private Sub txtTotalSch10AA_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSch10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)

    End Sub

    ''' <summary>
    ''' Computes net agricultural income as gross minus expenditure minus unabsorbed amount, floored
    ''' at 0. For example, 1000 - 400 - 700 = -100 shows as 0. One handler covers all three inputs.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(sender As Object, e As EventArgs) Handles txtGrossAgri.TextChanged, txtExpenditureIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged
        If Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text) > 0 Then
            txtNetAgriIncome.Text = Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        Else
            txtNetAgriIncome.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The three STCG handlers share one formula. The short-term total is an unclamped sum, so a
    ''' negative component lowers it.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG15Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub

    Private Sub txtSTCG30Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG30Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub

    Private Sub txtSTGCAppRate_TextChanged(sender As Object, e As EventArgs) Handles txtSTGCAppRate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub

    ''' <summary>
    ''' The long-term total is floored at 0. For example, 500 and -800 give 0, not -300.
    ''' </summary>
    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG15Per.TextChanged
        If Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) > 0 Then
            txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text)
        Else
            txtLTCG.Text = 0
        End If
    End Sub

    Private Sub txtLTCG20Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG20Per.TextChanged
        If Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) > 0 Then
            txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text)
        Else
            txtLTCG.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Capital-gains income is the short-term plus long-term total, floored at 0. Since txtLTCG is
    ''' already non-negative, only a negative short-term total can pull it down. For example, -500
    ''' and 300 give -200, which shows as 0. The txtLTCG handler repeats this formula.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSTCG.TextChanged
        If Val(txtTotalSTCG.Text) + Val(txtLTCG.Text) > 0 Then
            txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
        Else
            txtCGIncome.Text = 0
        End If

    End Sub

    Private Sub txtLTCG_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG.TextChanged
        If Val(txtTotalSTCG.Text) + Val(txtLTCG.Text) > 0 Then
            txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
        Else
            txtCGIncome.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the credit amount into txtTaxPaid115JD, converting it through Val so non-numeric
    ''' text becomes 0.
    ''' </summary>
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
    ''' TDS paid is the sum of the two TDS totals. The grid Change handlers feed both boxes, so any
    ''' TDS grid edit reaches this figure.
    ''' </summary>
    Private Sub txtTDS16A_TextChanged(sender As Object, e As EventArgs) Handles txtTDS16A.TextChanged
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    Private Sub txtSellerTDS_TextChanged(sender As Object, e As EventArgs) Handles txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    ''' <summary>
    ''' This handler, the race-horse handler and txtIncSplRate's handler all recompute the
    ''' other-sources total. A change to any of its three parts updates it.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)

    End Sub

    Private Sub txtRaceHorseIncome_TextChanged(sender As Object, e As EventArgs) Handles txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)

    End Sub

    ''' <summary>
    ''' The grand total is the sum of the four income heads. Each of the four head boxes has its own
    ''' handler with this same formula, so the total follows the last head that changed.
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

    ''' <summary>
    ''' Both chapter deduction boxes feed one combined figure with the same formula.
    ''' </summary>
    Private Sub txtDeductVIAI_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAI.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    Private Sub txtDeductVIAII_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub

    ''' <summary>
    ''' Taxable balance is gross total income minus both deductions, floored at 0. It is recomputed
    ''' only when the gross total changes, not when a deduction box changes. The deductions must
    ''' therefore be in place before the gross total is set. For example, 500000 - 20000 - 150000
    ''' gives 330000.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)

        End If
    End Sub


End Class
