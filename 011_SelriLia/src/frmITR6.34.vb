' Handlers for the form's grids and text boxes keep their totals current as the user types. They
' split a "code - description" cell into two cells, add a row to a grid when the user moves
' forward, and sum grid columns into total boxes. Setting a box's Text fires that box's own
' TextChanged handler, so one edit works up through the subtotals (business, house property,
' capital gains, other sources) into txtTotal. House-property and other-source amounts are also
' copied into fixed cells of sprCurrYearSetoff, with profits and losses going to different cells.
' activeSpread is shared form state that records the grid most recently clicked.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType


Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If column 0 of the active row holds a hyphen, Split breaks it at every hyphen and keeps only
    ''' the first two pieces: "A12 - Shares" becomes "A12" in column 0 and "Shares" in column 1.
    ''' Anything after a second hyphen is lost, and a hyphen at the very end leaves column 1 empty.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim result As String = ""
        If (sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-")) Then
            result = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(result, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(result, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This handler puts the pieces the other way round from KeyDown: the text before the hyphen
    ''' goes to column 1 and the text after it to column 0. It acts only if the cell still holds a
    ''' hyphen when the key is released.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim result As String = ""
        If (sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-")) Then
            result = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(result, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(result, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Records this grid in the shared activeSpread field whenever it is clicked.
    ''' </summary>
    Private Sub sprITR2SchFAF_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    ''' <summary>
    ''' Works on e.Row, the row whose combo list just closed, rather than ActiveRowIndex, so the
    ''' split lands on the row that was actually edited. It uses the same first-two-pieces rule as
    ''' the key handlers.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim result As String = ""
        If (sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-")) Then
            result = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(result, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(result, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Same split as sprITR2SchFAF_KeyDown, applied to the FAG grid's active row: the text before
    ''' the hyphen goes to column 0 and the text after it to column 1.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim result As String = ""
        If (sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-")) Then
            result = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(result, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(result, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Reversed placement, as in sprITR2SchFAF_KeyUp: the first piece goes to column 1 and the
    ''' second to column 0.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim result As String = ""
        If (sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-")) Then
            result = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(result, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(result, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Marks the FAG grid as activeSpread when it is clicked.
    ''' </summary>
    Private Sub sprITR2SchFAG_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub

    ''' <summary>
    ''' After splitting the closed combo's row, the handler moves the active cell to column 2, just
    ''' past the code and description pair. It does this whether or not a split happened.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp1(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim result As String = ""
        If (sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-")) Then
            result = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(result, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(result, "-")(1))
        End If
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' The FAA grid's key-down split, with the same column placement as the other KeyDown handlers.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim result As String = ""
        If (sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-")) Then
            result = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(result, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(result, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The FAA grid's key-up split, with the reversed placement used by the other KeyUp handlers.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim result As String = ""
        If (sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-")) Then
            result = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(result, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(result, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Marks the FAA grid as activeSpread.
    ''' </summary>
    Private Sub sprSchITR2FAA_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub
    ''' <summary>
    ''' Rebuilds the share total from scratch on every change. Each step re-reads the running total
    ''' from the box through Val and adds column 1 of one row. Val gives 0 for blank or non-numeric
    ''' text, so rows of 40, blank and 60 total 100. The box starts at 0, so an empty grid shows
    ''' "0".
    ''' </summary>
    Public Sub sprAOPShare_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAOPShare.Change
        txtShareProfitFirm.Text = 0
        For r = 0 To sprAOPShare_Sheet1.NonEmptyRowCount - 1 Step 1
            txtShareProfitFirm.Text = Val(txtShareProfitFirm.Text) + Val(sprAOPShare_Sheet1.Cells(r, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' When navigation moves forward, one row is appended so the user can keep entering data
    ''' without adding rows by hand. The other Advance handlers below follow this same pattern.
    ''' </summary>
    Private Sub sprAOPShare_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprAOPShare.Advance
        If e.AdvanceNext Then
            sprAOPShare_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds a row to the TDS16A grid when the user advances.
    ''' </summary>
    Private Sub sprTDS16A_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds a row to the TDS26QB grid when the user advances.
    ''' </summary>
    Private Sub sprTDS26QB_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprTDS26QB.Advance
        If e.AdvanceNext Then
            sprTDS26QB_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds a row to the TCS grid when the user advances.
    ''' </summary>
    Private Sub sprTCS_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 5 across the non-empty rows. The box starts as an empty string rather than 0, so
    ''' an empty grid leaves txtTotalTCS blank.
    ''' </summary>
    Private Sub sprTCS_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = ""
        For r = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(r, 5).Value)
        Next
    End Sub

    ''' <summary>
    ''' Sums column 6 into txtTDS16A, starting from an empty string. Writing the box fires
    ''' txtTDS16A_TextChanged, which recomputes txtTDSPaid.
    ''' </summary>
    Private Sub sprTDS16A_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS16A.Change
        txtTDS16A.Text = ""
        For r = 0 To sprTDS16A_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTDS16A.Text = Val(txtTDS16A.Text) + Val(sprTDS16A_Sheet1.Cells(r, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Sums column 6 into txtSellerTDS, starting from 0. Each write fires txtSellerTDS_TextChanged,
    ''' which refreshes txtTDSPaid.
    ''' </summary>
    Private Sub sprTDS26QB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QB.Change
        txtSellerTDS.Text = 0
        For r = 0 To sprTDS26QB_Sheet1.NonEmptyRowCount - 1 Step 1
            txtSellerTDS.Text = Val(txtSellerTDS.Text) + sprTDS26QB_Sheet1.Cells(r, 6).Value
        Next
    End Sub

    ''' <summary>
    ''' A button cell in the grid opens the detail panel and brings it above any overlapping
    ''' controls so it can be seen.
    ''' </summary>
    Private Sub sprDDT_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDDT.ButtonClicked
        pnlDDTDetail.Visible = True
        pnlDDTDetail.BringToFront()
    End Sub

    ''' <summary>
    ''' Same as the DDT button, for the BBS detail panel.
    ''' </summary>
    Private Sub sprBBS_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBBS.ButtonClicked
        pnlBBSDetail.Visible = True
        pnlBBSDetail.BringToFront()
    End Sub

    ''' <summary>
    ''' Adds a row to the DDT detail grid when the user advances.
    ''' </summary>
    Private Sub sprDDTDetails_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprDDTDetails.Advance
        If e.AdvanceNext Then
            sprDDTDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Adds a row to the BBS detail grid when the user advances.
    ''' </summary>
    Private Sub sprBBSDetail_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprBBSDetail.Advance
        If e.AdvanceNext Then
            sprBBSDetail_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Only hides the panel; the detail grid keeps its rows for the next time it opens.
    ''' </summary>
    Private Sub btnDDTDetailClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDDTDetailClose.Click
        pnlDDTDetail.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the BBS detail panel and leaves its grid contents as they are.
    ''' </summary>
    Private Sub btnBBSDetailClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBBSDetailClose.Click
        pnlBBSDetail.Visible = False
    End Sub
    ''' <summary>
    ''' All three business boxes recompute the same three-part sum, so the result is the same
    ''' whichever box changed. The new value fires txtBusinessIncome_TextChanged, which updates
    ''' txtTotal.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPGFromBusiness.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text)
    End Sub
    ''' <summary>
    ''' Same business-income sum, triggered by the speculative-business box.
    ''' </summary>
    Private Sub txtPFFromSpeculativeBusiness_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPFFromSpeculativeBusiness.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text)
    End Sub

    ''' <summary>
    ''' Same business-income sum, triggered by the specified-business box.
    ''' </summary>
    Private Sub txtPFFromSpecifiedBusiness_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtPFFromSpecifiedBusiness.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text)
    End Sub

    ''' <summary>
    ''' A profit or zero goes to txtHPIncome and set-off cell (1,1), and cell (0,2) is cleared. A
    ''' loss is stored as a positive amount in (0,2), while (1,1) and txtHPIncome become 0. For
    ''' example, -5000 gives (0,2) = 5000.
    ''' </summary>
    Private Sub txtHousePropIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtHousePropIncome.TextChanged
        If Val(txtHousePropIncome.Text) >= 0 Then
            txtHPIncome.Text = Val(txtHousePropIncome.Text)
            sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = Val(txtHousePropIncome.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = 0
        Else
            sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = -Val(txtHousePropIncome.Text)
            sprCurrYearSetoff_Sheet1.Cells(1, 1).Value = 0
            txtHPIncome.Text = 0
        End If

        ' Called directly with Nothing for both arguments, so sprCurrYearSetoff_Change must not
        ' dereference sender or e.
        sprCurrYearSetoff_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' txtOtherIncome never goes below 0. A negative entry is shown there as 0, and its size is
    ''' recorded separately below.
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtIncomeFrmOthSrc.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) < 0 Then
            txtOtherIncome.Text = 0
        Else
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
        End If

        ' A profit goes to set-off cell (10,1) and a loss, as a positive amount, to cell (0,4).
        ' txtOtherIncomeOthSource leaves out a loss: with 2000 at the special rate and -300 here,
        ' (0,4) = 300 and txtOtherIncomeOthSource = 2000.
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
    ''' Keeps txtIncSplRate in step with this box and takes the special-rate amount out of the
    ''' other-sources total to give the balance. txtOtherIncomeOthSource is recomputed as a plain
    ''' sum here; unlike the handler above, a negative txtIncomeFrmOthSrc is not excluded.
    ''' </summary>
    Private Sub txtIncChrgAtSpecialRate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtIncChrgAtSpecialRate.TextChanged
        txtIncSplRate.Text = Val(txtIncChrgAtSpecialRate.Text)
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
        txtOtherIncomeOthSource.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(txtIncomeFrmOthSrc.Text)
    End Sub

    ''' <summary>
    ''' txtRaceHorseIncome takes only a positive balance and shows 0 otherwise.
    ''' </summary>
    Private Sub txtBalanceRaceHorseIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBalanceRaceHorseIncome.TextChanged
        If Val(txtBalanceRaceHorseIncome.Text) > 0 Then
            txtRaceHorseIncome.Text = Val(txtBalanceRaceHorseIncome.Text)
        Else
            txtRaceHorseIncome.Text = 0
        End If

        ' Cell (11,1) is written only for a balance of zero or more. A negative balance leaves the
        ' cell's earlier value in place.
        If Val(txtBalanceRaceHorseIncome.Text) >= 0 Then
            sprCurrYearSetoff_Sheet1.Cells(11, 1).Value = Val(txtBalanceRaceHorseIncome.Text)
        End If

        ' This sum uses the raw balance, not the clamped box above, so a loss lowers it: 1000 +
        ' (-200) gives 800.
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)


    End Sub
    ''' <summary>
    ''' Adds the three other-source parts. Two of them (txtOtherIncome, txtRaceHorseIncome) are
    ''' already kept at zero or above. The result feeds txtTotal through its TextChanged handler.
    ''' </summary>
    Private Sub txtIncSplRate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtIncSplRate.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' The 10A deduction is the sum of the two schedule totals; either total changing recomputes
    ''' it.
    ''' </summary>
    Private Sub txtTotalSch10A_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotalSch10A.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)
    End Sub
    ''' <summary>
    ''' Same 10A sum, triggered by the 10AA total.
    ''' </summary>
    Private Sub txtTotalSch10AA_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotalSch10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10A.Text) + Val(txtTotalSch10AA.Text)
    End Sub
    ''' <summary>
    ''' One handler serves all three boxes. Net income is gross minus expenditure minus unabsorbed
    ''' amount, floored at 0: 10000 - 4000 - 7000 = -1000, so 0 is shown.
    ''' </summary>
    Private Sub txtGrossAgri_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtGrossAgri.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        If Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text) > 0 Then
            txtNetAgriIncome.Text = Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        Else
            txtNetAgriIncome.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' The short-term total is a plain sum with no floor, so it can be negative. The long-term and
    ''' overall capital-gains totals below are floored at 0.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSTCG15Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub
    ''' <summary>
    ''' Same short-term sum, triggered by the 30% box.
    ''' </summary>
    Private Sub txtSTCG30Per_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSTCG30Per.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub
    ''' <summary>
    ''' Same short-term sum, triggered by the applicable-rate box.
    ''' </summary>
    Private Sub txtSTGCAppRate_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSTGCAppRate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTGCAppRate.Text)
    End Sub

    ''' <summary>
    ''' The long-term total is floored at 0: 500 and -800 give 0, not -300.
    ''' </summary>
    Private Sub txtLTCG15Per_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLTCG15Per.TextChanged
        If Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) > 0 Then
            txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text)
        Else
            txtLTCG.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' Same floored long-term sum, triggered by the 20% box.
    ''' </summary>
    Private Sub txtLTCG20Per_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLTCG20Per.TextChanged
        If Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text) > 0 Then
            txtLTCG.Text = Val(txtLTCG15Per.Text) + Val(txtLTCG20Per.Text)
        Else
            txtLTCG.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The overall gain is floored at 0, so short-term losses can offset long-term gains only down
    ''' to zero: -700 + 500 shows 0. The result flows into txtTotal.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotalSTCG.TextChanged
        If Val(txtTotalSTCG.Text) + Val(txtLTCG.Text) > 0 Then
            txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
        Else
            txtCGIncome.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Same floored capital-gains sum, triggered by the long-term total.
    ''' </summary>
    Private Sub txtLTCG_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtLTCG.TextChanged
        If Val(txtTotalSTCG.Text) + Val(txtLTCG.Text) > 0 Then
            txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
        Else
            txtCGIncome.Text = 0
        End If
    End Sub
    ''' <summary>
    ''' Copies the credit amount across as a number; Val turns blank or non-numeric text into 0.
    ''' </summary>
    Private Sub txtAmtTaxCredUs115JAA_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAmtTaxCredUs115JAA.TextChanged
        txtTaxPaid115JD.Text = Val(txtAmtTaxCredUs115JAA.Text)
    End Sub
    ''' <summary>
    ''' Copies the amount as a number, with blank or non-numeric text becoming 0.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = Val(txtTotIncDTAAppl.Text)
    End Sub

    ''' <summary>
    ''' Copies the amount as a number, with blank or non-numeric text becoming 0.
    ''' </summary>
    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = Val(txtTotIncDTANotAppl.Text)
    End Sub

    ''' <summary>
    ''' TDS paid is the sum of the two grid totals. Each grid's Change handler writes its box, which
    ''' lands here or in the handler below.
    ''' </summary>
    Private Sub txtTDS16A_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTDS16A.TextChanged
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    ''' <summary>
    ''' Same TDS sum, triggered when the seller TDS box changes.
    ''' </summary>
    Private Sub txtSellerTDS_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSellerTDS.TextChanged
        txtTDSPaid.Text = Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    ''' <summary>
    ''' Recomputes the other-source total whenever the clamped ordinary-income box changes.
    ''' </summary>
    Private Sub txtOtherIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtOtherIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Recomputes the other-source total whenever the race-horse box changes.
    ''' </summary>
    Private Sub txtRaceHorseIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub
    ''' <summary>
    ''' txtTotal adds the four income heads. Each head's TextChanged handler repeats this sum, so
    ''' whichever head changes last, the total stays current.
    ''' </summary>
    Private Sub txtTotalOtherSourceIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtTotalOtherSourceIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub
    ''' <summary>
    ''' Changing the house-property figure refreshes txtTotal with the same four-head sum.
    ''' </summary>
    Private Sub txtHPIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtHPIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' Changing the business figure refreshes txtTotal with the same four-head sum.
    ''' </summary>
    Private Sub txtBusinessIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtBusinessIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' Changing the capital-gains figure refreshes txtTotal with the same four-head sum.
    ''' </summary>
    Private Sub txtCGIncome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCGIncome.TextChanged
        txtTotal.Text = Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' The Chapter VI-A deduction is the sum of its two parts, read through Val so a blank part
    ''' counts as 0.
    ''' </summary>
    Private Sub txtDeductVIAI_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDeductVIAI.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub
End Class
