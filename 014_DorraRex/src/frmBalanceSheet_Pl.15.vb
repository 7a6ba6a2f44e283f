' Shows a balance sheet and a profit and loss grid for the selected financial year, using one of
' three grid pairs chosen by intPANStatusType (0, 1 or 2), and fills them through LoadSheetData.
' Clicking a button cell in a grid opens a detail popup. The handler records the source row, the
' target column (one to the right of the button), the sheet and the account type in shared fields.
' It then loads matching FinAmountDetails rows into sprBSDetails. Saving replaces those rows,
' writes the popup total back into the recorded cell and reruns the grid's change handler, so a
' button click must always come before a save.
Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    Private blnmsgBox As Boolean = False

    ''' <summary>
    ''' Derives the year strings from the combo text. For "2016-17": strAY becomes "2017-18",
    ''' strChFY becomes "2017", strPreFY becomes "2015-16", and txtDepDate reads "(as at 31st March,
    ''' 2017)".
    ''' </summary>
    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged

        Dim strChFY As String
        strFY = cboFY.Text
        cboDep2FY.Text = strFY
        ' Each string piece is converted to a number before 1 is added, so Left "2016" gives 2017
        ' and Right "17" gives 18. This assumes the "YYYY-YY" format; other text makes the
        ' conversion throw.
        strAY = Int(Strings.Left(strFY, 4) + 1).ToString & "-" & Int(Strings.Right(strFY, 2) + 1).ToString
        strChFY = CStr(Val(Strings.Left(cboFY.Text, 4)) + 1)
        strPreFY = (Convert.ToDouble(Strings.Left(strFY, 4)) - 1).ToString & "-" & Strings.Right(Strings.Left(strFY, 4), 2)
        txtDepDate.Text = "(as at 31st March, " & strChFY & ")"
        ' While blnFormload is nonzero the grids are not cleared and the P&L button handler is not
        ' rerun. The layout and loading below still happen.
        If blnFormload = 0 Then
            ClearSheetData()
            btnPLAccount_Click(Nothing, Nothing)
        End If
        ' Each case places both grids of its pair at the same point and makes both visible. Only
        ' the header caption, the sizes and the year-dependent rows differ between the cases.
        Select Case intPANStatusType
            Case 0
                sprBalSheetInd.Location = New System.Drawing.Point(18, 31)
                sprBalSheetInd.Size = New System.Drawing.Point(900, 605)
                sprBalSheetInd.Visible = True
                sprPLAccountInd.Location = New System.Drawing.Point(18, 31)
                sprPLAccountInd.Size = New System.Drawing.Point(862, 605)
                sprPLAccountInd.Visible = True
                sprBalSheetInd_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 5
                sprBalSheetInd_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "Balance Sheet Details"
                sprPLAccountInd_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 5
                sprPLAccountInd_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "P & L Account Details"
                ' This is an ordinal string comparison, which orders correctly only because every
                ' value has the same "YYYY-YY" shape. For example, "2015-16" hides the rows and
                ' "2017-18" shows them.
                If strFY <= "2016-17" Then
                    ' These row indices are tied to the individual sheet layout. The company and
                    ' firm sheets hide the same groups one or two rows lower, so all three lists
                    ' must change together if a layout gains or loses rows.
                    sprPLAccountInd_Sheet1.Rows(11).Visible = False
                    sprPLAccountInd_Sheet1.Rows(12).Visible = False
                    sprPLAccountInd_Sheet1.Rows(13).Visible = False
                    sprPLAccountInd_Sheet1.Rows(14).Visible = False
                    sprPLAccountInd_Sheet1.Rows(49).Visible = False
                    sprPLAccountInd_Sheet1.Rows(50).Visible = False
                    sprPLAccountInd_Sheet1.Rows(51).Visible = False
                    sprPLAccountInd_Sheet1.Rows(52).Visible = False
                    sprPLAccountInd_Sheet1.Rows(115).Visible = False
                    sprPLAccountInd_Sheet1.Rows(116).Visible = False
                    sprPLAccountInd_Sheet1.Rows(117).Visible = False
                    sprPLAccountInd_Sheet1.Rows(118).Visible = False
                Else
                    sprPLAccountInd_Sheet1.Rows(11).Visible = True
                    sprPLAccountInd_Sheet1.Rows(12).Visible = True
                    sprPLAccountInd_Sheet1.Rows(13).Visible = True
                    sprPLAccountInd_Sheet1.Rows(14).Visible = True
                    sprPLAccountInd_Sheet1.Rows(49).Visible = True
                    sprPLAccountInd_Sheet1.Rows(50).Visible = True
                    sprPLAccountInd_Sheet1.Rows(51).Visible = True
                    sprPLAccountInd_Sheet1.Rows(52).Visible = True
                    sprPLAccountInd_Sheet1.Rows(115).Visible = True
                    sprPLAccountInd_Sheet1.Rows(116).Visible = True
                    sprPLAccountInd_Sheet1.Rows(117).Visible = True
                    sprPLAccountInd_Sheet1.Rows(118).Visible = True
                End If
            Case 1
                sprBSComp.Location = New System.Drawing.Point(18, 31)
                sprBSComp.Size = New System.Drawing.Point(862, 605)
                sprBSComp.Visible = True
                sprPLComp.Location = New System.Drawing.Point(18, 31)
                sprPLComp.Size = New System.Drawing.Point(862, 605)
                sprPLComp.Visible = True
                sprBSComp_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 5
                sprBSComp_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "Balance Sheet Details"
                sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 5
                sprPLComp_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "P & L Account Details"
                If strFY <= "2016-17" Then
                    sprPLComp_Sheet1.Rows(12).Visible = False
                    sprPLComp_Sheet1.Rows(13).Visible = False
                    sprPLComp_Sheet1.Rows(14).Visible = False
                    sprPLComp_Sheet1.Rows(15).Visible = False
                    sprPLComp_Sheet1.Rows(50).Visible = False
                    sprPLComp_Sheet1.Rows(51).Visible = False
                    sprPLComp_Sheet1.Rows(52).Visible = False
                    sprPLComp_Sheet1.Rows(53).Visible = False
                    sprPLComp_Sheet1.Rows(116).Visible = False
                    sprPLComp_Sheet1.Rows(117).Visible = False
                    sprPLComp_Sheet1.Rows(118).Visible = False
                    sprPLComp_Sheet1.Rows(119).Visible = False
                Else
                    sprPLComp_Sheet1.Rows(12).Visible = True
                    sprPLComp_Sheet1.Rows(13).Visible = True
                    sprPLComp_Sheet1.Rows(14).Visible = True
                    sprPLComp_Sheet1.Rows(15).Visible = True
                    sprPLComp_Sheet1.Rows(50).Visible = True
                    sprPLComp_Sheet1.Rows(51).Visible = True
                    sprPLComp_Sheet1.Rows(52).Visible = True
                    sprPLComp_Sheet1.Rows(53).Visible = True
                    sprPLComp_Sheet1.Rows(116).Visible = True
                    sprPLComp_Sheet1.Rows(117).Visible = True
                    sprPLComp_Sheet1.Rows(118).Visible = True
                    sprPLComp_Sheet1.Rows(119).Visible = True
                End If
            Case 2
                sprBSFirm.Location = New System.Drawing.Point(18, 31)
                sprBSFirm.Size = New System.Drawing.Point(862, 605)
                sprBSFirm.Visible = True
                sprPLFirm.Location = New System.Drawing.Point(18, 31)
                sprPLFirm.Size = New System.Drawing.Point(960, 605)
                sprPLFirm.Visible = True
                sprBSFirm_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 5
                sprBSFirm_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "Balance Sheet Details"
                sprPLFirm_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 5
                sprPLFirm_Sheet1.ColumnHeader.Cells.Get(0, 0).Text = "P & L Account Details"
                If strFY <= "2016-17" Then
                    sprPLFirm_Sheet1.Rows(12).Visible = False
                    sprPLFirm_Sheet1.Rows(13).Visible = False
                    sprPLFirm_Sheet1.Rows(14).Visible = False
                    sprPLFirm_Sheet1.Rows(15).Visible = False
                    sprPLFirm_Sheet1.Rows(51).Visible = False
                    sprPLFirm_Sheet1.Rows(52).Visible = False
                    sprPLFirm_Sheet1.Rows(53).Visible = False
                    sprPLFirm_Sheet1.Rows(54).Visible = False
                    sprPLFirm_Sheet1.Rows(117).Visible = False
                    sprPLFirm_Sheet1.Rows(118).Visible = False
                    sprPLFirm_Sheet1.Rows(119).Visible = False
                    sprPLFirm_Sheet1.Rows(120).Visible = False
                Else
                    sprPLFirm_Sheet1.Rows(12).Visible = True
                    sprPLFirm_Sheet1.Rows(13).Visible = True
                    sprPLFirm_Sheet1.Rows(14).Visible = True
                    sprPLFirm_Sheet1.Rows(15).Visible = True
                    sprPLFirm_Sheet1.Rows(51).Visible = True
                    sprPLFirm_Sheet1.Rows(52).Visible = True
                    sprPLFirm_Sheet1.Rows(53).Visible = True
                    sprPLFirm_Sheet1.Rows(54).Visible = True
                    sprPLFirm_Sheet1.Rows(117).Visible = True
                    sprPLFirm_Sheet1.Rows(118).Visible = True
                    sprPLFirm_Sheet1.Rows(119).Visible = True
                    sprPLFirm_Sheet1.Rows(120).Visible = True
                End If

        End Select

        ' The data is loaded after the year rows are shown or hidden, so the totals computed by
        ' the change handlers inside LoadSheetData see the final layout.
        LoadSheetData()
        LoadDepreciation()

        StrSql = "Select distinct AccountID from " & _
                          "FinAccountSheet where AssesseeNo='" & intAssesseeNo.ToString & "' AND " & _
                          "FY='" & SqlText(strFY.ToString) & "'"

    End Sub

    ''' <summary>
    ''' Row 25 opens the gross block popup, which is filled from FinOpeningWDV. Every other button
    ''' row opens the shared amount-details popup for balance sheet items.
    ''' </summary>
    Private Sub sprBalSheetInd_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBalSheetInd.ButtonClicked
        Dim strDetailHD As String = Nothing

        If e.Row = 25 Then
            ' lblTemp.Text serves as both a label and the Header key in the FinOpeningWDV query
            ' below. Changing this text therefore disconnects the popup from rows that were
            ' already stored.
            lblTemp.Text = "Opening WDV + Purchases-Sales-BS-Ind"
            grbGrossBlock.Show()

            grbGrossBlock.BringToFront()
            grbGrossBlock.Location = New System.Drawing.Point(140, 151)
            grbGrossBlock.Size = New System.Drawing.Point(640, 287)
            sprGrossBlock_Sheet1.ClearRange(0, 0, sprGrossBlock_Sheet1.RowCount, sprGrossBlock_Sheet1.ColumnCount, True)
            ' The row and column are kept in shared fields so that saving can later write the
            ' total back. The amount cell is taken to be the one to the right of the button.
            intDetailRowNo = sprBalSheetInd_Sheet1.ActiveRowIndex
            intDetailColNo = e.Column + 1
            ' The button cell's Tag holds the header text that identifies which detail set belongs
            ' to this row.
            strDetailHD = CStr(sprBalSheetInd_Sheet1.Cells(e.Row, e.Column).Tag)
            sprActiveSheet = sprBalSheetInd_Sheet1

            sprGrossBlock.Focus()
            sprGrossBlock_Sheet1.SetActiveCell(0, 0)

            StrSql = "Select * from FinOpeningWDV where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblTemp.Text) & "' and BusinessName='" & SqlText(cboBusinessBS.Text) & "'"
            Dim dr As DataTable
            dr = Connect.GetTable(StrSql)

            Dim rowcount As Integer
            If dr.Rows.Count > 0 Then
                For rowcount = 0 To dr.Rows.Count - 1
                    ' The sheet grows so that one empty row always stays after the loaded data.
                    ' With 3 rows in the sheet and 3 records, index 2 meets 2 >= 2, and the sheet
                    ' grows to 4 rows.
                    If rowcount >= sprGrossBlock_Sheet1.Rows.Count - 1 Then sprGrossBlock_Sheet1.Rows.Count += 1
                    sprGrossBlock_Sheet1.Cells(rowcount, 0).Text = dr.Rows(rowcount).Item("Block").ToString
                    sprGrossBlock_Sheet1.Cells(rowcount, 1).Value = dr.Rows(rowcount).Item("OpeningWDV").ToString
                    sprGrossBlock_Sheet1.Cells(rowcount, 2).Value = dr.Rows(rowcount).Item("LessDepreciation").ToString
                    sprGrossBlock_Sheet1.Cells(rowcount, 3).Value = dr.Rows(rowcount).Item("ClosingWDV").ToString
                Next
            End If
            sprGrossBlock.Focus()
            sprGrossBlock_Sheet1.SetActiveCell(0, 0)
            ' The change handler is run once after loading so that the popup's figures reflect the
            ' loaded rows, even when no rows were found.
            sprGrossBlock_Change(sender, Nothing)

        Else
            sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
            intDetailRowNo = sprBalSheetInd_Sheet1.ActiveRowIndex
            intDetailColNo = e.Column + 1
            strDetailHD = CStr(sprBalSheetInd_Sheet1.Cells(e.Row, e.Column).Tag)
            ' This value, not the popup title, is what SaveAmountDetails stores in the AccountType
            ' column.
            strDetailsAcType = "BS"
            sprActiveSheet = sprBalSheetInd_Sheet1
            ShowPLAccountBox("Balance Sheet Account", strDetailHD)
            sprBSDetails.SetViewportTopRow(0, 0)
            ' The query filters on lblHD.Text, which is read only after ShowPLAccountBox has run.
            ' The header label must therefore be in place before this line.
            StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessBS.Text) & "' and AccountType='BS'"
            Dim i As Integer
            Dim dr As DataTable
            dr = Connect.GetTable(StrSql)
            If dr.Rows.Count > 0 Then
                For i = 0 To dr.Rows.Count - 1
                    ' The same growth rule as the gross block grid applies here, keeping one spare
                    ' empty row after the last loaded record.
                    If i >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                        sprBSDetails_Sheet1.Rows.Count += 1
                    End If
                    sprBSDetails_Sheet1.Cells(i, 0).Text = dr.Rows(i).Item("Discription").ToString
                    sprBSDetails_Sheet1.Cells(i, 1).Value = dr.Rows(i).Item("Amount").ToString
                Next
                ' The change logic is rerun only when rows were loaded. An empty result leaves the
                ' popup exactly as ClearRange left it.
                sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))

            End If
            sprBSDetails.Focus()
            sprBSDetails_Sheet1.SetActiveCell(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' The popup is hidden without saving, so any edits remain only in the grid until the next
    ''' ClearRange.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        grbBSDetail.Visible = False
    End Sub

    ''' <summary>
    ''' Draws a 3-pixel gray frame along the left, right and bottom edges and along the top at y =
    ''' 5. The top line leaves a gap between x = 10 and x = 62. All edges are measured from the clip
    ''' rectangle passed in.
    ''' </summary>
    Private Sub GroupBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grbBSDetail.Paint
        Dim g As Graphics = e.Graphics
        Dim p As New Pen(Color.Gray, 3)
        g.DrawLine(p, 0, 5, 0, e.ClipRectangle.Height - 2)
        g.DrawLine(p, 0, 5, 10, 5)
        g.DrawLine(p, 62, 5, e.ClipRectangle.Width - 2, 5)
        g.DrawLine(p, e.ClipRectangle.Width - 2, 5, e.ClipRectangle.Width - 2, e.ClipRectangle.Height - 2)
        g.DrawLine(p, e.ClipRectangle.Width - 2, e.ClipRectangle.Height - 2, 0, e.ClipRectangle.Height - 2)
    End Sub

    Private Sub sprPLAccountInd_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLAccountInd.ButtonClicked
        Dim strDetailHD As String = Nothing
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprPLAccountInd_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1
        strDetailHD = CStr(sprPLAccountInd_Sheet1.Cells(e.Row, e.Column).Tag)
        ' For the bad debts header, the first column is labelled PAN instead of Description. The
        ' data is still stored in the Discription column.
        If (strDetailHD = "Bad debts-PL Account") Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        strDetailsAcType = "PL"
        sprActiveSheet = sprPLAccountInd_Sheet1
        ShowPLAccountBox("Profit and Loss Account", strDetailHD)
        sprBSDetails.SetViewportTopRow(0, 0)
        ' Unlike the balance sheet branch, there is no row-count check before this loop. The
        ' change handler below runs even when the query returns nothing.
        StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessPL.Text) & "' and AccountType='PL'"
        Dim i As Integer
        Dim dr As DataTable
        dr = Connect.GetTable(StrSql)
        For i = 0 To dr.Rows.Count - 1
            If i >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                sprBSDetails_Sheet1.Rows.Count += 1
            End If
            sprBSDetails_Sheet1.Cells(i, 0).Text = dr.Rows(i).Item("Discription").ToString
            sprBSDetails_Sheet1.Cells(i, 1).Value = dr.Rows(i).Item("Amount").ToString
        Next
        sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)

    End Sub

    ''' <summary>
    ''' Changing the balance sheet business reloads every grid of the current type, but not while
    ''' blnFormload is nonzero.
    ''' </summary>
    Private Sub cboBusiness_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBusinessBS.SelectedIndexChanged

        If blnFormload = 0 Then
            ClearSheetData()
            LoadSheetData()
        End If
    End Sub

    ''' <summary>
    ''' Fills the balance sheet and P&amp;L grids for the current intPANStatusType, then runs each
    ''' grid's change handler once to compute totals. Values other than 0, 1 or 2 load nothing.
    ''' </summary>
    Private Sub LoadSheetData()
        Select Case intPANStatusType
            Case 0
                LoadBSIndOrHUF(strFY)
                LoadPLIndOrHUF(strFY)
                sprBalSheetInd_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBalSheetInd), 0, 0))
                sprPLAccountInd_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprPLAccountInd), 0, 0))
            Case 1
                LoadBSCompany(strFY)
                LoadPLCompany(strFY)
                sprBSComp_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSComp), 0, 0))
                sprPLComp_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprPLComp), 0, 0))
            Case 2
                LoadFirmBS(strFY)
                LoadFirmPL(strFY)
                sprBSFirm_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSFirm), 0, 0))
                sprPLFirm_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprPLFirm), 0, 0))
        End Select
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The popup's caption decides which business combo and AccountType filter the save uses.
        ' It must equal one of the two titles tested in SaveAmountDetails.
        Dim strAccountType As String = grbBSDetail.Text

        SaveAmountDetails(strAccountType)

        grbBSDetail.Visible = False
        ' After saving, focus moves to column 5 of the row below the one whose button opened the
        ' popup.
        sprActiveSheet.SetActiveCell(intDetailRowNo + 1, 5)
    End Sub

    ''' <summary>
    ''' Replaces the stored details for the current header, year, business and account type. The
    ''' existing rows are deleted first; the same filter is then re-queried, which yields an empty
    ''' table with the right columns. Grid rows are appended to that table and pushed back with
    ''' UpdateDataSet, using the select text as the command.
    ''' </summary>
    Private Sub SaveAmountDetails(ByVal strAccountType As String)
        Dim dtAmountDetails As New DataTable
        If strAccountType = "Balance Sheet Account" Then
            StrSql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessBS.Text) & "' and AccountType='BS'"
            Connect.RunSql(StrSql)
            StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "'and BusinessName='" & SqlText(cboBusinessBS.Text) & "'and AccountType='BS'"
            dtAmountDetails = Connect.GetTable(StrSql)
        ElseIf strAccountType = "Profit and Loss Account" Then
            StrSql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessPL.Text) & "' and AccountType='PL'"
            Connect.RunSql(StrSql)
            StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "'and BusinessName='" & SqlText(cboBusinessPL.Text) & "'and AccountType='PL'"
            dtAmountDetails = Connect.GetTable(StrSql)
        End If
        ' Every row up to the non-empty row count is saved. A blank row between filled rows is
        ' stored with an empty description and amount 0, because Val returns 0 for empty input.
        For i As Integer = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            dr = dtAmountDetails.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("FY") = strFY
            dr.Item("Header") = lblHD.Text
            dr.Item("Discription") = CStr(sprBSDetails_Sheet1.Cells(i, 0).Text)
            ' Val reads only a leading number, so "1500abc" is stored as 1500 and text that does
            ' not start with a number is stored as 0.
            dr.Item("Amount") = Val(sprBSDetails_Sheet1.Cells(i, 1).Value)
            If strAccountType = "Balance Sheet Account" Then
                dr.Item("BusinessName") = CStr(cboBusinessBS.Text)
            ElseIf strAccountType = "Profit and Loss Account" Then
                dr.Item("BusinessName") = CStr(cboBusinessPL.Text)
            End If
            ' The account type comes from the field set by the button handler. A save without a
            ' prior button click would reuse the last type set.
            dr.Item("AccountType") = strDetailsAcType
            dtAmountDetails.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dtAmountDetails)
        dtAmountDetails.Dispose()
        ' The popup total is written into the grid cell recorded when the popup opened. Val turns
        ' an empty total into 0.
        sprActiveSheet.Cells(intDetailRowNo, intDetailColNo).Value = Val(txtBSTotal.Text)
        CalculateTotalBSPL(strAccountType)

    End Sub

    ''' <summary>
    ''' Reruns the change handler of the grid that matches both the account type and
    ''' intPANStatusType. Any status other than 0 or 1 is treated as the firm grid.
    ''' </summary>
    Private Sub CalculateTotalBSPL(ByVal strAccountType As String)
        If strAccountType = "Balance Sheet Account" Then
            If intPANStatusType = 0 Then
                sprBalSheetInd_Change(Nothing, Nothing)
            ElseIf intPANStatusType = 1 Then
                sprBSComp_Change(Nothing, Nothing)
            Else
                sprBSFirm_Change(Nothing, Nothing)
            End If
        ElseIf strAccountType = "Profit and Loss Account" Then
            If intPANStatusType = 0 Then
                sprPLAccountInd_Change(Nothing, Nothing)
            ElseIf intPANStatusType = 1 Then
                sprPLComp_Change(Nothing, Nothing)
            Else
                sprPLFirm_Change(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ClearSheetData()
        cboBusinessPL.Text = Nothing
        ' Apostrophes are stripped from the name before use. A cancelled or empty input box
        ' returns "", so nothing is added, but the sheets have already been cleared.
        Dim strBusinessName As String = InputBox("Enter the name of Business ", "TaxPro Financial Desktop", "")
        strBusinessName = strBusinessName.Replace("'", "")
        If strBusinessName <> "" Then
            cboBusinessPL.Items.Add(strBusinessName)
            cboBusinessPL.Text = strBusinessName
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

        MdiParent = frmMainForm

    End Sub

    ''' <summary>
    ''' Moving forward from a cell adds one row, so entry can always continue past the current last
    ''' row.
    ''' </summary>
    Private Sub sprBSDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBSDetails.Advance
        If e.AdvanceNext Then
            sprBSDetails_Sheet1.RowCount = sprBSDetails_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprPLComp_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLComp.ButtonClicked
        Dim strDetailHD As String = Nothing
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprPLComp_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1
        strDetailHD = CStr(sprPLComp_Sheet1.Cells(e.Row, e.Column).Tag)
        ' This handler matches the individual P&L handler, but it runs the change logic only when
        ' rows were loaded.
        If (strDetailHD = "Bad debts-PL Account") Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If

        strDetailsAcType = "PL"
        sprActiveSheet = sprPLComp_Sheet1
        ShowPLAccountBox("Profit and Loss Account", strDetailHD)
        sprBSDetails.SetViewportTopRow(0, 0)
        StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessPL.Text) & "' and AccountType='PL'"
        Dim i As Integer
        Dim dr As DataTable
        dr = Connect.GetTable(StrSql)
        If dr.Rows.Count > 0 Then
            For i = 0 To dr.Rows.Count - 1
                If i >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                    sprBSDetails_Sheet1.Rows.Count += 1
                End If
                sprBSDetails_Sheet1.Cells(i, 0).Text = dr.Rows(i).Item("Discription").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Value = dr.Rows(i).Item("Amount").ToString
            Next
            sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))
        End If
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

    ''' <summary>
    ''' Clears both the data and the cell formatting, and empties the total. The header label is
    ''' always read from the individual P&amp;L sheet at row I, column J, whichever grid type is
    ''' active.
    ''' </summary>
    Private Sub ShowDetailsBox(ByVal I As Integer, ByVal J As Integer)
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, False)
        txtBSTotal.Text = ""
        grbBSDetail.Show()
        grbBSDetail.BringToFront()
        grbBSDetail.Location = New System.Drawing.Point(231, 130)
        lblHD.Text = sprPLAccountInd_Sheet1.Cells(I, J).Text
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; for example,
    ''' "it's" becomes "it''s". Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Replace("'", "''")
    End Function

End Class
