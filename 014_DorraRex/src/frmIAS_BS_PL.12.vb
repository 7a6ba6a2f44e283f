' Recalculates the totals of a profit-and-loss sheet and opens a detail grid for line items.
' Whenever sprPLComp_19 changes, its handler rebuilds every subtotal and result row in column 6
' from other rows of that column. Each step runs after the rows it reads have been refreshed, and
' the result in row 98 is copied to txtProfitAfterTaxPL. Clicking a button cell in sprManu_Ac_Ind
' clears sprBSDetails and records the clicked position and account type in form-level fields. It
' then loads saved description and amount rows from FinAmountDetails and shows grbBSDetail on
' TabPage3 for editing.
Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the derived rows of column 6 on each change, top to bottom. Some rows are both
    ''' written and read in this handler (13, 14, 32, 40, 50, 54, 58, 80, 86, 89, 93, 95, 98, 100,
    ''' 107, 117, 125, 134, 141). So every statement must stay below the statements that produce its
    ''' inputs, or it reads the value left from the previous change. Moving a block upward, or
    ''' adding a row to a sum, needs that order rechecked.
    ''' </summary>
    Public Sub sprPLComp_19_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLComp_19.Change
        ' Val parses the leading number of each cell, so blank or non-numeric cells count as 0
        ' instead of raising an error. The Double sum is stored as cell text. For example, rows 2
        ' to 12 holding 100, 50 and nine blanks give 150 in row 13.
        sprPLComp_19_Sheet1.Cells(13, 6).Text = Val(sprPLComp_19_Sheet1.Cells(2, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(3, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(4, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(5, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(6, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(7, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(8, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(9, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(10, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(11, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(12, 6).Value)

        ' Row 14 adds row 0 to the row 13 subtotal written just above. With row 0 at 5000 and row
        ' 13 at 150, row 14 becomes 5150.
        sprPLComp_19_Sheet1.Cells(14, 6).Text = Val(sprPLComp_19_Sheet1.Cells(0, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(13, 6).Value)

        ' Row 32 is the subtotal of the detail rows 22 to 31. Later steps use only the subtotal,
        ' so those detail rows are never counted twice.
        sprPLComp_19_Sheet1.Cells(32, 6).Text = Val(sprPLComp_19_Sheet1.Cells(22, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(23, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(24, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(25, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(26, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(27, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(28, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(29, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(30, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(31, 6).Value)

        ' Row 40 subtotals rows 36 to 39 in the same way. Row 89 reads row 40 instead of its
        ' parts.
        sprPLComp_19_Sheet1.Cells(40, 6).Text = Val(sprPLComp_19_Sheet1.Cells(36, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(37, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(38, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(39, 6).Value)

        ' Rows 50, 54 and 58 are each the sum of the two rows directly above them, and row 89
        ' reads only these sums.
        sprPLComp_19_Sheet1.Cells(50, 6).Text = Val(sprPLComp_19_Sheet1.Cells(48, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(49, 6).Value)

        sprPLComp_19_Sheet1.Cells(54, 6).Text = Val(sprPLComp_19_Sheet1.Cells(52, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(53, 6).Value)

        sprPLComp_19_Sheet1.Cells(58, 6).Text = Val(sprPLComp_19_Sheet1.Cells(56, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(57, 6).Value)

        ' Row 80 subtotals rows 71 to 79, and row 86 below subtotals rows 83 to 85. Both totals
        ' feed row 89.
        sprPLComp_19_Sheet1.Cells(80, 6).Text = Val(sprPLComp_19_Sheet1.Cells(71, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(72, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(73, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(74, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(75, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(76, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(77, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(78, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(79, 6).Value)

        sprPLComp_19_Sheet1.Cells(86, 6).Text = Val(sprPLComp_19_Sheet1.Cells(83, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(84, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(85, 6).Value)

        ' Row 89 is row 14 minus one combined deduction. The deduction takes the single rows 15 to
        ' 20, 41 to 46, 59 to 69, 81, 82, 87 and 88, plus the subtotals 32, 40, 50, 54, 58, 80 and
        ' 86, never their detail rows. For example, row 14 at 5150 with all deductions summing to
        ' 4150 gives 1000.
        sprPLComp_19_Sheet1.Cells(89, 6).Text = Val(sprPLComp_19_Sheet1.Cells(14, 6).Value) - _
                                                (Val(sprPLComp_19_Sheet1.Cells(15, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(16, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(17, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(18, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(19, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(20, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(32, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(40, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(41, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(42, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(43, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(44, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(45, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(46, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(50, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(54, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(58, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(59, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(60, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(61, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(62, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(63, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(64, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(65, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(66, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(67, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(68, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(69, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(80, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(81, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(82, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(86, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(87, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(88, 6).Value))

        ' Row 93 adds rows 91 and 92. It must be computed before row 95, which subtracts it.
        sprPLComp_19_Sheet1.Cells(93, 6).Text = Val(sprPLComp_19_Sheet1.Cells(91, 6).Value) + _
                                                Val(sprPLComp_19_Sheet1.Cells(92, 6).Value)

        ' Row 95 is row 89 minus rows 93 and 94. With 1000, 80 and 20 it becomes 900.
        sprPLComp_19_Sheet1.Cells(95, 6).Text = Val(sprPLComp_19_Sheet1.Cells(89, 6).Value) - _
                                                Val(sprPLComp_19_Sheet1.Cells(93, 6).Value) - _
                                                Val(sprPLComp_19_Sheet1.Cells(94, 6).Value)

        ' Row 98 is row 95 minus rows 96 and 97. With 900, 100 and 50 it becomes 750; this value
        ' also feeds rows 100 and 126 and the text box.
        sprPLComp_19_Sheet1.Cells(98, 6).Text = Val(sprPLComp_19_Sheet1.Cells(95, 6).Value) - _
                                                Val(sprPLComp_19_Sheet1.Cells(96, 6).Value) - _
                                                Val(sprPLComp_19_Sheet1.Cells(97, 6).Value)

        ' Row 100 adds row 99 to row 98, and row 108 then subtracts the row 107 total of rows 102
        ' to 106. So row 107 must be written before row 108.
        sprPLComp_19_Sheet1.Cells(100, 6).Text = Val(sprPLComp_19_Sheet1.Cells(98, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(99, 6).Value)

        sprPLComp_19_Sheet1.Cells(107, 6).Text = Val(sprPLComp_19_Sheet1.Cells(102, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(103, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(104, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(105, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(106, 6).Value)

        sprPLComp_19_Sheet1.Cells(108, 6).Text = Val(sprPLComp_19_Sheet1.Cells(100, 6).Value) - _
                                                 Val(sprPLComp_19_Sheet1.Cells(107, 6).Value)

        ' Rows 117 and 125 are the subtotals of rows 110 to 116 and rows 119 to 124. Both must
        ' exist before row 126 combines them.
        sprPLComp_19_Sheet1.Cells(117, 6).Text = Val(sprPLComp_19_Sheet1.Cells(110, 6).Value) + _
                                                  Val(sprPLComp_19_Sheet1.Cells(111, 6).Value) + _
                                                  Val(sprPLComp_19_Sheet1.Cells(112, 6).Value) + _
                                                  Val(sprPLComp_19_Sheet1.Cells(113, 6).Value) + _
                                                  Val(sprPLComp_19_Sheet1.Cells(114, 6).Value) + _
                                                  Val(sprPLComp_19_Sheet1.Cells(115, 6).Value) + _
                                                  Val(sprPLComp_19_Sheet1.Cells(116, 6).Value)

        sprPLComp_19_Sheet1.Cells(125, 6).Text = Val(sprPLComp_19_Sheet1.Cells(119, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(120, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(121, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(122, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(123, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(124, 6).Value)

        ' Row 126 adds rows 117 and 125 to row 98, not to row 100 or row 108.
        sprPLComp_19_Sheet1.Cells(126, 6).Text = Val(sprPLComp_19_Sheet1.Cells(98, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(117, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(125, 6).Value)

        ' Rows 129 and 136 each sum the two rows directly beneath them. Rows 130, 131, 137 and 138
        ' are not written by this handler, so these lines do not depend on statement order.
        sprPLComp_19_Sheet1.Cells(129, 6).Text = Val(sprPLComp_19_Sheet1.Cells(130, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(131, 6).Value)

        ' Row 134 is row 132 minus row 133, and row 141 is row 139 minus row 140. Row 142 adds the
        ' two differences. For example, 500 − 200 and 300 − 100 give 300 and 200, so row 142 is
        ' 500.
        sprPLComp_19_Sheet1.Cells(134, 6).Text = Val(sprPLComp_19_Sheet1.Cells(132, 6).Value) - _
                                                 Val(sprPLComp_19_Sheet1.Cells(133, 6).Value)

        sprPLComp_19_Sheet1.Cells(136, 6).Text = Val(sprPLComp_19_Sheet1.Cells(137, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(138, 6).Value)

        sprPLComp_19_Sheet1.Cells(141, 6).Text = Val(sprPLComp_19_Sheet1.Cells(139, 6).Value) - _
                                                 Val(sprPLComp_19_Sheet1.Cells(140, 6).Value)

        sprPLComp_19_Sheet1.Cells(142, 6).Text = Val(sprPLComp_19_Sheet1.Cells(134, 6).Value) + _
                                                 Val(sprPLComp_19_Sheet1.Cells(141, 6).Value)

        ' Copies the freshly computed row 98 into the text box. It must stay after the row 98
        ' statement to show the current figure.
        txtProfitAfterTaxPL.Text = Val(sprPLComp_19_Sheet1.Cells(98, 6).Value)
    End Sub

    ''' <summary>
    ''' Opens the detail grid for the item behind a clicked button cell. Before the query, it sets
    ''' the form-level fields (row, column, account type, active sheet), then loads stored amounts
    ''' for the current assessee, year and header into sprBSDetails.
    ''' </summary>
    Private Sub sprManu_Ac_Ind_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprManu_Ac_Ind.ButtonClicked
        Dim StrTaggation As String = Nothing

        ' Clears the data of the whole detail sheet, leaving its formatting, so rows loaded for an
        ' earlier item cannot remain under the new ones.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprManu_Ac_Ind_Sheet1.ActiveRowIndex
        ' Stores the column to the right of the clicked button, not the button's own column,
        ' together with the active row.
        intDetailColNo = e.Column + 1
        ' The clicked cell's Tag names the item. Only the exact text "Bad debts-PL Account"
        ' relabels the first detail column to "PAN"; any other tag, including an empty one, keeps
        ' "Description".
        StrTaggation = sprManu_Ac_Ind_Sheet1.Cells(e.Row, e.Column).Tag
        If StrTaggation = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If

        strDetailsAcType = "IASPL"
        sprActiveSheet = sprManu_Ac_Ind_Sheet1
        ' lblHD.Text is read by the query below only after this call, so whatever the call leaves
        ' there sets the Header filter.
        ShowPLAccountBox("Profit and Loss Account", StrTaggation)
        sprBSDetails.SetViewportTopRow(0, 0)

        ' Single quotes in the assessee number, year and header are doubled so they stay inside
        ' the SQL string literals. strDetailsAcType is the constant just assigned.
        StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and FY='" & Replace(strFY, "'", "''") & "' and Header='" & Replace(lblHD.Text, "'", "''") & "' and AccountType='" & strDetailsAcType & "'"

        Dim DT As DataTable = GetTable(StrSql)

        ' An empty result makes the bound −1, so the loop is skipped and the grid stays cleared.
        Dim DTRowCount As Integer = DT.Rows.Count - 1
        For R As Integer = 0 To DTRowCount
            ' A new row is added once R reaches the last existing row, so at least one blank row
            ' always stays under the loaded data. For example, with 3 rows, R = 2 grows the sheet
            ' to 4, and R = 3 grows it to 5.
            If R >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                sprBSDetails_Sheet1.Rows.Count += 1
            End If
            sprBSDetails_Sheet1.Cells(R, 0).Text = DT.Rows(R).Item("Discription").ToString
            sprBSDetails_Sheet1.Cells(R, 1).Value = DT.Rows(R).Item("Amount").ToString
        Next

        ' Calls the detail change handler directly with no sender or event data, so its logic runs
        ' once over the rows just loaded.
        sprBSDetails_Change(Nothing, Nothing)
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
        ' Adds grbBSDetail to TabPage3's controls and raises it above the page's other controls,
        ' then gives it focus and makes it visible.
        TabPage3.Controls.Add(Me.grbBSDetail)
        grbBSDetail.BringToFront()
        grbBSDetail.Focus()
        grbBSDetail.Visible = True
        ' Resets the active cell to the top-left corner again after the group box has been shown.
        sprBSDetails_Sheet1.SetActiveCell(0, 0)

    End Sub
End Class
