''' <summary>
''' Form that shows stored proceedings in a spreadsheet grid, lets the user fetch, edit, search,
''' delete, print and save them, and can refresh the Chrome driver. LoadSpread fills the grid from
''' tblProceedings plus the first matching WorkDoneOn date, and it runs again after every fetch.
''' Edits tag column 0 of the active row with "U", and save only writes back tagged rows, on SQL
''' Server or MySQL depending on blnIsMySql. Columns are fixed by position: 1 RowId, 2 AssesseeNo, 3
''' name, 4 PAN, 5 AY, 6 ProceedingName, 7 status, 9 Noticeus, 10 Remark, 11 work date. StrSql,
''' activeSpread, intAssesseeNo and strAY are members shared with the rest of the program.
''' </summary>
Public Class frmEproceedings

    Private Sub frmDemandStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBackColor(Me.Panel1)
        TextBackColor(Me.Panel2)

        ' Puts each button in its normal, not-hovered look before the form is shown.
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnCheckDeemadStatus)
        MouseLeaveEvent(btnClose)
        Me.Panel1.BorderStyle = BorderStyle.FixedSingle

        ' LoadSpread is Async and starts with a one-second delay, so this call returns at once and
        ' the grid fills after Load has finished.
        Call LoadSpread()

        ' Keeps the grid 50 pixels narrower than the form.
        Me.sprDemandstatus.Width = Me.Width - 50

    End Sub

    Private Sub btnCheckDeemadStatus_MouseHover(sender As Object, e As EventArgs) Handles btnCheckDeemadStatus.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCheckDeemadStatus_MouseLeave(sender As Object, e As EventArgs) Handles btnCheckDeemadStatus.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' The checked radio button picks the mode string for the fetch. If none of the three is
    ''' checked, nothing happens. After each fetch the grid is reloaded from the table.
    ''' </summary>
    Private Sub btnCheckDeemadStatus_Click(sender As Object, e As EventArgs) Handles btnCheckDeemadStatus.Click
        If Me.rdoIndividual.Checked Then
            Dim obj As New clsWorklist
            obj.Eprocedding("DemandIndividual", 0)
            obj = Nothing

            Call LoadSpread()
        ElseIf Me.rdoSelectAll.Checked Then

            ' Fetching for every assessee needs confirmation; answering No leaves the table and
            ' grid untouched.
            If ShowDialogMSG("Are you sure want to Fill for All Assessee?") = System.Windows.Forms.DialogResult.No Then Exit Sub

            Dim obj As New clsWorklist
            obj.Eprocedding("DemandALL", 0)
            obj = Nothing
            Call LoadSpread()
        ElseIf Me.rdoSelectGroup.Checked Then
            ' Group mode reads the group combo on the assessee list form, so a real group other
            ' than "All" must be picked there first.
            If frmAssesseeIndex.cboGroup.Text <> "All" And frmAssesseeIndex.cboGroup.Text <> "" Then

                Dim obj As New clsWorklist
                obj.Eprocedding("DemandGroup", 0)
                obj = Nothing
                Call LoadSpread()
            Else
                ShowMessage("Please Select Group from Assessee List after that click here.")
                Exit Sub
            End If
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When the user moves forward past the last row, one blank row is added so entry can go on
    ''' below.
    ''' </summary>
    Private Sub sprDemandstatus_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDemandstatus.Advance
        If e.AdvanceNext Then
            sprDemandstatus_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Filters case-insensitively on name (column 3), PAN (column 4) and status (column 7). An
    ''' empty search box matches every row, because Contains with an empty string is true. Rows past
    ''' NonEmptyRowCount keep their visibility.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        For i As Integer = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1
            If UCase(sprDemandstatus_Sheet1.Cells(i, 3).Text).Contains(UCase(txtSearch.Text)) Or UCase(sprDemandstatus_Sheet1.Cells(i, 4).Text).Contains(UCase(txtSearch.Text)) Or UCase(sprDemandstatus_Sheet1.Cells(i, 7).Text).Contains(UCase(txtSearch.Text)) Then
                sprDemandstatus_Sheet1.Rows(i).Visible = True
            Else
                sprDemandstatus_Sheet1.Rows(i).Visible = False
            End If
        Next
    End Sub


    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' The stored row is found by the RowId in column 1 of the active row. Val turns a blank or
        ' non-numeric cell into 0.
        StrSql = "Delete From tblProceedings WHERE RowId = " & Val(sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 1).Value).ToString & " "
        Call RunSql(StrSql)

        ' Only the database row is deleted above; this call removes the grid row through
        ' activeSpread, which the MouseDown handler below sets.
        Call DeleteRows(activeSpread)


    End Sub

    ''' <summary>
    ''' Records this grid as the shared activeSpread, so the context menu delete acts on it. A mouse
    ''' press always comes before the menu opens.
    ''' </summary>
    Private Sub sprDemandstatus_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDemandstatus.MouseDown
        activeSpread = sprDemandstatus
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' Runs the delete-all handler first. That handler deletes the stored rows for
        ' intAssesseeNo and rebuilds the grid as 50 blank rows, before the loop reads the grid.
        Me.mnuDeleteAllData_Click(Nothing, Nothing)
        For i As Integer = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1

            ' Only rows tagged "U" by the edit, change or paste handlers are written.
            If sprDemandstatus_Sheet1.Cells(i, 0).Tag = "U" Then
                ' A RowId in column 1 means the row came from the table, so it is updated. A blank
                ' RowId means a new row, so it is inserted.
                If sprDemandstatus_Sheet1.Cells(i, 1).Text <> "" Then

                    ' The update changes only name, PAN and AY. The other columns are not written
                    ' back for existing rows.
                    StrSql = "Update tblProceedings set " &
                            "AssesseeName = @AssesseeName," &
                            "AssesseePAN = @AssesseePAN," &
                            "AY = @AY " &
                           "WHERE RowId = " & Val(sprDemandstatus_Sheet1.Cells(i, 1).Value).ToString & " "

                    If Not blnIsMySql Then
                        ' A State of 1 is ConnectionState.Open. The connection is opened only when
                        ' needed and closed again after each command.
                        If cnTPIT.State <> 1 Then cnTPIT.Open()
                        Dim updateCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnTPIT)
                        updateCommand.Parameters.AddWithValue("@AssesseeName", Me.sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        updateCommand.Parameters.AddWithValue("@AssesseePAN", Me.sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        updateCommand.Parameters.AddWithValue("@AY", Me.sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        updateCommand.ExecuteNonQuery()
                        cnTPIT.Close()
                    Else
                        If cnTPITMysql.State <> 1 Then cnTPITMysql.Open()
                        Dim mysqlUpdateCommand As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        mysqlUpdateCommand.Parameters.AddWithValue("@AssesseeName", Me.sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        mysqlUpdateCommand.Parameters.AddWithValue("@AssesseePAN", Me.sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        mysqlUpdateCommand.Parameters.AddWithValue("@AY", Me.sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        mysqlUpdateCommand.ExecuteNonQuery()
                        cnTPITMysql.Close()
                    End If
                Else


                    ' The same parameterised text is used for both providers, because both accept
                    ' @ names.
                    StrSql = "Insert into tblProceedings " &
                    "(AssesseeNo,AssesseeName,AssesseePAN,AY,ProceedingName,ProceedingOpt,ProceedingStatus,LimitationDt,ClosureDt,NoticeID,Noticeus,Description,Issueon,DocumentID,serveOn,ResponceDt,Remarks)" &
                    "values" &
                    "(@AssesseeNo,@AssesseeName,@AssesseePAN,@AY,@ProceedingName,@ProceedingOpt,@ProceedingStatus,@LimitationDt,@ClosureDt,@NoticeID,@Noticeus,@Description,@Issueon,@DocumentID,@serveOn,@ResponceDt,@Remarks)"
                    If Not blnIsMySql Then

                        If cnTPIT.State <> 1 Then cnTPIT.Open()

                        Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnTPIT)
                        ' New rows are always stored with AssesseeNo 0, so the delete-all by
                        ' intAssesseeNo matches them only when that value is 0.
                        command.Parameters.AddWithValue("@AssesseeNo", 0)
                        command.Parameters.AddWithValue("@AssesseeName", Me.sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        command.Parameters.AddWithValue("@AssesseePAN", Me.sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        command.Parameters.AddWithValue("@AY", Me.sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        command.Parameters.AddWithValue("@ProceedingName", Me.sprDemandstatus_Sheet1.Cells(i, 6).Text)
                        command.Parameters.AddWithValue("@ProceedingStatus", Me.sprDemandstatus_Sheet1.Cells(i, 7).Text)
                        command.Parameters.AddWithValue("@Noticeus", Me.sprDemandstatus_Sheet1.Cells(i, 9).Text)
                        command.Parameters.AddWithValue("@Remarks", Me.sprDemandstatus_Sheet1.Cells(i, 10).Text)
                        command.ExecuteNonQuery()
                        cnTPIT.Close()
                    Else
                        If cnTPITMysql.State <> 1 Then cnTPITMysql.Open()
                        Dim mysqlcommand As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        mysqlcommand.Parameters.AddWithValue("@AssesseeNo", 0)
                        mysqlcommand.Parameters.AddWithValue("@AssesseeName", Me.sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        mysqlcommand.Parameters.AddWithValue("@AssesseePAN", Me.sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        mysqlcommand.Parameters.AddWithValue("@AY", Me.sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        mysqlcommand.Parameters.AddWithValue("@ProceedingName", Me.sprDemandstatus_Sheet1.Cells(i, 6).Text)
                        mysqlcommand.Parameters.AddWithValue("@ProceedingStatus", Me.sprDemandstatus_Sheet1.Cells(i, 7).Text)
                        mysqlcommand.Parameters.AddWithValue("@Noticeus", Me.sprDemandstatus_Sheet1.Cells(i, 9).Text)
                        mysqlcommand.Parameters.AddWithValue("@Remarks", Me.sprDemandstatus_Sheet1.Cells(i, 10).Text)
                        mysqlcommand.ExecuteNonQuery()
                        cnTPITMysql.Close()
                    End If
                End If

            End If
        Next

        ' The message is shown after the loop even when no row was tagged.
        MsgBox("Saved Successfully.")

    End Sub

    Private Sub sprDemandstatus_ClipboardPasting(sender As Object, e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles sprDemandstatus.ClipboardPasting
        ' Pasting, typing and committed changes all mark only the active row as changed.
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    Private Sub sprDemandstatus_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDemandstatus.EditChange
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    Private Sub sprDemandstatus_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDemandstatus.Change
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        PrintSpr(sprDemandstatus, "", "TaxPro IT")
    End Sub

    Private Sub mnuDeleteAllData_Click(sender As Object, e As EventArgs) Handles mnuDeleteAllData.Click
        ' Removes every stored proceeding for the current assessee number, whatever rows the grid
        ' shows.
        StrSql = "Delete from tblProceedings where AssesseeNo=" & intAssesseeNo.ToString & ""
        RunSql(StrSql)
        ' Setting RowCount to 0 first drops all cell contents and tags; the grid then gets 50
        ' empty rows.
        Me.sprDemandstatus_Sheet1.RowCount = 0
        Me.sprDemandstatus_Sheet1.RowCount = 50
    End Sub

    Private Sub lblChromeDriver_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChromeDriver.LinkClicked
        ' The download runs on the UI thread, so the wait cursor stays until it returns. The
        ' success message follows whenever no exception is thrown.
        Me.Cursor = Cursors.WaitCursor
        Dim obj As New clsDownload
        obj.ChromeDownload()
        Me.Cursor = Cursors.Default
        ShowMessage("Chrome Driver Update Successfully.")
    End Sub
    ''' <summary>
    ''' Async Sub, so callers cannot await it; StrSql can also be overwritten by other code during
    ''' the one-second delay.
    ''' </summary>
    Public Async Sub LoadSpread()

        Await Task.Delay(1000)

        Dim dtProceeding As DataTable
        Dim dtWorkDone As DataTable
        Dim I As Short

        ' Loads every proceeding row, not only those of the current assessee.
        StrSql = "select * from tblProceedings"
        dtProceeding = GetTable(StrSql)

        ' Single quotes in strAY are doubled so the year stays inside the SQL string literal.
        StrSql = "Select * From WorkDoneOn Where AY ='" & Replace(strAY, "'", "''") & "' and WorkDesc ='eProcess'"
        dtWorkDone = GetTable(StrSql)

        For I = 0 To dtProceeding.Rows.Count - 1
            ' Keeps one spare row below the data. With 50 grid rows, records 0 to 48 fit as they
            ' are; at record 49 the count grows to 51, leaving row 50 blank.
            If I >= Me.sprDemandstatus_Sheet1.RowCount - 1 Then
                Me.sprDemandstatus_Sheet1.RowCount += 1
            End If

            ' Rows are written from index 0 over whatever the grid already holds. Rows below the
            ' last record keep their old text.
            Me.sprDemandstatus_Sheet1.Cells(I, 1).Text = dtProceeding.Rows(I).Item("RowId").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 2).Text = dtProceeding.Rows(I).Item("AssesseeNo").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 3).Text = dtProceeding.Rows(I).Item("AssesseeName").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 4).Text = dtProceeding.Rows(I).Item("AssesseePAN").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 5).Text = dtProceeding.Rows(I).Item("AY").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 6).Text = dtProceeding.Rows(I).Item("ProceedingName").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 7).Text = dtProceeding.Rows(I).Item("ProceedingStatus").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 9).Text = dtProceeding.Rows(I).Item("Noticeus").ToString
            Me.sprDemandstatus_Sheet1.Cells(I, 10).Text = dtProceeding.Rows(I).Item("Remark").ToString

            ' Matches work-done rows by assessee number. Val makes a blank or non-numeric number
            ' 0, so the filter stays valid. When several rows match, only the first one's WorkDate
            ' goes into column 11.
            Dim drWork As DataRow() = dtWorkDone.Select("AssesseeNo=" + Val(dtProceeding.Rows(I).Item("AssesseeNo").ToString).ToString + "")
            If drWork.Length > 0 Then
                Me.sprDemandstatus_Sheet1.Cells(I, 11).Text = drWork(0).Item("WorkDate").ToString
            End If

        Next

        ' The grid now holds the text, so the table rows are released.
        dtProceeding.Clear()
        dtWorkDone.Clear()
    End Sub

End Class
