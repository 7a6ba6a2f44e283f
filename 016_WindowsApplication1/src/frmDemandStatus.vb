''' <summary>
''' Shows, edits, searches, deletes, saves and exports outstanding-demand rows from the DemadStatus
''' table, using the grid as a working copy. LoadSpread fills the grid from DemadStatus and adds a
''' work date from WorkDoneOn for the current strAY. The check button and the context-menu item
''' first run ClsDemadStatus.OutStandingDemand in a chosen mode and then reload the grid. Any edit,
''' change or paste tags column 0 of the active row with "U", and Save walks the tagged rows,
''' updating rows that have a RowId in column 1 and inserting the others. Deletion removes database
''' rows first, then grid rows through DeleteRows on activeSpread, which the grid's MouseDown sets.
''' </summary>
Public Class frmDemandStatus

    Private Sub frmDemandStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BriteRexMain.TextBackColor(Panel1)
        BriteRexMain.TextBackColor(Panel2)
        ' Each button is given the look it gets when the pointer leaves it, so every button starts
        ' in the same state as after a hover ends.
        BriteRexMain.MouseLeaveEvent(btnSave)
        BriteRexMain.MouseLeaveEvent(btnPreview)
        BriteRexMain.MouseLeaveEvent(btnCheckDeemadStatus)
        BriteRexMain.MouseLeaveEvent(btnClose)
        Me.Panel1.BorderStyle = BorderStyle.FixedSingle
        ' The grid is filled before it is resized; the width keeps a 50-pixel margin inside the
        ' form.
        LoadSpread()
        Me.sprDemandstatus.Width = Me.Width - 50
    End Sub

    ''' <summary>
    ''' Each button has a hover and leave pair that passes the sender to the shared BriteRexMain
    ''' handlers, so the look of every button comes from one place.
    ''' </summary>
    Private Sub btnCheckDeemadStatus_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckDeemadStatus.MouseHover
        BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnCheckDeemadStatus_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCheckDeemadStatus.MouseLeave
        BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseHover
        BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseLeave
        BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCheckDeemadStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckDeemadStatus.Click
        Dim ObjDemandStatus As ClsDemadStatus

        ' Only one radio button applies per click, checked in the order Individual, All, Group; if
        ' none is checked the click does nothing.
        If rdoIndividual.Checked = True Then
            ObjDemandStatus = New ClsDemadStatus
            ' The mode string picks which assessees OutStandingDemand handles; the object is
            ' dropped and the grid is reloaded so new rows appear.
            ObjDemandStatus.OutStandingDemand("DemandIndividual")
            ObjDemandStatus = Nothing
            LoadSpread()
        ElseIf rdoSelectAll.Checked = True Then
            ' Running for every assessee asks for confirmation first; answering No leaves both the
            ' data and the grid untouched.
            If BriteRexMain.ShowDialogMSG("Are you sure want to Fill for All Assessee?") = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ObjDemandStatus = New ClsDemadStatus
                ObjDemandStatus.OutStandingDemand("DemandALL")
                ObjDemandStatus = Nothing
                LoadSpread()
            End If
        ElseIf rdoSelectGroup.Checked = True Then
            ' The group comes from the group box on frmAssesseeIndex, so that list must already
            ' have a real group chosen; "All" or an empty choice only shows a message.
            If frmAssesseeIndex.cboGroup.Text <> "All" And frmAssesseeIndex.cboGroup.Text <> "" Then
                ObjDemandStatus = New ClsDemadStatus
                ObjDemandStatus.OutStandingDemand("DemandGroup")
                ObjDemandStatus = Nothing
                LoadSpread()
            Else
                BriteRexMain.ShowMessage("Please Select Group from Assessee List after that click here.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escapes a value for a quoted SQL literal by doubling single quotes, and on MySQL also
    ''' doubling backslashes first, e.g. O'Brien becomes O''Brien and, on MySQL, a\b becomes a\\b.
    ''' </summary>
    Private Function SqlStr(ByVal strValue As String) As String
        If blnIsMySql Then strValue = Replace(strValue, "\", "\\")
        Return Replace(strValue, "'", "''")
    End Function

    ''' <summary>
    ''' Copies every DemadStatus record into the grid, one row per record, with columns 1 to 18
    ''' holding the table fields and column 19 the matching eDemand work date; column 0 is left free
    ''' for the edit tag.
    ''' </summary>
    Sub LoadSpread()

        StrSql = "select * from DemadStatus"
        Dim dt As DataTable = GetTable(StrSql)

        ' Work records are read once for the current assessment year and searched in memory for
        ' each row, rather than queried per row.
        StrSql = "Select * From WorkDoneOn Where AY ='" & SqlStr(strAY) & "' and WorkDesc ='eDemand'"
        Dim dtWork As DataTable = GetTable(StrSql)

        Dim dr() As DataRow

        For i As Short = 0 To dt.Rows.Count - 1
            ' The grid grows one row whenever the record index reaches its last row, which keeps
            ' one blank row below the data: with 5 grid rows and 5 records, index 4 meets 4 and
            ' the count becomes 6, leaving row 5 blank.
            If i >= sprDemandstatus_Sheet1.RowCount - 1 Then
                sprDemandstatus_Sheet1.RowCount += 1
            End If
            sprDemandstatus_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("RowId").ToString
            sprDemandstatus_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("AssesseeNo").ToString
            sprDemandstatus_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("AssesseeName").ToString
            sprDemandstatus_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("AssesseePAN").ToString
            sprDemandstatus_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("DemandYear").ToString
            sprDemandstatus_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("SectionCode").ToString
            sprDemandstatus_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("DIN").ToString
            sprDemandstatus_Sheet1.Cells(i, 8).Text = dt.Rows(i).Item("DemandDate").ToString
            sprDemandstatus_Sheet1.Cells(i, 9).Text = dt.Rows(i).Item("ModeofService").ToString
            sprDemandstatus_Sheet1.Cells(i, 10).Text = dt.Rows(i).Item("DemandAmount").ToString
            sprDemandstatus_Sheet1.Cells(i, 11).Text = dt.Rows(i).Item("AccruedInt").ToString
            sprDemandstatus_Sheet1.Cells(i, 12).Text = dt.Rows(i).Item("PendingPayment").ToString
            sprDemandstatus_Sheet1.Cells(i, 13).Text = dt.Rows(i).Item("ResponceType").ToString
            sprDemandstatus_Sheet1.Cells(i, 14).Text = dt.Rows(i).Item("uploadBy").ToString
            sprDemandstatus_Sheet1.Cells(i, 15).Text = dt.Rows(i).Item("DateofService").ToString
            sprDemandstatus_Sheet1.Cells(i, 16).Text = dt.Rows(i).Item("RectifictionRights").ToString
            sprDemandstatus_Sheet1.Cells(i, 17).Text = dt.Rows(i).Item("Remarks").ToString
            sprDemandstatus_Sheet1.Cells(i, 18).Text = dt.Rows(i).Item("DemandDownloadedon").ToString

            ' The match is numeric: Val turns the assessee number text into a number, so " 12"
            ' matches AssesseeNo 12 and blank text looks for 0.
            dr = dtWork.Select("AssesseeNo=" & Val(dt.Rows(i).Item("AssesseeNo").ToString).ToString & "")
            If dr.Length > 0 Then
                ' Only the first matching work record is used, and only when its WorkDate parses
                ' as a date; otherwise column 19 keeps whatever text it already had.
                If IsDate(dr(0).Item("WorkDate").ToString) Then sprDemandstatus_Sheet1.Cells(i, 19).Text = Format(CDate(dr(0).Item("WorkDate").ToString), "dd/MM/yyyy")
            End If

        Next

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When the user moves forward past the last cell, a row is appended so entry can continue
    ''' below.
    ''' </summary>
    Private Sub sprDemandstatus_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDemandstatus.Advance
        If e.AdvanceNext Then
            sprDemandstatus_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Filters the grid as the user types, hiding each non-empty row whose name, PAN or DIN
    ''' (columns 3, 4 and 7) does not contain the search text in any case; empty search text is
    ''' contained in every value, so all rows show again.
    ''' </summary>
    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        Dim lngCtr As Integer

        For lngCtr = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1
            If UCase(sprDemandstatus_Sheet1.Cells(lngCtr, 3).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprDemandstatus_Sheet1.Cells(lngCtr, 4).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprDemandstatus_Sheet1.Cells(lngCtr, 7).Text).Contains(UCase(txtSearch.Text)) = True Then
                sprDemandstatus_Sheet1.Rows(lngCtr).Visible = True
            Else
                sprDemandstatus_Sheet1.Rows(lngCtr).Visible = False
            End If
        Next lngCtr
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        Dim i As Short
        Dim lngStartRow As Short
        'Set the ActiveSheet in Active Spread to Delete
        sprSpreadSheet = sprDemandstatus.GetRootWorkbook.GetActiveWorkbook.GetSheetView
        Dim cellRange As FarPoint.Win.Spread.Model.CellRange
        ' A block selection supplies how many rows to remove; otherwise the range is the single
        ' active cell, meaning one row.
        If sprSpreadSheet.IsBlockSelected Then 'If same  Block selected
            cellRange = sprSpreadSheet.GetSelection(0)
            'All the Block which are selected saved in Cellrange
        Else
            cellRange = New FarPoint.Win.Spread.Model.CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1)
            'Single Cell selected no Cell Block selected
        End If

        ' Deletion starts at the active row and moves down one row per selected row, reading each
        ' RowId from column 1; a blank RowId becomes 0 through Val.
        lngStartRow = sprSpreadSheet.ActiveRowIndex 'RowId to delete
        'Now we have RowId we have to delete so we have to use the
        'DeleteRows Function with RowId number.
        For i = 0 To cellRange.RowCount - 1 'delete record from database
            StrSql = "Delete from DemadStatus " & " WHERE RowId = " & Val(sprSpreadSheet.Cells(lngStartRow, 1).Value).ToString & " "
            RunSql(StrSql)
            lngStartRow += 1
        Next i

        ' Both branches call DeleteRows on activeSpread, so the grid rows are removed after the
        ' database rows whichever grid was last clicked.
        If activeSpread.Name = "sprDemandstatus" Then
            DeleteRows(activeSpread)
        Else
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub sprDemandstatus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDemandstatus.MouseDown
        ' Records this grid as the one the shared delete routine works on.
        activeSpread = sprDemandstatus
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Only rows up to NonEmptyRowCount are checked, and only those whose column 0 tag is "U"
        ' are written.
        For i As Integer = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1

            If sprDemandstatus_Sheet1.Cells(i, 0).Tag = "U" Then
                'update to DemadStatus table
                If sprDemandstatus_Sheet1.Cells(i, 1).Text <> "" Then
                    ' Columns 3 to 18 are written back as quoted text escaped by SqlStr, matched
                    ' by the numeric RowId from column 1.
                    StrSql = "Update DemadStatus set AssesseeName = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 3).Text) & "',AssesseePAN = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 4).Text) & "',DemandYear = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 5).Text) & "',SectionCode = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 6).Text) & "',DIN = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 7).Text) & "',DemandDate = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 8).Text) & "',ModeofService = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 9).Text) & "',DemandAmount = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 10).Text) & "',AccruedInt = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 11).Text) & "',PendingPayment = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 12).Text) & "',ResponceType = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 13).Text) & "',uploadBy = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 14).Text) & "',DateofService = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 15).Text) & "',RectifictionRights = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 16).Text) & "',Remarks = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 17).Text) & "',DemandDownloadedon = '" & SqlStr(sprDemandstatus_Sheet1.Cells(i, 18).Text) & "' WHERE RowId = " & Val(sprDemandstatus_Sheet1.Cells(i, 1).Value).ToString & " "
                    RunSql(StrSql)
                Else
                    ' Inserts use named parameters instead of escaped literals, and the same SQL
                    ' text serves both providers because both accept @ names.
                    StrSql = "Insert into DemadStatus (AssesseeNo,AssesseeName,AssesseePAN,DemandYear,SectionCode,DIN,DemandDate,ModeofService,DemandAmount,AccruedInt,PendingPayment,ResponceType,uploadBy,DateofService,RectifictionRights,Remarks,DemandDownloadedon)" _
                        & "values(@AssesseeNo,@AssesseeName,@AssesseePAN,@DemandYear,@SectionCode,@DIN,@DemandDate,@ModeofService,@DemandAmount,@AccruedInt,@PendingPayment,@ResponceType,@uploadBy,@DateofService,@RectifictionRights,@Remarks,@DemandDownloadedon)"
                    ' blnIsMySql chooses the provider and connection: SqlClient on cnTPIT when
                    ' false, MySqlClient on cnTPITMysql when true.
                    If blnIsMySql = False Then

                        ' The connection is opened only if not already open and is closed after
                        ' each insert, so every new row opens and closes it once.
                        If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                        Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
                        ' New rows are stored with AssesseeNo 0; the grid's column 2 is not read
                        ' here.
                        cmd.Parameters.AddWithValue("@AssesseeNo", 0)
                        cmd.Parameters.AddWithValue("@AssesseeName", sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        cmd.Parameters.AddWithValue("@AssesseePAN", sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        cmd.Parameters.AddWithValue("@DemandYear", sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        cmd.Parameters.AddWithValue("@SectionCode", sprDemandstatus_Sheet1.Cells(i, 6).Text)
                        cmd.Parameters.AddWithValue("@DIN", sprDemandstatus_Sheet1.Cells(i, 7).Text)
                        cmd.Parameters.AddWithValue("@DemandDate", sprDemandstatus_Sheet1.Cells(i, 8).Text)
                        cmd.Parameters.AddWithValue("@ModeofService", sprDemandstatus_Sheet1.Cells(i, 9).Text)
                        cmd.Parameters.AddWithValue("@DemandAmount", sprDemandstatus_Sheet1.Cells(i, 10).Text)
                        cmd.Parameters.AddWithValue("@AccruedInt", sprDemandstatus_Sheet1.Cells(i, 11).Text)
                        cmd.Parameters.AddWithValue("@PendingPayment", sprDemandstatus_Sheet1.Cells(i, 12).Text)
                        cmd.Parameters.AddWithValue("@ResponceType", sprDemandstatus_Sheet1.Cells(i, 13).Text)
                        cmd.Parameters.AddWithValue("@uploadBy", sprDemandstatus_Sheet1.Cells(i, 14).Text)
                        cmd.Parameters.AddWithValue("@DateofService", sprDemandstatus_Sheet1.Cells(i, 15).Text)
                        cmd.Parameters.AddWithValue("@RectifictionRights", sprDemandstatus_Sheet1.Cells(i, 16).Text)
                        cmd.Parameters.AddWithValue("@Remarks", sprDemandstatus_Sheet1.Cells(i, 17).Text)
                        cmd.Parameters.AddWithValue("@DemandDownloadedon", sprDemandstatus_Sheet1.Cells(i, 18).Text)
                        cmd.ExecuteNonQuery()
                        cnTPIT.Close()
                    Else
                        If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("@AssesseeNo", 0)
                        cmd.Parameters.AddWithValue("@AssesseeName", sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        cmd.Parameters.AddWithValue("@AssesseePAN", sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        cmd.Parameters.AddWithValue("@DemandYear", sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        cmd.Parameters.AddWithValue("@SectionCode", sprDemandstatus_Sheet1.Cells(i, 6).Text)
                        cmd.Parameters.AddWithValue("@DIN", sprDemandstatus_Sheet1.Cells(i, 7).Text)
                        cmd.Parameters.AddWithValue("@DemandDate", sprDemandstatus_Sheet1.Cells(i, 8).Text)
                        cmd.Parameters.AddWithValue("@ModeofService", sprDemandstatus_Sheet1.Cells(i, 9).Text)
                        cmd.Parameters.AddWithValue("@DemandAmount", sprDemandstatus_Sheet1.Cells(i, 10).Text)
                        cmd.Parameters.AddWithValue("@AccruedInt", sprDemandstatus_Sheet1.Cells(i, 11).Text)
                        cmd.Parameters.AddWithValue("@PendingPayment", sprDemandstatus_Sheet1.Cells(i, 12).Text)
                        cmd.Parameters.AddWithValue("@ResponceType", sprDemandstatus_Sheet1.Cells(i, 13).Text)
                        cmd.Parameters.AddWithValue("@uploadBy", sprDemandstatus_Sheet1.Cells(i, 14).Text)
                        cmd.Parameters.AddWithValue("@DateofService", sprDemandstatus_Sheet1.Cells(i, 15).Text)
                        cmd.Parameters.AddWithValue("@RectifictionRights", sprDemandstatus_Sheet1.Cells(i, 16).Text)
                        cmd.Parameters.AddWithValue("@Remarks", sprDemandstatus_Sheet1.Cells(i, 17).Text)
                        cmd.Parameters.AddWithValue("@DemandDownloadedon", sprDemandstatus_Sheet1.Cells(i, 18).Text)
                        cmd.ExecuteNonQuery()
                        cnTPITMysql.Close()
                    End If
                End If
            End If
        Next
        ' The message shows after the loop whether or not any row was tagged.
        MsgBox("Saved Successfully.")
    End Sub

    ''' <summary>
    ''' A paste marks only the active row for saving, through its column 0 tag.
    ''' </summary>
    Private Sub sprDemandstatus_ClipboardPasting(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles sprDemandstatus.ClipboardPasting
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    ''' <summary>
    ''' Typing in a cell editor marks the active row as changed, so Save picks it up.
    ''' </summary>
    Private Sub sprDemandstatus_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDemandstatus.EditChange
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    ''' <summary>
    ''' A committed cell change also marks the active row, covering edits that do not go through the
    ''' editor.
    ''' </summary>
    Private Sub sprDemandstatus_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDemandstatus.Change
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' Sends the whole grid to the shared print preview routine with an empty first text
        ' argument.
        BriteRexMain.PrintSpr(sprDemandstatus, "", "TaxPro IT")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' Any error during the export jumps to L1, which logs and reports it and then resumes at
        ' L0 to leave the method.
        On Error GoTo L1

        Dim saveFile As New SaveFileDialog
        saveFile.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"

        ' FilterIndex 2 opens the dialog on the "All files" filter.
        saveFile.FilterIndex = 2
        saveFile.RestoreDirectory = True
        saveFile.FileName = "Outstanding Demand Status"
        If saveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' ".xls" is always appended to the chosen name, and only custom column headers are
            ' written with the grid data.
            Me.sprDemandstatus.SaveExcel(saveFile.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.ColumnHeadersCustomOnly)
            BriteRexMain.ShowMessage("File Exported Successfully.")
        End If
L0:     Exit Sub
L1:     LogError("frmCapitalGains - picExportExcel_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub StartFromSelectedAssesseeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartFromSelectedAssesseeToolStripMenuItem.Click
        Dim ObjDemandStatus As ClsDemadStatus
        ObjDemandStatus = New ClsDemadStatus
        ' Runs the same demand routine as the check button in "DemandSelected" mode, with no
        ' confirmation, then reloads the grid.
        ObjDemandStatus.OutStandingDemand("DemandSelected")
        ObjDemandStatus = Nothing
        LoadSpread()
    End Sub

End Class
