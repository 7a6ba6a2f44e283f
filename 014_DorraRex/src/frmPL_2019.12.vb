' Shows a firm's profit and loss grid, where a button in a row opens a detail grid and each edit
' recomputes the total rows in column 6. The click handler first sets shared fields (row and
' column numbers, account type "PL", active sheet). It then calls ShowPLAccountBox and reads lblHD
' afterwards to choose which table fills the detail grid. It ends by running the detail grid's
' change handler directly. The change handler is a fixed chain in which later totals read cells
' written by earlier lines, so the statement order is part of the arithmetic.
Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    Private Sub sprPLFirm_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLFirm.ButtonClicked

        ' The final True argument limits the clear to cell data, so the previous heading's rows
        ' are wiped but the sheet's layout stays.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)

        intDetailRowNo = sprPLFirm_Sheet1.ActiveRowIndex
        ' The stored column is one past the clicked index; a click in column 6 stores 7.
        intDetailColNo = e.Column + 1

        ' The clicked cell's Tag names the line item, and the same Tag is passed to
        ' ShowPLAccountBox below.
        If sprPLFirm_Sheet1.Cells(e.Row, e.Column).Tag = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If

        strDetailsAcType = "PL"

        sprActiveSheet = sprPLFirm_Sheet1

        ShowPLAccountBox("Profit and Loss Account", sprPLFirm_Sheet1.Cells(e.Row, e.Column).Tag)

        sprBSDetails.SetViewportTopRow(0, 0)

        ' This is an exact text match on lblHD after ShowPLAccountBox has run, so any change to
        ' that label's wording sends the click to the FinAmountDetails branch instead.
        If lblHD.Text = "Bad debts more than 1 lakh-PL Account" Then

            ' Quotes in the business name are doubled so they cannot end the string literal.
            ' AssesseeNo is compared unquoted here but quoted in the other branch.
            StrSql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strFY & "' and Description='PLBaddbts' and ITRType='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
            Dim detailTable7 As DataTable = GetTable(StrSql)
            Dim i7 As Short

            ' Columns Col1 to Col10 of each stored row map in order onto grid columns 0 to 9. The
            ' Short counter would overflow past 32767 rows.
            For i7 = 0 To detailTable7.Rows.Count - 1
                ' The grid grows only when the row about to be filled is its last row, which keeps
                ' one blank row after the data. With 5 rows, indexes 0 to 3 fill without growth.
                ' At index 4 the count becomes 6, and row 5 stays empty.
                If i7 >= (sprBSDetails_Sheet1.RowCount - 1) Then sprBSDetails_Sheet1.RowCount += 1
                sprBSDetails_Sheet1.Cells(i7, 0).Text = detailTable7.Rows(i7).Item("Col1").ToString
                sprBSDetails_Sheet1.Cells(i7, 1).Text = detailTable7.Rows(i7).Item("Col2").ToString
                sprBSDetails_Sheet1.Cells(i7, 2).Text = detailTable7.Rows(i7).Item("Col3").ToString
                sprBSDetails_Sheet1.Cells(i7, 3).Text = detailTable7.Rows(i7).Item("Col4").ToString
                sprBSDetails_Sheet1.Cells(i7, 4).Text = detailTable7.Rows(i7).Item("Col5").ToString
                sprBSDetails_Sheet1.Cells(i7, 5).Text = detailTable7.Rows(i7).Item("Col6").ToString
                sprBSDetails_Sheet1.Cells(i7, 6).Text = detailTable7.Rows(i7).Item("Col7").ToString
                sprBSDetails_Sheet1.Cells(i7, 7).Text = detailTable7.Rows(i7).Item("Col8").ToString
                sprBSDetails_Sheet1.Cells(i7, 8).Text = detailTable7.Rows(i7).Item("Col9").ToString
                sprBSDetails_Sheet1.Cells(i7, 9).Text = detailTable7.Rows(i7).Item("Col10").ToString
            Next
        Else

            ' Only the description and amount are loaded, filtered by assessee, year, heading
            ' text, business and account type PL.
            StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "' and AccountType='PL'"
            Dim detailTable As DataTable = GetTable(StrSql)
            Dim i As Integer

            For i = 0 To detailTable.Rows.Count - 1
                ' The same growth rule as above keeps one spare row after the last amount.
                If i >= (sprBSDetails_Sheet1.Rows.Count - 1) Then sprBSDetails_Sheet1.Rows.Count += 1
                sprBSDetails_Sheet1.Cells(i, 0).Text = detailTable.Rows(i).Item("Discription").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Value = detailTable.Rows(i).Item("Amount").ToString
            Next
        End If

        ' Passing Nothing for both arguments recomputes the detail grid's totals for the rows just
        ' loaded.
        sprBSDetails_Change(Nothing, Nothing)
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)

    End Sub

    Public Sub sprPLFirm_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLFirm.Change

        ' Row 13 is the subtotal of rows 2 to 12, and row 14 below depends on it.
        sprPLFirm_Sheet1.Cells(13, 6).Text = Val(sprPLFirm_Sheet1.Cells(2, 6).Value) + Val(sprPLFirm_Sheet1.Cells(3, 6).Value) + Val(sprPLFirm_Sheet1.Cells(4, 6).Value) + Val(sprPLFirm_Sheet1.Cells(5, 6).Value) + Val(sprPLFirm_Sheet1.Cells(6, 6).Value) + Val(sprPLFirm_Sheet1.Cells(7, 6).Value) + Val(sprPLFirm_Sheet1.Cells(8, 6).Value) + Val(sprPLFirm_Sheet1.Cells(9, 6).Value) + Val(sprPLFirm_Sheet1.Cells(10, 6).Value) + Val(sprPLFirm_Sheet1.Cells(11, 6).Value) + Val(sprPLFirm_Sheet1.Cells(12, 6).Value)

        ' Row 14 adds row 0 to the row 13 subtotal. It must come after the line above, or it would
        ' read the old subtotal.
        sprPLFirm_Sheet1.Cells(14, 6).Text = Val(sprPLFirm_Sheet1.Cells(0, 6).Value) + Val(sprPLFirm_Sheet1.Cells(13, 6).Value)

        sprPLFirm_Sheet1.Cells(32, 6).Text = Val(sprPLFirm_Sheet1.Cells(22, 6).Value) + Val(sprPLFirm_Sheet1.Cells(23, 6).Value) + Val(sprPLFirm_Sheet1.Cells(24, 6).Value) + Val(sprPLFirm_Sheet1.Cells(25, 6).Value) + Val(sprPLFirm_Sheet1.Cells(26, 6).Value) + Val(sprPLFirm_Sheet1.Cells(27, 6).Value) + Val(sprPLFirm_Sheet1.Cells(28, 6).Value) + Val(sprPLFirm_Sheet1.Cells(29, 6).Value) + Val(sprPLFirm_Sheet1.Cells(30, 6).Value) + Val(sprPLFirm_Sheet1.Cells(31, 6).Value)

        sprPLFirm_Sheet1.Cells(40, 6).Text = Val(sprPLFirm_Sheet1.Cells(36, 6).Value) + Val(sprPLFirm_Sheet1.Cells(37, 6).Value) + Val(sprPLFirm_Sheet1.Cells(38, 6).Value) + Val(sprPLFirm_Sheet1.Cells(39, 6).Value)

        sprPLFirm_Sheet1.Cells(50, 6).Text = Val(sprPLFirm_Sheet1.Cells(48, 6).Value) + Val(sprPLFirm_Sheet1.Cells(49, 6).Value)

        sprPLFirm_Sheet1.Cells(54, 6).Text = Val(sprPLFirm_Sheet1.Cells(52, 6).Value) + Val(sprPLFirm_Sheet1.Cells(53, 6).Value)

        sprPLFirm_Sheet1.Cells(58, 6).Text = Val(sprPLFirm_Sheet1.Cells(56, 6).Value) + Val(sprPLFirm_Sheet1.Cells(57, 6).Value)

        sprPLFirm_Sheet1.Cells(80, 6).Text = Val(sprPLFirm_Sheet1.Cells(71, 6).Value) + Val(sprPLFirm_Sheet1.Cells(72, 6).Value) + Val(sprPLFirm_Sheet1.Cells(73, 6).Value) + Val(sprPLFirm_Sheet1.Cells(74, 6).Value) + Val(sprPLFirm_Sheet1.Cells(75, 6).Value) + Val(sprPLFirm_Sheet1.Cells(76, 6).Value) + Val(sprPLFirm_Sheet1.Cells(77, 6).Value) + Val(sprPLFirm_Sheet1.Cells(78, 6).Value) + Val(sprPLFirm_Sheet1.Cells(79, 6).Value)

        sprPLFirm_Sheet1.Cells(87, 6).Text = Val(sprPLFirm_Sheet1.Cells(84, 6).Value) + Val(sprPLFirm_Sheet1.Cells(85, 6).Value) + Val(sprPLFirm_Sheet1.Cells(86, 6).Value)

        ' Row 90 is row 14 minus a long list of rows that includes the subtotals in rows 32, 40,
        ' 50, 54, 58, 80 and 87, so all of those must be recomputed first. For example, if row 14
        ' holds 1000 and the only non-zero deductions are row 32 = 300 and row 40 = 200, row 90
        ' becomes 500.
        sprPLFirm_Sheet1.Cells(90, 6).Text = Val(sprPLFirm_Sheet1.Cells(14, 6).Value) - (Val(sprPLFirm_Sheet1.Cells(15, 6).Value) + Val(sprPLFirm_Sheet1.Cells(16, 6).Value) + Val(sprPLFirm_Sheet1.Cells(17, 6).Value) + Val(sprPLFirm_Sheet1.Cells(18, 6).Value) + Val(sprPLFirm_Sheet1.Cells(19, 6).Value) + Val(sprPLFirm_Sheet1.Cells(20, 6).Value) + Val(sprPLFirm_Sheet1.Cells(32, 6).Value) + Val(sprPLFirm_Sheet1.Cells(40, 6).Value) + Val(sprPLFirm_Sheet1.Cells(41, 6).Value) + Val(sprPLFirm_Sheet1.Cells(42, 6).Value) + Val(sprPLFirm_Sheet1.Cells(43, 6).Value) + Val(sprPLFirm_Sheet1.Cells(44, 6).Value) + Val(sprPLFirm_Sheet1.Cells(45, 6).Value) + Val(sprPLFirm_Sheet1.Cells(46, 6).Value) + Val(sprPLFirm_Sheet1.Cells(50, 6).Value) + Val(sprPLFirm_Sheet1.Cells(54, 6).Value) + Val(sprPLFirm_Sheet1.Cells(58, 6).Value) + Val(sprPLFirm_Sheet1.Cells(59, 6).Value) + Val(sprPLFirm_Sheet1.Cells(60, 6).Value) + Val(sprPLFirm_Sheet1.Cells(61, 6).Value) + Val(sprPLFirm_Sheet1.Cells(62, 6).Value) + Val(sprPLFirm_Sheet1.Cells(63, 6).Value) + Val(sprPLFirm_Sheet1.Cells(64, 6).Value) + Val(sprPLFirm_Sheet1.Cells(65, 6).Value) + Val(sprPLFirm_Sheet1.Cells(66, 6).Value) + Val(sprPLFirm_Sheet1.Cells(67, 6).Value) + Val(sprPLFirm_Sheet1.Cells(68, 6).Value) + Val(sprPLFirm_Sheet1.Cells(69, 6).Value) + Val(sprPLFirm_Sheet1.Cells(80, 6).Value) + Val(sprPLFirm_Sheet1.Cells(81, 6).Value) + Val(sprPLFirm_Sheet1.Cells(82, 6).Value) + Val(sprPLFirm_Sheet1.Cells(83, 6).Value) + Val(sprPLFirm_Sheet1.Cells(87, 6).Value) + Val(sprPLFirm_Sheet1.Cells(88, 6).Value) + Val(sprPLFirm_Sheet1.Cells(89, 6).Value))

        ' Row 95 is not part of this sum.
        sprPLFirm_Sheet1.Cells(98, 6).Text = Val(sprPLFirm_Sheet1.Cells(93, 6).Value) + Val(sprPLFirm_Sheet1.Cells(94, 6).Value) + Val(sprPLFirm_Sheet1.Cells(96, 6).Value) + Val(sprPLFirm_Sheet1.Cells(97, 6).Value)

        ' Row 100 subtracts rows 98 and 99 from row 90, so it needs both results written above.
        sprPLFirm_Sheet1.Cells(100, 6).Text = Val(sprPLFirm_Sheet1.Cells(90, 6).Value) - Val(sprPLFirm_Sheet1.Cells(98, 6).Value) - Val(sprPLFirm_Sheet1.Cells(99, 6).Value)

        ' Row 103 is the value copied to the profit-after-tax box at the end.
        sprPLFirm_Sheet1.Cells(103, 6).Text = Val(sprPLFirm_Sheet1.Cells(100, 6).Value) - Val(sprPLFirm_Sheet1.Cells(101, 6).Value) - Val(sprPLFirm_Sheet1.Cells(102, 6).Value)

        sprPLFirm_Sheet1.Cells(105, 6).Text = Val(sprPLFirm_Sheet1.Cells(103, 6).Value) + Val(sprPLFirm_Sheet1.Cells(104, 6).Value)

        sprPLFirm_Sheet1.Cells(107, 6).Text = Val(sprPLFirm_Sheet1.Cells(105, 6).Value) - Val(sprPLFirm_Sheet1.Cells(106, 6).Value)

        sprPLFirm_Sheet1.Cells(112, 6).Text = Val(sprPLFirm_Sheet1.Cells(109, 6).Value) + Val(sprPLFirm_Sheet1.Cells(110, 6).Value) + Val(sprPLFirm_Sheet1.Cells(111, 6).Value)

        sprPLFirm_Sheet1.Cells(116, 6).Text = Val(sprPLFirm_Sheet1.Cells(114, 6).Value) + Val(sprPLFirm_Sheet1.Cells(115, 6).Value)

        sprPLFirm_Sheet1.Cells(121, 6).Text = Val(sprPLFirm_Sheet1.Cells(118, 6).Value) + Val(sprPLFirm_Sheet1.Cells(119, 6).Value) + Val(sprPLFirm_Sheet1.Cells(120, 6).Value)

        ' Unlike the other totals, row 125 is the sum of the two rows beneath it.
        sprPLFirm_Sheet1.Cells(125, 6).Text = Val(sprPLFirm_Sheet1.Cells(126, 6).Value) + Val(sprPLFirm_Sheet1.Cells(127, 6).Value)

        ' Rows 131, 132, 137 and 138 form a short chain in which each line reads the one before
        ' it. For example, if row 130 is 50 and row 129 is 20, row 131 becomes 30. Row 132 then
        ' adds row 134 to that 30.
        sprPLFirm_Sheet1.Cells(131, 6).Text = Val(sprPLFirm_Sheet1.Cells(130, 6).Value) - Val(sprPLFirm_Sheet1.Cells(129, 6).Value)

        sprPLFirm_Sheet1.Cells(132, 6).Text = Val(sprPLFirm_Sheet1.Cells(131, 6).Value) + Val(sprPLFirm_Sheet1.Cells(134, 6).Value)

        sprPLFirm_Sheet1.Cells(137, 6).Text = Val(sprPLFirm_Sheet1.Cells(135, 6).Value) - Val(sprPLFirm_Sheet1.Cells(136, 6).Value)

        sprPLFirm_Sheet1.Cells(138, 6).Text = Val(sprPLFirm_Sheet1.Cells(130, 6).Value) + Val(sprPLFirm_Sheet1.Cells(137, 6).Value)

        sprPLFirm_Sheet1.Cells(143, 6).Text = Val(sprPLFirm_Sheet1.Cells(141, 6).Value) - Val(sprPLFirm_Sheet1.Cells(142, 6).Value)

        ' The box shows row 103, not rows 105 or 107, which are computed from it.
        txtProfitAfterTaxPL.Text = Val(sprPLFirm_Sheet1.Cells(103, 6).Value)


    End Sub

End Class
