' Event handlers for the form's schedule grids. They record which grid the user last touched, add
' a row when entry moves forward past a grid's end, split a "code - description" value in a grid
' cell into two cells, and recompute the tax totals. Totals work in a chain: any change in the TR
' grid rewrites four total boxes, and the TextChanged handlers of two of those boxes then refresh
' the two relief boxes. Each split is tried on ComboCloseUp and again on KeyDown and KeyUp of the
' active row. Split parts never contain a dash, so a later handler in that sequence acts only if
' column 0 has a dash again. activeSpread is form-level state that the mouse handlers below
' overwrite.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.office.interop
Imports DITUtility.Utility
Imports ElvaTec
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "Event Procedure"
    ''' <summary>
    ''' The FSI grid updates activeSpread on MouseMove, so merely hovering over it makes it the
    ''' active grid, before any click.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub
    ''' <summary>
    ''' AdvanceNext is True only when the grid advances forward, so a new blank row appears for
    ''' further entry; moving backward adds nothing.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then sprITR2SchdTR_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Recomputes every total from scratch on each cell change instead of adjusting by the edited
    ''' amount, so clearing or editing any row always gives consistent sums.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        ' Zeroing first is needed because the loop adds to the box's current text; without it,
        ' each change would add the whole grid again on top of the old totals.
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        ' NonEmptyRowCount bounds the loop at the last row holding data, so blank rows added by
        ' the Advance handler are not scanned. Val returns 0 for empty or non-numeric text, which
        ' gives each running sum a numeric start.
        For intRow As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            ' Column 3 gives the total tax and column 4 gives the relief. Example: rows (3=100,
            ' 4=40, 5="90") and (3=50, 4=20, 5="91") give tax 150 and relief 60.
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(intRow, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(intRow, 4).Value
            ' Only column 5 codes "90", "90A" and "91" are sorted into the two relief totals; a
            ' row with any other code, or with a blank code, counts only toward the first two
            ' boxes.
            If sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = "90A" Then
                ' In the example, only the first row qualifies, so this box ends at 40. Each
                ' assignment raises TextChanged, so the matching relief box is refreshed at every
                ' step and the last write wins.
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(intRow, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = "91" Then
                ' In the example, only the second row qualifies, so this box ends at 20.
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(intRow, 4).Value)
            End If
        Next intRow
    End Sub

    ''' <summary>
    ''' After a combo pick, splits column 0 at its dashes: the first part, trimmed, stays in column
    ''' 0 and the second part goes to column 1. Example: "IN - India" becomes "IN" in column 0 and
    ''' "India" in column 1. A third part is dropped.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strSplitValue As String = ""
        ' A string containing a dash always splits into at least two parts, so index 1 below
        ' always exists. Text with no dash is left as it is.
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Performs the same split as ComboCloseUp, but on the active row, because this event carries
    ''' no row index.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strSplitValue As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Places the split parts the other way round from KeyDown: the first part goes to column 1 and
    ''' the second to column 0. KeyDown has already removed the dash on the same key press, so this
    ''' branch acts only if column 0 contains a dash again at key-up.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim strSplitValue As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            ' Example: "IN - India" gives column 1 "IN" and column 0 "India". Column 0 is read
            ' before it is overwritten because strSplitValue holds the original text.
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The TR grid becomes the active grid on MouseDown, unlike the FSI grid, which uses MouseMove.
    ''' </summary>
    Private Sub sprITR2SchdTR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    ''' <summary>
    ''' Mirrors the DTA-applicable total into the section 90 relief box and floors it at zero.
    ''' Example: -500 shows 0 and 1200 shows 1200. IIf evaluates both branches, which is harmless
    ''' here because both are plain values.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub

    ''' <summary>
    ''' Applies the same zero floor to the not-applicable total and mirrors it into the section 91
    ''' relief box.
    ''' </summary>
    Private Sub txtTotIncDTANotAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub
    ''' <summary>
    ''' Adds a row when the FAA grid advances forward, as for the TR grid.
    ''' </summary>
    Private Sub sprSchITR2FAA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then sprSchITR2FAA_Sheet1.RowCount = sprSchITR2FAA_Sheet1.RowCount + 1
    End Sub

    ''' <summary>
    ''' Performs the same column 0/1 split as the TR grid, then moves the cursor to column 2 so
    ''' entry continues after the two filled cells.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim strSplitValue As String = ""
        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strSplitValue = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text
            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
        ' Runs even when no split happened, so closing the combo always moves the active cell to
        ' column 2 of that row.
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' In FAA, KeyDown also puts the first part in column 1 and the second part in column 0, which
    ''' is the reverse of the ComboCloseUp order.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim strSplitValue As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Uses the same reversed order as KeyDown. Each split removes the dash, so this acts only when
    ''' column 0 holds a dash again at key-up.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim strSplitValue As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Sets the FAA grid as the active grid on MouseDown.
    ''' </summary>
    Private Sub sprSchITR2FAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    ''' <summary>
    ''' Adds a row when the FAB grid advances forward. The Handles clause, not the method name,
    ''' decides which grid each handler serves.
    ''' </summary>
    Private Sub sprITR2SchFAB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then sprITR2SchFAB_Sheet1.RowCount = sprITR2SchFAB_Sheet1.RowCount + 1
    End Sub

    ''' <summary>
    ''' Although its name says FAA-style, this handler serves the FAB grid. It performs the same
    ''' split and then moves the cursor to column 2.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
        ' Moves the cursor after the split, so the user lands in column 2 whether or not the text
        ' contained a dash.
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Performs the same split as ComboCloseUp, but on the active row, keeping the first part in
    ''' column 0.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim strSplitValue As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Uses the reversed order: the first part goes to column 1 and the second to column 0. It acts
    ''' only when a dash is present again after KeyDown's split.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Sets the FAB grid as the active grid on MouseDown.
    ''' </summary>
    Private Sub sprITR2SchFAB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub


    ''' <summary>
    ''' Adds a row when the FAC grid advances forward.
    ''' </summary>
    Private Sub sprITR2SchFAC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then sprITR2SchFAC_Sheet1.RowCount = sprITR2SchFAC_Sheet1.RowCount + 1
    End Sub

    ''' <summary>
    ''' Serves the FAC grid. It splits the combo value into columns 0 and 1 and then moves the
    ''' cursor to column 2.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Performs the same split in the same order on the active row.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim strSplitValue As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Uses the reversed order: the first part goes to column 1 and the second to column 0.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Sets the FAC grid as the active grid on MouseDown.
    ''' </summary>
    Private Sub sprITR2SchFAC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    ''' <summary>
    ''' Adds a row when the FAD grid advances forward.
    ''' </summary>
    Private Sub sprITR2SchFAD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then sprITR2SchFAD_Sheet1.RowCount = sprITR2SchFAD_Sheet1.RowCount + 1
    End Sub

    ''' <summary>
    ''' Serves the FAD grid. It performs the same split and moves the cursor to column 2 after the
    ''' combo closes.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Performs the same split in the same order on the active row.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim strSplitValue As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Uses the reversed order: the first part goes to column 1 and the second to column 0.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Sets the FAD grid as the active grid on MouseDown.
    ''' </summary>
    Private Sub sprITR2SchFAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    ''' <summary>
    ''' Adds a row when the FAE grid advances forward.
    ''' </summary>
    Private Sub sprITR2SchFAE_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1
    End Sub

    ''' <summary>
    ''' In FAE the combo value sits in column 10. The first part stays there, the second goes to
    ''' column 11, and the cursor moves to column 12. FAE has no key handlers, so the split happens
    ''' only when the combo closes.
    ''' </summary>
    Private Sub sprSchITR2FAE_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
            sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(strSplitValue, "-")(1))
        End If
        sprITR2SchFAE_Sheet1.SetActiveCell(e.Row, 12)
    End Sub
    ''' <summary>
    ''' Adds a row when the FAF grid advances forward.
    ''' </summary>
    Private Sub sprITR2SchFAF_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then sprITR2SchFAF_Sheet1.RowCount = sprITR2SchFAF_Sheet1.RowCount + 1
    End Sub

    ''' <summary>
    ''' Serves the FAF grid. It performs the column 0/1 split and then moves the cursor to column 2.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Performs the same split in the same order on the active row.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim strSplitValue As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Uses the reversed order: the first part goes to column 1 and the second to column 0.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' Adds a row when the FAG grid advances forward.
    ''' </summary>
    Private Sub sprITR2SchFAG_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext = True Then sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1
    End Sub

    ''' <summary>
    ''' Performs the column 0/1 split but leaves the active cell where it is, unlike the other
    ''' ComboCloseUp handlers.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Performs the same split in the same order on the active row.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim strSplitValue As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Uses the reversed order: the first part goes to column 1 and the second to column 0. It acts
    ''' only when column 0 has a dash again at key-up.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim strSplitValue As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strSplitValue = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strSplitValue, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strSplitValue, "-")(1))
        End If
    End Sub
#End Region
End Class
