' Handlers open a shared detail grid, sprBSDetails inside grbBSDetail, when a button cell is
' clicked on either of two profit-and-loss sheets, fill it from the database and show it on
' TabPage3. Each click clears the grid and records the source row, column, sheet and account type
' in form-level fields that other members read. The rows loaded depend on the header text in
' lblHD, and the grid's change handler runs once loading is done. Row deletion works on whichever
' spread activeSpread holds, which a mouse-down on the detail grid sets.
Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

#Region "Trading"
    Private Sub spr_Trading_Ind_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr_Trading_Ind.ButtonClicked
        Dim Row As Integer
        Dim Column As Integer
        ' Empties every cell of the detail grid so entries from the previously opened account do
        ' not remain under the new one.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = spr_Trading_Ind_Sheet1.ActiveRowIndex
        ' Stores one past the clicked column, so a click in column 2 records 3.
        intDetailColNo = e.Column + 1
        Row = e.Row
        Column = e.Column
        ' The cell Tag, not its text, picks the heading: bad-debt entries are keyed by PAN, all
        ' others by a description.
        If spr_Trading_Ind_Sheet1.Cells(Row, Column).Tag = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        strDetailsAcType = "IASPL"
        sprActiveSheet = spr_Trading_Ind_Sheet1
        ShowPLAccountBox("Profit And Loss Account", spr_Trading_Ind_Sheet1.Cells(Row, Column).Tag)
        sprBSDetails.SetViewportTopRow(0, 0)
        ' Single quotes in the year and header are doubled so they stay inside the SQL string
        ' literals; the account type is always the constant IASPL set above.
        StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.Replace("'", "''") & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and AccountType='" & strDetailsAcType & "'"
        Dim DtTmp As DataTable
        Dim intI As Integer
        DtTmp = GetTable(StrSql)
        Dim intmdh As Integer = DtTmp.Rows.Count - 1
        For intI = 0 To intmdh
            ' Grows the grid whenever the index reaches its last row, so one empty row always
            ' follows the data; with 5 rows, writing index 4 raises the count to 6.
            If intI >= sprBSDetails_Sheet1.Rows.Count - 1 Then sprBSDetails_Sheet1.Rows.Count += 1
            sprBSDetails_Sheet1.Cells(intI, 0).Text = DtTmp.Rows(intI)("Discription").ToString
            sprBSDetails_Sheet1.Cells(intI, 1).Value = DtTmp.Rows(intI)("Amount").ToString
        Next
        ' Reruns the grid's change handler with no event data so it reacts to the rows just
        ' loaded.
        sprBSDetails_Change(Nothing, Nothing)

        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
        ' Places the detail group box on TabPage3 and raises it so it overlays the sheet that
        ' launched it.
        TabPage3.Controls.Add(grbBSDetail)
        grbBSDetail.BringToFront()
        grbBSDetail.Focus()
        grbBSDetail.Visible = True
    End Sub
#End Region

    Private Sub sprPLComp_19_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLComp_19.ButtonClicked
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprPLComp_19_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1
        If sprPLComp_19_Sheet1.Cells(e.Row, e.Column).Tag = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        strDetailsAcType = "IASPL"
        sprActiveSheet = sprPLComp_19_Sheet1
        ShowPLAccountBox("Profit and Loss Account", sprPLComp_19_Sheet1.Cells(e.Row, e.Column).Tag)
        sprBSDetails.SetViewportTopRow(0, 0)

        ' Only this header reads ten generic columns, Col1 to Col10, from IT_TablePrint, matching
        ' the year against AY instead of FY.
        If lblHD.Text = "Bad debts more than 1 lakh-PL Account" Then
            StrSql = "Select * from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strFY.Replace("'", "''") & "' and  ITRType='" & strDetailsAcType & "' and Description='IASPLBaddbts'"
            Dim DT As DataTable = GetTable(StrSql)
            Dim I As Short
            For I = 0 To DT.Rows.Count - 1
                ' Same spare-row growth as the other loops; the Short counter limits this loop to
                ' 32767 rows.
                If I >= sprBSDetails_Sheet1.RowCount - 1 Then sprBSDetails_Sheet1.RowCount += 1
                sprBSDetails_Sheet1.Cells(I, 0).Text = DT.Rows(I).Item("Col1").ToString
                sprBSDetails_Sheet1.Cells(I, 1).Text = DT.Rows(I).Item("Col2").ToString
                sprBSDetails_Sheet1.Cells(I, 2).Text = DT.Rows(I).Item("Col3").ToString
                sprBSDetails_Sheet1.Cells(I, 3).Text = DT.Rows(I).Item("Col4").ToString
                sprBSDetails_Sheet1.Cells(I, 4).Text = DT.Rows(I).Item("Col5").ToString
                sprBSDetails_Sheet1.Cells(I, 5).Text = DT.Rows(I).Item("Col6").ToString
                sprBSDetails_Sheet1.Cells(I, 6).Text = DT.Rows(I).Item("Col7").ToString
                sprBSDetails_Sheet1.Cells(I, 7).Text = DT.Rows(I).Item("Col8").ToString
                sprBSDetails_Sheet1.Cells(I, 8).Text = DT.Rows(I).Item("Col9").ToString
                sprBSDetails_Sheet1.Cells(I, 9).Text = DT.Rows(I).Item("Col10").ToString

            Next
        Else
            StrSql = "Select Discription,Amount from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.Replace("'", "''") & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and AccountType='" & strDetailsAcType & "'"
            Dim DtTmp As DataTable
            Dim intI As Integer
            DtTmp = GetTable(StrSql)
            Dim intmdh As Integer = DtTmp.Rows.Count - 1
            For intI = 0 To intmdh
                If intI >= sprBSDetails_Sheet1.Rows.Count - 1 Then sprBSDetails_Sheet1.Rows.Count += 1
                sprBSDetails_Sheet1.Cells(intI, 0).Text = DtTmp.Rows(intI)("Discription").ToString
                sprBSDetails_Sheet1.Cells(intI, 1).Value = DtTmp.Rows(intI)("Amount").ToString
            Next
        End If

        sprBSDetails_Change(Nothing, Nothing)

        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
        TabPage3.Controls.Add(grbBSDetail)
        grbBSDetail.BringToFront()
        grbBSDetail.Focus()
        grbBSDetail.Visible = True

    End Sub

    ''' <summary>
    ''' Records this grid as the target for the shared delete-row menu.
    ''' </summary>
    Private Sub sprBSDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBSDetails.MouseDown
        activeSpread = sprBSDetails
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        DorraRex.DeleteRows(DorraRex.activeSpread)
        ' Reruns the detail grid's change handler after the deletion, even when activeSpread
        ' refers to another spread.
        sprBSDetails_Change(Nothing, Nothing)
    End Sub
End Class
