' Saves the edited rows of the master-data grids on this form to the database, using either the
' SQL Server connection cnTPIT or the MySQL connection cnTPITMysql depending on blnIsMySql.
' SaveMasterData handles each grid only when its flag (blnCity, blnAuditor, blnDueDate and so on)
' is set. Column 0 of every grid holds the database key. Rows with a key are updated, and rows
' without one are inserted. For City, Auditor, DueDate, Group and SubGroup, each row gets its own
' command: updates go through RunSqlWithParams, and inserts read back @@Identity into column 0 so
' that a second save updates the row instead of inserting it again. Employer, Bank and Ward
' instead edit a DataTable loaded by GetTable, hand it to UpdateDataSet with the same select text,
' and then close the form.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs a non-query statement on whichever provider is active, built through IDbCommand so the
    ''' same loop serves both SqlCommand and MySqlCommand. arrParams is read as alternating
    ''' name/value pairs. The connection is opened only if it is not already open, and it is left
    ''' open afterwards for the next call.
    ''' </summary>
    Private Sub RunSqlWithParams(ByVal strQuery As String, ByVal ParamArray arrParams() As Object)
        Dim cmdComm As IDbCommand
        If blnIsMySql = False Then
            If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()
            cmdComm = New SqlCommand(strQuery, cnTPIT)
        Else
            If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
            cmdComm = New MySql.Data.MySqlClient.MySqlCommand(strQuery, cnTPITMysql)
        End If
        ' The loop steps by two and stops at Length - 2, so an odd trailing name is ignored. For
        ' example, the City update passes 6 entries, so intParam takes the values 0, 2 and 4 and
        ' three parameters are added. Passing 5 entries would add only two.
        For intParam As Integer = 0 To arrParams.Length - 2 Step 2
            Dim prmValue As IDbDataParameter = cmdComm.CreateParameter()
            ' Names are passed with the @ prefix here, exactly as they appear in the SQL text,
            ' because CreateParameter does no renaming.
            prmValue.ParameterName = CStr(arrParams(intParam))
            ' A Nothing value is sent as an empty string, so the column is set to blank text
            ' rather than left without a value.
            prmValue.Value = If(arrParams(intParam + 1) Is Nothing, "", arrParams(intParam + 1))
            cmdComm.Parameters.Add(prmValue)
        Next
        ' The affected-row count is discarded. An update whose key matches no row completes
        ' silently, and a provider error propagates to the caller.
        cmdComm.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Each block below runs independently when its flag is set, all in one call. intCntr and the
    ''' StrSql field are reused from block to block, so each block must set StrSql before using it.
    ''' </summary>
    Private Sub SaveMasterData()
        Dim intCntr As Integer


        If blnCity Then
            ' NonEmptyRowCount bounds the loop at the last row holding data, so trailing blank
            ' rows of the sheet are not saved.
            For intCntr = 0 To sprCityandPIN_Sheet1.NonEmptyRowCount - 1
                ' Val turns the key text into a number, and blank or non-numeric text gives 0. A
                ' positive key means the row already exists in Master. Anything else, such as a
                ' new row typed into the grid, is inserted.
                If Val(sprCityandPIN_Sheet1.Cells(intCntr, 0).Value) > 0 Then
                    ' The update is limited to Description='City' so that a key belonging to
                    ' another kind of master row cannot be overwritten by this grid.
                    StrSql = "Update Master set col1=@col1, col2=@col2 where Description='City' and RowId=@RowId" : RunSqlWithParams(StrSql, "@col1", sprCityandPIN_Sheet1.Cells(intCntr, 1).Text, "@col2", sprCityandPIN_Sheet1.Cells(intCntr, 2).Text, "@RowId", Val(sprCityandPIN_Sheet1.Cells(intCntr, 0).Value))
                Else
                    ' Description is a literal here, while the other inserts in this method pass
                    ' it as a parameter. The two column values still come from grid columns 1 and
                    ' 2.
                    StrSql = "Insert Into Master(Description,col1,col2)values ('City',@col1,@col2)"
                    If blnIsMySql = False Then
                        Dim strSQL1 As String
                        strSQL1 = "Select @@Identity"
                        If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()
                        Dim cmdComm As New SqlCommand(StrSql, cnTPIT)
                        cmdComm.Parameters.AddWithValue("col1", sprCityandPIN_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.Parameters.AddWithValue("col2", sprCityandPIN_Sheet1.Cells(intCntr, 2).Text)
                        cmdComm.ExecuteNonQuery()
                        ' @@Identity is read on the same command and open connection right after
                        ' the insert, so it returns the key generated for this row within this
                        ' session.
                        cmdComm.CommandText = strSQL1
                        ' The key goes back into column 0. Val is then positive on the next save,
                        ' so the row takes the update path instead of being inserted a second
                        ' time. ExecuteScalar returns an Object that is converted implicitly to
                        ' the cell text.
                        sprCityandPIN_Sheet1.Cells.Item(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    Else
                        Dim strSQL1 As String
                        strSQL1 = "Select @@Identity"
                        If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
                        ' The MySQL branch has the same shape. MySQL accepts @@IDENTITY as a
                        ' synonym for LAST_INSERT_ID(), so the same follow-up query works there.
                        Dim cmdComm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        cmdComm.Parameters.AddWithValue("col1", sprCityandPIN_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.Parameters.AddWithValue("col2", sprCityandPIN_Sheet1.Cells(intCntr, 2).Text)
                        cmdComm.ExecuteNonQuery()
                        cmdComm.CommandText = strSQL1
                        sprCityandPIN_Sheet1.Cells.Item(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    End If
                End If
            Next
        End If


        If blnAuditor Then
            For intCntr = 0 To sprAuditorDetails_Sheet1.NonEmptyRowCount - 1
                If Val(sprAuditorDetails_Sheet1.Cells(intCntr, 0).Value) > 0 Then
                    ' Grid columns are not stored in matching database columns. Grid columns 1 to
                    ' 5 go to col5, col4, col1, col2 and col3. Grid 6 and 7 go to col6 and col7.
                    ' Grid 8 and 9 go to col22 and col21. Grid 10 to 18 go to col8 to col16, and
                    ' grid 19 to 21 go to col18 to col20. Any change to the grid layout must keep
                    ' these three statements in step.
                    StrSql = "Update Master set col5=@col5,col4=@col4,col1=@col1,col2=@col2,col3=@col3,col6=@col6,col7=@col7,col22=@col22,col21=@col21,col8=@col8,col9=@col9,col10=@col10,col11=@col11,col12=@col12,col13=@col13,col14=@col14,col15=@col15,col16=@col16,col18=@col18,col19=@col19,col20=@col20,col17=@col17 where Description='Auditor' and RowID=@RowID"
                    ' col17 is not taken from the grid. It is built from grid columns 3, 4 and 5
                    ' joined with single spaces and trimmed. For example, "", "", "Rao" gives
                    ' "Rao", while "A", "", "B" gives "A  B", because Trim strips only the ends
                    ' and leaves the inner double space.
                    RunSqlWithParams(StrSql,
                        "@col5", sprAuditorDetails_Sheet1.Cells(intCntr, 1).Text,
                        "@col4", sprAuditorDetails_Sheet1.Cells(intCntr, 2).Text,
                        "@col1", sprAuditorDetails_Sheet1.Cells(intCntr, 3).Text,
                        "@col2", sprAuditorDetails_Sheet1.Cells(intCntr, 4).Text,
                        "@col3", sprAuditorDetails_Sheet1.Cells(intCntr, 5).Text,
                        "@col6", sprAuditorDetails_Sheet1.Cells(intCntr, 6).Text,
                        "@col7", sprAuditorDetails_Sheet1.Cells(intCntr, 7).Text,
                        "@col22", sprAuditorDetails_Sheet1.Cells(intCntr, 8).Text,
                        "@col21", sprAuditorDetails_Sheet1.Cells(intCntr, 9).Text,
                        "@col8", sprAuditorDetails_Sheet1.Cells(intCntr, 10).Text,
                        "@col9", sprAuditorDetails_Sheet1.Cells(intCntr, 11).Text,
                        "@col10", sprAuditorDetails_Sheet1.Cells(intCntr, 12).Text,
                        "@col11", sprAuditorDetails_Sheet1.Cells(intCntr, 13).Text,
                        "@col12", sprAuditorDetails_Sheet1.Cells(intCntr, 14).Text,
                        "@col13", sprAuditorDetails_Sheet1.Cells(intCntr, 15).Text,
                        "@col14", sprAuditorDetails_Sheet1.Cells(intCntr, 16).Text,
                        "@col15", sprAuditorDetails_Sheet1.Cells(intCntr, 17).Text,
                        "@col16", sprAuditorDetails_Sheet1.Cells(intCntr, 18).Text,
                        "@col18", sprAuditorDetails_Sheet1.Cells(intCntr, 19).Text,
                        "@col19", sprAuditorDetails_Sheet1.Cells(intCntr, 20).Text,
                        "@col20", sprAuditorDetails_Sheet1.Cells(intCntr, 21).Text,
                        "@col17", Trim(sprAuditorDetails_Sheet1.Cells(intCntr, 3).Text + " " + sprAuditorDetails_Sheet1.Cells(intCntr, 4).Text + " " + sprAuditorDetails_Sheet1.Cells(intCntr, 5).Text).ToString,
                        "@RowID", Val(sprAuditorDetails_Sheet1.Cells(intCntr, 0).Value))
                Else
                    ' The insert lists the same 22 data columns as the update, plus Description.
                    ' Description is bound as a parameter and set to "Auditor" below, so the row
                    ' matches the update's filter on later saves.
                    StrSql = "insert into Master(Description,col5,col4,col1,col2,col3,col6,col7,col8,col9,col10,col11,col12,col13,col14,col15,col16,col17,col18,col19,col20,col21,col22)values(@Description,@col5,@col4,@col1,@col2,@col3,@col6,@col7,@col8,@col9,@col10,@col11,@col12,@col13,@col14,@col15,@col16,@col17,@col18,@col19,@col20,@col21,@col22)"
                    If blnIsMySql = False Then
                        If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()
                        Dim strSQL1 As String
                        Dim cmdComm As New SqlCommand(StrSql, cnTPIT)
                        cmdComm.Parameters.AddWithValue("Description", "Auditor")
                        cmdComm.Parameters.AddWithValue("col5", sprAuditorDetails_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.Parameters.AddWithValue("col4", sprAuditorDetails_Sheet1.Cells(intCntr, 2).Text)
                        cmdComm.Parameters.AddWithValue("col1", sprAuditorDetails_Sheet1.Cells(intCntr, 3).Text)
                        cmdComm.Parameters.AddWithValue("col2", sprAuditorDetails_Sheet1.Cells(intCntr, 4).Text)
                        cmdComm.Parameters.AddWithValue("col3", sprAuditorDetails_Sheet1.Cells(intCntr, 5).Text)
                        cmdComm.Parameters.AddWithValue("col6", sprAuditorDetails_Sheet1.Cells(intCntr, 6).Text)
                        cmdComm.Parameters.AddWithValue("col7", sprAuditorDetails_Sheet1.Cells(intCntr, 7).Text)
                        cmdComm.Parameters.AddWithValue("col22", sprAuditorDetails_Sheet1.Cells(intCntr, 8).Text)
                        cmdComm.Parameters.AddWithValue("col21", sprAuditorDetails_Sheet1.Cells(intCntr, 9).Text)
                        cmdComm.Parameters.AddWithValue("col8", sprAuditorDetails_Sheet1.Cells(intCntr, 10).Text)
                        cmdComm.Parameters.AddWithValue("col9", sprAuditorDetails_Sheet1.Cells(intCntr, 11).Text)
                        cmdComm.Parameters.AddWithValue("col10", sprAuditorDetails_Sheet1.Cells(intCntr, 12).Text)
                        cmdComm.Parameters.AddWithValue("col11", sprAuditorDetails_Sheet1.Cells(intCntr, 13).Text)
                        cmdComm.Parameters.AddWithValue("col12", sprAuditorDetails_Sheet1.Cells(intCntr, 14).Text)
                        cmdComm.Parameters.AddWithValue("col13", sprAuditorDetails_Sheet1.Cells(intCntr, 15).Text)
                        cmdComm.Parameters.AddWithValue("col14", sprAuditorDetails_Sheet1.Cells(intCntr, 16).Text)
                        cmdComm.Parameters.AddWithValue("col15", sprAuditorDetails_Sheet1.Cells(intCntr, 17).Text)
                        cmdComm.Parameters.AddWithValue("col16", sprAuditorDetails_Sheet1.Cells(intCntr, 18).Text)
                        cmdComm.Parameters.AddWithValue("col18", sprAuditorDetails_Sheet1.Cells(intCntr, 19).Text)
                        cmdComm.Parameters.AddWithValue("col19", sprAuditorDetails_Sheet1.Cells(intCntr, 20).Text)
                        cmdComm.Parameters.AddWithValue("col20", sprAuditorDetails_Sheet1.Cells(intCntr, 21).Text)
                        ' col17 is derived from cells 3, 4 and 5 exactly as in the update, so
                        ' inserted and updated rows store the same combined value.
                        cmdComm.Parameters.AddWithValue("col17", Trim(sprAuditorDetails_Sheet1.Cells(intCntr, 3).Text + " " + sprAuditorDetails_Sheet1.Cells(intCntr, 4).Text + " " + sprAuditorDetails_Sheet1.Cells(intCntr, 5).Text))
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        ' Writing the new key into column 0 turns this row into an update on the
                        ' next save. This mirrors the City block.
                        sprAuditorDetails_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    Else
                        If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
                        Dim cmdComm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        Dim strSQL1 As String

                        cmdComm.Parameters.AddWithValue("Description", "Auditor")
                        cmdComm.Parameters.AddWithValue("col5", sprAuditorDetails_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.Parameters.AddWithValue("col4", sprAuditorDetails_Sheet1.Cells(intCntr, 2).Text)
                        cmdComm.Parameters.AddWithValue("col1", sprAuditorDetails_Sheet1.Cells(intCntr, 3).Text)
                        cmdComm.Parameters.AddWithValue("col2", sprAuditorDetails_Sheet1.Cells(intCntr, 4).Text)
                        cmdComm.Parameters.AddWithValue("col3", sprAuditorDetails_Sheet1.Cells(intCntr, 5).Text)
                        cmdComm.Parameters.AddWithValue("col6", sprAuditorDetails_Sheet1.Cells(intCntr, 6).Text)
                        cmdComm.Parameters.AddWithValue("col7", sprAuditorDetails_Sheet1.Cells(intCntr, 7).Text)

                        cmdComm.Parameters.AddWithValue("col22", sprAuditorDetails_Sheet1.Cells(intCntr, 8).Text)
                        cmdComm.Parameters.AddWithValue("col21", sprAuditorDetails_Sheet1.Cells(intCntr, 9).Text)
                        cmdComm.Parameters.AddWithValue("col8", sprAuditorDetails_Sheet1.Cells(intCntr, 10).Text)
                        cmdComm.Parameters.AddWithValue("col9", sprAuditorDetails_Sheet1.Cells(intCntr, 11).Text)
                        cmdComm.Parameters.AddWithValue("col10", sprAuditorDetails_Sheet1.Cells(intCntr, 12).Text)
                        cmdComm.Parameters.AddWithValue("col11", sprAuditorDetails_Sheet1.Cells(intCntr, 13).Text)
                        cmdComm.Parameters.AddWithValue("col12", sprAuditorDetails_Sheet1.Cells(intCntr, 14).Text)
                        cmdComm.Parameters.AddWithValue("col13", sprAuditorDetails_Sheet1.Cells(intCntr, 15).Text)
                        cmdComm.Parameters.AddWithValue("col14", sprAuditorDetails_Sheet1.Cells(intCntr, 16).Text)
                        cmdComm.Parameters.AddWithValue("col15", sprAuditorDetails_Sheet1.Cells(intCntr, 17).Text)
                        cmdComm.Parameters.AddWithValue("col16", sprAuditorDetails_Sheet1.Cells(intCntr, 18).Text)
                        cmdComm.Parameters.AddWithValue("col18", sprAuditorDetails_Sheet1.Cells(intCntr, 19).Text)
                        cmdComm.Parameters.AddWithValue("col19", sprAuditorDetails_Sheet1.Cells(intCntr, 20).Text)
                        cmdComm.Parameters.AddWithValue("col20", sprAuditorDetails_Sheet1.Cells(intCntr, 21).Text)
                        ' This MySQL path must stay in step with the SQL Server insert above: it
                        ' uses the same parameter set and the same col17 derivation.
                        cmdComm.Parameters.AddWithValue("col17", Trim(sprAuditorDetails_Sheet1.Cells(intCntr, 3).Text + " " + sprAuditorDetails_Sheet1.Cells(intCntr, 4).Text + " " + sprAuditorDetails_Sheet1.Cells(intCntr, 5).Text))
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        sprAuditorDetails_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()

                    End If
                End If
            Next
        End If

        If blnDueDate Then
            For intCntr = 0 To sprDueDate_Sheet1.NonEmptyRowCount - 1
                If Val(sprDueDate_Sheet1.Cells(intCntr, 0).Value) > 0 Then
                    ' The DueDate update sets col1 to col4 from grid columns 1 to 4, filtered by
                    ' Description='DueDate' and the row key.
                    StrSql = "Update Master set col1 =@col1,col2 =@col2,col3 =@col3,col4 =@col4 where Description = 'DueDate' and RowID=@RowID" : RunSqlWithParams(StrSql, "@col1", sprDueDate_Sheet1.Cells(intCntr, 1).Text.ToString, "@col2", sprDueDate_Sheet1.Cells(intCntr, 2).Text.ToString, "@col3", sprDueDate_Sheet1.Cells(intCntr, 3).Text.ToString, "@col4", sprDueDate_Sheet1.Cells(intCntr, 4).Text.ToString, "@RowID", Val(sprDueDate_Sheet1.Cells(intCntr, 0).Value))
                Else
                    ' On insert, Description is bound to "DueDate" so the new row falls under the
                    ' update filter used on later saves.
                    StrSql = "Insert Into Master(Description,col1,col2,col3,col4)values(@Description,@col1,@col2,@col3,@col4)"
                    If blnIsMySql = False Then
                        If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()
                        Dim cmdComm As New SqlCommand(StrSql, cnTPIT)
                        Dim strSQL1 As String
                        cmdComm.Parameters.AddWithValue("Description", "DueDate")
                        cmdComm.Parameters.AddWithValue("col1", sprDueDate_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.Parameters.AddWithValue("col2", sprDueDate_Sheet1.Cells(intCntr, 2).Text)
                        cmdComm.Parameters.AddWithValue("col3", sprDueDate_Sheet1.Cells(intCntr, 3).Text)
                        cmdComm.Parameters.AddWithValue("col4", sprDueDate_Sheet1.Cells(intCntr, 4).Text)
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        ' The identity read back here lets the row be updated, not reinserted, if
                        ' the user saves again without reloading.
                        sprDueDate_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    Else
                        If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
                        Dim cmdComm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        Dim strSQL1 As String
                        cmdComm.Parameters.AddWithValue("Description", "DueDate")
                        cmdComm.Parameters.AddWithValue("col1", sprDueDate_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.Parameters.AddWithValue("col2", sprDueDate_Sheet1.Cells(intCntr, 2).Text)
                        cmdComm.Parameters.AddWithValue("col3", sprDueDate_Sheet1.Cells(intCntr, 3).Text)
                        cmdComm.Parameters.AddWithValue("col4", sprDueDate_Sheet1.Cells(intCntr, 4).Text)
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        sprDueDate_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    End If
                End If
            Next
        End If

        If blnGroup Then
            For intCntr = 0 To sprGroup_Sheet1.NonEmptyRowCount - 1
                If Val(sprGroup_Sheet1.Cells(intCntr, 0).Value) > 0 Then
                    ' A Group row carries a single value, grid column 1 stored in col1, keyed by
                    ' Description='Group' and RowID.
                    StrSql = "Update Master set col1=@col1 where Description = 'Group' and RowID=@RowID" : RunSqlWithParams(StrSql, "@col1", sprGroup_Sheet1.Cells(intCntr, 1).Text, "@RowID", Val(sprGroup_Sheet1.Cells(intCntr, 0).Value))
                Else
                    ' Parameters are added in a different order from the column list. The match is
                    ' made by name, so the order does not affect the result.
                    StrSql = "Insert Into Master (col1,Description)values(@col1,@Description)"
                    If blnIsMySql = False Then
                        If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()
                        Dim cmdComm As New SqlCommand(StrSql, cnTPIT)
                        Dim strSQL1 As String
                        cmdComm.Parameters.AddWithValue("Description", "Group")
                        cmdComm.Parameters.AddWithValue("col1", sprGroup_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        sprGroup_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    Else
                        If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
                        Dim cmdComm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        Dim strSQL1 As String
                        cmdComm.Parameters.AddWithValue("Description", "Group")
                        cmdComm.Parameters.AddWithValue("col1", sprGroup_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        sprGroup_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    End If
                End If
                ' The condition does not depend on intCntr, so it is either true for every row of
                ' this loop or for none. For example, with intTotalGroup = 3 and 6 non-empty rows,
                ' 3 < 5 holds and every row is considered.
                If intTotalGroup < sprGroup_Sheet1.NonEmptyRowCount - 1 Then
                    ' The text added to cboGroup is column 0, which holds the row key. For rows
                    ' just inserted, that is the identity written a few lines above. Contains
                    ' keeps a key from being listed twice.
                    If frmAssesseeIndex.cboGroup.Items.Contains(sprGroup_Sheet1.Cells(intCntr, 0).Text) = False Then
                        frmAssesseeIndex.cboGroup.Items.Add(sprGroup_Sheet1.Cells(intCntr, 0).Text)
                    End If
                End If
            Next
        End If

        If blnSubGroup Then
            For intCntr = 0 To sprSubGroup_Sheet1.NonEmptyRowCount - 1
                ' The branches are reversed compared with the blocks above: a key of exactly 0
                ' inserts and any other value updates. A negative key therefore goes to the update
                ' path.
                If Val(sprSubGroup_Sheet1.Cells(intCntr, 0).Value) = 0 Then
                    StrSql = "Insert Into Master (Description,col2) values(@Description,@col2)"
                    If blnIsMySql = False Then
                        If (cnTPIT.State <> ConnectionState.Open) Then cnTPIT.Open()
                        Dim cmdComm As New SqlCommand(StrSql, cnTPIT)
                        Dim strSQL1 As String
                        cmdComm.Parameters.AddWithValue("Description", "SubGroup")
                        ' SubGroup stores its single value in col2, not col1 as Group does.
                        cmdComm.Parameters.AddWithValue("col2", sprSubGroup_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        sprSubGroup_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    Else
                        If (cnTPITMysql.State <> ConnectionState.Open) Then cnTPITMysql.Open()
                        Dim cmdComm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        Dim strSQL1 As String
                        cmdComm.Parameters.AddWithValue("Description", "SubGroup")
                        cmdComm.Parameters.AddWithValue("col2", sprSubGroup_Sheet1.Cells(intCntr, 1).Text)
                        cmdComm.ExecuteNonQuery()
                        strSQL1 = "Select @@Identity"
                        cmdComm.CommandText = strSQL1
                        sprSubGroup_Sheet1.Cells(intCntr, 0).Text = cmdComm.ExecuteScalar()
                    End If
                Else
                    ' This update matches on RowId alone, with no Description condition, so the
                    ' key in column 0 is the only thing selecting the row.
                    StrSql = "Update Master set col2=@col2 where ROwId=@RowId "
                    RunSqlWithParams(StrSql, "@col2", sprSubGroup_Sheet1.Cells(intCntr, 1).Text, "@RowId", Val(sprSubGroup_Sheet1.Cells(intCntr, 0).Value))
                End If
            Next
        End If

        If blnEmplo Then
            ' Employer details live in their own table, EmployerDetails. The whole table is loaded
            ' once, changed in memory, and then written back in one call.
            StrSql = "select * from EmployerDetails"
            Dim sdr As DataRow
            Dim dt As DataTable = GetTable(StrSql)
            For intCntr = 0 To sprEmployer_Sheet1.NonEmptyRowCount - 1
                ' New rows are recognised here by blank key text, not by Val, so a cell holding
                ' "0" goes to the lookup branch.
                If sprEmployer_Sheet1.Cells(intCntr, 0).Text = "" Then
                    sdr = dt.NewRow
                Else
                    ' Select filters the loaded rows by key, for example "Empid=12", and takes the
                    ' first match. If no loaded row has that key, the result is empty and indexing
                    ' it with (0) throws.
                    sdr = dt.Select("Empid=" & Val(sprEmployer_Sheet1.Cells(intCntr, 0).Value).ToString)(0)
                End If
                sdr("EmpName") = sprEmployer_Sheet1.Cells(intCntr, 1).Text
                sdr("PAN") = sprEmployer_Sheet1.Cells(intCntr, 2).Text
                sdr("TAN") = sprEmployer_Sheet1.Cells(intCntr, 3).Text
                sdr("EmpAddress") = sprEmployer_Sheet1.Cells(intCntr, 4).Text
                sdr("EmpCity") = sprEmployer_Sheet1.Cells(intCntr, 5).Text
                sdr("EmpState") = sprEmployer_Sheet1.Cells(intCntr, 6).Text
                sdr("PIN") = sprEmployer_Sheet1.Cells(intCntr, 7).Text
                ' Only a fresh NewRow is added to the table. A row found by Select already belongs
                ' to it, and its edits are tracked in place.
                If sprEmployer_Sheet1.Cells(intCntr, 0).Text = "" Then
                    dt.Rows.Add(sdr)
                End If
            Next
            ' The same select text is passed with the table, so the write-back applies to the
            ' table that GetTable loaded.
            UpdateDataSet(StrSql, dt)
            ' The form is closed as soon as employer data is saved. Execution still continues into
            ' the Bank and Ward blocks below if their flags are set.
            Me.Close()
        End If


        If blnBank Then
            ' Only Bank rows are loaded from Master, so a key typed into the Bank grid can only
            ' resolve to a Bank row.
            StrSql = "select * from Master where Description='Bank'"
            Dim dt As DataTable = GetTable(StrSql)
            Dim sdr As DataRow
            For intCntr = 0 To sprBank_Sheet1.NonEmptyRowCount - 1
                If sprBank_Sheet1.Cells(intCntr, 0).Text = "" Then
                    sdr = dt.NewRow
                Else
                    sdr = dt.Select("RowID=" & Val(sprBank_Sheet1.Cells(intCntr, 0).Value).ToString)(0)
                End If
                ' Description is reassigned on existing rows as well as new ones. The value does
                ' not change for found rows, but new rows need it.
                sdr("Description") = "Bank"
                sdr("col1") = sprBank_Sheet1.Cells(intCntr, 1).Text
                sdr("col2") = sprBank_Sheet1.Cells(intCntr, 2).Text
                sdr("col3") = sprBank_Sheet1.Cells(intCntr, 3).Text
                sdr("col4") = sprBank_Sheet1.Cells(intCntr, 4).Text
                sdr("col5") = sprBank_Sheet1.Cells(intCntr, 5).Text
                sdr("col6") = sprBank_Sheet1.Cells(intCntr, 6).Text
                If sprBank_Sheet1.Cells(intCntr, 0).Text = "" Then
                    dt.Rows.Add(sdr)
                End If
            Next
            UpdateDataSet(StrSql, dt)
            Me.Close()
        End If

        ' The Ward save works on two grids in turn, Ward and WardList, each with its own load and
        ' write-back.
        If blnWard Then
            StrSql = "select * from Master where Description='Ward'"
            Dim dt As DataTable = GetTable(StrSql)
            Dim sdr As DataRow
            For intCntr = 0 To sprWard_Sheet1.NonEmptyRowCount - 1
                If sprWard_Sheet1.Cells(intCntr, 0).Text = "" Then
                    sdr = dt.NewRow
                Else
                    sdr = dt.Select("RowID=" & Val(sprWard_Sheet1.Cells(intCntr, 0).Value).ToString)(0)
                End If
                sdr("Description") = "Ward"
                sdr("col1") = sprWard_Sheet1.Cells(intCntr, 1).Text
                sdr("col2") = sprWard_Sheet1.Cells(intCntr, 2).Text
                ' Grid column 3 is skipped: col3 takes its value from grid column 4. Columns 1 and
                ' 2 map straight to col1 and col2.
                sdr("col3") = sprWard_Sheet1.Cells(intCntr, 4).Text
                If sprWard_Sheet1.Cells(intCntr, 0).Text = "" Then
                    dt.Rows.Add(sdr)
                End If
            Next
            UpdateDataSet(StrSql, dt)
            StrSql = "select * from Master where Description='WardList'"
            ' The Ward rows are cleared from the old table before the variable is pointed at the
            ' freshly loaded WardList rows.
            dt.Clear()
            dt = GetTable(StrSql)
            For intCntr = 0 To sprWardList_Sheet1.NonEmptyRowCount - 1
                If sprWardList_Sheet1.Cells(intCntr, 0).Text = "" Then
                    sdr = dt.NewRow
                Else
                    ' As in the other DataTable blocks, a key missing from the loaded WardList
                    ' rows makes the (0) index throw.
                    sdr = dt.Select("RowID=" & Val(sprWardList_Sheet1.Cells(intCntr, 0).Value).ToString)(0)
                End If
                sdr("Description") = "WardList"
                sdr("col1") = sprWardList_Sheet1.Cells(intCntr, 1).Text
                If sprWardList_Sheet1.Cells(intCntr, 0).Text = "" Then
                    dt.Rows.Add(sdr)
                End If
            Next
            ' WardList is written back on its own, after Ward, using its own select text.
            UpdateDataSet(StrSql, dt)
            Me.Close()
        End If
    End Sub

End Class
