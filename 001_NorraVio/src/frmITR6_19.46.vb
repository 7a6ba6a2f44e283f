' Keeps the form's summary text boxes and spreadsheet grids consistent as the user edits them.
' Change handlers rebuild their totals from scratch on every edit by summing fixed columns over
' all non-empty rows, so edits, deletions and pastes show up without tracking differences. Combo
' close-up and key handlers split a "code - description" entry in column 0 at its first hyphen
' into columns 0 and 1. Once a row is split, column 0 holds no hyphen, so later events on that row
' leave it unchanged. MouseDown handlers store the clicked grid in the shared activeSpread field,
' and the blnAutoCalculate flag decides whether advance-tax payments are also split by type.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ElvaTec
Imports Syncfusion.DocIO.DLS

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the grand total of column 4 on every change. When auto-calculation is on, it then
    ''' splits the same amounts into two subtotals by the payment type in column 0.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(sender As Object, e As ChangeEventArgs) Handles sprAdvanceTax.Change
        ' Clearing first makes Val read an empty string as 0, so the loop starts from zero rather
        ' than adding to the previous total.
        txtTotalAdvanceTax.Text = ""

        ' NonEmptyRowCount runs up to the last row holding data, so blank rows in between are also
        ' visited, and Val turns their empty or non-numeric amounts into 0. For example, amounts
        ' 1000 and 2500 in rows 0 and 1 give a total of 3500.
        For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next

        ' The type split runs only with blnAutoCalculate set; otherwise the two paid fields keep
        ' whatever was entered by hand.
        If blnAutoCalculate = True Then
            txtAdvTaxPaid.Text = 0
            txtSATaxPaid.Text = 0
            ' Only an exact "Advance Tax" in column 0 counts as advance tax. Every other row,
            ' including one with a blank type, goes to txtSATaxPaid, so the two subtotals together
            ' cover every row counted in the grand total above.
            For i As Integer = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                If sprAdvanceTax_Sheet1.Cells(i, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' The Advance event fires when the user moves past the edge of the sheet. Only moving forward
    ''' appends a blank row, so entry can continue from the last row without a separate add-row
    ''' step; moving backward changes nothing.
    ''' </summary>
    Private Sub sprITR2SchdTR_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds four totals from this grid on each change: the column 3 sum, the column 4 sum, and
    ''' column 4 again split by the code in column 5.
    ''' </summary>
    Sub sprITR2SchdTR_Change(sender As Object, e As ChangeEventArgs) Handles sprITR2SchdTR.Change
        ' Reset to 0 so each change yields totals for the grid as it stands now, not a running
        ' accumulation across edits.
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        For i As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value

            ' Codes "90" and "90A" go to one total and "91" goes to the other. A row with any
            ' other code, or none, still counts in the two column sums above but in neither of
            ' these. For example, a row with 500 in column 4 and "90A" in column 5 adds 500 to
            ' both txtTxReliefUS90A and txtTotIncDTAAppl.
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If

        Next

    End Sub

    ''' <summary>
    ''' When the picked combo text contains a hyphen, this keeps the part before it in column 0 and
    ''' moves the part after it to column 1. The Contains check ensures Split yields at least two
    ''' pieces, so index 1 exists.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp
        Dim bstrData As String = ""
        If sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text

            ' Only the first two pieces are used: "A - B - C" becomes "A" in column 0 and "B" in
            ' column 1, and "C" is dropped. Trim removes the spaces around the hyphen.
            sprITR2SchdTR_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))

        End If
    End Sub

    ''' <summary>
    ''' Applies the same split when a key is pressed on the active row, which catches entries typed
    ''' into column 0 rather than picked from the list. It checks column 0 whatever column is
    ''' active.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim bstrData As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))

        End If

    End Sub

    ''' <summary>
    ''' Writes the text before the hyphen into column 1 and the text after it into column 0, the
    ''' reverse of the KeyDown order. When KeyDown has already split the row, column 0 no longer
    ''' holds a hyphen and this does nothing.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim bstrData As String = ""

        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then

            bstrData = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))

        End If
    End Sub

    ''' <summary>
    ''' Records this grid in the shared activeSpread field, so code that reads it acts on the grid
    ''' the user last clicked.
    ''' </summary>
    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    ''' <summary>
    ''' Same split as the TR grid's close-up, and focus likewise stays where it is afterwards.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim bstrData As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))

        End If
    End Sub

    ''' <summary>
    ''' Each MouseDown handler only swaps which grid activeSpread points to; the last grid clicked
    ''' wins.
    ''' </summary>
    Private Sub sprFrnCompImmediatePrntCompDtls_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFrnCompImmediatePrntCompDtls.MouseDown
        activeSpread = sprFrnCompImmediatePrntCompDtls
    End Sub

    Private Sub sprFrnCompUltimatePrntCompDtls_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFrnCompUltimatePrntCompDtls.MouseDown
        activeSpread = sprFrnCompUltimatePrntCompDtls
    End Sub

    ''' <summary>
    ''' Unlike the TR grid, the FSI key handlers act only while column 0 is the active column, so
    ''' keystrokes in other columns never rewrite columns 0 and 1.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim bstrData As String = ""

            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                bstrData = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))

            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same reversed placement as the TR KeyUp handler, limited to column 0 being active.
    ''' After a KeyDown split, it finds no hyphen and leaves the row as it is.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim bstrData As String = ""

            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                bstrData = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))
            End If
        End If
    End Sub

    Private Sub sprITR2SchdFSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' Splits the picked entry like the other close-up handlers, then moves on to the first free
    ''' column of the row.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim bstrData As String = ""

        If sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAB_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))
        End If

        ' Runs whether or not a split happened, moving focus to column 2 of the same row so the
        ' user lands past the code and description columns.
        sprITR2SchFAB_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' The KeyDown and KeyUp handlers repeat the TR pattern for this grid. KeyDown puts the part
    ''' before the hyphen in column 0 and KeyUp does the reverse, and neither depends on the active
    ''' column.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim bstrData As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))

        End If
    End Sub

    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim bstrData As String = ""

        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then

            bstrData = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))

        End If
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    ''' <summary>
    ''' Mirrors the FAB close-up: split column 0 at the first hyphen, then always move focus to
    ''' column 2.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim bstrData As String = ""

        If sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAC_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
        sprITR2SchFAC_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Same split on key press as the FAB grid, checking column 0 of the active row whatever column
    ''' is active.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim bstrData As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Reversed placement as in the other KeyUp handlers; it has no effect once KeyDown has removed
    ''' the hyphen from column 0.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim bstrData As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    ''' <summary>
    ''' Same close-up split and move to column 2 as the FAB and FAC grids.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim bstrData As String = ""
        If sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAD_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
        sprITR2SchFAD_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' Key-press split for this grid, following the same column 0 to column 1 pattern.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim bstrData As String = ""

        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))

        End If
    End Sub

    ''' <summary>
    ''' The reverse of the KeyDown order, reached only while column 0 still holds a hyphen.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim bstrData As String = ""

        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then

            bstrData = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))

        End If
    End Sub

    ''' <summary>
    ''' Same close-up split, followed by the move to column 2.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim bstrData As String = ""

        If sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAF_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
        sprITR2SchFAF_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim bstrData As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The reverse of the KeyDown order, acting only if column 0 still contains a hyphen when the
    ''' key is released.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim bstrData As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' There is no SetActiveCell here, so after a pick focus stays on column 0 of the row, unlike
    ''' the FAB, FAC, FAD, FAF and FAA grids.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim bstrData As String = ""

        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text

            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))
        End If

    End Sub

    ''' <summary>
    ''' Key-press split for this grid; it checks column 0 whatever column is active.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim bstrData As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The reverse of the KeyDown order, acting only while column 0 still contains a hyphen.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim bstrData As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Close-up split for this grid, which then always moves focus to column 2 of the same row, as
    ''' the FAB grid does.
    ''' </summary>
    Private Sub sprSchITR2FAA_ComboCloseUp1(sender As Object, e As EditorNotifyEventArgs) Handles sprSchITR2FAA.ComboCloseUp
        Dim bstrData As String = ""

        If sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then

            bstrData = sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text

            sprSchITR2FAA_Sheet1.Cells(e.Row, 0).Text = Trim(Split(bstrData, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(e.Row, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
        sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2)
    End Sub

    ''' <summary>
    ''' The same key-press split, writing the text before the hyphen to column 0 and the text after
    ''' it to column 1.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim bstrData As String = ""

        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Reversed placement like the other KeyUp handlers; a row already split by KeyDown or the
    ''' close-up is left unchanged.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim bstrData As String = ""

        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            bstrData = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(bstrData, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(bstrData, "-")(1))
        End If

    End Sub

End Class
