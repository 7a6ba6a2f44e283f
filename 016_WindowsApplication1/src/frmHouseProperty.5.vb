' Handles editing on a house property grid, where each column from 1 up to the count picked in the
' property-number combo is one property and each row holds one input or derived figure.
' sprHP_Change recomputes one column from its occupancy shares, letable value, rent, 30 percent
' amount, municipal taxes, interest and caps, and writes the results back into rows 15, 16, 17, 20
' (Tag), 28 and 30. ValidateDate runs when the grid loses focus and stores its result in
' blnValidDates. A co-owner grid, keyboard shortcuts and menu items add, delete and print rows,
' and the buttons hide this form and open the next income form after calling TsbNext_Click.
Imports FarPoint.Win.Spread
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmHouseProperty
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every cell edit in sprHP and works only on the edited column (e.Column), except for
    ''' the loop over all property columns when row 8 or 9 changes. Any runtime error jumps to
    ''' whErr, so a partial result can stay in the grid.
    ''' </summary>
    Private Sub sprHP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHP.Change
        On Error GoTo whErr

        Dim dblBBClosingBal As Double
        Dim dblDeduction As Double
        Dim dblNetRentRec As Double
        Dim dblBasicRentRcvd As Double
        Dim dblAmtExempted As Double
        Dim dblActualRent As Double
        Dim dbl30PercentStd As Double
        Dim dblMuniTaxesPaid As Double
        Dim dblNetselfAnnualValue As Double
        Dim dblAnnuaValue As Double
        Dim dblLetOutValue As Double
        Dim dblTaxStatus As Double
        Dim j As Integer
        Dim blnSpecifiedPropertyLetoutNextYear As Boolean
        Dim strDeemedToBeLetout As CellType.TextCellType
        Dim strNothing As CellType.TextCellType

        ' Rows 8, 9 and 10 hold fractional shares per property. An edit below row 11 only warns
        ' when all three are zero; it does not stop the recalculation.
        If e.Row > 11 And (Val(sprHP_Sheet1.Cells(8, e.Column).Value) + Val(sprHP_Sheet1.Cells(9, e.Column).Value) + Val(sprHP_Sheet1.Cells(10, e.Column).Value)) = 0 Then
            ShowMessage("Please enter Portion of Let Out / Occupied for Residence / Self Occupied for Business.")
        End If

        If e.Row = 8 And e.Column >= 1 Then
            ' Row 9 is set to the remainder of row 8, rounded to two places: row 8 = 0.6 gives
            ' round(100 - 60) / 100 = 0.4. Row 10 is reset to 0.
            sprHP_Sheet1.Cells(9, e.Column).Value = Math.Round(100 - Val(sprHP_Sheet1.Cells(e.Row, e.Column).Value) * 100) / 100
            sprHP_Sheet1.Cells(10, e.Column).Value = 0
        ElseIf e.Row = 9 And e.Column >= 1 Then
            ' Row 10 gets what rows 8 and 9 leave, floored at 0: 0.6 and 0.3 give round(100 - 90)
            ' / 100 = 0.1, while 0.7 and 0.5 give -0.2, stored as 0.
            sprHP_Sheet1.Cells(10, e.Column).Value = IIf(Math.Round(100 - (Val(sprHP_Sheet1.Cells(e.Row, e.Column).Value) * 100 + Val(sprHP_Sheet1.Cells(e.Row - 1, e.Column).Value) * 100)) / 100 < 0, 0, Math.Round(100 - (Val(sprHP_Sheet1.Cells(e.Row, e.Column).Value) * 100 + Val(sprHP_Sheet1.Cells(e.Row - 1, e.Column).Value) * 100)) / 100)
        ElseIf e.Row = 10 And e.Column >= 1 Then
            ' Shares are compared on a 0–100 scale. If their total passes 100, row 10 is cleared
            ' instead of scaling the other rows down.
            If Val(sprHP_Sheet1.Cells(8, e.Column).Value) * 100 + Val(sprHP_Sheet1.Cells(9, e.Column).Value) * 100 + Val(sprHP_Sheet1.Cells(10, e.Column).Value) * 100 > 100 Then
                MsgBox("Percentage greater than 100", MsgBoxStyle.Critical)
                sprHP_Sheet1.Cells(10, e.Column).Value = 0
            End If
        ElseIf (e.Row = 11 Or e.Row = 12) And e.Column >= 1 Then
            If sprHP_Sheet1.Cells(8, e.Column).Value > 0 And Val(sprHP_Sheet1.Cells(11, e.Column).Value) * Val(sprHP_Sheet1.Cells(8, e.Column).Value) > Val(sprHP_Sheet1.Cells(12, e.Column).Value) Then
                sprHP_Sheet1.Cells(15, e.Column).Value = Val(sprHP_Sheet1.Cells(11, e.Column).Value) * Val(sprHP_Sheet1.Cells(8, e.Column).Value)
            End If
        End If

        Dim intSPCount As Integer
        Dim j2 As Integer
        Dim intCount As Integer = 0
        ' Counts the properties whose row 9 share is exactly 1, in column order. The counter is
        ' never reset inside the loop, so the label depends on how many such columns come before.
        ' From AY 2020-21 the third or later one is labelled, and up to 2019-20 the second or
        ' later one. AY values are compared as strings, which orders correctly only for the
        ' "YYYY-YY" format.
        For j2 = 1 To Val(cboNoOfProperty.Text)

            If e.Row = 8 Or e.Row = 9 Then
                sprHP_Sheet1.Cells(20, j2).BackColor = Color.White
                If Val(sprHP_Sheet1.Cells(9, j2).Value) = 1 Then
                    If strAY >= "2021-22" And blnNewTaxRegime Then
                        ' Red background on row 20 flags a fully self-occupied property under the
                        ' new regime from AY 2021-22.
                        sprHP_Sheet1.Cells(20, j2).BackColor = Color.Red
                    End If

                    intSPCount = 1 + intSPCount

                    If intSPCount > 2 And strAY >= "2020-21" Then
                        strDeemedToBeLetout = New CellType.TextCellType()
                        sprHP_Sheet1.Cells(12, j2).CellType = strDeemedToBeLetout
                        sprHP_Sheet1.Cells(12, j2).Text = "Deemed to be let out"
                        ' The Tag duplicates the label so the marker survives separately from the
                        ' displayed text.
                        sprHP_Sheet1.Cells(12, j2).Tag = "Deemed to be let out"
                    ElseIf intSPCount > 1 And strAY <= "2019-20" Then
                        strNothing = New CellType.TextCellType()
                        sprHP_Sheet1.Cells(12, j2).CellType = strNothing
                        sprHP_Sheet1.Cells(12, j2).Text = "Deemed to be let out"
                        sprHP_Sheet1.Cells(12, j2).Tag = "Deemed to be let out"
                    End If
                Else
                    ' A property that is no longer fully self-occupied loses a previously set
                    ' label, and row 12 goes back to 0.
                    If sprHP_Sheet1.Cells(12, j2).Text = "Deemed to be let out" Then
                        sprHP_Sheet1.Cells(12, j2).Text = 0
                        sprHP_Sheet1.Cells(12, j2).Tag = ""
                    End If
                End If
            End If
        Next

        dblAnnuaValue = Val(sprHP_Sheet1.Cells(11, e.Column).Value)
        dblLetOutValue = Val(sprHP_Sheet1.Cells(12, e.Column).Value)
        dblTaxStatus = Val(sprHP_Sheet1.Cells(13, e.Column).Value)

        ' Effective letable value is the larger of row 12 and annual value times the row 8 share.
        ' On that path rent not realised (row 13) is scaled by the same share. A "Deemed to be let
        ' out" column takes the full annual value.
        If Val(sprHP_Sheet1.Cells(8, e.Column).Value) > 0 And dblAnnuaValue * Val(sprHP_Sheet1.Cells(8, e.Column).Value) > dblLetOutValue Then
            dblLetOutValue = dblAnnuaValue * Val(sprHP_Sheet1.Cells(8, e.Column).Value)
            dblTaxStatus = dblTaxStatus * Val(sprHP_Sheet1.Cells(8, e.Column).Value)
        ElseIf sprHP_Sheet1.Cells(12, e.Column).Text = "Deemed to be let out" Then
            dblLetOutValue = dblAnnuaValue
        End If

        If dblTaxStatus > dblLetOutValue Then
            ShowErrorMessage("Rent not realized cannot exceed Annual Letable Value")
        End If

        dblNetRentRec = Val(sprHP_Sheet1.Cells(14, e.Column).Value)
        j = sprHP_Sheet1.ActiveColumnIndex
        ' Counts fully self-occupied properties from column 1 through the active column. A count
        ' of 1 means the edited column is the first such property.
        For j2 = 1 To j
            If Val(sprHP_Sheet1.Cells(9, j2).Value) = 1 Then
                intCount = intCount + 1
            End If
        Next

        If Val(sprHP_Sheet1.Cells(9, e.Column).Value) = 1 Then
            ' The first fully self-occupied property keeps a nil value. A later one is forced to
            ' "Deemed to be let out" and valued like a let-out property, with row 14 subtracted.
            If intCount = 1 Then
                intCount = j2
                dblNetselfAnnualValue = 0
                dblActualRent = 0
            Else
                sprHP_Sheet1.Cells(12, e.Column).Text = "Deemed to be let out"
                dblNetselfAnnualValue = dblNetRentRec
                dblLetOutValue = IIf(dblLetOutValue > dblAnnuaValue, dblLetOutValue, dblAnnuaValue)
                dblActualRent = dblLetOutValue - dblNetselfAnnualValue - dblTaxStatus
            End If
        Else
            ' Row 14 is scaled by the share that is neither row 9 nor row 10: 100000 with 0.4 and
            ' 0.1 gives 100000 * 50 / 100 = 50000. That amount is subtracted, together with rent
            ' not realised, from the letable value.
            dblNetselfAnnualValue = dblNetRentRec * (100 - (Val(sprHP_Sheet1.Cells(9, e.Column).Value) * 100) - (Val(sprHP_Sheet1.Cells(10, e.Column).Value) * 100)) / 100
            dblActualRent = dblLetOutValue - dblNetselfAnnualValue - dblTaxStatus
        End If

        sprHP_Sheet1.Cells(15, e.Column).Value = Math.Round(dblActualRent)

        ' Row 6, when positive, multiplies the result before it is written to row 16. Otherwise
        ' row 16 equals row 15.
        If Val(sprHP_Sheet1.Cells(6, e.Column).Value) > 0 Then
            sprHP_Sheet1.Cells(16, e.Column).Text = Math.Round((dblActualRent * Val(sprHP_Sheet1.Cells(6, e.Column).Value)))
        Else
            sprHP_Sheet1.Cells(16, e.Column).Text = Math.Round(dblActualRent)
        End If
        dblNetRentRec = Val(sprHP_Sheet1.Cells(16, e.Column).Value)
        ' For the two trust statuses, if the user is editing row 17 directly, the typed value is
        ' kept. In every other case row 17 is recomputed as 30 percent of row 16, or 0 when row 16
        ' is negative.
        If sprHP_Sheet1.ActiveRowIndex = 17 And (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") Then
        Else
            sprHP_Sheet1.Cells(17, e.Column).Text = Math.Round(IIf(dblNetRentRec < 0, 0, dblNetRentRec * 0.3))
        End If
        sprHP_Sheet1.Cells(28, e.Column).Text = Math.Round(dblNetRentRec - Val(sprHP_Sheet1.Cells(17, e.Column).Value) - Val(sprHP_Sheet1.Cells(20, e.Column).Value))
        If sprHP_Sheet1.ActiveRowIndex = 17 And (strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A") Then
            dbl30PercentStd = Val(sprHP_Sheet1.Cells(17, e.Column).Value)
        Else
            dbl30PercentStd = IIf(dblNetRentRec < 0, 0, dblNetRentRec * 0.3)
        End If


        dblMuniTaxesPaid = Val(sprHP_Sheet1.Cells(19, e.Column).Value)
        dblDeduction = Val(sprHP_Sheet1.Cells(20, e.Column).Value)
        ' Row 20 is reduced by the row 10 share: 100000 with 0.2 gives 80000.
        dblBasicRentRcvd = dblDeduction * (1 - Val(sprHP_Sheet1.Cells(10, e.Column).Value))

        ' Row 22 is recomputed by CalcPreInterest only when both date cells in rows 25 and 26
        ' parse as dates. Otherwise the stored row 22 value is used.
        If IsDate(sprHP_Sheet1.Cells(25, e.Column).Text) And IsDate(sprHP_Sheet1.Cells(26, e.Column).Text) Then
            sprHP_Sheet1.Cells(22, e.Column).Text = CalcPreInterest()
        End If

        dblBBClosingBal = Val(sprHP_Sheet1.Cells(22, e.Column).Value)
        ' One fifth of row 22, rounded, is added to the current amount: 80000 plus 50000 / 5 gives
        ' 90000.
        dblAmtExempted = dblBasicRentRcvd + IIf(dblBBClosingBal > 0, Math.Round(dblBBClosingBal / 5), 0)

        blnSpecifiedPropertyLetoutNextYear = False
        'New Implementation for Specified Property
        If sprHP_Sheet1.Cells(12, e.Column).Text = "Deemed to be let out" Then
            blnSpecifiedPropertyLetoutNextYear = True
        End If

        ' The cap applies only when nothing is let out (row 8 = 0) and the property is not deemed
        ' let out. Row 21 "after 01/04/1999" caps the amount at 200000 from AY 2015 onward and at
        ' 150000 before that; any other row 21 text caps it at 30000.
        If Val(sprHP_Sheet1.Cells(8, e.Column).Value) = 0 And blnSpecifiedPropertyLetoutNextYear = False Then

            If sprHP_Sheet1.Cells(21, e.Column).Text = "after 01/04/1999" Then
                If strAYLeft >= 2015 Then
                    dblAmtExempted = IIf(Val(dblAmtExempted) <= 200000, dblAmtExempted, 200000)
                Else
                    dblAmtExempted = IIf(Val(dblAmtExempted) <= 150000, dblAmtExempted, 150000)
                End If

            Else
                dblAmtExempted = IIf(dblAmtExempted <= 30000, dblAmtExempted, 30000)
            End If

        End If

        ' Total deduction is the capped amount plus the rounded 30 percent figure plus municipal
        ' taxes. The capped amount is kept in row 20's Tag, and row 28 becomes row 16 minus this
        ' total plus row 27.
        dblTaxStatus = dblAmtExempted + Math.Round(dbl30PercentStd) + dblMuniTaxesPaid
        sprHP_Sheet1.Cells(20, e.Column).Tag = dblAmtExempted
        dblNetRentRec = dblNetRentRec - dblTaxStatus
        sprHP_Sheet1.Cells(28, e.Column).Text = Math.Round(dblNetRentRec) + Val(sprHP_Sheet1.Cells(27, e.Column).Value)

        ' When the row 29 box is ticked, row 30 gets row 20 minus 200000, capped at 50000 from AY
        ' 2017-18 and at 100000 before that, and never below 0. For example, 260000 gives 50000,
        ' and 150000 gives -50000, which is stored as 0.
        If sprHP_Sheet1.Cells(29, e.Column).Value = True Then
            If strAY >= "2017-18" Then
                sprHP_Sheet1.Cells(30, e.Column).Value = IIf(Val(sprHP_Sheet1.Cells(20, e.Column).Value) - 200000 > 50000, 50000, Val(sprHP_Sheet1.Cells(20, e.Column).Value) - 200000)
            Else
                sprHP_Sheet1.Cells(30, e.Column).Value = IIf(Val(sprHP_Sheet1.Cells(20, e.Column).Value) - 200000 > 100000, 100000, Val(sprHP_Sheet1.Cells(20, e.Column).Value) - 200000)
            End If

            If Val(sprHP_Sheet1.Cells(30, e.Column).Value) < 0 Then
                sprHP_Sheet1.Cells(30, e.Column).Text = 0
            End If
        Else
            sprHP_Sheet1.Cells(30, e.Column).Text = 0
        End If

whExit:
        Exit Sub


whErr:          'Error handling
        ClsError.LogError("frmHouseProperty - sprHP_Change")
        ClsError.ReportErrors()
        Resume whExit

    End Sub

    Private Sub sprHP_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprHP.ComboCloseUp
        ' After a combo choice, focus moves to the row below in the same column.
        sprHP_Sheet1.SetActiveCell(sprHP_Sheet1.ActiveRowIndex + 1, sprHP_Sheet1.ActiveColumnIndex)

    End Sub

    Private Sub sprHP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprHP.KeyDown

        ' Key value 46 is Keys.Delete, so Delete removes rows from whichever grid activeSpread
        ' points at.
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprHP_Sheet1.ActiveRowIndex
                ' Rows 0, 4 and 21 receive an F4 keystroke. Rows 7 and 30 simulate a button click
                ' through sprHP_ButtonClicked; row 7 always passes column 7.
                Case 0, 4, 21
                    SendKeys.Send("{F4}")
                Case 7
                    sprHP_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New SpreadView(sprHP), sprHP.EditingControl, sprHP_Sheet1.ActiveRowIndex, 7))
                Case 2, 22
                    sprHP_Sheet1.SetActiveCell(sprHP_Sheet1.ActiveRowIndex + 1, sprHP_Sheet1.ActiveColumnIndex)
                Case 30
                    sprHP_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New SpreadView(sprHP), sprHP.EditingControl, sprHP_Sheet1.ActiveRowIndex, sprHP_Sheet1.ActiveColumnIndex))
                Case Else
                    ' On the last non-empty row, if more properties remain to the right, Enter
                    ' wraps to row 0 of the next column.
                    If sprHP_Sheet1.ActiveRowIndex = sprHP_Sheet1.NonEmptyRowCount - 1 And cboNoOfProperty.SelectedIndex > sprHP_Sheet1.ActiveColumnIndex - 1 Then
                        sprHP_Sheet1.SetActiveCell(0, sprHP_Sheet1.ActiveColumnIndex + 1)
                    Else
                        sprHP_Sheet1.SetActiveCell(sprHP_Sheet1.ActiveRowIndex + 1, sprHP_Sheet1.ActiveColumnIndex)
                    End If
            End Select

        ElseIf e.KeyCode = Keys.Down Then
            If sprHP_Sheet1.ActiveRowIndex <> 4 And sprHP_Sheet1.ActiveRowIndex <> 20 Then
                sprHP_Sheet1.SetActiveCell(0, sprHP_Sheet1.ActiveRowIndex + 1)
            End If
        End If
    End Sub

    Private Sub sprHP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprHP.Validated
        ' The flag is refreshed each time the grid loses validation focus, so other code reads the
        ' result of the latest check.
        blnValidDates = ValidateDate()
    End Sub

    Private Function ValidateDate() As Boolean
        On Error GoTo whErr
        Dim currCol As Integer
        Dim dtFrom As Date
        Dim dtTo As Date

        ' Stops at the first property whose row 22 amount is positive and which lacks a borrowing
        ' date, lacks a repayment date, or has a repayment date not after the borrowing date. The
        ' message is shown and False is returned. By the third test both dates have parsed, so
        ' dtFrom and dtTo hold this column's values. On a runtime error the function exits with
        ' the default False.
        Dim intnoofprop As Integer = Val(cboNoOfProperty.Text)
        For currCol = 1 To intnoofprop

            If IsDate(sprHP_Sheet1.Cells(25, currCol).Text) Then dtFrom = Convert.ToDateTime(sprHP_Sheet1.Cells(25, currCol).Text)
            If IsDate(sprHP_Sheet1.Cells(26, currCol).Text) Then dtTo = Convert.ToDateTime(sprHP_Sheet1.Cells(26, currCol).Text)

            If Val(sprHP_Sheet1.Cells(22, currCol).Value) > 0 And IsDate(sprHP_Sheet1.Cells(25, currCol).Text) = False Then
                ShowMessage("Date of Borrowing required")
                Return False
            ElseIf Val(sprHP_Sheet1.Cells(22, currCol).Value) > 0 And IsDate(sprHP_Sheet1.Cells(26, currCol).Text) = False Then
                ShowMessage("Date of Complition or Repayment required")
                Return False
            ElseIf Val(sprHP_Sheet1.Cells(22, currCol).Value) > 0 And (sprHP_Sheet1.Cells(25, currCol).Text <> "" Or sprHP_Sheet1.Cells(26, currCol).Text <> "") Then
                If dtFrom >= dtTo Then
                    ShowMessage("Date of Repayment must be after the Date of Borrowing")
                    Return False
                End If
            End If
        Next
        Return True
whExit:
        Exit Function

whErr:          'Error handling
        ClsError.LogError("frmHouseProperty - ValidateDate()")
        ClsError.ReportErrors()
        Resume whExit
    End Function

    Private Sub TsbComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbComputation.Click
        On Error GoTo whErr

        ' Delegates to the tax details button handler, passing no sender or arguments.
        btnTaxDetails_Click(Nothing, Nothing)

whExit:
        Exit Sub

whErr:          'Error handling
        ClsError.LogError("frmHouseProperty - TsbComputation_Click")
        ClsError.ReportErrors()
        Resume whExit
    End Sub

    Private Sub ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddRow.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        DeleteRows(activeSpread)
    End Sub

    Private Sub sprCoOwner_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCoOwner.Advance
        If e.AdvanceNext Then
            ' Moving past the last co-owner cell appends a new row, so the grid grows as the user
            ' tabs forward.
            sprCoOwner_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprCoOwner_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCoOwner.ComboCloseUp
        Dim tmpValue As String
        tmpValue = sprCoOwner_Sheet1.Cells(e.Row, 0).Text
        ' A chosen combo entry shaped "a|b|c" is split: the first part goes to column 0, the
        ' second to column 1, and the third to column 3. This expects at least three parts once a
        ' pipe is present.
        If tmpValue.Contains("|") Then
            sprCoOwner_Sheet1.Cells(e.Row, 0).Text = Trim(Split(tmpValue, "|")(0))
            sprCoOwner_Sheet1.Cells(e.Row, 1).Text = Trim(Split(tmpValue, "|")(1))
            sprCoOwner_Sheet1.Cells(e.Row, 3).Text = Trim(Split(tmpValue, "|")(2))
        End If
    End Sub

    Private Sub sprCoOwner_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCoOwner.MouseDown
        ' Clicking the co-owner grid makes it the target of the delete, add and print commands
        ' that use activeSpread.
        activeSpread = sprCoOwner
    End Sub

    Private Sub DeleteMnu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteMnu.Click
        ' When the property grid has focus, the active column is deleted. DeleteAndSetNewAssetNo
        ' is then called with three record names and the active column index, and the property
        ' count is lowered by one. Any other focus deletes rows in activeSpread.
        If Me.ActiveControl.Name = "sprHP" Then
            DeleteColums(Me.ActiveControl)

            DeleteAndSetNewAssetNo("HPCownerDetails", sprHP_Sheet1.ActiveColumnIndex)
            DeleteAndSetNewAssetNo("HPTenantDetails", sprHP_Sheet1.ActiveColumnIndex)
            DeleteAndSetNewAssetNo("HPIntBorrowCap", sprHP_Sheet1.ActiveColumnIndex)

            cboNoOfProperty.Text = Val(cboNoOfProperty.Text) - 1
        Else
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub sprCoOwner_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCoOwner.KeyDown
        If e.KeyValue = 46 Then
            DeleteRows(activeSpread)
        End If
    End Sub


    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        ' Preview and print both call PrintSpr with the same arguments on the current
        ' activeSpread.
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        ' Each navigation button sets blnCntrl, calls TsbNext_Click, shows and raises the target
        ' form, and only then hides this form.
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Visible = False
    End Sub

    Private Sub btnCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        ' AY values before 2021-22, compared as strings, open frmCapitalGain19; later years open
        ' frmCapitalGain.
        If strAY < "2021-22" Then
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        Else
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        End If

        Me.Visible = False

    End Sub

    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()

        Me.Visible = False
    End Sub

    Private Sub btnDeduction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeduction.Click
        blnCntrl = True
        TsbNext_Click(sender, e)
        frmDeduction.Show()
        frmDeduction.BringToFront()

        Me.Visible = False
    End Sub

End Class
