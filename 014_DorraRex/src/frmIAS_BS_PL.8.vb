' Keeps a balance-sheet form's totals and detail entry working. When the liability grid changes,
' the subtotal and total cells in column 6 are recomputed from the amounts above them. A button
' click in the liability or asset grid first records the clicked row, column and sheet in
' form-level fields. It then opens the account box and loads the matching FinAmountDetails rows
' into the details grid. Finally it shows that grid inside pnlBS.
Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals are chained, so the order of these lines matters: later lines read cells written by
    ''' earlier ones. Val turns blank cells into zero. For example, rows 3 and 4 holding 100 and 50
    ''' make row 5 equal 150. Rows 8 to 11 summing to 40, plus 10 in row 13, make row 14 equal 50.
    ''' Row 15 is then 200.
    ''' </summary>
    Private Sub sprBSLiability_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSLiability.Change
        sprBSLiability_Sheet1.Cells(5, 6).Value = Val(sprBSLiability_Sheet1.Cells(3, 6).Value) + Val(sprBSLiability_Sheet1.Cells(4, 6).Value)
        sprBSLiability_Sheet1.Cells(12, 6).Value = Val(sprBSLiability_Sheet1.Cells(8, 6).Value) + Val(sprBSLiability_Sheet1.Cells(9, 6).Value) + Val(sprBSLiability_Sheet1.Cells(10, 6).Value) + Val(sprBSLiability_Sheet1.Cells(11, 6).Value)
        sprBSLiability_Sheet1.Cells(14, 6).Value = Val(sprBSLiability_Sheet1.Cells(12, 6).Value) + Val(sprBSLiability_Sheet1.Cells(13, 6).Value)
        sprBSLiability_Sheet1.Cells(15, 6).Value = Val(sprBSLiability_Sheet1.Cells(5, 6).Value) + Val(sprBSLiability_Sheet1.Cells(14, 6).Value)
        sprBSLiability_Sheet1.Cells(23, 6).Value = Val(sprBSLiability_Sheet1.Cells(21, 6).Value) + Val(sprBSLiability_Sheet1.Cells(22, 6).Value)
        sprBSLiability_Sheet1.Cells(29, 6).Value = Val(sprBSLiability_Sheet1.Cells(27, 6).Value) + Val(sprBSLiability_Sheet1.Cells(28, 6).Value)
        sprBSLiability_Sheet1.Cells(30, 6).Value = Val(sprBSLiability_Sheet1.Cells(25, 6).Value) + Val(sprBSLiability_Sheet1.Cells(29, 6).Value)
        sprBSLiability_Sheet1.Cells(37, 6).Value = Val(sprBSLiability_Sheet1.Cells(23, 6).Value) + Val(sprBSLiability_Sheet1.Cells(30, 6).Value) + Val(sprBSLiability_Sheet1.Cells(31, 6).Value) + Val(sprBSLiability_Sheet1.Cells(32, 6).Value) + Val(sprBSLiability_Sheet1.Cells(33, 6).Value) + Val(sprBSLiability_Sheet1.Cells(34, 6).Value) + Val(sprBSLiability_Sheet1.Cells(35, 6).Value) + Val(sprBSLiability_Sheet1.Cells(36, 6).Value)
        sprBSLiability_Sheet1.Cells(43, 6).Value = Val(sprBSLiability_Sheet1.Cells(41, 6).Value) + Val(sprBSLiability_Sheet1.Cells(42, 6).Value)
        sprBSLiability_Sheet1.Cells(48, 6).Value = Val(sprBSLiability_Sheet1.Cells(46, 6).Value) + Val(sprBSLiability_Sheet1.Cells(47, 6).Value)
        ' Rows 37, 43 and 48 must already be recomputed above before this line adds them.
        sprBSLiability_Sheet1.Cells(49, 6).Value = Val(sprBSLiability_Sheet1.Cells(37, 6).Value) + Val(sprBSLiability_Sheet1.Cells(38, 6).Value) + Val(sprBSLiability_Sheet1.Cells(39, 6).Value) + Val(sprBSLiability_Sheet1.Cells(43, 6).Value) + Val(sprBSLiability_Sheet1.Cells(44, 6).Value) + Val(sprBSLiability_Sheet1.Cells(48, 6).Value)
        sprBSLiability_Sheet1.Cells(56, 6).Value = Val(sprBSLiability_Sheet1.Cells(54, 6).Value) + Val(sprBSLiability_Sheet1.Cells(55, 6).Value)
        sprBSLiability_Sheet1.Cells(60, 6).Value = Val(sprBSLiability_Sheet1.Cells(56, 6).Value) + Val(sprBSLiability_Sheet1.Cells(57, 6).Value) + Val(sprBSLiability_Sheet1.Cells(58, 6).Value) + Val(sprBSLiability_Sheet1.Cells(59, 6).Value)
        sprBSLiability_Sheet1.Cells(71, 6).Value = Val(sprBSLiability_Sheet1.Cells(63, 6).Value) + Val(sprBSLiability_Sheet1.Cells(64, 6).Value) + Val(sprBSLiability_Sheet1.Cells(65, 6).Value) + Val(sprBSLiability_Sheet1.Cells(66, 6).Value) + Val(sprBSLiability_Sheet1.Cells(67, 6).Value) + Val(sprBSLiability_Sheet1.Cells(68, 6).Value) + Val(sprBSLiability_Sheet1.Cells(69, 6).Value) + Val(sprBSLiability_Sheet1.Cells(70, 6).Value)
        ' Rows 60 and 71 are both set just above, so this line must follow them.
        sprBSLiability_Sheet1.Cells(72, 6).Value = Val(sprBSLiability_Sheet1.Cells(60, 6).Value) + Val(sprBSLiability_Sheet1.Cells(61, 6).Value) + Val(sprBSLiability_Sheet1.Cells(71, 6).Value)
        sprBSLiability_Sheet1.Cells(77, 6).Value = Val(sprBSLiability_Sheet1.Cells(74, 6).Value) + Val(sprBSLiability_Sheet1.Cells(75, 6).Value) + Val(sprBSLiability_Sheet1.Cells(76, 6).Value)
        sprBSLiability_Sheet1.Cells(81, 6).Value = Val(sprBSLiability_Sheet1.Cells(79, 6).Value) + Val(sprBSLiability_Sheet1.Cells(80, 6).Value)
        sprBSLiability_Sheet1.Cells(83, 6).Value = Val(sprBSLiability_Sheet1.Cells(72, 6).Value) + Val(sprBSLiability_Sheet1.Cells(77, 6).Value) + Val(sprBSLiability_Sheet1.Cells(81, 6).Value) + Val(sprBSLiability_Sheet1.Cells(82, 6).Value)
        ' The grand total reads the three section totals at rows 15, 49 and 83, so it has to stay
        ' last.
        sprBSLiability_Sheet1.Cells(84, 6).Value = Val(sprBSLiability_Sheet1.Cells(15, 6).Value) + Val(sprBSLiability_Sheet1.Cells(49, 6).Value) + Val(sprBSLiability_Sheet1.Cells(83, 6).Value)
    End Sub

    ''' <summary>
    ''' Opens the details grid for the clicked liability cell and fills it with stored detail rows
    ''' for the current assessee, FY and header.
    ''' </summary>
    Private Sub sprBSLiability_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSLiability.ButtonClicked
        ' Setting the row count to 0 and then to 2 clears earlier entries and leaves two empty
        ' rows.
        sprBSDetails_Sheet1.RowCount = 0
        sprBSDetails_Sheet1.RowCount = 2

        ' These form-level fields hold the target position of the detail total. The column is
        ' stored one to the right of the clicked button column.
        intDetailRowNo = sprBSLiability_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1

        ' The clicked cell's Tag carries the account type passed to ShowPLAccountBox.
        Dim AcType As String = sprBSLiability_Sheet1.Cells(e.Row, e.Column).Tag
        ' Both grids use the fixed type "IASBS", so the query below filters on it and not on the
        ' cell Tag.
        strDetailsAcType = "IASBS"

        sprActiveSheet = sprBSLiability_Sheet1

        ShowPLAccountBox("Balance Sheet Account", AcType)

        ' Single quotes in the FY and header text are doubled so they stay inside the SQL string
        ' literals.
        StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & Replace(strFY, "'", "''") & "' and Header='" & Replace(lblHD.Text, "'", "''") & "'  and AccountType='" & strDetailsAcType & "'"
        Dim Dt As DataTable = Connect.GetTable(StrSql)
        For I As Integer = 0 To Dt.Rows.Count - 1
            ' The grid gains a row whenever the loop reaches its last row, so one blank row always
            ' stays below the data. With 3 records, the grid grows from 2 rows to 3 at I=1, then
            ' to 4 at I=2.
            If I >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                sprBSDetails_Sheet1.Rows.Count += 1
            End If
            sprBSDetails_Sheet1.Cells(I, 0).Text = Dt.Rows(I)("Discription").ToString
            sprBSDetails_Sheet1.Cells(I, 1).Value = Dt.Rows(I)("Amount").ToString
        Next
        ' Runs the details grid's change handler once after loading, as if cell (0,0) had been
        ' edited.
        sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))
        ' Adding grbBSDetail to pnlBS makes the panel its parent, so it shows over the
        ' balance-sheet grids.
        pnlBS.Controls.Add(grbBSDetail)
        grbBSDetail.BringToFront()
        grbBSDetail.Focus()
        grbBSDetail.Visible = True
        ' Puts the cursor on the first description cell so typing can start at once.
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

    ''' <summary>
    ''' Works like the liability handler, but takes the row and Tag from the asset grid.
    ''' </summary>
    Private Sub sprBSAsset_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSAsset.ButtonClicked
        sprBSDetails_Sheet1.RowCount = 0
        sprBSDetails_Sheet1.RowCount = 2

        intDetailRowNo = sprBSAsset_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1

        Dim AcType As String = sprBSAsset_Sheet1.Cells(e.Row, e.Column).Tag
        strDetailsAcType = "IASBS"

        ' Records that the asset sheet, not the liability sheet, opened the details box.
        sprActiveSheet = sprBSAsset_Sheet1

        ShowPLAccountBox("Balance Sheet Account", AcType)

        StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & Replace(strFY, "'", "''") & "' and Header='" & Replace(lblHD.Text, "'", "''") & "'  and AccountType='" & strDetailsAcType & "'"
        Dim Dt As DataTable = Connect.GetTable(StrSql)
        For I As Integer = 0 To Dt.Rows.Count - 1
            If I >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                sprBSDetails_Sheet1.Rows.Count += 1
            End If
            sprBSDetails_Sheet1.Cells(I, 0).Text = Dt.Rows(I)("Discription").ToString
            sprBSDetails_Sheet1.Cells(I, 1).Value = Dt.Rows(I)("Amount").ToString
        Next
        sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))
        pnlBS.Controls.Add(grbBSDetail)
        grbBSDetail.BringToFront()
        grbBSDetail.Focus()
        grbBSDetail.Visible = True
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

End Class
