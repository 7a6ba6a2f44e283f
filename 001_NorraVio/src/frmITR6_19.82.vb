' Recomputes derived totals on the form whenever a spreadsheet cell or a text box changes.
' sprIndPL_Change adds column 5 rows into subtotal rows and chains those subtotals into a running
' result (row 89, then 95, 98, 100 and onward). It then pushes its results, combined with
' sprPLAccount column 6, into sprSchBP and sprMAT, and calls sprMAT_Change so that sheet
' recomputes too. The text-box handlers each add a group of boxes into one total box. The
' sprOSOther handlers add a row on forward advance, record the clicked spread, resize it on enter
' and leave, and total its column 1 into txtOSOthers.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The statement order matters because later formulas read subtotal cells written earlier in
    ''' this same handler: 13 feeds 14, several subtotals feed 89, and 89 feeds 95, 98 and onward.
    ''' Val turns blank or non-numeric cells into 0, so empty rows count as zero.
    ''' </summary>
    Private Sub sprIndPL_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIndPL.Change
        ' Row 13 sums rows 2 to 12. For example, with 100 in row 2, 50 in row 3 and the rest
        ' blank, row 13 shows 150.
        sprIndPL_Sheet1.Cells(13, 5).Text = Val(sprIndPL_Sheet1.Cells(2, 5).Value) + Val(sprIndPL_Sheet1.Cells(3, 5).Value) + _
                                         Val(sprIndPL_Sheet1.Cells(4, 5).Value) + Val(sprIndPL_Sheet1.Cells(5, 5).Value) + _
                                         Val(sprIndPL_Sheet1.Cells(6, 5).Value) + Val(sprIndPL_Sheet1.Cells(7, 5).Value) + _
                                         Val(sprIndPL_Sheet1.Cells(8, 5).Value) + Val(sprIndPL_Sheet1.Cells(9, 5).Value) + _
                                         Val(sprIndPL_Sheet1.Cells(10, 5).Value) + Val(sprIndPL_Sheet1.Cells(11, 5).Value) + _
                                         Val(sprIndPL_Sheet1.Cells(12, 5).Value)

        ' Row 14 adds row 0 to the row 13 subtotal just written, so this line must stay after the
        ' statement above.
        sprIndPL_Sheet1.Cells(14, 5).Text = Val(sprIndPL_Sheet1.Cells(0, 5).Value) + Val(sprIndPL_Sheet1.Cells(13, 5).Value)

        ' Rows 22 to 31 collapse into row 32, which row 89 uses instead of the individual rows.
        sprIndPL_Sheet1.Cells(32, 5).Text = Val(sprIndPL_Sheet1.Cells(22, 5).Value) + Val(sprIndPL_Sheet1.Cells(23, 5).Value) + _
                                           Val(sprIndPL_Sheet1.Cells(24, 5).Value) + Val(sprIndPL_Sheet1.Cells(25, 5).Value) + _
                                           Val(sprIndPL_Sheet1.Cells(26, 5).Value) + Val(sprIndPL_Sheet1.Cells(27, 5).Value) + _
                                           Val(sprIndPL_Sheet1.Cells(28, 5).Value) + Val(sprIndPL_Sheet1.Cells(29, 5).Value) + _
                                           Val(sprIndPL_Sheet1.Cells(30, 5).Value) + Val(sprIndPL_Sheet1.Cells(31, 5).Value)

        ' This and the next three statements write small subtotals (40, 50, 54, 58) that are
        ' consumed only through row 89.
        sprIndPL_Sheet1.Cells(40, 5).Text = Val(sprIndPL_Sheet1.Cells(36, 5).Value) + Val(sprIndPL_Sheet1.Cells(37, 5).Value) + _
                                           Val(sprIndPL_Sheet1.Cells(38, 5).Value) + Val(sprIndPL_Sheet1.Cells(39, 5).Value)

        sprIndPL_Sheet1.Cells(50, 5).Text = Val(sprIndPL_Sheet1.Cells(48, 5).Value) + Val(sprIndPL_Sheet1.Cells(49, 5).Value)

        sprIndPL_Sheet1.Cells(54, 5).Text = Val(sprIndPL_Sheet1.Cells(52, 5).Value) + Val(sprIndPL_Sheet1.Cells(53, 5).Value)

        sprIndPL_Sheet1.Cells(58, 5).Text = Val(sprIndPL_Sheet1.Cells(56, 5).Value) + Val(sprIndPL_Sheet1.Cells(57, 5).Value)

        ' Rows 71 to 79 collapse into row 80. Rows 83 to 85 go into row 86 below, and both results
        ' feed row 89.
        sprIndPL_Sheet1.Cells(80, 5).Text = Val(sprIndPL_Sheet1.Cells(71, 5).Value) + Val(sprIndPL_Sheet1.Cells(72, 5).Value) + _
                                          Val(sprIndPL_Sheet1.Cells(73, 5).Value) + Val(sprIndPL_Sheet1.Cells(74, 5).Value) + _
                                          Val(sprIndPL_Sheet1.Cells(75, 5).Value) + Val(sprIndPL_Sheet1.Cells(76, 5).Value) + _
                                          Val(sprIndPL_Sheet1.Cells(77, 5).Value) + Val(sprIndPL_Sheet1.Cells(78, 5).Value) + _
                                          Val(sprIndPL_Sheet1.Cells(79, 5).Value)

        sprIndPL_Sheet1.Cells(86, 5).Text = Val(sprIndPL_Sheet1.Cells(83, 5).Value) + Val(sprIndPL_Sheet1.Cells(84, 5).Value) + _
                                          Val(sprIndPL_Sheet1.Cells(85, 5).Value)

        ' Row 89 is row 14 minus a deduction total. That total uses subtotal rows 32, 40, 50, 54,
        ' 80 and 86 rather than their component rows, so nothing is counted twice. Example: row 14
        ' = 1000, row 15 = 200, row 32 = 300, others blank, gives 500.
        sprIndPL_Sheet1.Cells(89, 5).Text = Val(sprIndPL_Sheet1.Cells(14, 5).Value) - (Val(sprIndPL_Sheet1.Cells(15, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(16, 5).Value) + Val(sprIndPL_Sheet1.Cells(17, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(18, 5).Value) + Val(sprIndPL_Sheet1.Cells(19, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(20, 5).Value) + Val(sprIndPL_Sheet1.Cells(32, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(40, 5).Value) + Val(sprIndPL_Sheet1.Cells(41, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(42, 5).Value) + Val(sprIndPL_Sheet1.Cells(43, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(44, 5).Value) + Val(sprIndPL_Sheet1.Cells(45, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(46, 5).Value) + Val(sprIndPL_Sheet1.Cells(50, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(54, 5).Value) + Val(sprIndPL_Sheet1.Cells(58, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(59, 5).Value) + Val(sprIndPL_Sheet1.Cells(60, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(61, 5).Value) + Val(sprIndPL_Sheet1.Cells(62, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(63, 5).Value) + Val(sprIndPL_Sheet1.Cells(64, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(65, 5).Value) + Val(sprIndPL_Sheet1.Cells(66, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(67, 5).Value) + Val(sprIndPL_Sheet1.Cells(68, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(69, 5).Value) + Val(sprIndPL_Sheet1.Cells(80, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(81, 5).Value) + Val(sprIndPL_Sheet1.Cells(82, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(86, 5).Value) + Val(sprIndPL_Sheet1.Cells(87, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(88, 5).Value))

        ' Row 93 must exist before row 95 subtracts it.
        sprIndPL_Sheet1.Cells(93, 5).Text = Val(sprIndPL_Sheet1.Cells(91, 5).Value) + Val(sprIndPL_Sheet1.Cells(92, 5).Value)

        ' Row 95 is row 89 less rows 93 and 94. Example: 500 − 100 − 50 = 350.
        sprIndPL_Sheet1.Cells(95, 5).Text = Val(sprIndPL_Sheet1.Cells(89, 5).Value) - Val(sprIndPL_Sheet1.Cells(93, 5).Value) - Val(sprIndPL_Sheet1.Cells(94, 5).Value)

        ' Row 98 carries on from row 95 and is reused by rows 100 and 126 and by the sprMAT update
        ' below.
        sprIndPL_Sheet1.Cells(98, 5).Text = Val(sprIndPL_Sheet1.Cells(95, 5).Value) - Val(sprIndPL_Sheet1.Cells(96, 5).Value) - Val(sprIndPL_Sheet1.Cells(97, 5).Value)

        ' Row 100 adds row 99 back to row 98. Row 108 below then subtracts the rows 102 to 106
        ' total kept in row 107.
        sprIndPL_Sheet1.Cells(100, 5).Text = Val(sprIndPL_Sheet1.Cells(98, 5).Value) + Val(sprIndPL_Sheet1.Cells(99, 5).Value)

        sprIndPL_Sheet1.Cells(107, 5).Text = Val(sprIndPL_Sheet1.Cells(102, 5).Value) + Val(sprIndPL_Sheet1.Cells(103, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(104, 5).Value) + Val(sprIndPL_Sheet1.Cells(105, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(106, 5).Value)

        sprIndPL_Sheet1.Cells(108, 5).Text = Val(sprIndPL_Sheet1.Cells(100, 5).Value) - Val(sprIndPL_Sheet1.Cells(107, 5).Value)

        ' Rows 117 and 125 are separate group totals that, with row 98, form row 126.
        sprIndPL_Sheet1.Cells(117, 5).Text = Val(sprIndPL_Sheet1.Cells(110, 5).Value) + Val(sprIndPL_Sheet1.Cells(111, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(112, 5).Value) + Val(sprIndPL_Sheet1.Cells(113, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(114, 5).Value) + Val(sprIndPL_Sheet1.Cells(115, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(116, 5).Value)

        sprIndPL_Sheet1.Cells(125, 5).Text = Val(sprIndPL_Sheet1.Cells(119, 5).Value) + Val(sprIndPL_Sheet1.Cells(120, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(121, 5).Value) + Val(sprIndPL_Sheet1.Cells(122, 5).Value) + _
                                             Val(sprIndPL_Sheet1.Cells(123, 5).Value) + Val(sprIndPL_Sheet1.Cells(124, 5).Value)

        sprIndPL_Sheet1.Cells(126, 5).Text = Val(sprIndPL_Sheet1.Cells(98, 5).Value) + Val(sprIndPL_Sheet1.Cells(117, 5).Value) + _
                                      Val(sprIndPL_Sheet1.Cells(125, 5).Value)

        ' Row 129 takes its inputs from the two rows beneath it, rows 130 and 131. Row 136 is
        ' built the same way from rows 137 and 138.
        sprIndPL_Sheet1.Cells(129, 5).Text = Val(sprIndPL_Sheet1.Cells(130, 5).Value) + Val(sprIndPL_Sheet1.Cells(131, 5).Value)

        ' Rows 134 and 141 are differences of the rows just above them, and row 142 combines the
        ' two.
        sprIndPL_Sheet1.Cells(134, 5).Text = Val(sprIndPL_Sheet1.Cells(132, 5).Value) - Val(sprIndPL_Sheet1.Cells(133, 5).Value)

        sprIndPL_Sheet1.Cells(136, 5).Text = Val(sprIndPL_Sheet1.Cells(137, 5).Value) + Val(sprIndPL_Sheet1.Cells(138, 5).Value)

        sprIndPL_Sheet1.Cells(141, 5).Text = Val(sprIndPL_Sheet1.Cells(139, 5).Value) - Val(sprIndPL_Sheet1.Cells(140, 5).Value)

        sprIndPL_Sheet1.Cells(142, 5).Text = Val(sprIndPL_Sheet1.Cells(134, 5).Value) + Val(sprIndPL_Sheet1.Cells(141, 5).Value)


        ' The sprSchBP figure is overwritten only while blnAutoCalculate is set. Otherwise that
        ' cell keeps whatever value it already holds.
        If blnAutoCalculate Then
            ' Row 94 of both sheets is added together. sprPLAccount keeps its figure in column 6,
            ' while this sheet uses column 5.
            sprSchBP_Sheet1.Cells(41, 5).Value = Val(sprPLAccount_Sheet1.Cells(94, 6).Value) + Val(sprIndPL_Sheet1.Cells(94, 5).Value)
        End If
        ' Unlike the line above, the sprMAT cell is refreshed on every change. It takes row 98
        ' from both sheets.
        sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(98, 6).Value) + Val(sprIndPL_Sheet1.Cells(98, 5).Value)

        ' Calling the handler directly with Nothing arguments makes sprMAT recompute from the
        ' value just written, so sprMAT_Change must not rely on sender or e.
        sprMAT_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' One handler serves all five boxes, and every edit recomputes the whole sum. Val reads only a
    ''' leading number, so "12abc" counts as 12 and "abc" as 0.
    ''' </summary>
    Private Sub txtOSbnksaving_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                txtOSbnksaving.TextChanged, txtOSTermDeposit.TextChanged, txtOSTaxRefund.TextChanged, txtOSotherinterest.TextChanged, _
                txtOSPassInc.TextChanged
        txtInterestIncome.Text = Val(txtOSbnksaving.Text) + Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text) + Val(txtOSPassInc.Text)
    End Sub

    Private Sub txtOSaggrtvaluewithoutcons562x_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                                              txtOSaggrtvaluewithoutcons562x.TextChanged, txtimmovpropwithoutcons562x.TextChanged, txtimmovpropinadeqcons562x.TextChanged, txtanyotherpropwithoutcons562x.TextChanged, txtanyotherpropinadeqcons562x.TextChanged

        ' Example: 1000 in the first box and 500 in the last, with the others blank, shows 1500.
        txtTot562x.Text = Val(txtOSaggrtvaluewithoutcons562x.Text) + Val(txtimmovpropwithoutcons562x.Text) + Val(txtimmovpropinadeqcons562x.Text) + Val(txtanyotherpropwithoutcons562x.Text) + Val(txtanyotherpropinadeqcons562x.Text)
    End Sub

    Private Sub sprOSOther_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSOther.Advance
        ' AdvanceNext is true when navigation moves forward past the end of the sheet, so a blank
        ' row is appended for the next entry. Backward moves add nothing.
        If e.AdvanceNext Then
            sprOSOther_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        ' Stores the clicked spread in the shared activeSpread field for other code on the form to
        ' act on.
        activeSpread = sprOSOther
    End Sub

    Private Sub sprOSOther_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles sprOSOther.Enter
        ' Enter expands the spread and Leave below shrinks it again, so the two calls stay paired.
        MaximiseSpread(sprOSOther)
    End Sub

    Private Sub sprOSOther_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles sprOSOther.Leave
        Call MinimisedSprad(sprOSOther)
    End Sub

    Private Sub sprOSOther_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim i As Short
        ' The total is reset first because the loop accumulates into the text box itself. Without
        ' the reset, each change would add onto the previous total.
        txtOSOthers.Text = 0
        ' NonEmptyRowCount limits the loop to rows up to the last one holding data, and blank rows
        ' in between add 0. Example: 100, blank, 25 gives 125.
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            txtOSOthers.Text = Val(txtOSOthers.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next

    End Sub

End Class
