''' <summary>
''' Lets the user edit one list of custom entries in a one- or two-column spread grid, stored in the
''' customize table and selected by the Description value held in blnCustomize. On load,
''' blnCustomize sets the column labels, the window title and whether Col1 alone or Col1 and Col2
''' are read, then the rows are copied into the grid. The change tracker is then reset, so loaded
''' data does not count as an edit. Saving deletes every row for that Description, inserts one row
''' per filled first-column cell and resets the tracker again. Menu, print and delete actions work
''' on activeSpread, which the grid sets on mouse down.
''' </summary>
Public Class frmCustomize

    Private Sub frmCustomize_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CheckChanges reports edits made since the last ResetChanges call, which both load and
        ' save make, so an untouched grid closes without a prompt.
        If CheckChanges(FormChangedComponent1) = True Then
            If MsgBox("Do you want to save changes", vbYesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                ' Goes through the button handler so the tracker is reset just as after a button
                ' click; the form closes whatever the answer, since e.Cancel is never set.
                Call btnSave_Click(sender, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub frmCustomize_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ERR1
        Dim Cols As String
        Dim ds As New DataSet
        Dim RowInd As Integer
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnClose)

        ' Gives the second column three fixed choices with no free typing; it is attached only in
        ' the "Buss" case.
        Dim combo As FarPoint.Win.Spread.CellType.ComboBoxCellType
        combo = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        combo.Editable = False
        combo.Items = New String() {"Business", _
                                    "Profession", _
                                    "Customise (No Deemed Sec.)"}

        TextBackColor(Panel1)

        ' Each mode code is also the Description value used in the table. Cols must match the
        ' grid's column order because values are copied by index; for example, "80C" reads Col1
        ' only and hides the second grid column.
        If blnCustomize = "OS" Then
            sprCustomise_Sheet1.Columns(0).Label = "Other Income Source"
            sprCustomise_Sheet1.Columns(1).Label = "Other Information"
            Me.Text = "TaxPro IT - Customise Other Source Items "
            Cols = "Col1,Col2"
        ElseIf blnCustomize = "Buss" Then
            sprCustomise_Sheet1.Columns(0).Label = "Nature of Business"
            sprCustomise_Sheet1.Columns(1).Label = "Business / Profession"
            sprCustomise_Sheet1.Columns(1).CellType = combo
            Me.Text = "TaxPro IT - Customise Business / Profession Items"
            Cols = "Col1,Col2"

        ElseIf blnCustomize = "BAdj" Then
            sprCustomise_Sheet1.Columns(0).Label = "Business Adjustments"
            sprCustomise_Sheet1.Columns(1).Visible = False
            Me.Text = "TaxPro IT - Customise Business / Profession Items"
            Cols = "Col1"
        ElseIf blnCustomize = "80C" Then
            sprCustomise_Sheet1.Columns(0).Label = "Investment Details"
            sprCustomise_Sheet1.Columns(1).Visible = False
            Me.Text = "TaxPro IT - Customise 80CCE Investment Items"
            Cols = "Col1"
        ElseIf blnCustomize = "Enclosures" Then

        End If
        StrSql = "select " & Cols & " from customize where Description='" _
                & blnCustomize & "'order by Col1"
        ' Opens the connection for whichever database backend is active before the query runs.
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Then
                MakeConnection()
            End If
        Else
            If cnTPITMysql.State = ConnectionState.Closed Then
                MakeConnection()
            End If
        End If
        ds = FillDataSet(StrSql)
        If ds.Tables(0).Rows.Count > 0 Then
            For RowInd = 0 To ds.Tables(0).Rows.Count - 1
                ' Adds rows one at a time when the result is longer than the sheet; with a 10-row
                ' sheet and 12 results, rows 10 and 11 are added.
                If RowInd >= sprCustomise_Sheet1.RowCount Then
                    sprCustomise_Sheet1.RowCount += 1
                End If
                For ColInd As Integer = 0 To ds.Tables(0).Columns.Count - 1
                    ' Query column n fills grid column n, so Col1 goes to the first grid column
                    ' and Col2 to the second.
                    sprCustomise_Sheet1.Cells(RowInd, ColInd).Text = ds.Tables(0).Rows(RowInd).Item(ColInd).ToString
                Next
            Next
        End If
        sprCustomise.Focus()
        sprCustomise_Sheet1.SetActiveCell(0, 0)
        SetSpreadAlternatingRowColor(sprCustomise_Sheet1)
        ResetChanges(FormChangedComponent1)
EXIT1:
        Exit Sub

ERR1:
        ClsError.LogError("frmCustomize - frmCustomize_Load")
        ClsError.ReportErrors()
        ' Any failure while loading is logged and reported, then the load stops with the grid
        ' possibly only partly filled.
        Resume EXIT1
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Call InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Call DeleteRows(activeSpread)
    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Returns an empty string for Nothing and doubles single quotes, so O'Neil becomes O''Neil
        ' inside the quoted literal. On MySQL it also doubles backslashes.
        If value Is Nothing Then Return ""
        If blnIsMySql Then value = value.Replace("\", "\\")
        Return value.Replace("'", "''")
    End Function

    Private Sub SaveData()
        On Error GoTo ERR1
        Dim Loopvar As Integer
        ' Saving rewrites the whole list, so rows removed from the grid also disappear from the
        ' table.
        StrSql = "Delete from customize where Description='" & blnCustomize & "'"
        RunSql(StrSql)
        If blnCustomize = "OS" Then
            For Loopvar = 0 To sprCustomise_Sheet1.NonEmptyRowCount - 1
                ' Blank first-column cells are skipped, so a row that has only a second-column
                ' value is not stored.
                If sprCustomise_Sheet1.Cells(Loopvar, 0).Text <> "" Then
                    ' This positional insert supplies Description, Col1 and Col2 in the table's
                    ' own column order.
                    StrSql = "insert into customize values('" & blnCustomize & "','" _
                            & SqlText(sprCustomise_Sheet1.Cells(Loopvar, 0).Text) _
                            & "','" & SqlText(sprCustomise_Sheet1.Cells(Loopvar, 1).Text) & "')"
                    RunSql(StrSql)
                End If
            Next
        End If
        If blnCustomize = "Buss" Then
            For Loopvar = 0 To sprCustomise_Sheet1.NonEmptyRowCount - 1
                If sprCustomise_Sheet1.Cells(Loopvar, 0).Text <> "" Then
                    StrSql = "insert into customize values('" & blnCustomize & "','" _
                            & SqlText(sprCustomise_Sheet1.Cells(Loopvar, 0).Text) _
                            & "','" & SqlText(sprCustomise_Sheet1.Cells(Loopvar, 1).Text) & "')"
                    RunSql(StrSql)
                End If
            Next
        End If
        If blnCustomize = "80C" Then
            For Loopvar = 0 To sprCustomise_Sheet1.NonEmptyRowCount - 1
                If sprCustomise_Sheet1.Cells(Loopvar, 0).Text <> "" Then
                    ' Names its columns and stores only Description and col1.
                    StrSql = "insert into customize(Description,col1) values('" & blnCustomize & "','" _
                            & SqlText(sprCustomise_Sheet1.Cells(Loopvar, 0).Text) _
                            & "')"
                    RunSql(StrSql)
                End If
            Next
        End If

        ShowMessage("Data Saved Sucessfully.")
        ' Reloads the open business form's nature list so new entries show there at once.
        If frmBusiness.Visible = True Then frmBusiness.LoadNatureCombo()
EXIT1:
        Exit Sub

ERR1:
        ClsError.LogError("frmCustomize - SaveData()")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub

    Private Sub TsbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub sprCustomise_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCustomise.MouseDown
        ' Makes this grid the target of the shared insert, delete and print helpers.
        activeSpread = sprCustomise
    End Sub

    Private Sub sprCustomise_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCustomise.KeyDown
        If e.KeyValue = Keys.Delete Then
            ' The Delete key removes whole rows through DeleteRows rather than clearing cell text.
            Call DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub sprCustomise_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCustomise.Advance
        If e.AdvanceNext = True Then
            ' When the cursor advances forward past the last cell, one row is added and the row
            ' colours are applied again so the alternating pattern covers it.
            sprCustomise_Sheet1.RowCount = sprCustomise_Sheet1.RowCount + 1
            SetSpreadAlternatingRowColor(sprCustomise_Sheet1)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call SaveData()
        ' Clears the tracked changes so that closing straight after a save does not prompt again.
        ResetChanges(FormChangedComponent1)
    End Sub
End Class
