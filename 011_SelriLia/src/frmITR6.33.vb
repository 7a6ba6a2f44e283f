' Keeps the totals and entry behaviour of several FarPoint Spread grids on this form in step with
' what the user types. Each grid Change handler rebuilds its totals from scratch by walking the
' sheet's non-empty rows and writing the sums into text boxes. The TextChanged handlers then fold
' four subtotal boxes into a grand total. Advance handlers add a row whenever the user moves
' forward off the end of a grid, so entry can go on without a row limit. Several country grids
' split a hyphen-joined combo value into columns 0 and 1, and record the last clicked grid in the
' shared activeSpread field.
Imports System.Data.OleDb
Imports System.Runtime.CompilerServices
Imports FarPoint.Win.Spread
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the total of column 1 on every edit, so corrected or deleted amounts never leave
    ''' stale values behind.
    ''' </summary>
    Private Sub sprSch10A_Change(sender As Object, e As ChangeEventArgs) Handles sprSch10A.Change
        Dim i As Integer

        ' Resetting first is what makes the recompute idempotent; without it each edit would add
        ' the whole column again on top of the previous total.
        txtTotalSch10A.Text = 0

        ' NonEmptyRowCount limits the walk to rows up to the last one holding data, which skips
        ' the blank rows that the Advance handlers append.
        For i = 0 To sprSch10A_Sheet1.NonEmptyRowCount - 1
            ' The running sum is kept as text and re-parsed with Val on each pass, so rows of 1500
            ' and 250 give "1500" and then "1750".
            txtTotalSch10A.Text = Val(txtTotalSch10A.Text) + Val(sprSch10A_Sheet1.Cells(i, 1).Value)
        Next
    End Sub


    ''' <summary>
    ''' Same full recompute as Schedule 10A, summing column 1 of the 10AA grid into its own total
    ''' box.
    ''' </summary>
    Private Sub sprSch10AA_Change(sender As Object, e As ChangeEventArgs) Handles sprSch10AA.Change
        Dim i As Integer

        txtTotalSch10AA.Text = 0

        For i = 0 To sprSch10AA_Sheet1.NonEmptyRowCount - 1
            txtTotalSch10AA.Text = Val(txtTotalSch10AA.Text) + Val(sprSch10AA_Sheet1.Cells(i, 1).Value)
        Next
    End Sub
#Region "Schedule VIA"
    ''' <summary>
    ''' Advance is raised when navigation runs past the edge of the grid; on a forward move one row
    ''' is appended so the user can keep entering donations, and a backward move adds nothing.
    ''' </summary>
    Private Sub spr80GA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Same forward-only row growth for the 80GB grid.
    ''' </summary>
    Private Sub spr80GB_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Same forward-only row growth for the 80GC grid.
    ''' </summary>
    Private Sub spr80GC_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Same forward-only row growth for the 80GD grid.
    ''' </summary>
    Private Sub spr80GD_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each of the four subtotal boxes rebuilds the grand total from all four, so the result does
    ''' not depend on which one changed last; "100", "", "250" and "50" give 400 because Val reads
    ''' the blank box as 0.
    ''' </summary>
    Private Sub txtTotal80GA_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GA.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub


    ''' <summary>
    ''' Same four-way sum as above, fired when the 80GB subtotal changes.
    ''' </summary>
    Private Sub txtTotal80GB_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GB.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub


    ''' <summary>
    ''' Same four-way sum, fired when the 80GC subtotal changes.
    ''' </summary>
    Private Sub txtTotal80GC_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GC.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub


    ''' <summary>
    ''' Same four-way sum, fired when the 80GD subtotal changes.
    ''' </summary>
    Private Sub txtTotal80GD_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80GD.TextChanged
        txtTotalDonations.Text = Val(txtTotal80GA.Text) + Val(txtTotal80GB.Text) + Val(txtTotal80GC.Text) + Val(txtTotal80GD.Text)
    End Sub


    ''' <summary>
    ''' Mirrors the donation total for the eligible amounts: any of the four eligible subtotals
    ''' changing re-adds all four into txtTotalElgDonation.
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
#End Region

    ''' <summary>
    ''' Appends a row on forward navigation so that tax payments can be entered without a fixed row
    ''' limit.
    ''' </summary>
    Private Sub sprAdvanceTax_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the overall paid total from column 4. When auto-calculation is on, it also splits
    ''' that same column into two totals, keyed by the payment type text in column 0.
    ''' </summary>
    Private Sub sprAdvanceTax_Change(sender As Object, e As ChangeEventArgs) Handles sprAdvanceTax.Change
        Dim i As Integer
        ' Clearing to an empty string works as a zero start because Val("") is 0 on the first
        ' addition.
        txtTotalAdvanceTax.Text = ""
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalAdvanceTax.Text = Val(txtTotalAdvanceTax.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
        Next
        ' Only with blnAutoCalculate set are the two breakdown boxes overwritten; otherwise they
        ' keep whatever the user typed in them.
        If blnAutoCalculate = True Then
            txtAdvTaxPaid.Text = CStr(0)
            txtSATaxPaid.Text = CStr(0)
            For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
                ' The match is exact text, so any row whose type is not "Advance Tax", including a
                ' blank one, is counted as self-assessment. For example, rows of Advance Tax 5000
                ' and another type 2000 give 5000, 2000 and an overall total of 7000.
                If sprAdvanceTax_Sheet1.Cells(i, 0).Text = "Advance Tax" Then
                    txtAdvTaxPaid.Text = Val(txtAdvTaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                Else
                    txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 4).Value)
                End If
            Next
        End If
    End Sub
    Private Sub sprITR2SchdTR_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds four totals from the tax relief grid on each edit: column 3 and column 4 are summed
    ''' over all rows, and column 4 is also split by the section text in column 5.
    ''' </summary>
    Sub sprITR2SchdTR_Change(sender As Object, e As ChangeEventArgs) Handles sprITR2SchdTR.Change
        Dim i As Integer
        txtTotTaxOnFSI.Text = CStr(0)
        txtTxReliefUS90A.Text = CStr(0)
        txtTotIncDTAAppl.Text = CStr(0)
        txtTotIncDTANotAppl.Text = CStr(0)
        For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1

            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            ' Rows marked "90" or "90A" add their column 4 amount to the DTAA-applicable total and
            ' "91" rows add it to the not-applicable total. Any other section adds to neither, so
            ' those two totals need not sum to the relief total.
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next

    End Sub

    ''' <summary>
    ''' When a combo closes on a value holding a hyphen, the value is split so the part before the
    ''' first hyphen stays in column 0 and the part after it goes to column 1.
    ''' </summary>
    Private Sub sprITR2SchdTR_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdTR.ComboCloseUp

        Dim strCountry As String = ""
        With Me.sprITR2SchdTR_Sheet1
            If .Cells(e.Row, 0).Text.Contains("-") Then
                strCountry = .Cells(e.Row, 0).Text
                ' Each piece is trimmed, so "X - Y" becomes "X" and "Y"; only the second piece is
                ' copied, so text after a second hyphen is dropped.
                .Cells(e.Row, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(e.Row, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies the combo split to the active row when a key goes down, covering values chosen from
    ''' the keyboard rather than by closing the list.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strCountry As String = ""
        With Me.sprITR2SchdTR_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Puts the pieces in the opposite order: the first piece goes to column 1 and the second to
    ''' column 0. Because KeyDown has already split the same cell and left no hyphen in column 0,
    ''' this branch only acts if column 0 holds a hyphen again by the time the key comes up.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim strCountry As String = ""
        With Me.sprITR2SchdTR_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Records this grid in the form field activeSpread, which each of these grids' MouseDown
    ''' handlers overwrites with itself.
    ''' </summary>
    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    ''' <summary>
    ''' Same hyphen split as the relief grid, applied to the foreign source income grid.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp

        Dim strCountry As String = ""
        With Me.sprITR2SchdFSI_Sheet1
            If .Cells(e.Row, 0).Text.Contains("-") Then
                strCountry = .Cells(e.Row, 0).Text
                .Cells(e.Row, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(e.Row, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Unlike the relief grid, the split here happens only while the cursor is in column 0, so
    ''' keystrokes in the amount columns leave the row alone.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        With Me.sprITR2SchdFSI_Sheet1

            If .ActiveColumnIndex = 0 Then
                Dim strCountry As String = ""

                If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                    strCountry = .Cells(.ActiveRowIndex, 0).Text
                    .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(0))
                    .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(1))
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Reversed-order split as in the relief grid's KeyUp, also limited to column 0.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        With Me.sprITR2SchdFSI_Sheet1

            If .ActiveColumnIndex = 0 Then
                Dim strCountry As String = ""

                If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                    strCountry = .Cells(.ActiveRowIndex, 0).Text
                    .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(0))
                    .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(1))
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Marks the foreign source income grid as the current activeSpread.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' Splits the combo value like the other country grids, then moves the cursor to column 2 so
    ''' entry continues after the two split columns.
    ''' </summary>
    Private Sub sprSchITR2FAB_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAB.ComboCloseUp
        Dim strCountry As String = ""
        With Me.sprITR2SchFAB_Sheet1
            If .Cells(e.Row, 0).Text.Contains("-") Then
                strCountry = .Cells(e.Row, 0).Text
                .Cells(e.Row, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(e.Row, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
            ' The move to column 2 happens whether or not a hyphen was found.
            .SetActiveCell(e.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Splits the active row's column 0 on key down, in any column, the same way as the combo
    ''' close-up.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim strCountry As String = ""
        With Me.sprITR2SchFAB_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reversed-order split on key up; after KeyDown has run it only acts if column 0 again holds a
    ''' hyphen.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim strCountry As String = ""
        With Me.sprITR2SchFAB_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Marks the FAB grid as the current activeSpread.
    ''' </summary>
    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    ''' <summary>
    ''' Same split-then-jump-to-column-2 behaviour for the FAC grid.
    ''' </summary>
    Private Sub sprSchITR2FAC_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAC.ComboCloseUp
        Dim strCountry As String = ""
        With Me.sprITR2SchFAC_Sheet1
            If .Cells(e.Row, 0).Text.Contains("-") Then
                strCountry = .Cells(e.Row, 0).Text
                .Cells(e.Row, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(e.Row, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
            .SetActiveCell(e.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Key-down split of the active row for the FAC grid.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim strCountry As String = ""
        With Me.sprITR2SchFAC_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reversed-order key-up split for the FAC grid.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim strCountry As String = ""
        With Me.sprITR2SchFAC_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Marks the FAC grid as the current activeSpread.
    ''' </summary>
    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    ''' <summary>
    ''' Same split-then-jump-to-column-2 behaviour for the FAD grid.
    ''' </summary>
    Private Sub sprSchITR2FAD_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAD.ComboCloseUp
        Dim strCountry As String = ""
        With Me.sprITR2SchFAD_Sheet1
            If .Cells(e.Row, 0).Text.Contains("-") Then
                strCountry = .Cells(e.Row, 0).Text
                .Cells(e.Row, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(e.Row, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
            .SetActiveCell(e.Row, 2)
        End With
    End Sub

    ''' <summary>
    ''' Key-down split of the active row for the FAD grid.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim strCountry As String = ""
        With Me.sprITR2SchFAD_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With


    End Sub

    ''' <summary>
    ''' Reversed-order key-up split for the FAD grid.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim strCountry As String = ""
        With Me.sprITR2SchFAD_Sheet1
            If .Cells(.ActiveRowIndex, 0).Text.Contains("-") Then
                strCountry = .Cells(.ActiveRowIndex, 0).Text
                .Cells(.ActiveRowIndex, 1).Text = Trim(Split(strCountry, "-")(0))
                .Cells(.ActiveRowIndex, 0).Text = Trim(Split(strCountry, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Marks the FAD grid as the current activeSpread.
    ''' </summary>
    Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    ''' <summary>
    ''' The FAE grid only records itself as activeSpread and does no country split.
    ''' </summary>
    Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    ''' <summary>
    ''' Same split-then-jump-to-column-2 behaviour for the FAF grid, on combo close-up only.
    ''' </summary>
    Private Sub sprSchITR2FAF_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAF.ComboCloseUp
        Dim strCountry As String = ""
        With Me.sprITR2SchFAF_Sheet1
            If .Cells(e.Row, 0).Text.Contains("-") Then
                strCountry = .Cells(e.Row, 0).Text
                .Cells(e.Row, 0).Text = Trim(Split(strCountry, "-")(0))
                .Cells(e.Row, 1).Text = Trim(Split(strCountry, "-")(1))
            End If
            .SetActiveCell(e.Row, 2)
        End With
    End Sub

End Class
