' Handles the depreciation and brought-forward-loss parts of the deduction form, plus hover
' effects for the navigation buttons. Edits to the loss grid start SetOffBfLosses for the edited
' row when automatic set-off is on. btnFillFromDep_Click copies loss row 6 into the depreciation
' grid and spreads the set-off over it. It clears row 6, loads previous-year carried-forward
' figures when every amount is zero, and then recomputes balances through sprDepreciation_Change.
' txtCurDepSetoff_TextChanged caps the current set-off and passes it to DepreciationLossSetoff,
' which allocates it to depreciation rows and then to the previous-loss grid. Shared form fields
' such as activeSpread, blnFormLoad, blnNoteChange, strAY and strPrevAY link these handlers.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    '-----------Depreciation------------
    Private Sub sprDepreciation_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDepreciation.Advance
        ' Moving forward past the last cell adds a row so entry can continue; moving backwards
        ' leaves the row count alone.
        If e.AdvanceNext Then
            sprDepreciation_Sheet1.RowCount = sprDepreciation_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub picNext_Click(sender As Object, e As EventArgs) Handles picNext.Click
        ' Toggles the control group box; hiding it also clears blnCrtl, while showing it resets
        ' the size to 930 by 42 each time.
        If grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCrtl = False
        Else
            grbCrtl.Visible = True
            grbCrtl.Size = New System.Drawing.Point(930, 42)
        End If
    End Sub

    ''' <summary>
    ''' Each navigation button forwards its hover and leave events to the shared MouseHoverEvent and
    ''' MouseLeaveEvent, so a new button needs the same pair of handlers to match the others.
    ''' </summary>
    Private Sub btnBfLosses_MouseHover(sender As Object, e As System.EventArgs) Handles btnBfLosses.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBfLosses_MouseLeave(sender As Object, e As System.EventArgs) Handles btnBfLosses.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseHover(sender As Object, e As System.EventArgs) Handles btnBusiness.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnBusiness_MouseLeave(sender As Object, e As System.EventArgs) Handles btnBusiness.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCG_MouseHover(sender As Object, e As System.EventArgs) Handles btnCG.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCG_MouseLeave(sender As Object, e As System.EventArgs) Handles btnCG.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseHover(sender As Object, e As System.EventArgs) Handles btnDeduction.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeduction_MouseLeave(sender As Object, e As System.EventArgs) Handles btnDeduction.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


    Private Sub btnHP_MouseHover(sender As Object, e As System.EventArgs) Handles btnHP.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnHP_MouseLeave(sender As Object, e As System.EventArgs) Handles btnHP.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnOS_MouseHover(sender As Object, e As System.EventArgs) Handles btnOS.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnOS_MouseLeave(sender As Object, e As System.EventArgs) Handles btnOS.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSalary_MouseHover(sender As Object, e As System.EventArgs) Handles btnSalary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSalary_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSalary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSetoff_MouseHover(sender As Object, e As System.EventArgs) Handles btnSetoff.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSetoff_MouseLeave(sender As Object, e As System.EventArgs) Handles btnSetoff.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseHover(sender As Object, e As System.EventArgs) Handles btnTaxDetails.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnTaxDetails_MouseLeave(sender As Object, e As System.EventArgs) Handles btnTaxDetails.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnF11_MouseHover(sender As Object, e As System.EventArgs) Handles btnF11.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnF11_MouseLeave(sender As Object, e As System.EventArgs) Handles btnF11.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    '*************Brought forward losses set off*************

    Private Sub sprBfLosses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfLosses.Change
        ' The edit is ignored when automatic set-off is unticked, during form loading, or while
        ' blnNoteChange is set, so programmatic writes in those states do not start a
        ' recalculation.
        If Not chkAutoBFSetOff.Checked Then Exit Sub
        If blnFormLoad Then Exit Sub
        If blnNoteChange Then Exit Sub

        ' Only columns 1 to 8 of rows 3 to 14 recalculate, and every case passes the edited row to
        ' SetOffBfLosses; any other row or column is ignored.
        If e.Column >= 1 And e.Column <= 8 Then
            Select Case e.Row

                Case 3
                    SetOffBfLosses(3)
                Case 4
                    SetOffBfLosses(4)
                Case 5, 6, 7
                    SetOffBfLosses(e.Row)
                Case 8
                    SetOffBfLosses(e.Row)
                Case 9
                    SetOffBfLosses(e.Row)
                Case 10
                    SetOffBfLosses(e.Row)
                Case 11
                    SetOffBfLosses(e.Row)
                Case 12
                    SetOffBfLosses(e.Row)
                Case 13
                    SetOffBfLosses(e.Row)
                Case 14
                    SetOffBfLosses(14)
            End Select
        End If
    End Sub

    Private Sub btnCopyLoss_Click(sender As Object, e As EventArgs) Handles btnCopyLoss.Click
        LoadBfFromPreviousYear()
    End Sub

    ''' <summary>
    ''' Hides the two menu items for this grid and records it as activeSpread; the depreciation grid
    ''' sets activeSpread without hiding them.
    ''' </summary>
    Private Sub sprBfLosses_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBfLosses.MouseDown
        ToolStripMenuItem1.Visible = False
        ToolStripMenuItem2.Visible = False
        activeSpread = sprBfLosses
    End Sub

    Private Sub sprDepreciation_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDepreciation.MouseDown
        activeSpread = sprDepreciation
    End Sub

    Private Sub sprDepreciation_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDepreciation.ComboCloseUp
        ' After a dropdown closes, sending Tab moves to the next cell, ending the edit so entry
        ' continues.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub btnFillFromDep_Click(sender As Object, e As EventArgs) Handles btnFillFromDep.Click
        Dim blnValue As Boolean = False
        Dim iRowNo As Int16 = 0

        ' Row 0 of the depreciation grid holds the current year, taking its amount from column 12
        ' of loss row 6.
        sprDepreciation_Sheet1.Cells(0, 0).Text = Trim(strAY)
        sprDepreciation_Sheet1.Cells(0, 1).Text = Val(sprBfLosses_Sheet1.Cells(6, 12).Value)
        ' Walks loss columns 8 down to 1, where loss row 0 holds each column's year label and row
        ' 6 its amount. A label already in depreciation column 0 has its amount overwritten;
        ' otherwise a positive amount goes into the first blank row.
        For i As Int16 = 8 To 1 Step -1
            blnValue = False
            For j As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
                If sprDepreciation_Sheet1.Cells(j, 0).Text = Trim(sprBfLosses_Sheet1.Cells(0, i).Text) Then
                    sprDepreciation_Sheet1.Cells(j, 1).Text = Val(sprBfLosses_Sheet1.Cells(6, i).Value)
                    blnValue = True
                    Exit For
                End If
            Next
            If blnValue = False And Val(sprBfLosses_Sheet1.Cells(6, i).Value) > 0 Then
                For k As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
                    If sprDepreciation_Sheet1.Cells(k, 0).Text = "" Then
                        iRowNo = k
                        Exit For
                    End If
                Next

                If iRowNo >= sprDepreciation_Sheet1.NonEmptyRowCount - 1 Then sprDepreciation_Sheet1.RowCount += 1

                sprDepreciation_Sheet1.Cells(iRowNo, 0).Text = Trim(sprBfLosses_Sheet1.Cells(0, i).Text)
                sprDepreciation_Sheet1.Cells(iRowNo, 1).Text = Val(sprBfLosses_Sheet1.Cells(6, i).Value)
            End If
        Next

        ' The set-off amount in loss column 10 is applied from the bottom row upward, stopping
        ' above row 0, so the current-year row gets none. Example: 300 above 500 with set-off 600
        ' gives the bottom row 500 and the row above 100.
        Dim dblSetoffAmt As Double
        If Val(sprBfLosses_Sheet1.Cells(6, 10).Value) > 0 Then
            dblSetoffAmt = Val(sprBfLosses_Sheet1.Cells(6, 10).Value)
            For l As Int16 = sprDepreciation_Sheet1.NonEmptyRowCount - 1 To 1 Step -1
                If Val(sprDepreciation_Sheet1.Cells(l, 1).Value) > 0 And dblSetoffAmt > 0 Then
                    If Val(sprDepreciation_Sheet1.Cells(l, 1).Value) >= dblSetoffAmt Then
                        sprDepreciation_Sheet1.Cells(l, 2).Value = dblSetoffAmt
                        dblSetoffAmt = 0
                    Else
                        sprDepreciation_Sheet1.Cells(l, 2).Value = Val(sprDepreciation_Sheet1.Cells(l, 1).Value)
                        dblSetoffAmt -= Val(sprDepreciation_Sheet1.Cells(l, 1).Value)
                    End If
                End If
            Next
        End If

        ' Zeroes loss row 6, columns 1 to 12, after its amounts have been moved, so the figures
        ' remain only in the depreciation grid.
        For l As Int16 = 1 To 12
            sprBfLosses_Sheet1.Cells(6, l).Text = 0
        Next

        '---------Load From Previous Year--------
        blnValue = False
        ' blnValue ends True if any row has a non-zero brought-forward amount; only an all-zero
        ' grid loads the previous year.
        For m As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            If Val(sprDepreciation_Sheet1.Cells(m, 1).Value) = 0 Then
            Else
                blnValue = True
            End If
        Next

        If blnValue = False Then
            ' Previous-year rows come newest DepYear first and are written from grid row 1,
            ' leaving row 0 for the current year. Single quotes in strPrevAY are doubled. The
            ' carried-forward amounts also seed balance columns 4 and 8.
            StrSql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strPrevAY, "'", "''") & "'order by DepYear DESC"
            With GetTable(StrSql)
                For i As Int16 = 0 To .Rows.Count - 1
                    If sprDepreciation_Sheet1.RowCount - 1 > i + 1 Then sprDepreciation_Sheet1.RowCount += 1
                    sprDepreciation_Sheet1.Cells(i + 1, 0).Text = .Rows(i).Item("DepYear").ToString
                    sprDepreciation_Sheet1.Cells(i + 1, 1).Value = Val(.Rows(i).Item("DepAmtCarriedForward").ToString)
                    sprDepreciation_Sheet1.Cells(i + 1, 4).Value = Val(sprDepreciation_Sheet1.Cells(i + 1, 1).Value)
                    sprDepreciation_Sheet1.Cells(i + 1, 5).Value = Val(.Rows(i).Item("AllowAmtCarriedForward").ToString)
                    sprDepreciation_Sheet1.Cells(i + 1, 8).Value = Val(sprDepreciation_Sheet1.Cells(i + 1, 5).Value)
                Next
            End With

        End If

        ' Passing Nothing works because sprDepreciation_Change never reads its arguments.
        sprDepreciation_Change(Nothing, Nothing)
    End Sub

    Private Sub sprDepreciation_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDepreciation.Change
        ' Each row's balance is brought forward minus set-off minus column 3: columns 1, 2 and 3
        ' give column 4, and 5, 6 and 7 give column 8. Example: 1000, 300 and 200 give 700.
        For i As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            sprDepreciation_Sheet1.Cells(i, 4).Value = Val(sprDepreciation_Sheet1.Cells(i, 1).Value) - Val(sprDepreciation_Sheet1.Cells(i, 2).Value) - Val(sprDepreciation_Sheet1.Cells(i, 3).Value)
            sprDepreciation_Sheet1.Cells(i, 8).Value = Val(sprDepreciation_Sheet1.Cells(i, 5).Value) - Val(sprDepreciation_Sheet1.Cells(i, 6).Value) - Val(sprDepreciation_Sheet1.Cells(i, 7).Value)
        Next

        ' Totals are reset, then summed per column over the non-empty rows; Val turns blank cells
        ' into 0.
        txtDepBF.Text = 0
        txtDepSetOff.Text = 0
        txtDepBalance.Text = 0
        txtAllBf.Text = 0
        txtAllSetoff.Text = 0
        txtAllBalance.Text = 0
        txtDep115BAA.Text = 0

        For i As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            txtDepBF.Text = Val(txtDepBF.Text) + Val(sprDepreciation_Sheet1.Cells(i, 1).Value)
            txtDepSetOff.Text = Val(txtDepSetOff.Text) + Val(sprDepreciation_Sheet1.Cells(i, 2).Value)
            txtDep115BAA.Text = Val(txtDep115BAA.Text) + Val(sprDepreciation_Sheet1.Cells(i, 3).Value)
            txtDepBalance.Text = Val(txtDepBalance.Text) + Val(sprDepreciation_Sheet1.Cells(i, 4).Value)
            txtAllBf.Text = Val(txtAllBf.Text) + Val(sprDepreciation_Sheet1.Cells(i, 5).Value)
            txtAllSetoff.Text = Val(txtAllSetoff.Text) + Val(sprDepreciation_Sheet1.Cells(i, 6).Value)
            txtAll115BAA.Text = Val(txtAll115BAA.Text) + Val(sprDepreciation_Sheet1.Cells(i, 7).Value)
            txtAllBalance.Text = Val(txtAllBalance.Text) + Val(sprDepreciation_Sheet1.Cells(i, 8).Value)
        Next

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens a reference document through the shell's default handler.
        Process.Start("https://incometaxindia.gov.in/Tutorials/21-%20MCQ%20set%20off%20and%20carry%20frwrd.pdf")
    End Sub

    Private Sub sprDeduction_KeyDown(sender As Object, e As KeyEventArgs) Handles sprDeduction.KeyDown
        ' Enter on a row whose column 2 is a button cell acts like clicking it, building the
        ' notification arguments from the active row and column.
        If e.KeyValue = Keys.Enter Then
            If TypeOf sprDeduction.ActiveSheet.Cells(sprDeduction_Sheet1.ActiveRowIndex, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                sprDeduction_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), sprDeduction.EditingControl, sprDeduction_Sheet1.ActiveRowIndex, sprDeduction_Sheet1.ActiveColumnIndex))
            End If
        End If
    End Sub


    Private Sub sprDepreciation_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDepreciation.EditChange
        ' Set-off cannot be typed for the current-year row; after the message the cell is reset to
        ' 0.
        If sprDepreciation_Sheet1.Cells(e.Row, 0).Text = strAY And e.Column = 2 Then
            ShowMessage("Set off not allowed againest Current Year Income.")
            sprDepreciation_Sheet1.Cells(e.Row, 2).Text = 0
        End If

    End Sub

    Private Sub txtCurDepSetoff_TextChanged(sender As Object, e As EventArgs) Handles txtCurDepSetoff.TextChanged
        Dim dblLossSetoff As Double = 0
        ' Available loss is the sum over previous-loss rows of column 1 minus column 2.
        For i As Int16 = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
            dblLossSetoff = dblLossSetoff + Val(sprPrevLossSetOff_Sheet1.Cells(i, 1).Value) - Val(sprPrevLossSetOff_Sheet1.Cells(i, 2).Value)
        Next

        ' The entry is first capped at total brought-forward depreciation, for example 1000
        ' becomes 800 when that total is 800. Above the available loss it is replaced by column 5
        ' of row 1 of the previous-loss grid. Assigning a different Text raises TextChanged again,
        ' so the handler reruns with the new value.
        If Val(txtCurDepSetoff.Text) > Val(txtDepBF.Text) Then txtCurDepSetoff.Text = Val(txtDepBF.Text)
        If Val(txtCurDepSetoff.Text) <= dblLossSetoff Then
            DepreciationLossSetoff(Val(txtCurDepSetoff.Text))
        Else
            txtCurDepSetoff.Text = sprPrevLossSetOff_Sheet1.Cells(1, 5).Value
            DepreciationLossSetoff(Val(txtCurDepSetoff.Text))
        End If


    End Sub

    ''' <summary>
    ''' Clears every set-off cell, then allocates from the bottom row up, including row 0, and
    ''' refreshes totals. The new txtDepSetOff total is then spread down the previous-loss grid,
    ''' each row capped at its column 5 and written to column 3.
    ''' </summary>
    Private Sub DepreciationLossSetoff(ByVal dblDepSetOff As Double)
        For i As Int16 = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            sprDepreciation_Sheet1.Cells(i, 2).Text = 0
        Next
        If Val(dblDepSetOff) > 0 Then
            For i As Int16 = sprDepreciation_Sheet1.NonEmptyRowCount - 1 To 0 Step -1
                If Val(sprDepreciation_Sheet1.Cells(i, 1).Value) > 0 And dblDepSetOff > 0 Then
                    If Val(sprDepreciation_Sheet1.Cells(i, 1).Value) >= dblDepSetOff Then
                        sprDepreciation_Sheet1.Cells(i, 2).Value = dblDepSetOff
                        dblDepSetOff = 0
                    Else
                        sprDepreciation_Sheet1.Cells(i, 2).Value = Val(sprDepreciation_Sheet1.Cells(i, 1).Value)
                        dblDepSetOff -= Val(sprDepreciation_Sheet1.Cells(i, 1).Value)
                    End If
                End If
            Next
        End If

        sprDepreciation_Change(Nothing, Nothing)

        ' Uses the total refreshed by sprDepreciation_Change, because the parameter has been
        ' reduced, often to 0, during allocation. Example: 700 over column 5 values 400 and 500
        ' writes 400, then 300.
        dblDepSetOff = Val(txtDepSetOff.Text)
        For k As Int16 = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
            sprPrevLossSetOff_Sheet1.Cells(k, 3).Text() = 0
            If dblDepSetOff > 0 And Val(sprPrevLossSetOff_Sheet1.Cells(k, 5).Value) > 0 Then
                If dblDepSetOff >= Val(sprPrevLossSetOff_Sheet1.Cells(k, 5).Value) Then
                    dblDepSetOff -= Val(sprPrevLossSetOff_Sheet1.Cells(k, 5).Value)
                    sprPrevLossSetOff_Sheet1.Cells(k, 3).Text = Val(sprPrevLossSetOff_Sheet1.Cells(k, 5).Value)
                Else
                    sprPrevLossSetOff_Sheet1.Cells(k, 3).Text = dblDepSetOff
                    dblDepSetOff = 0
                End If
            End If
        Next

    End Sub

    Private Sub TsbReturn_Click(sender As Object, e As EventArgs) Handles TsbReturn.Click
        ' The toolbar return button reuses the tax-details button handler.
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub
End Class
