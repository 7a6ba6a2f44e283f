' Lets the user edit the additions and deductions for one depreciation block, taken from the row
' that was active in frmBalanceSheet_PL's depreciation chart when the form loaded. Load reads
' FinDepreciationAddition and FinDepreciationDeduction rows keyed by assessee, AY and SrNo (that
' chart row index plus one) into two grids and fills the totals. Edits recompute row totals and
' the form-level sums. Update replaces the stored rows with the grid contents, optionally writes
' the totals back into the chart row, and triggers its recalculation. Update depends on intDepRow,
' which only Load sets.
Imports FarPoint.Win.Spread

Public Class frmDepDetails
    ''' <summary>
    ''' Chart row index captured at load; the stored SrNo is this value plus one, so chart row 0
    ''' maps to SrNo 1.
    ''' </summary>
    Dim intDepRow As Int16

    Private Sub sprDepAddtion_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDepAddtion.Advance
        ' A grid only gains a row when the user advances forward past its last cell.
        If Not e.AdvanceNext Then Exit Sub
        sprDepAddtion_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Every call rebuilds all form totals from zero, so repeated calls never double-count. Column
    ''' 1 is the date put to use, columns 2 to 5 are the amount parts, and column 6 is the row
    ''' total.
    ''' </summary>
    Private Sub sprDepAddtion_Change(sender As Object, e As ChangeEventArgs) Handles sprDepAddtion.Change
        txtAmount.Text = 0
        txtMODVAT.Text = 0
        txtExchange.Text = 0
        txtSubsidy.Text = 0
        txtTotalAmount.Text = 0
        txtMore180.Text = 0
        txtLess180.Text = 0
        For intRow As Int16 = 0 To sprDepAddtion_Sheet1.NonEmptyRowCount - 1
            txtAmount.Text = Val(txtAmount.Text) + sprDepAddtion_Sheet1.Cells(intRow, 2).Value
            txtMODVAT.Text = Val(txtMODVAT.Text) + sprDepAddtion_Sheet1.Cells(intRow, 3).Value
            txtExchange.Text = Val(txtExchange.Text) + sprDepAddtion_Sheet1.Cells(intRow, 4).Value
            txtSubsidy.Text = Val(txtSubsidy.Text) + sprDepAddtion_Sheet1.Cells(intRow, 5).Value
            txtTotalAmount.Text = Val(txtTotalAmount.Text) + sprDepAddtion_Sheet1.Cells(intRow, 6).Value
            ' A row whose put-to-use text is not a date, including a blank one, counts toward the
            ' 180-or-more total. For example, a total of 5000 with GetDayFromDate returning 120
            ' adds 5000 to Less180.
            If IsDate(sprDepAddtion_Sheet1.Cells(intRow, 1).Text) Then
                If GetDayFromDate(sprDepAddtion_Sheet1.Cells(intRow, 1).Text) < 180 Then
                    txtLess180.Text = Val(txtLess180.Text) + Val(sprDepAddtion_Sheet1.Cells(intRow, 6).Value)
                Else
                    txtMore180.Text = Val(txtMore180.Text) + Val(sprDepAddtion_Sheet1.Cells(intRow, 6).Value)
                End If
            Else
                txtMore180.Text = Val(txtMore180.Text) + Val(sprDepAddtion_Sheet1.Cells(intRow, 6).Value)
            End If
        Next
    End Sub

    Private Sub sprDepAddtion_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprDepAddtion.EditChange
        ' The row total is refreshed before summing, so the form totals include the value just
        ' typed. Passing Nothing is fine because the Change handlers never read their arguments.
        sprDepAddtionEdit(e.Row)
        sprDepAddtion_Change(Nothing, Nothing)
    End Sub

    Private Sub sprDepAddtionEdit(intRow As Int32)
        ' Row total = amount + CENVAT + exchange + subsidy, floored at zero. For example, 1000 +
        ' (-200) + 50 + (-1000) = -150, which is stored as 0.
        sprDepAddtion_Sheet1.Cells(intRow, 6).Value = Val(sprDepAddtion_Sheet1.Cells(intRow, 2).Value) + Val(sprDepAddtion_Sheet1.Cells(intRow, 3).Value) + Val(sprDepAddtion_Sheet1.Cells(intRow, 4).Value) + Val(sprDepAddtion_Sheet1.Cells(intRow, 5).Value)
        If Val(sprDepAddtion_Sheet1.Cells(intRow, 6).Value) < 0 Then
            sprDepAddtion_Sheet1.Cells(intRow, 6).Value = 0
        End If
    End Sub

    Private Sub sprDeduction_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduction.Advance
        If Not e.AdvanceNext Then Exit Sub
        sprDeduction_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduction_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction.Change
        txtTotalDeduction.Text = 0
        ' This loop covers every row, blank ones included; Val turns an empty cell into 0.
        For intRow As Int16 = 0 To sprDeduction_Sheet1.RowCount - 1
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(intRow, 1).Value)
        Next
    End Sub

    Private Sub frmDepDetails_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.Text = "Depreciation Details for F.Y. " + strFY.ToString
        Dim dtTable As DataTable
        TextBackColor(pnlDepriciationDetails)

        ' The form's key comes from whichever chart row is active at this moment.
        intDepRow = frmBalanceSheet_PL.sprDepChart_Sheet1.ActiveRowIndex
        lblBlockDesc.Text = frmBalanceSheet_PL.sprDepChart_Sheet1.Cells(intDepRow, 0).Text.ToString + " @ " + frmBalanceSheet_PL.sprDepChart_Sheet1.Cells(intDepRow, 2).Text.ToString + "%"

        ' Apostrophes in the AY text are doubled so the value stays inside the SQL quotes.
        StrSql = "SELECT * FROM FinDepreciationAddition WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' and SrNo=" & (intDepRow + 1).ToString & ";"
        dtTable = GetTable(StrSql)
        For intRow As Int16 = 0 To dtTable.Rows.Count - 1
            ' This keeps one spare row below the loaded data. With 3 grid rows, loading index 2
            ' meets 2 >= 2, so the grid grows to 4.
            If intRow >= sprDepAddtion_Sheet1.RowCount - 1 Then
                sprDepAddtion_Sheet1.RowCount += 1
            End If
            sprDepAddtion_Sheet1.Cells(intRow, 0).Text = dtTable.Rows(intRow).Item("DateOfPurchase").ToString
            sprDepAddtion_Sheet1.Cells(intRow, 1).Text = dtTable.Rows(intRow).Item("DatePutToUse").ToString
            sprDepAddtion_Sheet1.Cells(intRow, 2).Text = dtTable.Rows(intRow).Item("AddAmount").ToString
            sprDepAddtion_Sheet1.Cells(intRow, 3).Text = dtTable.Rows(intRow).Item("CENVAT").ToString
            sprDepAddtion_Sheet1.Cells(intRow, 4).Text = dtTable.Rows(intRow).Item("ExchangeRate").ToString
            sprDepAddtion_Sheet1.Cells(intRow, 5).Text = dtTable.Rows(intRow).Item("SubsidyGrant").ToString
            sprDepAddtion_Sheet1.Cells(intRow, 6).Text = dtTable.Rows(intRow).Item("TotalAmount").ToString
        Next

        dtTable.Clear()
        StrSql = "SELECT * FROM FinDepreciationDeduction WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' and SrNo=" & (intDepRow + 1).ToString & ";"
        dtTable = GetTable(StrSql)
        For intRow As Int16 = 0 To dtTable.Rows.Count - 1
            If intRow >= sprDeduction_Sheet1.RowCount - 1 Then
                sprDeduction_Sheet1.RowCount += 1
            End If
            sprDeduction_Sheet1.Cells(intRow, 0).Text = dtTable.Rows(intRow).Item("SaleDate").ToString
            sprDeduction_Sheet1.Cells(intRow, 1).Text = dtTable.Rows(intRow).Item("DedAmount").ToString
            sprDeduction_Sheet1.Cells(intRow, 2).Text = dtTable.Rows(intRow).Item("DeletionChk").ToString
        Next

        ' Totals are computed once after both grids are filled, so the text boxes match the loaded
        ' data.
        sprDeduction_Change(Nothing, Nothing)
        sprDepAddtion_Change(Nothing, Nothing)

    End Sub

    Private Sub btnUpdate_Click(sender As System.Object, e As System.EventArgs) Handles btnUpdate.Click
        ' Any error jumps to L1, which logs and reports it and then exits at L0 without closing
        ' the form.
        On Error GoTo L1
        Dim dtTable As DataTable
        Dim DtRow As DataRow

        ' Saving works by delete-and-reinsert: every stored row for this key is removed and
        ' rebuilt from the grid.
        StrSql = "DELETE From FinDepreciationAddition Where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' and SrNo=" & (intDepRow + 1).ToString & ";"
        RunSql(StrSql)
        ' After the delete, this select returns an empty table that carries the schema. New rows
        ' are added to it, and UpdateDataSet then writes them using the same query.
        StrSql = "SELECT * FROM FinDepreciationAddition WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' and SrNo=" & (intDepRow + 1).ToString & ";"
        dtTable = GetTable(StrSql)
        For intRow As Int16 = 0 To sprDepAddtion_Sheet1.NonEmptyRowCount - 1
            ' A row with all four amount columns at zero is not saved, even if its dates are
            ' filled.
            If Val(sprDepAddtion_Sheet1.Cells(intRow, 2).Value) <> 0 Or Val(sprDepAddtion_Sheet1.Cells(intRow, 3).Value) <> 0 Or Val(sprDepAddtion_Sheet1.Cells(intRow, 4).Value) <> 0 Or Val(sprDepAddtion_Sheet1.Cells(intRow, 5).Value) <> 0 Then
                DtRow = dtTable.NewRow
                DtRow.Item("AssesseeNo") = intAssesseeNo.ToString
                DtRow.Item("AY") = strAY
                DtRow.Item("SrNo") = (intDepRow + 1).ToString
                DtRow.Item("DateOfPurchase") = sprDepAddtion_Sheet1.Cells(intRow, 0).Text
                DtRow.Item("DatePuttoUse") = sprDepAddtion_Sheet1.Cells(intRow, 1).Text
                DtRow.Item("AddAmount") = Val(sprDepAddtion_Sheet1.Cells(intRow, 2).Value)
                DtRow.Item("CENVAT") = Val(sprDepAddtion_Sheet1.Cells(intRow, 3).Value)
                DtRow.Item("ExchangeRate") = Val(sprDepAddtion_Sheet1.Cells(intRow, 4).Value)
                DtRow.Item("SubsidyGrant") = Val(sprDepAddtion_Sheet1.Cells(intRow, 5).Value)
                DtRow.Item("TotalAmount") = Val(sprDepAddtion_Sheet1.Cells(intRow, 6).Value)
                dtTable.Rows.Add(DtRow)
            End If
        Next

        UpdateDataSet(StrSql, dtTable)

        StrSql = "DELETE From FinDepreciationDeduction Where AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' and SrNo=" & (intDepRow + 1).ToString & ";"
        RunSql(StrSql)
        StrSql = "SELECT * FROM FinDepreciationDeduction WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "' and SrNo=" & (intDepRow + 1).ToString & ";"
        dtTable.Clear()
        dtTable = GetTable(StrSql)
        For intRow As Int16 = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            ' Only deduction rows with a non-zero amount are saved; a sale date alone is dropped.
            If Val(sprDeduction_Sheet1.Cells(intRow, 1).Value) <> 0 Then
                DtRow = dtTable.NewRow
                DtRow.Item("AssesseeNo") = intAssesseeNo.ToString
                DtRow.Item("AY") = strAY
                DtRow.Item("SrNo") = (intDepRow + 1).ToString
                DtRow.Item("SaleDate") = sprDeduction_Sheet1.Cells(intRow, 0).Text
                DtRow.Item("DedAmount") = Val(sprDeduction_Sheet1.Cells(intRow, 1).Value)
                DtRow.Item("DeletionChk") = sprDeduction_Sheet1.Cells(intRow, 2).Text
                dtTable.Rows.Add(DtRow)
            End If
        Next
        UpdateDataSet(StrSql, dtTable)

        ' When auto-populate is checked, chart columns 4, 5 and 6 receive the 180-or-more total,
        ' the under-180 total and the total deductions. The chart then recalculates that row.
        If chkAutoPopulate.Checked Then
            frmBalanceSheet_PL.sprDepChart_Sheet1.Cells(intDepRow, 4).Text = Val(txtMore180.Text)
            frmBalanceSheet_PL.sprDepChart_Sheet1.Cells(intDepRow, 5).Text = Val(txtLess180.Text)
            frmBalanceSheet_PL.sprDepChart_Sheet1.Cells(intDepRow, 6).Text = Val(txtTotalDeduction.Text)
            frmBalanceSheet_PL.DepreciationCalculation(intDepRow)
        End If

        Me.Close()
L0:
        Exit Sub
L1:
        LogError("frmfincancialDeskTop - LoadDepAddLess")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' DeleteRows acts on whichever grid was clicked last. Both totals are recomputed because
        ' either grid may have changed.
        DeleteRows(activeSpread)
        sprDeduction_Change(Nothing, Nothing)
        sprDepAddtion_Change(Nothing, Nothing)
    End Sub

    Private Sub sprDeduction_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduction.MouseDown
        ' activeSpread is shared state, set by a mouse-down on either grid and read by the
        ' delete-row menu.
        activeSpread = sprDeduction
    End Sub

    Private Sub sprDepAddtion_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDepAddtion.MouseDown
        activeSpread = sprDepAddtion
    End Sub

    Private Sub PicReferesh_Click(sender As Object, e As EventArgs) Handles PicReferesh.Click
        sprDeduction_Change(Nothing, Nothing)

        ' Refresh recomputes every row total first, covering rows that were never edited, such as
        ' those loaded from the database. It then rebuilds the form totals from those row totals.
        For intRow As Integer = 0 To sprDepAddtion_Sheet1.NonEmptyRowCount - 1
            sprDepAddtionEdit(intRow)
        Next
        sprDepAddtion_Change(Nothing, Nothing)
    End Sub
End Class
