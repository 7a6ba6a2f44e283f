' Keeps the summary text boxes in step with the FarPoint grids. Each Change handler clears a total
' box and re-sums a column over the sheet's non-empty rows, using the text box itself as the
' running accumulator through Val. Totals that feed grand totals are chained through TextChanged,
' so changing any one of the four 80G subtotal boxes, or any one of the four eligible-amount
' boxes, recomputes the matching grand total. Advance handlers add a row when the user moves
' forward past the end of a grid. The foreign-schedule grids split a "code - name" entry in column
' 0 across columns 0 and 1 on combo close and on key events, and their MouseDown handlers record
' the clicked grid in the shared activeSpread field.
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form
    'Chapter VI-A Deductions

    '10A - LTA
    Private Sub sprSch10A_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10A.Change
        ' The text box is the accumulator: it starts at "0", and each pass reads it back through
        ' Val and adds column 1 of the row. Amounts 1000 and 500 therefore give "0", then "1000",
        ' then "1500". With no non-empty rows the loop does not run and the box shows "0".
        txtTotalSch10A.Text = 0
        For i = 0 To (sprSch10A_Sheet1.NonEmptyRowCount - 1)
            txtTotalSch10A.Text = Val(txtTotalSch10A.Text) + Val(sprSch10A_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    '10AA - SEZ
    Private Sub sprSch10AA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSch10AA.Change
        ' This uses the same running-sum scheme as the 10A grid, over column 1 of this sheet. Val
        ' reads only the leading numeric part of each value, so text that does not start with a
        ' number counts as 0 instead of raising an error.
        txtTotalSch10AA.Text = 0
        For i = 0 To (sprSch10AA_Sheet1.NonEmptyRowCount - 1)
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    '80G- Donations
    Private Sub spr80GA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        ' The donations grid grows by one row only when the advance is forward, so there is always
        ' a fresh row to type into past the last one. Moving backward adds nothing.
        If e.AdvanceNext Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The B, C and D donation grids repeat the same forward-advance rule, each on its own sheet.
    ''' </summary>
    Private Sub spr80GB_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub spr80GD_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub txtTotal80GA_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GA.TextChanged
        ' All four subtotal handlers compute the same sum. Whichever box changes, the grand total
        ' is rebuilt from all four current values rather than adjusted by a difference, and a
        ' blank box counts as 0 through Val.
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

    Private Sub txtElgAmtTotal80GA_TextChanged(sender As Object, e As EventArgs) Handles txtElgAmtTotal80GA.TextChanged
        ' Eligible amounts are summed the same way into their own grand total, kept apart from the
        ' donated total. For example, 500, 0, blank and 250 give 750.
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

#Region "Taxes paid and Refund"

    ''' <summary>
    ''' Adds a row on a forward advance so another tax payment can be entered below the last one.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAdvanceTax_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change

        ' The box is cleared to an empty string rather than "0". Val of an empty string is 0, so
        ' the first addition still works, but when no row is non-empty the box stays blank.
        txtTotalAdvanceTax.Text = ""

        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' Column 4 is summed for every row, whatever payment type is in column 0.
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next

        'Autocalulate SaTax and Advance Tax if Not Copied and edited manually
        If blnAutoCalculate Then

            ' Both split totals restart at zero because every Change event rebuilds them from all
            ' rows; without the reset, amounts would be counted again on each edit.
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0

            For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                ' This is an exact text match: only rows whose column 0 reads "Advance Tax" go to
                ' txtAdvTaxPaid. Every other row, including a blank or differently spelled type,
                ' goes to txtSATaxPaid. For example, rows of 3000 "Advance Tax" and 700 of another
                ' type give 3000 and 700, and an overall total of 3700.
                If sprAdvanceTax_Sheet1.Cells(i, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                End If
            Next

        End If
    End Sub

#End Region

#Region "Schedule FSI"

    ''' <summary>
    ''' A forward advance adds a row to this grid, as with the other grids.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Being Public, this handler can also be called directly to refresh the four totals. All four
    ''' are reset to 0 first and then rebuilt from every non-empty row.
    ''' </summary>
    Public Sub sprITR2SchdTR_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0

        For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            ' Column 3 feeds txtTotTaxOnFSI and column 4 feeds txtTxReliefUS90A, for every row
            ' whatever its column 5 value.
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            ' Column 5 is matched as exact text. "90" and "90A" add column 4 to txtTotIncDTAAppl,
            ' "91" adds it to txtTotIncDTANotAppl, and any other value, blank included, adds to
            ' neither. For example, rows of 100 with "90", 40 with "91" and 25 with blank give 100
            ' and 40, while the relief total is 165.
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next

    End Sub
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim strText As String = ""
        ' When a combo closes on a column 0 entry containing a dash, the entry is split at its
        ' dashes. The trimmed first piece stays in column 0 and the second goes to column 1, so
        ' "AB - Name" becomes "AB" and "Name". Pieces after a second dash are dropped: "A-B-C"
        ' gives "A" and "B". Text without a dash is left untouched.
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strText = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strText As String = ""
        ' This runs on every key press in any column but acts only while the active row's column 0
        ' still holds a dash, so an entry that has already been split is left alone.
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim strText As String = ""
        ' Unlike KeyDown, this writes the piece before the first dash to column 1 and the piece
        ' after it to column 0. It acts only if column 0 still contains a dash after the key has
        ' been handled.
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        ' Records this grid in the shared activeSpread field when the user clicks it.
        activeSpread = sprITR2SchdTR
    End Sub

#End Region

#Region "Schedule - FSI"

    ''' <summary>
    ''' This applies the same dash split to columns 0 and 1 of this grid when a combo closes.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strText As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strText = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        ' Here the split runs only while column 0 is the active column, so key presses in other
        ' columns never rewrite the row's first two cells.
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strText As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strText = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(1))
            End If
        End If
    End Sub

    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        ' KeyUp places the first piece in column 1 and the second in column 0, the reverse of
        ' KeyDown, and again only from column 0.
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim strText As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                strText = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(1))
            End If
        End If
    End Sub

    Private Sub sprITR2SchdFSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        ' Marks this grid as the activeSpread on click.
        activeSpread = sprITR2SchdFSI
    End Sub

#End Region


#Region "Schedule - FAB"


    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strText As String = ""
        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strText = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strText, "-")(1))
        End If
        ' The active cell moves to column 2 of the same row whether or not anything was split, so
        ' entry continues past the two code columns.
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub
    ''' <summary>
    ''' Unlike the FSI grid, the key handlers of this grid act from any active column.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim strText As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This uses the same reversed placement as the other KeyUp handlers: the text before the dash
    ''' goes to column 1.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim strText As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        ' Marks this grid as the activeSpread on click.
        activeSpread = sprITR2SchFAB
    End Sub

#End Region

#Region "Schedule - FAC"

    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strText As String = ""
        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strText = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strText, "-")(1))
        End If
        ' As in the FAB grid, focus always moves on to column 2 after a combo closes.
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim strText As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The text before the dash lands in column 1 and the text after it in column 0.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim strText As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Marks this grid as the activeSpread on click.
    ''' </summary>
    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub
#End Region

#Region "Schedule - FAD"

    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strText As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strText = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strText, "-")(1))
        End If
        ' Focus moves to column 2 of the edited row, whether or not a dash was found.
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim strText As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' This uses the same reversed placement as the other KeyUp handlers, acting only while column
    ''' 0 still holds a dash.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim strText As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            strText = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strText, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Marks this grid as the activeSpread on click.
    ''' </summary>
    Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

#End Region


#Region "Schedule - FAE"

    ''' <summary>
    ''' This grid has only a MouseDown hook here, which records it in activeSpread.
    ''' </summary>
    Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

#End Region

#Region "Schedule - FAF"

    ''' <summary>
    ''' This applies the same split and then moves focus to column 2. The grid has no key handlers
    ''' here, so an entry containing a dash is split only when a combo closes.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strText As String = ""
        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            strText = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strText, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strText, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

#End Region

End Class
