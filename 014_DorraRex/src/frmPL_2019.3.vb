' Keeps the derived cells in column 6 of the P&L account sheet up to date, mirrors one of them
' into a text box, switches the visible sheet from three radio buttons, and opens the detail grid
' for a button cell on the manufacturing sheet. The detail handler first records the clicked row
' and column, the account type "PL" and the active sheet in form-level fields. It then shows the
' box and fills the grid from FinAmountDetails. Finally it runs the detail grid's change handler
' so totals reflect the loaded amounts.
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Math

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every change recomputes all derived cells, whichever cell was edited. Val turns empty or
    ''' non-numeric cells into 0. The statements must stay in this order because later totals read
    ''' cells written by earlier ones.
    ''' </summary>
    Sub sprPLAccountInd_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccountInd.Change

        sprPLAccountInd_Sheet1.Cells(13, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(2, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(3, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(4, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(5, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(6, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(7, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(8, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(9, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(10, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(11, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(12, 6).Value)
        ' Row 14 is row 0 plus the subtotal just written to row 13. For example, if rows 2 to 12
        ' hold 100 each and row 0 holds 500, row 13 becomes 1100 and row 14 becomes 1600.
        sprPLAccountInd_Sheet1.Cells(14, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(0, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(13, 6).Value)
        sprPLAccountInd_Sheet1.Cells(32, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(22, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(23, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(24, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(25, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(26, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(27, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(28, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(29, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(30, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(31, 6).Value)
        sprPLAccountInd_Sheet1.Cells(40, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(36, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(37, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(38, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(39, 6).Value)
        sprPLAccountInd_Sheet1.Cells(50, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(48, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(49, 6).Value)
        sprPLAccountInd_Sheet1.Cells(54, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(52, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(53, 6).Value)
        sprPLAccountInd_Sheet1.Cells(58, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(56, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(57, 6).Value)
        sprPLAccountInd_Sheet1.Cells(80, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(71, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(72, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(73, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(74, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(75, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(76, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(77, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(78, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(79, 6).Value)
        sprPLAccountInd_Sheet1.Cells(86, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(83, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(84, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(85, 6).Value)
        ' Row 89 is row 14 minus the listed rows. Where a group has a subtotal (32, 40, 50, 54,
        ' 58, 80, 86), only the subtotal is subtracted, so its detail rows are not counted twice.
        ' Rows not named here, such as 21 or 33 to 35, do not affect the result.
        sprPLAccountInd_Sheet1.Cells(89, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(14, 6).Value) - (Val(sprPLAccountInd_Sheet1.Cells(15, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(16, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(17, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(18, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(19, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(20, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(32, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(40, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(41, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(42, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(43, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(44, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(45, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(46, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(50, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(54, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(58, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(59, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(60, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(61, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(62, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(63, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(64, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(65, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(66, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(67, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(68, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(69, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(80, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(81, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(82, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(86, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(87, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(88, 6).Value))
        sprPLAccountInd_Sheet1.Cells(93, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(91, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(92, 6).Value)
        ' Rows 95, 98, 100 and 102 form a chain, each built from the one before. Row 89 must
        ' already be computed above for this chain to be correct.
        sprPLAccountInd_Sheet1.Cells(95, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(89, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(93, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(94, 6).Value)
        sprPLAccountInd_Sheet1.Cells(98, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(95, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(96, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(97, 6).Value)
        sprPLAccountInd_Sheet1.Cells(100, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(98, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(99, 6).Value)
        sprPLAccountInd_Sheet1.Cells(102, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(100, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(101, 6).Value)
        sprPLAccountInd_Sheet1.Cells(107, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(104, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(105, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(106, 6).Value)
        sprPLAccountInd_Sheet1.Cells(111, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(109, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(110, 6).Value)
        sprPLAccountInd_Sheet1.Cells(116, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(113, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(114, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(115, 6).Value)
        ' Unlike most rows, rows 120 and 127 total rows below them (121 and 122, 128 and 129).
        sprPLAccountInd_Sheet1.Cells(120, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(121, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(122, 6).Value)
        sprPLAccountInd_Sheet1.Cells(125, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(123, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(124, 6).Value)
        sprPLAccountInd_Sheet1.Cells(127, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(128, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(129, 6).Value)
        sprPLAccountInd_Sheet1.Cells(132, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(130, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(131, 6).Value)
        ' Row 133 combines the differences in rows 125 and 132, so it must come after both of
        ' them.
        sprPLAccountInd_Sheet1.Cells(133, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(125, 6).Value) + Val(sprPLAccountInd_Sheet1.Cells(132, 6).Value)
        sprPLAccountInd_Sheet1.Cells(138, 6).Text = Val(sprPLAccountInd_Sheet1.Cells(136, 6).Value) - Val(sprPLAccountInd_Sheet1.Cells(137, 6).Value)
        ' The text box shows row 98, which was computed earlier in this handler.
        txtProfitAfterTaxPL.Text = Val(sprPLAccountInd_Sheet1.Cells(98, 6).Value)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when a button becomes checked and also when it becomes unchecked.
    ''' Switching options therefore calls ShowSpreadSheet once for the old button and once for the
    ''' new one.
    ''' </summary>
    Private Sub rdoManufacturing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoManufacturing.CheckedChanged
        ShowSpreadSheet("Manu")
    End Sub
    Private Sub rdoTrading_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTrading.CheckedChanged
        ShowSpreadSheet("Trading")
    End Sub
    Private Sub rdoPL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoPL.CheckedChanged
        ShowSpreadSheet("PL")
    End Sub

    ''' <summary>
    ''' Runs when a button cell on the manufacturing sheet is clicked, and loads that cell's saved
    ''' detail lines into sprBSDetails.
    ''' </summary>
    Private Sub sprManu_Ac_Ind_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprManu_Ac_Ind.ButtonClicked
        Dim strScheduleNo As String = Nothing
        Dim DT As DataTable

        ' Clears only the data (dataOnly True) from the detail grid, so lines from a previous cell
        ' do not remain.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprManu_Ac_Ind_Sheet1.ActiveRowIndex
        ' The stored column is the clicked column plus one, not the clicked column itself.
        intDetailColNo = e.Column + 1

        ' The cell's Tag is the key passed to ShowPLAccountBox. One specific value relabels the
        ' first detail column as "PAN" instead of "Description".
        strScheduleNo = sprManu_Ac_Ind_Sheet1.Cells(e.Row, e.Column).Tag

        If strScheduleNo = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        ' These fields are set before the box opens. The account type is "PL" even though the
        ' click came from the manufacturing sheet.
        strDetailsAcType = "PL"
        sprActiveSheet = sprManu_Ac_Ind_Sheet1

        ShowPLAccountBox("Profit and Loss Account", strScheduleNo)
        sprBSDetails.SetViewportTopRow(0, 0)

        ' Filters by assessee, year, the header label and the chosen business. Single quotes are
        ' doubled in the two text values; lblHD is read after ShowPLAccountBox has run.
        StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "' and AccountType='PL'"
        DT = GetTable(StrSql)
        For i As Integer = 0 To DT.Rows.Count - 1
            ' The grid grows once i reaches the last row. For example, with 5 rows, at i = 4 the
            ' count becomes 6, so one empty row always stays below the loaded data.
            If Not i < sprBSDetails_Sheet1.Rows.Count - 1 Then sprBSDetails_Sheet1.Rows.Count += 1
            sprBSDetails_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("Discription").ToString
            sprBSDetails_Sheet1.Cells(i, 1).Value = DT.Rows(i).Item("Amount").ToString
        Next
        ' Calls the detail grid's change handler with no event arguments, so the loaded amounts
        ' are totalled as if the user had typed them.
        sprBSDetails_Change(Nothing, Nothing)

        ' Puts the cursor in the first cell, ready for editing.
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

End Class
