' Event handlers for a business add/less form that keep its grids and text boxes in step as the
' user edits them. A button in the add/less grid opens a details form whose title and section code
' come from the clicked row's caption; GetSection maps that caption to the code. Advance handlers
' add a row when the user moves forward past a grid's end. TextChanged handlers recompute
' dependent boxes with Val, so blank or non-numeric text counts as zero. The LIC agent grid
' recalculates the edited row's derived columns according to which column changed.
Imports FarPoint.Win.Spread

Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns 2 and 5 hold the add-side and less-side buttons; their captions are read from
    ''' columns 0 and 3 of the same row. Clicks in any other column fall through the Select Case and
    ''' do nothing.
    ''' </summary>
    Private Sub sprAddLess_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAddLess.ButtonClicked

        Select Case e.Column
            Case 2, 5 'Add/Less
                ' The details form is kept on top and this form is disabled, so the user works
                ' only in the details form while it is shown.
                frmBussAddLessDetails.TopMost = True
                Me.Enabled = False
                If e.Column = 2 Then
                    ' A caption that GetSection does not recognise gives an empty section string.
                    frmBussAddLessDetails.Section = GetSection(sprAddLess_Sheet1.Cells(e.Row, 0).Text)
                Else
                    frmBussAddLessDetails.Section = GetSection(sprAddLess_Sheet1.Cells(e.Row, 3).Text)
                End If
                If e.Column = 2 Then
                    frmBussAddLessDetails.Text = "Add - " & sprAddLess_Sheet1.Cells(e.Row, 0).Text
                ElseIf e.Column = 5 Then
                    frmBussAddLessDetails.Text = "Less - " & sprAddLess_Sheet1.Cells(e.Row, 3).Text
                End If
                frmBussAddLessDetails.Show()
                frmBussAddLessDetails.BringToFront()

        End Select

    End Sub

    ''' <summary>
    ''' Runs when the user advances forward past the grid's end. It grows the sheet by one row,
    ''' recolours alternating rows, and scrolls the new last row to the top of the first viewport.
    ''' For example, 5 rows become 6 and row index 5 becomes the top row. The recolour and scroll
    ''' act on whatever activeSpread holds, not directly on sprAddLess.
    ''' </summary>
    Private Sub sprAddLess_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAddLess.Advance
        Dim objView As SheetView

        If e.AdvanceNext = True Then
            sprAddLess_Sheet1.RowCount = sprAddLess_Sheet1.RowCount + 1
            objView = CType(activeSpread, FpSpread).ActiveSheet
            SetSpreadAlternatingRowColor(objView)
            CType(activeSpread, FpSpread).ActiveSheet = objView
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub

    ''' <summary>
    ''' Turns a grid caption into a section code by exact string match, so the captions must match
    ''' character for character, including the double space in the exempt-income caption.
    ''' </summary>
    Private Function GetSection(ElementToOpen As String) As String

        Select Case ElementToOpen
            Case "Amount debited to P & L A/c to the extent disallowable u/s 36"
                Return "36"
            Case "Amount debited to P & L A/c to the extent disallowable u/s 37"
                Return "37"
            Case "Amount debited to P & L A/c to the extent disallowable u/s 40"
                Return "40"
            Case "Amount debited to P & L A/c to the extent disallowable u/s 40A"
                Return "40A"
            Case "Amount debited to P & L A/c disallowable u/s 43B"
                Return "43B disallowable"
            Case "Deemed income under section 43CA"
                Return "43CA"
            Case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA"
                Return "33"
            Case "Expenses debited to P&L A/c considered under other heads of income"
                Return "Expence Other Heads Income"
            Case "Any other item or items of addition u/s 28 to 44DA"
                Return "28 to 44DA"
            Case "Deduction u/s 35 in excess of amount debited to P & L A/c"
                Return "35"
            Case "Amt disallowable u/s 43B in any preceding PY but allowable during PY"
                Return "43B Allowable"
            Case "Deduction allowable u/s 35AC"
                Return "35AC"
            Case "Deduction u/s 10AA"
                Return "10AA"
            Case "Deduction u/s 10B"
                Return "10B"
            Case "Deduction u/s 10BA"
                Return "10BA"
            Case "Exempt Income included  in P & L A/c"
                Return "PL Exempt"
            Case "Income credited to P&L A/c consider under other heads of income"
                Return "OtherHeadsIncome"
            Case "Deduction u/s 10A"
                Return "10A"
            Case "Decrease in Profit or Increase in Loss on account of ICDS adjustments"
                Return "ICDS"
            Case "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                Return "ICDS_Add"

            ' Any caption not listed, including an empty cell, yields an empty section.
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Grows this sheet by one row and reapplies alternating row colours. Unlike the add/less
    ''' handler, it does not scroll.
    ''' </summary>
    Private Sub sprBussIncomeFromFirm_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBussIncomeFromFirm.Advance
        Dim objView As SheetView
        If e.AdvanceNext = True Then
            sprBussIncomeFromFirm_Sheet1.RowCount = sprBussIncomeFromFirm_Sheet1.RowCount + 1
            objView = sprBussIncomeFromFirm_Sheet1
            SetSpreadAlternatingRowColor(objView)
            sprBussIncomeFromFirm_Sheet1 = objView
        End If
    End Sub

    ''' <summary>
    ''' Only appends a row; no recolouring is done here.
    ''' </summary>
    Private Sub sprLICAgent_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprLICAgent.Advance
        If e.AdvanceNext = True Then
            sprLICAgent_Sheet1.RowCount = sprLICAgent_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Handles edits to both the turnover box and the cash box. The year check is a string
    ''' comparison, which orders "YYYY-YY" values correctly, e.g. "2023-24" &lt; "2024-25".
    ''' </summary>
    Private Sub txtTotalTurnOver_TextChanged(sender As Object, e As System.EventArgs) Handles txtTotalTurnOver.TextChanged, txt44ADCash.TextChanged
        If strAY < "2024-25" Then
            txtOtherReceipt.Text = Val(txtTotalTurnOver.Text) - Val(txtacGTO.Text)
        Else
            ' Example for later years: turnover 1000, txtacGTO 200 and cash 100 give other
            ' receipts 800, other-mode receipts 700, and a note reading "Receipt in cash Rs. 100
            ' is 10% of the Turnover".
            txtOtherReceipt.Text = Val(txtTotalTurnOver.Text) - Val(txtacGTO.Text)
            txt44ADOthMode.Text = Val(txtTotalTurnOver.Text) - Val(txtacGTO.Text) - Val(txt44ADCash.Text)
            If Val(txt44ADCash.Text) > 0 Then
                lblnote44AD.Visible = True
                lblNote44AD1.Visible = True
                ' The cash share is rounded to two decimals.
                lblnote44AD.Text = "Receipt in cash Rs. " & Val(txt44ADCash.Text).ToString & " is " & Math.Round(Val(txt44ADCash.Text) * 100 / Val(txtTotalTurnOver.Text), 2).ToString & "% of the Turnover"
            End If
        End If
        ' Gross receipts mirror the turnover only while the books-not-maintained group is visible.
        If grpBooksNotMaintained.Visible = True Then
            txtGrossReceipts.Text = Val(txtTotalTurnOver.Text)
        End If
    End Sub

    ''' <summary>
    ''' Net profit is gross profit minus expenses. This handler and the expenses handler compute the
    ''' same thing, so editing either box keeps net profit current.
    ''' </summary>
    Private Sub txtGrossProfit_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossProfit.TextChanged
        txtNetProfit.Text = Val(txtGrossProfit.Text) - Val(txtExpences.Text)
    End Sub

    Private Sub txtExpences_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtExpences.TextChanged
        txtNetProfit.Text = Val(txtGrossProfit.Text) - Val(txtExpences.Text)
    End Sub

    ''' <summary>
    ''' Passes the edited row and column on, so the recalculation depends on which column the user
    ''' changed.
    ''' </summary>
    Private Sub sprLICAgent_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLICAgent.Change

        ChangeLICAgentDeatils(e.Row, e.Column)

    End Sub

    ''' <summary>
    ''' Column 1 holds the total commission and columns 2 to 4 its components. Column 5 is derived
    ''' from them, and column 6 is always column 1 minus column 5.
    ''' </summary>
    Private Sub ChangeLICAgentDeatils(Row As Integer, Col As Integer)

        ' A total above 60000 triggers the message and zeroes the whole row, so the
        ' column-specific logic below then works on zeros.
        If sprLICAgent_Sheet1.Cells(Row, 1).Value > 60000 Then
            ShowMessage("Commission earned is greater than 60,000/- hence the benefit of ad hoc deduction will not be available. Please select Books of Account maintained and input Profit in Business Details Table.")
            sprLICAgent_Sheet1.Cells(Row, 1).Value = 0
            sprLICAgent_Sheet1.Cells(Row, 2).Value = 0
            sprLICAgent_Sheet1.Cells(Row, 3).Value = 0
            sprLICAgent_Sheet1.Cells(Row, 4).Value = 0
            sprLICAgent_Sheet1.Cells(Row, 5).Value = 0
            sprLICAgent_Sheet1.Cells(Row, 6).Value = 0
        End If
        ' Each branch recomputes only what depends on the edited column.
        Select Case Col
            ' Editing the total resets every dependent column to zero before recomputing.
            Case 1
                sprLICAgent_Sheet1.Cells(Row, 2).Value = 0
                sprLICAgent_Sheet1.Cells(Row, 3).Value = 0
                sprLICAgent_Sheet1.Cells(Row, 4).Value = 0
                sprLICAgent_Sheet1.Cells(Row, 5).Value = 0
                sprLICAgent_Sheet1.Cells(Row, 6).Value = 0
                If Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) > 60000 Then
                    sprLICAgent_Sheet1.Cells(Row, 2).Text = ""
                    sprLICAgent_Sheet1.Cells(Row, 3).Text = ""
                    sprLICAgent_Sheet1.Cells(Row, 4).Text = ""
                    sprLICAgent_Sheet1.Cells(Row, 5).Text = ""
                    sprLICAgent_Sheet1.Cells(Row, 6).Text = ""
                    sprLICAgent_Sheet1.Cells(Row, 2).Locked = True
                    sprLICAgent_Sheet1.Cells(Row, 3).Locked = True
                    sprLICAgent_Sheet1.Cells(Row, 4).Locked = True
                    sprLICAgent_Sheet1.Cells(Row, 5).Locked = True
                    sprLICAgent_Sheet1.Cells(Row, 6).Locked = True
                    sprLICAgent_Sheet1.Cells(Row, 5).Text = ""
                    sprLICAgent_Sheet1.Cells(Row, 6).Text = ""
                Else
                    sprLICAgent_Sheet1.Cells(Row, 2).Locked = False
                    sprLICAgent_Sheet1.Cells(Row, 3).Locked = False
                    sprLICAgent_Sheet1.Cells(Row, 4).Locked = False
                    sprLICAgent_Sheet1.Cells(Row, 5).Locked = False
                    sprLICAgent_Sheet1.Cells(Row, 6).Locked = False
                    ' Columns 2 to 4 were just zeroed, so this branch always runs and column 5 is
                    ' a third of the total. For example, 30000 gives 10000 in column 5 and 20000
                    ' in column 6. Math.Round rounds exact halves to the even neighbour.
                    If Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) = 0 And Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) = 0 Then
                        sprLICAgent_Sheet1.Cells(Row, 5).Value = Math.Round((Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 4).Value)) / 3, 0)
                        sprLICAgent_Sheet1.Cells(Row, 6).Value = Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 5).Value)
                    End If
                End If

            Case 2
                ' Column 3 becomes whatever part of the total column 2 does not cover, floored at
                ' zero. For example, a total of 50000 with 10000 in column 2 gives 40000.
                sprLICAgent_Sheet1.Cells(Row, 3).Value = Val(Val(sprLICAgent_Sheet1.Cells(Row, 1).Value)) - Val(Val(sprLICAgent_Sheet1.Cells(Row, 2).Value))
                sprLICAgent_Sheet1.Cells(Row, 3).Value = IIf(Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) > 0, Val(sprLICAgent_Sheet1.Cells(Row, 3).Value), 0)

                If Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) > 0 Or Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) > 0 Then
                    ' Column 5 is half of column 2 plus 15% of column 3, capped at 20000. For
                    ' example, 10000 and 40000 give 5000 + 6000 = 11000, and column 6 becomes
                    ' 39000. With 40000 and 20000 the sum is 23000, so the cap gives 20000.
                    sprLICAgent_Sheet1.Cells(Row, 5).Value = Math.Round(Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) / 2 + Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) * 0.15)

                    sprLICAgent_Sheet1.Cells(Row, 5).Value = IIf(Val(sprLICAgent_Sheet1.Cells(Row, 5).Value) < 20000, Val(sprLICAgent_Sheet1.Cells(Row, 5).Value), 20000)
                    sprLICAgent_Sheet1.Cells(Row, 6).Value = Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 5).Value)
                Else
                    ' When neither component is positive, the one-third rule from column 1 applies
                    ' instead.
                    sprLICAgent_Sheet1.Cells(Row, 5).Value = Math.Round(Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) / 3)
                    sprLICAgent_Sheet1.Cells(Row, 6).Value = Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 5).Value)
                End If

                ' Only warns; the values already written stay in place.
                If Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) < Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) + Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) + Val(sprLICAgent_Sheet1.Cells(Row, 4).Value) Then
                    MsgBox("Component total exceeds total commission received", MsgBoxStyle.Information)
                End If
            Case 3
                ' Column 4 takes the remainder after columns 2 and 3, floored at zero. Str and Val
                ' round-trip the number as text. For example, 50000 − 10000 − 25000 leaves 15000,
                ' and column 5 becomes 5000 + 3750 = 8750.
                sprLICAgent_Sheet1.Cells(Row, 4).Value = Str(Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 3).Value))
                sprLICAgent_Sheet1.Cells(Row, 4).Value = IIf(Val(sprLICAgent_Sheet1.Cells(Row, 4).Value) > 0, Val(sprLICAgent_Sheet1.Cells(Row, 4).Value), 0)
                If Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) > 0 Or Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) > 0 Then
                    sprLICAgent_Sheet1.Cells(Row, 5).Value = Math.Round(Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) / 2 + Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) * 0.15)

                    sprLICAgent_Sheet1.Cells(Row, 5).Value = IIf(Val(sprLICAgent_Sheet1.Cells(Row, 5).Value) < 20000, Val(sprLICAgent_Sheet1.Cells(Row, 5).Value), 20000)
                    sprLICAgent_Sheet1.Cells(Row, 6).Value = Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 5).Value)
                Else
                    sprLICAgent_Sheet1.Cells(Row, 5).Value = Math.Round(Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) / 3)
                    sprLICAgent_Sheet1.Cells(Row, 6).Value = Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 5).Value)
                End If
                If Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) < Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) + Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) + Val(sprLICAgent_Sheet1.Cells(Row, 4).Value) Then
                    MsgBox("Component total exceeds total commission received", MsgBoxStyle.Information)
                End If

            Case 4
                ' Column 4 affects column 5 only when columns 2 and 3 are both zero. For example,
                ' a total of 30000 with 6000 in column 4 gives 8000 in column 5 and 22000 in
                ' column 6. If column 4 exceeds the total, column 5 clamps to 0 and column 6
                ' equals the total.
                If Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) = 0 And Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) = 0 Then
                    sprLICAgent_Sheet1.Cells(Row, 5).Value = Math.Round((Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 4).Value)) / 3)
                    sprLICAgent_Sheet1.Cells(Row, 5).Value = IIf(Val(sprLICAgent_Sheet1.Cells(Row, 5).Value) > 0, Val(sprLICAgent_Sheet1.Cells(Row, 5).Value), 0)
                    sprLICAgent_Sheet1.Cells(Row, 6).Value = Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) - Val(sprLICAgent_Sheet1.Cells(Row, 5).Value)
                End If
                If Val(sprLICAgent_Sheet1.Cells(Row, 1).Value) < Val(sprLICAgent_Sheet1.Cells(Row, 2).Value) + Val(sprLICAgent_Sheet1.Cells(Row, 3).Value) + Val(sprLICAgent_Sheet1.Cells(Row, 4).Value) Then
                    MsgBox("Component total exceeds total commission received", MsgBoxStyle.Information)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Fires on any of the three inputs. Gross turnover is work done minus material supplied, and
    ''' gross receipts are that figure minus txtCivilacGTO. The second line reads back the text the
    ''' first line just wrote.
    ''' </summary>
    Private Sub txtContractorWorkDone_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtContractorMaterialSupplied.TextChanged, txtContractorWorkDone.TextChanged, txtCivilacGTO.TextChanged
        ' Writing gross receipts here raises txtContractorGrossReceipt_TextChanged, so profit
        ' updates in the same edit.
        txtContractorGTO.Text = Val(txtContractorWorkDone.Text) - Val(txtContractorMaterialSupplied.Text)
        txtContractorGrossReceipt.Text = Val(txtContractorGTO.Text) - Val(txtCivilacGTO.Text)
    End Sub

    Private Sub txtContractorGrossReceipt_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtContractorGrossReceipt.TextChanged

        ' Profit is 8% of gross receipts rounded up to a whole number. For example, 123456 gives
        ' 9876.48, which becomes 9877, and −1000 gives −80.
        txtContractorProfit.Text = Decimal.Ceiling(Val(txtContractorGrossReceipt.Text) * 0.08)


    End Sub

    ''' <summary>
    ''' Every cell change in the firm-income grid recomputes the total through TotalFirmIncome.
    ''' </summary>
    Private Sub sprBussIncomeFromFirm_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBussIncomeFromFirm.Change
        TotalFirmIncome()
    End Sub


End Class
