' Handles the save and delete buttons of the balance-sheet and profit-and-loss screens, plus a
' shared pop-up detail grid (sprBSDetails inside grbBSDetail) where one line amount is broken into
' itemised entries. A button in the P&L grid records which cell it belongs to in shared fields
' (sprActiveSheet, intDetailRowNo, intDetailColNo, strDetailsAcType), lays out the pop-up and
' loads saved items. The Save button then writes the items, copies the pop-up total back into that
' remembered cell and re-runs the sheet recalculation handlers. Saves delete existing rows for the
' assessee and financial year before inserting, so each save replaces earlier data.
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports FarPoint.Win

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    Private Sub btnSaveBS_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveBS.Click
        Dim BSRow As System.Data.DataRow
        Dim BSDataTable As System.Data.DataTable
        ' Existing rows for this assessee and year are removed first, so the save is a full
        ' replacement; the select that follows therefore returns an empty table that serves only
        ' for its schema.
        StrSql = "Delete from FinIASBS where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from FinIASBS where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' "
        BSDataTable = GetTable(StrSql)

        ' A row is saved only when its column-5 Tag holds a description, and the Tag rather than
        ' the visible text is stored; Val turns a blank or non-numeric amount into 0.
        For intROw = 0 To sprBSLiability_Sheet1.NonEmptyRowCount - 1
            If sprBSLiability_Sheet1.Cells(intROw, 5).Tag <> "" Then
                BSRow = BSDataTable.NewRow
                BSRow("AssesseeNo") = intAssesseeNo.ToString
                BSRow("FY") = strFY.ToString
                BSRow("Description") = sprBSLiability_Sheet1.Cells(intROw, 5).Tag
                BSRow("Amount") = Val(sprBSLiability_Sheet1.Cells(intROw, 6).Value)
                BSDataTable.Rows.Add(BSRow)
            End If
        Next
        ' Asset rows go into the same table after the liabilities, using the same Tag and amount
        ' columns.
        For intROw = 0 To sprBSAsset_Sheet1.NonEmptyRowCount - 1
            If sprBSAsset_Sheet1.Cells(intROw, 5).Tag <> "" Then
                BSRow = BSDataTable.NewRow
                BSRow("AssesseeNo") = intAssesseeNo.ToString
                BSRow("FY") = strFY.ToString
                BSRow("Description") = sprBSAsset_Sheet1.Cells(intROw, 5).Tag
                BSRow("Amount") = Val(sprBSAsset_Sheet1.Cells(intROw, 6).Value)
                BSDataTable.Rows.Add(BSRow)
            End If
        Next
        ' UpdateDataSet is given the same select text that produced the table, together with the
        ' rows added above.
        UpdateDataSet(StrSql, BSDataTable)
        BSDataTable.Dispose()
        MessageBox.Show("Data Saved Successfully")
    End Sub
    Private Sub btnDeleteBS_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteBS.Click
        If MsgBox("Are you sure want to delete Profit && Loss a/c Data", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            StrSql = "Delete from FinIASBS where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
            RunSql(StrSql)
            ' strDetailsAcType holds whatever the last opened detail pop-up set (the P&L button
            ' sets "IASPL"), so which itemised rows are removed depends on that earlier step.
            StrSql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and AccountType='" & strDetailsAcType & "'"
            RunSql(StrSql)
            MessageBox.Show("Data Deleted Successfully")
        End If
    End Sub

    Private Sub btnDeletePL_Click(sender As System.Object, e As System.EventArgs) Handles btnDeletePL.Click
        If MsgBox("Are you sure want to delete Profit && Loss a/c Data", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            StrSql = "Delete from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
            RunSql(StrSql)
            StrSql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and AccountType='" & strDetailsAcType & "'"
            RunSql(StrSql)
            MessageBox.Show("Data Deleted Successfully")
        End If
    End Sub
    Private Sub sprPLComp_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLComp.ButtonClicked
        ' Setting the row count to 0 and then 2 drops all old rows and leaves two blank ones
        ' before loading.
        sprBSDetails_Sheet1.RowCount = 0
        sprBSDetails_Sheet1.RowCount = 2
        intDetailRowNo = sprPLComp_Sheet1.ActiveRowIndex
        ' The amount column is taken to be the one right of the clicked button; for example, a
        ' button in column 3 has its total written to column 4 on save.
        intDetailColNo = e.Column + 1
        Dim strDesc As String
        strDesc = sprPLComp_Sheet1.Cells(e.Row, e.Column).Tag
        If strDesc = "Bad debts-PL Account" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        ' These shared fields tell SaveAmountDetails where to write the total and which
        ' AccountType to store, so they must be set before the pop-up is saved.
        strDetailsAcType = "IASPL"
        sprActiveSheet = sprPLComp_Sheet1
        ShowPLAccountBox("Profit and Loss Account", strDesc)
        ' Saved items are matched on the header label that ShowPLAccountBox has just set, with
        ' single quotes doubled for the SQL literal.
        StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' " _
           & " and AccountType='" & strDetailsAcType & "'"
        Dim tblTemp As DataTable
        tblTemp = GetTable(StrSql)
        For intRow = 0 To tblTemp.Rows.Count - 1
            ' A row is added whenever the index reaches the last row, which keeps one blank row
            ' below the data; for example, with 2 rows and 2 saved items, the second item grows
            ' the sheet to 3 rows.
            If sprBSDetails_Sheet1.Rows.Count - 1 > intRow Then
            Else
                sprBSDetails_Sheet1.Rows.Count += 1
            End If
            sprBSDetails_Sheet1.Cells(intRow, 0).Text = tblTemp.Rows(intRow)("Discription").ToString
            sprBSDetails_Sheet1.Cells(intRow, 1).Value = tblTemp.Rows(intRow)("Amount").ToString
        Next
        ' Called directly so that txtBSTotal shows the sum of the loaded amounts when the pop-up
        ' opens.
        sprBSDetails_Change(sender, New ChangeEventArgs(New SpreadView(sprBSDetails), 0, 0))
        ' Re-parents the group box into the P&L panel so that it appears over that grid.
        pnlPL.Controls.Add(grbBSDetail)
        grbBSDetail.Visible = True
        grbBSDetail.BringToFront()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub
    ''' <summary>
    ''' Resets the pop-up to a plain two-column grid titled strTemp, with strTemp1 as its header
    ''' label. For the bad-debts-over-one-lakh item it switches to a ten-column layout for name,
    ''' amount and address in a wider box. The header label is the key used by the load and save
    ''' queries.
    ''' </summary>
    Private Sub ShowPLAccountBox(strTemp As String, strTemp1 As String)
        ' Clears every existing cell before the layout is rebuilt.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, False)
        txtBSTotal.Text = ""
        grbBSDetail.Text = strTemp
        grbBSDetail.Show()
        grbBSDetail.BringToFront()
        grbBSDetail.Location = New System.Drawing.Point(231, 130)
        lblHD.Text = strTemp1
        sprBSDetails.Width = 429
        ' Cutting back to two columns removes any extra columns left from an earlier ten-column
        ' layout.
        sprBSDetails_Sheet1.Columns.Count = 2
        Select Case strTemp1
            Case "Bad debts more than 1 lakh-PL Account"

                Dim TextCel As New FarPoint.Win.Spread.CellType.TextCellType
                Dim NumCel As New FarPoint.Win.Spread.CellType.NumberCellType
                ' Limits the amount to whole numbers of at most 11 digits, from -99,999,999,999 to
                ' 99,999,999,999.
                NumCel.MaximumValue = 100000000000 - 1
                NumCel.MinimumValue = -100000000000 + 1
                NumCel.DecimalPlaces = 0
                sprBSDetails_Sheet1.Columns.Count = 10
                sprBSDetails_Sheet1.Columns(0).Label = "Name"
                sprBSDetails_Sheet1.Columns(0).CellType = TextCel
                sprBSDetails_Sheet1.Columns(0).Width = 100
                sprBSDetails_Sheet1.Columns(1).Label = "Amount"
                sprBSDetails_Sheet1.Columns(1).CellType = NumCel
                sprBSDetails_Sheet1.Columns(2).Label = "Flat/Door/Block No."
                sprBSDetails_Sheet1.Columns(2).CellType = TextCel
                sprBSDetails_Sheet1.Columns(2).Width = 150
                sprBSDetails_Sheet1.Columns(3).Label = "Name of Premises/Building/VIllage"
                sprBSDetails_Sheet1.Columns(3).CellType = TextCel
                sprBSDetails_Sheet1.Columns(3).Width = 150
                sprBSDetails_Sheet1.Columns(4).Label = "Road/Street/Post Office"
                sprBSDetails_Sheet1.Columns(4).CellType = TextCel
                sprBSDetails_Sheet1.Columns(4).Width = 100
                sprBSDetails_Sheet1.Columns(5).Label = "Area/Locality"
                sprBSDetails_Sheet1.Columns(5).CellType = TextCel
                sprBSDetails_Sheet1.Columns(5).Width = 100
                sprBSDetails_Sheet1.Columns(6).Label = "Town/City/District"
                sprBSDetails_Sheet1.Columns(6).CellType = TextCel
                sprBSDetails_Sheet1.Columns(6).Width = 100
                sprBSDetails_Sheet1.Columns(7).Label = "State"
                Dim StateCBT As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                StateCBT.Items = arrStateList
                StateCBT.MaxDrop = 10
                StateCBT.ListOffset = 0
                StateCBT.ListWidth = 0
                ' An editable combo accepts typed text as well as entries from arrStateList.
                StateCBT.Editable = True
                sprBSDetails_Sheet1.Columns(7).CellType = StateCBT
                sprBSDetails_Sheet1.Columns(7).Width = 100
                sprBSDetails_Sheet1.Columns(8).Label = "Country"
                Dim CountryCBT As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                CountryCBT.Items = arrCountryList
                CountryCBT.MaxDrop = 10
                CountryCBT.ListOffset = 0
                CountryCBT.ListWidth = 0
                CountryCBT.Editable = True
                sprBSDetails_Sheet1.Columns(8).CellType = CountryCBT
                sprBSDetails_Sheet1.Columns(8).Width = 100
                sprBSDetails_Sheet1.Columns(9).Label = "PIN"
                sprBSDetails_Sheet1.Columns(9).CellType = TextCel
                sprBSDetails_Sheet1.Columns(9).Width = 50
                ' The box is widened to 912 pixels and moved so that all ten columns fit, and the
                ' grid is kept 10 pixels narrower than the box.
                grbBSDetail.Size = New Point(752 + 160, 300)
                grbBSDetail.Location = New Point(150, 221)
                ' A taller header row gives room for the longer address labels.
                sprBSDetails_Sheet1.ColumnHeader.Rows.Get(0).Height = 40
                sprBSDetails.Width = grbBSDetail.Width - 10
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Balance-sheet counterpart: clears the grid and sets the header label, but keeps the current
    ''' column layout and box title.
    ''' </summary>
    Private Sub ShowBalSheetAccountBox(strTemp1 As String)
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, False)
        txtBSTotal.Text = ""
        grbBSDetail.Show()
        grbBSDetail.BringToFront()
        grbBSDetail.Location = New System.Drawing.Point(231, 130)
        lblHD.Text = strTemp1
    End Sub

    ''' <summary>
    ''' Adds a row when the user moves forward past the last cell, so entry can continue without a
    ''' fixed row limit.
    ''' </summary>
    Private Sub sprBSDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBSDetails.Advance
        If e.AdvanceNext Then
            sprBSDetails_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Recomputes the total from column 1 of every non-empty row. Val reads leading digits, so
    ''' "1500" and "250.5" give 1750.5, and text without leading digits adds 0.
    ''' </summary>
    Private Sub sprBSDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBSDetails.Change
        txtBSTotal.Text = 0
        For intRow = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            txtBSTotal.Text = Val(txtBSTotal.Text) + Val(sprBSDetails_Sheet1.Cells(intRow, 1).Text)
        Next
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        grbBSDetail.Visible = False
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim tblAmount As DataTable
        tblAmount = GetTable(StrSql)
        ' The box title decides which sheets SaveAmountDetails recalculates: "Balance Sheet
        ' Account" selects the balance-sheet handlers, and any other title selects the P&L ones.
        Dim strTemp = grbBSDetail.Text
        SaveAmountDetails(strTemp)
        ' This length check only shows one message per description over 125 characters; the rows
        ' have already been written above.
        For intRow = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
            If sprBSDetails_Sheet1.Cells(intRow, 0).Text.Length > 125 Then
                Dim strMsg As String
                strMsg = "Only 125 characters allowed in Description at row no  " & CStr(intRow + 1).ToString
                ShowMessage(strMsg)
            End If
        Next
        grbBSDetail.Visible = True
    End Sub
    ''' <summary>
    ''' Stores the pop-up rows for the current header, then pushes the total into the originating
    ''' sheet cell and recalculates the dependent sheets.
    ''' </summary>
    Private Sub SaveAmountDetails(strAccountType As String)
        Dim tblAmount As DataTable
        tblAmount = New DataTable
        Dim rowAmount As DataRow

        ' Bad debts over one lakh are kept in IT_TablePrint as one row per grid row, with the name
        ' in Col1, the amount in Col2 and the address fields in Col3 to Col10; every other header
        ' goes to FinAmountDetails.
        If lblHD.Text = "Bad debts more than 1 lakh-PL Account" Then
            ' Earlier bad-debt rows for this assessee and year are deleted, so the inserts below
            ' fully replace them.
            StrSql = "Delete from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strFY & "' and Description='IASPLBaddbts' and ITRType='IASPL'"
            RunSql(StrSql)
            For intRow As Int16 = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                StrSql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,Col3,Col4,Col5,Col6,Col7,Col8,Col9,Col10,ITRType)" _
                      & " values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@Col3,@Col4,@Col5,@Col6,@Col7,@Col8,@Col9,@Col10,@ITRType)"
                ' blnIsMySql selects the SQL Server or MySQL connection; both branches bind the
                ' same named parameters and open the connection only if it is not already open.
                If blnIsMySql = False Then
                    If Not (cnTPIT.State = ConnectionState.Open) Then cnTPIT.Open()
                    Dim cmdAddINCPayMstr As New SqlCommand(StrSql, cnTPIT)
                    cmdAddINCPayMstr.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmdAddINCPayMstr.Parameters.AddWithValue("AY", strFY.ToString)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Description", "IASPLBaddbts")
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col1", sprBSDetails_Sheet1.Cells(intRow, 0).Text)
                    ' Val stores a blank or non-numeric amount as 0.
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col2", Val(sprBSDetails_Sheet1.Cells(intRow, 1).Value))
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col3", sprBSDetails_Sheet1.Cells(intRow, 2).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col4", sprBSDetails_Sheet1.Cells(intRow, 3).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col5", sprBSDetails_Sheet1.Cells(intRow, 4).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col6", sprBSDetails_Sheet1.Cells(intRow, 5).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col7", sprBSDetails_Sheet1.Cells(intRow, 6).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col8", sprBSDetails_Sheet1.Cells(intRow, 7).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col9", sprBSDetails_Sheet1.Cells(intRow, 8).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col10", sprBSDetails_Sheet1.Cells(intRow, 9).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("ITRType", "IASPL")
                    cmdAddINCPayMstr.ExecuteNonQuery()
                Else
                    If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
                    Dim cmdAddINCPayMstr As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdAddINCPayMstr.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmdAddINCPayMstr.Parameters.AddWithValue("AY", strFY.ToString)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Description", "IASPLBaddbts")
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col1", sprBSDetails_Sheet1.Cells(intRow, 0).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col2", Val(sprBSDetails_Sheet1.Cells(intRow, 1).Value))
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col3", sprBSDetails_Sheet1.Cells(intRow, 2).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col4", sprBSDetails_Sheet1.Cells(intRow, 3).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col5", sprBSDetails_Sheet1.Cells(intRow, 4).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col6", sprBSDetails_Sheet1.Cells(intRow, 5).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col7", sprBSDetails_Sheet1.Cells(intRow, 6).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col8", sprBSDetails_Sheet1.Cells(intRow, 7).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col9", sprBSDetails_Sheet1.Cells(intRow, 8).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("Col10", sprBSDetails_Sheet1.Cells(intRow, 9).Text)
                    cmdAddINCPayMstr.Parameters.AddWithValue("ITRType", "IASPL")
                    cmdAddINCPayMstr.ExecuteNonQuery()
                End If

            Next

        Else
            ' Deleting and then reselecting leaves an empty table with the FinAmountDetails
            ' schema, to which each non-empty grid row is added before UpdateDataSet writes them.
            ' Header is stored as the raw label text, while the WHERE clauses double its quotes,
            ' so the same label matches on reload.
            StrSql = "Delete  from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and AccountType='" & strDetailsAcType & "'"
            RunSql(StrSql)
            StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & lblHD.Text.Replace("'", "''") & "' and AccountType='" & strDetailsAcType & "'"
            tblAmount = GetTable(StrSql)
            For intRow = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                rowAmount = tblAmount.NewRow
                rowAmount("AssesseeNo") = intAssesseeNo.ToString
                rowAmount("FY") = strFY
                rowAmount("Header") = lblHD.Text
                rowAmount("Discription") = sprBSDetails_Sheet1.Cells(intRow, 0).Text
                rowAmount("Amount") = Val(sprBSDetails_Sheet1.Cells(intRow, 1).Value)
                rowAmount("AccountType") = strDetailsAcType
                tblAmount.Rows.Add(rowAmount)
            Next
            UpdateDataSet(StrSql, tblAmount)

        End If
        tblAmount.Dispose()
        ' Writes the pop-up total into the cell remembered when the pop-up was opened, so
        ' sprActiveSheet, intDetailRowNo and intDetailColNo must already be set.
        sprActiveSheet.Cells(intDetailRowNo, intDetailColNo).Value = Val(txtBSTotal.Text)
        If strAccountType = "Balance Sheet Account" Then
            ' Both handlers are called with Nothing for their arguments so that the balance-sheet
            ' totals are recomputed after the cell update.
            sprBSLiability_Change(Nothing, Nothing)
            sprBSAsset_Change(Nothing, Nothing)
        Else
            ' The year is compared as a string: "2017-18" sorts before "2018-19" and skips
            ' recalculation, while "2018-19" and later years such as "2019-20" run the three
            ' handlers below.
            If strFY < "2018-19" Then
            Else
                sprManu_Ac_Ind_Change(Nothing, Nothing)
                spr_Trading_Ind_Change(Nothing, Nothing)
                sprPLComp_19_Change(Nothing, Nothing)
            End If
        End If
    End Sub
End Class
