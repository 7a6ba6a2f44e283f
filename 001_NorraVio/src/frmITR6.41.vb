' Event handlers for the frmITR6 form, which keep its FarPoint Spread grids and total text boxes
' consistent while the user types. Grids get a new blank row when the user tabs forward past the
' end. Running totals are rebuilt from scratch from the grid cells or sibling text boxes on every
' change. Combo choices shaped as "code - description" are split across the first two cells of the
' row. Each grid's MouseDown records that grid in the shared activeSpread field. With Option
' Strict Off, the numeric sums can be assigned straight to Text properties and cell Values can be
' fed to Val through implicit conversion.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Xml.Serialization
Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ITD_ERI
Imports ITDOTH
Imports ITDDIT
Imports BVRDDIT
Imports BCDUPD
Imports BCDUPD_S
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Word
Imports mshtml
Imports SHDocVw


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grows the grid by one row when the user advances forward past its last cell, so entry can
    ''' continue without a separate add-row button; a backward advance (AdvanceNext False) leaves
    ''' the row count alone.
    ''' </summary>
    Private Sub spr80GD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each of the four section totals has its own handler that recomputes the same grand total, so
    ''' editing any one of them refreshes txtTotalDonations.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GA.TextChanged
        ' Val reads the leading number and yields 0 for blank or non-numeric text, so an empty box
        ' adds nothing; e.g. "1000", "500", "" and "250" give 1750.
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GB_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GB.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GC_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GC.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    Private Sub txtTotal80GD_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' These four handlers mirror the donation totals above but sum the eligible amounts into
    ''' txtTotalElgDonation, again recomputing from all four boxes rather than adding a delta, so
    ''' repeated edits cannot drift.
    ''' </summary>
    Private Sub txtElgAmtTotal80GA_TextChanged(sender As Object, e As EventArgs) Handles txtElgAmtTotal80GA.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GB_TextChanged(sender As Object, e As EventArgs) Handles txtElgAmtTotal80GB.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GC_TextChanged(sender As Object, e As EventArgs) Handles txtElgAmtTotal80GC.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    Private Sub txtElgAmtTotal80GD_TextChanged(sender As Object, e As EventArgs) Handles txtElgAmtTotal80GD.TextChanged
        txtTotalElgDonation.Text = Val(txtElgAmtTotal80GA.Text) + Val(txtElgAmtTotal80GB.Text) + Val(txtElgAmtTotal80GC.Text) + Val(txtElgAmtTotal80GD.Text)
    End Sub

    ''' <summary>
    ''' Same forward-advance row growth as the donation grid, applied to the tax payment grid.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the payment totals after any cell edit; the amount is read from the fifth column
    ''' (index 4) of every row up to NonEmptyRowCount.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        ' Starting from an empty string works because Val("") is 0; the loop then accumulates into
        ' the text box itself, converting back and forth each pass.
        txtTotalAdvanceTax.Text = ""
        For ii As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' Example: amounts 5000 and 2500 in column 4 give a total of 7500; a row whose amount
            ' cell is blank contributes 0 through Val.
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(ii, 4).Value)
        Next

        ' The split into advance tax and the other bucket happens only while blnAutoCalculate is
        ' True; otherwise those two boxes keep whatever was typed into them.
        If blnAutoCalculate = True Then
            ' Both split totals are zeroed before the loop so the rebuild does not add onto
            ' earlier results.
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0
            For ii As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                ' The match on column 0 is an exact, case-sensitive text comparison; any row whose
                ' first cell is not exactly "Advance Tax", including a blank one, is counted into
                ' txtSATaxPaid.
                If sprAdvanceTax_Sheet1.Cells(ii, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(ii, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(ii, 4).Value)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Forward-advance row growth for the tax relief grid.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes four totals from the tax relief grid on every cell change: column 3 and column 4
    ''' are each summed in full, and column 4 is also split by the code in column 5.
    ''' </summary>
    Sub sprITR2SchdTR_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        ' All four totals are reset first because the loop accumulates into the text boxes
        ' themselves.
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0


        For intLoop As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            ' Unlike the bucket sums below, the cell Value is added without Val, relying on
            ' late-bound conversion under Option Strict Off.
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(intLoop, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(intLoop, 4).Value
            ' Example: rows (col 4 = 100, col 5 "90") and (col 4 = 40, col 5 "91") give 140 in
            ' txtTxReliefUS90A, 100 in txtTotIncDTAAppl and 40 in txtTotIncDTANotAppl.
            If sprITR2SchdTR_Sheet1.Cells(intLoop, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(intLoop, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(intLoop, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(intLoop, 5).Text = "91" Then
                ' A row whose column 5 text is anything other than "90", "90A" or "91" still
                ' counts toward the column 4 total but falls into neither bucket.
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(intLoop, 4).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' When a combo in column 0 closes on an item written as "code - description", the code is kept
    ''' in column 0 and the description is moved to column 1.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strCombo As String = ""
        ' The dash check keeps a plain value, or one already split, from being touched, and it
        ' guarantees Split returns at least two parts, so index 1 exists.
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCombo = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            ' Only the first two dash-separated parts are used, so "A - B - C" leaves "A" in
            ' column 0 and "B" in column 1, and "C" is dropped; Trim removes the spaces around the
            ' dash.
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Repeats the close-up split for the active row when the value was chosen by keyboard, since
    ''' ComboCloseUp is not relied on for that path; it checks column 0 regardless of which column
    ''' is active.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strCombo As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdTR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim strCombo As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Records the grid the user last pressed the mouse on in the form-level activeSpread field;
    ''' the other MouseDown handlers below do the same for their own grids.
    ''' </summary>
    Private Sub sprITR2SchdTR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    Private Sub sprIASDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprIASDetails.MouseDown
        activeSpread = sprIASDetails
    End Sub

    ''' <summary>
    ''' Same code/description split for the foreign source income grid.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strCombo As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCombo = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Unlike the tax relief grid, the keyboard split here runs only while the active cell is in
    ''' column 0, so key presses in other columns never rewrite the first two cells.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strCombo As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strCombo = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(1))
            End If
        End If
    End Sub

    Private Sub sprITR2SchdFSI_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strCombo As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strCombo = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(1))
            End If
        End If
    End Sub

    Private Sub sprITR2SchdFSI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' The handler name differs from the grid it handles (sprITR2SchFAB); the Handles clause is
    ''' what binds it.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strCombo As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
        ' After the split, the cursor moves to column 2 of the same row so the user continues past
        ' the two cells just filled; this runs even when no dash was found.
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Keyboard counterpart of the close-up split for this grid, applied to the active row without
    ''' a column check.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim strCombo As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAB_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim strCombo As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    ''' <summary>
    ''' Same split-then-move-to-column-2 behaviour as the grid above, for sprITR2SchFAC.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strCombo As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim strCombo As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim strCombo As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    ''' <summary>
    ''' Same split-then-move-to-column-2 behaviour, for sprITR2SchFAD.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strCombo As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim strCombo As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAD_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim strCombo As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub


    ''' <summary>
    ''' For sprITR2SchFAE only the active-grid tracking is wired here; no combo split is handled for
    ''' it.
    ''' </summary>
    Private Sub sprITR2SchFAE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    ''' <summary>
    ''' Same split-then-move-to-column-2 behaviour, for sprITR2SchFAF.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strCombo As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim strCombo As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAF_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim strCombo As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    ''' <summary>
    ''' Splits the combo choice into columns 0 and 1 like the others, but leaves the active cell
    ''' where it is instead of moving to column 2.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim strCombo As String = ""
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strCombo = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strCombo, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strCombo, "-")(1))
        End If
    End Sub

End Class
