' Lets the user view and edit the auditor rows of the Master table (those with
' Description='Auditor') in a spreadsheet grid and saves them back. On load, each row's RowID goes
' into grid column 0 and its fields into columns 1 to 21. On save, each non-empty grid row is
' either updated by that RowID or inserted as a new row. The blnIsMySql flag chooses between
' cnTPIT with SqlClient commands and cnTPITMysql with MySqlCommand. After saving, col17 values
' from the table read at load are added to a combo box on frm3CB3CD, and the form closes.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Public Class frmAuditorDetails
    ''' <summary>
    ''' Shared by Load and Save; it always holds the SQL text of the most recent command.
    ''' </summary>
    Dim strsql As String
    Dim cmd As OleDbCommand
    Dim da3CD As OleDbDataAdapter
    Dim dt3CD As New DataTable
    Dim ds3CD As New DataSet
    Dim Row As DataRow
    Dim Reader As OleDbDataReader
    Public strYear As String = Nothing
    Dim strAuditorFullName As String = Nothing
    ''' <summary>
    ''' Holds the auditor rows read in Load; the save handler reads col17 from it again when it
    ''' fills the combo box lists on frm3CB3CD.
    ''' </summary>
    Dim dt As DataTable
    Dim dr As DataRow

    ''' <summary>
    ''' Writes every non-empty grid row to Master, then copies auditor names into frm3CB3CD and
    ''' closes the form.
    ''' </summary>
    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        ' Any failure in either loop jumps to ErrHandler. Rows written before the failure stay
        ' written, because each command runs on its own.
        On Error GoTo ErrHandler

        Dim intRow As Int16
        ' Runs from 0 to NonEmptyRowCount - 1, so an empty sheet writes nothing. With three filled
        ' rows, intRow takes the values 0, 1 and 2.
        For intRow = 0 To sprAuditorDetails_Sheet1.NonEmptyRowCount - 1
            ' Val turns column 0 into a number. A blank cell or non-numeric text gives 0, so the
            ' row is inserted; "17" gives 17, so the row with RowID 17 is updated.
            If Val(sprAuditorDetails_Sheet1.Cells(intRow, 0).Value) > 0 Then
                ' Only the RowID is concatenated, and it comes from Val, so it is always numeric
                ' text; every field value is passed as a parameter. The Description filter limits
                ' the update to auditor rows, and a RowID that matches nothing changes no row
                ' without raising an error.
                strsql = "Update Master set " & _
                            "col5=@col5," & _
                            "col4=@col4," & _
                            "col1=@col1," & _
                            "col2=@col2," & _
                            "col3=@col3," & _
                            "col6=@col6," & _
                            "col7=@col7," & _
                            "col22=@col22," & _
                            "col21=@col21," & _
                            "col8=@col8," & _
                            "col9=@col9," & _
                            "col10=@col10," & _
                            "col11=@col11," & _
                            "col12=@col12," & _
                            "col13=@col13," & _
                            "col14=@col14," & _
                            "col15=@col15," & _
                            "col16=@col16," & _
                            "col18=@col18," & _
                            "col19=@col19," & _
                            "col20=@col20," & _
                            "col17=@col17 " & _
                        "where Description='Auditor' and RowID=" & Val(sprAuditorDetails_Sheet1.Cells(intRow, 0).Value).ToString & ""

                ' Typed as the common DbCommand base so that AddParameter can fill either
                ' provider's command.
                Dim updCmd As System.Data.Common.DbCommand
                If blnIsMySql = False Then
                    ' Opens the connection only if it is not already open, and leaves it open
                    ' after the command runs.
                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    updCmd = New SqlClient.SqlCommand(strsql, cnTPIT)
                Else
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    updCmd = New MySqlCommand(strsql, cnTPITMysql)
                End If
                ' Grid-to-column mapping, kept identical in Load and both insert branches: grid 1
                ' to col5, 2 to col4, 3-5 to col1-col3, 6-7 to col6-col7, 8 to col22, 9 to col21,
                ' 10-18 to col8-col16, and 19-21 to col18-col20.
                AddParameter(updCmd, "@col5", sprAuditorDetails_Sheet1.Cells(intRow, 1).Text)
                AddParameter(updCmd, "@col4", sprAuditorDetails_Sheet1.Cells(intRow, 2).Text)
                AddParameter(updCmd, "@col1", sprAuditorDetails_Sheet1.Cells(intRow, 3).Text)
                AddParameter(updCmd, "@col2", sprAuditorDetails_Sheet1.Cells(intRow, 4).Text)
                AddParameter(updCmd, "@col3", sprAuditorDetails_Sheet1.Cells(intRow, 5).Text)
                AddParameter(updCmd, "@col6", sprAuditorDetails_Sheet1.Cells(intRow, 6).Text)
                AddParameter(updCmd, "@col7", sprAuditorDetails_Sheet1.Cells(intRow, 7).Text)
                AddParameter(updCmd, "@col22", sprAuditorDetails_Sheet1.Cells(intRow, 8).Text)
                AddParameter(updCmd, "@col21", sprAuditorDetails_Sheet1.Cells(intRow, 9).Text)
                AddParameter(updCmd, "@col8", sprAuditorDetails_Sheet1.Cells(intRow, 10).Text)
                AddParameter(updCmd, "@col9", sprAuditorDetails_Sheet1.Cells(intRow, 11).Text)
                AddParameter(updCmd, "@col10", sprAuditorDetails_Sheet1.Cells(intRow, 12).Text)
                AddParameter(updCmd, "@col11", sprAuditorDetails_Sheet1.Cells(intRow, 13).Text)
                AddParameter(updCmd, "@col12", sprAuditorDetails_Sheet1.Cells(intRow, 14).Text)
                AddParameter(updCmd, "@col13", sprAuditorDetails_Sheet1.Cells(intRow, 15).Text)
                AddParameter(updCmd, "@col14", sprAuditorDetails_Sheet1.Cells(intRow, 16).Text)
                AddParameter(updCmd, "@col15", sprAuditorDetails_Sheet1.Cells(intRow, 17).Text)
                AddParameter(updCmd, "@col16", sprAuditorDetails_Sheet1.Cells(intRow, 18).Text)
                AddParameter(updCmd, "@col18", sprAuditorDetails_Sheet1.Cells(intRow, 19).Text)
                AddParameter(updCmd, "@col19", sprAuditorDetails_Sheet1.Cells(intRow, 20).Text)
                AddParameter(updCmd, "@col20", sprAuditorDetails_Sheet1.Cells(intRow, 21).Text)
                ' col17 has no grid column of its own; it is built from grid columns 3, 4 and 5
                ' joined by single spaces. Trim removes only the outer spaces, so "", "", "Rao"
                ' gives "Rao", while "A", "", "B" gives "A  B" with the inner double space kept.
                AddParameter(updCmd, "@col17", Trim(sprAuditorDetails_Sheet1.Cells(intRow, 3).Text & " " & sprAuditorDetails_Sheet1.Cells(intRow, 4).Text & " " & sprAuditorDetails_Sheet1.Cells(intRow, 5).Text).ToString)
                updCmd.ExecuteNonQuery()

            Else
                ' The Description value is always "Auditor", so the new row passes the filter that
                ' Load uses next time.
                strsql = "insert into Master(Description,col5,col4,col1,col2,col3,col6,col7,col8,col9,col10,col11,col12,col13,col14,col15,col16,col17,col18,col19,col20,col21,col22)" & _
                        "values(@Description,@col5,@col4,@col1,@col2,@col3,@col6,@col7,@col8,@col9,@col10,@col11,@col12,@col13,@col14,@col15,@col16,@col17,@col18,@col19,@col20,@col21,@col22)"
                If blnIsMySql = False Then
                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    Dim sqlCmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                    ' Fills the same columns from the same grid cells as the update branch.
                    sqlCmd.Parameters.AddWithValue("Description", "Auditor")
                    sqlCmd.Parameters.AddWithValue("col5", sprAuditorDetails_Sheet1.Cells(intRow, 1).Text)
                    sqlCmd.Parameters.AddWithValue("col4", sprAuditorDetails_Sheet1.Cells(intRow, 2).Text)
                    sqlCmd.Parameters.AddWithValue("col1", sprAuditorDetails_Sheet1.Cells(intRow, 3).Text)
                    sqlCmd.Parameters.AddWithValue("col2", sprAuditorDetails_Sheet1.Cells(intRow, 4).Text)
                    sqlCmd.Parameters.AddWithValue("col3", sprAuditorDetails_Sheet1.Cells(intRow, 5).Text)
                    sqlCmd.Parameters.AddWithValue("col6", sprAuditorDetails_Sheet1.Cells(intRow, 6).Text)
                    sqlCmd.Parameters.AddWithValue("col7", sprAuditorDetails_Sheet1.Cells(intRow, 7).Text)
                    sqlCmd.Parameters.AddWithValue("col22", sprAuditorDetails_Sheet1.Cells(intRow, 8).Text)
                    sqlCmd.Parameters.AddWithValue("col21", sprAuditorDetails_Sheet1.Cells(intRow, 9).Text)
                    sqlCmd.Parameters.AddWithValue("col8", sprAuditorDetails_Sheet1.Cells(intRow, 10).Text)
                    sqlCmd.Parameters.AddWithValue("col9", sprAuditorDetails_Sheet1.Cells(intRow, 11).Text)
                    sqlCmd.Parameters.AddWithValue("col10", sprAuditorDetails_Sheet1.Cells(intRow, 12).Text)
                    sqlCmd.Parameters.AddWithValue("col11", sprAuditorDetails_Sheet1.Cells(intRow, 13).Text)
                    sqlCmd.Parameters.AddWithValue("col12", sprAuditorDetails_Sheet1.Cells(intRow, 14).Text)
                    sqlCmd.Parameters.AddWithValue("col13", sprAuditorDetails_Sheet1.Cells(intRow, 15).Text)
                    sqlCmd.Parameters.AddWithValue("col14", sprAuditorDetails_Sheet1.Cells(intRow, 16).Text)
                    sqlCmd.Parameters.AddWithValue("col15", sprAuditorDetails_Sheet1.Cells(intRow, 17).Text)
                    sqlCmd.Parameters.AddWithValue("col16", sprAuditorDetails_Sheet1.Cells(intRow, 18).Text)
                    sqlCmd.Parameters.AddWithValue("col18", sprAuditorDetails_Sheet1.Cells(intRow, 19).Text)
                    sqlCmd.Parameters.AddWithValue("col19", sprAuditorDetails_Sheet1.Cells(intRow, 20).Text)
                    sqlCmd.Parameters.AddWithValue("col20", sprAuditorDetails_Sheet1.Cells(intRow, 21).Text)
                    ' Builds col17 from grid columns 3 to 5 in the same way as the update branch.
                    sqlCmd.Parameters.AddWithValue("col17", Trim(sprAuditorDetails_Sheet1.Cells(intRow, 3).Text & " " & sprAuditorDetails_Sheet1.Cells(intRow, 4).Text & " " & sprAuditorDetails_Sheet1.Cells(intRow, 5).Text))
                    sqlCmd.ExecuteNonQuery()
                    ' Reuses the command on the same connection, so @@Identity returns the key
                    ' just generated by the insert. Writing it to column 0 gives the grid row its
                    ' RowID, and any later save of that row becomes an update.
                    strsql = "Select @@Identity"
                    sqlCmd.CommandText = strsql
                    sprAuditorDetails_Sheet1.Cells(intRow, 0).Text = sqlCmd.ExecuteScalar
                Else
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim sqlCmd As New MySqlCommand(strsql, cnTPITMysql)
                    sqlCmd.Parameters.AddWithValue("Description", "Auditor")
                    sqlCmd.Parameters.AddWithValue("col5", sprAuditorDetails_Sheet1.Cells(intRow, 1).Text)
                    sqlCmd.Parameters.AddWithValue("col4", sprAuditorDetails_Sheet1.Cells(intRow, 2).Text)
                    sqlCmd.Parameters.AddWithValue("col1", sprAuditorDetails_Sheet1.Cells(intRow, 3).Text)
                    sqlCmd.Parameters.AddWithValue("col2", sprAuditorDetails_Sheet1.Cells(intRow, 4).Text)
                    sqlCmd.Parameters.AddWithValue("col3", sprAuditorDetails_Sheet1.Cells(intRow, 5).Text)
                    sqlCmd.Parameters.AddWithValue("col6", sprAuditorDetails_Sheet1.Cells(intRow, 6).Text)
                    sqlCmd.Parameters.AddWithValue("col7", sprAuditorDetails_Sheet1.Cells(intRow, 7).Text)
                    sqlCmd.Parameters.AddWithValue("col22", sprAuditorDetails_Sheet1.Cells(intRow, 8).Text)
                    sqlCmd.Parameters.AddWithValue("col21", sprAuditorDetails_Sheet1.Cells(intRow, 9).Text)
                    sqlCmd.Parameters.AddWithValue("col8", sprAuditorDetails_Sheet1.Cells(intRow, 10).Text)
                    sqlCmd.Parameters.AddWithValue("col9", sprAuditorDetails_Sheet1.Cells(intRow, 11).Text)
                    sqlCmd.Parameters.AddWithValue("col10", sprAuditorDetails_Sheet1.Cells(intRow, 12).Text)
                    sqlCmd.Parameters.AddWithValue("col11", sprAuditorDetails_Sheet1.Cells(intRow, 13).Text)
                    sqlCmd.Parameters.AddWithValue("col12", sprAuditorDetails_Sheet1.Cells(intRow, 14).Text)
                    sqlCmd.Parameters.AddWithValue("col13", sprAuditorDetails_Sheet1.Cells(intRow, 15).Text)
                    sqlCmd.Parameters.AddWithValue("col14", sprAuditorDetails_Sheet1.Cells(intRow, 16).Text)
                    sqlCmd.Parameters.AddWithValue("col15", sprAuditorDetails_Sheet1.Cells(intRow, 17).Text)
                    sqlCmd.Parameters.AddWithValue("col16", sprAuditorDetails_Sheet1.Cells(intRow, 18).Text)
                    sqlCmd.Parameters.AddWithValue("col18", sprAuditorDetails_Sheet1.Cells(intRow, 19).Text)
                    sqlCmd.Parameters.AddWithValue("col19", sprAuditorDetails_Sheet1.Cells(intRow, 20).Text)
                    sqlCmd.Parameters.AddWithValue("col20", sprAuditorDetails_Sheet1.Cells(intRow, 21).Text)
                    sqlCmd.Parameters.AddWithValue("col17", Trim(sprAuditorDetails_Sheet1.Cells(intRow, 3).Text & " " & sprAuditorDetails_Sheet1.Cells(intRow, 4).Text & " " & sprAuditorDetails_Sheet1.Cells(intRow, 5).Text))
                    sqlCmd.ExecuteNonQuery()
                    ' MySQL also accepts @@Identity, as a synonym for the last inserted id on the
                    ' connection.
                    strsql = "Select @@Identity"
                    sqlCmd.CommandText = strsql
                    sprAuditorDetails_Sheet1.Cells(intRow, 0).Text = sqlCmd.ExecuteScalar
                End If
            End If
        Next

        Dim intRow4 As Int16
        ' Walks the rows read at load, not the grid. Contains prevents the same col17 text from
        ' being added twice to a list.
        For intRow4 = 0 To dt.Rows.Count - 1
            ' blnForm3CB3CD decides which list is filled: Cbo3CBVerName when True,
            ' cboForm3CAVerName otherwise.
            If blnForm3CB3CD = True Then
                If frm3CB3CD.Cbo3CBVerName.Items.Contains(dt.Rows(intRow4)("col17").ToString) = False Then
                    frm3CB3CD.Cbo3CBVerName.Items.Add(dt.Rows(intRow4)("col17").ToString)
                End If
            Else
                If frm3CB3CD.cboForm3CAVerName.Items.Contains(dt.Rows(intRow4)("col17").ToString) = False Then
                    frm3CB3CD.cboForm3CAVerName.Items.Add(dt.Rows(intRow4)("col17").ToString)
                End If
            End If
        Next

        ' Reached only when both loops succeed; after an error, Resume ExitHandler skips this line
        ' and the form stays open.
        Me.Close()
ExitHandler:
        Exit Sub
ErrHandler:
        Errors.LogError("frmAuditorDetails -  cmdsave_Click")
        Errors.ReportErrors()
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Creates the parameter through the command's own CreateParameter, so the parameter type
    ''' always matches the provider of the command. The name is used exactly as given, including the
    ''' "@".
    ''' </summary>
    Private Sub AddParameter(ByVal command As System.Data.Common.DbCommand, ByVal name As String, ByVal value As Object)
        Dim param As System.Data.Common.DbParameter = command.CreateParameter()
        param.ParameterName = name
        param.Value = value
        command.Parameters.Add(param)
    End Sub

    ''' <summary>
    ''' Building an OleDbCommandBuilder on the adapter gives it insert, update and delete commands
    ''' derived from its select command. Update then writes back the added, changed and deleted rows
    ''' of the DataTable. Failures are logged and reported, not thrown.
    ''' </summary>
    Public Sub UpdateTable(ByRef Adapter As OleDbDataAdapter, ByRef TableName As DataTable)
        On Error GoTo ErrHandler
        Dim CmdBuilder As New OleDbCommandBuilder
        CmdBuilder = New OleDbCommandBuilder(Adapter)
        Adapter.Update(TableName)
ExitHandler:
        Exit Sub
ErrHandler:
        Errors.LogError("frmAuditorDetails - UpdateTable")
        Errors.ReportErrors()
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Styles the form, puts a state drop-down in one column, and copies the auditor rows from
    ''' Master into the grid.
    ''' </summary>
    Private Sub frmAuditorDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBackColor(Me)
        ' Takes its image from a button on frm3CB3CD; the hover handlers switch between that
        ' form's violet and green images.
        cmdsave.BackgroundImage = frm3CB3CD.btnViolet.BackgroundImage
        Dim Cmbstate As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' Takes its items from arrStateList. Editable lets the user type a value that is not in
        ' the list, and MaxDrop shows up to 10 entries at once.
        Cmbstate.Items = arrStateList
        Cmbstate.MaxDrop = 10
        Cmbstate.ListOffset = 0
        Cmbstate.ListWidth = 0
        Cmbstate.Editable = True
        ' Grid column 11 holds col9, so that column is edited through the drop-down.
        sprAuditorDetails_Sheet1.Columns(11).CellType = Cmbstate
        dt = New DataTable
        strsql = "Select * From Master Where Description='Auditor'"
        ' The result replaces the empty table created on the line above and stays in dt for the
        ' save handler.
        dt = GetTable(strsql)

        Dim intRow As Int16
        For intRow = 0 To dt.Rows.Count - 1
            ' Inserts a row once intRow reaches the last row, so one empty row always remains
            ' below the data. With RowCount 3 and intRow 2, a row is inserted at 2, RowCount
            ' becomes 4, and row 3 stays blank.
            If intRow >= sprAuditorDetails_Sheet1.RowCount - 1 Then
                sprAuditorDetails_Sheet1.Rows.Add(intRow, 1)
            End If
            ' Column 0 carries the RowID that cmdsave_Click uses to choose between update and
            ' insert.
            sprAuditorDetails_Sheet1.Cells(intRow, 0).Text = dt.Rows(intRow)("RowID").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 1).Text = dt.Rows(intRow)("Col5").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 2).Text = dt.Rows(intRow)("Col4").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 3).Text = dt.Rows(intRow)("Col1").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 4).Text = dt.Rows(intRow)("Col2").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 5).Text = dt.Rows(intRow)("Col3").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 6).Text = dt.Rows(intRow)("Col6").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 7).Text = dt.Rows(intRow)("Col7").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 8).Text = dt.Rows(intRow)("Col22").ToString 'Area Locality
            sprAuditorDetails_Sheet1.Cells(intRow, 9).Text = dt.Rows(intRow)("Col21").ToString 'Post Office
            sprAuditorDetails_Sheet1.Cells(intRow, 10).Text = dt.Rows(intRow)("Col8").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 11).Text = dt.Rows(intRow)("Col9").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 12).Text = dt.Rows(intRow)("Col10").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 13).Text = dt.Rows(intRow)("Col11").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 14).Text = dt.Rows(intRow)("Col12").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 15).Text = dt.Rows(intRow)("Col13").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 16).Text = dt.Rows(intRow)("Col14").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 17).Text = dt.Rows(intRow)("Col15").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 18).Text = dt.Rows(intRow)("Col16").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 19).Text = dt.Rows(intRow)("col18").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 20).Text = dt.Rows(intRow)("col19").ToString
            sprAuditorDetails_Sheet1.Cells(intRow, 21).Text = dt.Rows(intRow)("col20").ToString

            ' Sizes each filled row to the height its contents need.
            Dim intVal As Integer = sprAuditorDetails_Sheet1.Rows(intRow).GetPreferredHeight
            sprAuditorDetails_Sheet1.Rows(intRow).Height = intVal
        Next

    End Sub

    ''' <summary>
    ''' Fires when the user moves past the end of the sheet. A forward move adds a row, so entry can
    ''' continue onto a new record that the save handler will insert.
    ''' </summary>
    Private Sub sprAuditorDetails_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditorDetails.Advance
        With sprAuditorDetails_Sheet1
            If e.AdvanceNext = True Then
                .RowCount += 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Shows the green image from frm3CB3CD while the pointer rests on the button.
    ''' </summary>
    Private Sub cmdsave_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.MouseHover
        cmdsave.BackgroundImage = frm3CB3CD.btnGreen.BackgroundImage
    End Sub

    ''' <summary>
    ''' Restores the violet image that Load set.
    ''' </summary>
    Private Sub cmdsave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.MouseLeave
        cmdsave.BackgroundImage = frm3CB3CD.btnViolet.BackgroundImage
    End Sub
End Class
