' Restores a SQL Server .bak file chosen by the user as a side database named TempTaxPro, lists
' that database's assessees, and copies an assessee's rows from it into the working database.
' btnBrowse_Click runs the restore. It reads the backup header, drops and recreates the side
' database through a master connection, then calls AttachDatabase and FillAssesseeName, which
' leaves cnTemp pointing at the restored database. cboAY_SelectedIndexChanged has to run before
' any copy, because it builds the table-name lists (dtBriteRexTableAY, dtBriteRexTableFY) and the
' financial year strTempFY that the copy loops read. A double-click copies one assessee, matched
' by PAN, and Button1_Click copies every listed assessee whose PAN is not yet in the working
' database. Both read through cnTemp, delete the target rows through Connect, and insert copies
' through cnTPIT with AssesseeNo rewritten to the working number.
Imports System.Data.SqlClient

Public Class frmCopySQLAssessee
    ''' <summary>
    ''' Starts as a connection to master so the side database can be dropped and restored, and is
    ''' replaced in FillAssesseeName by a connection to the restored database; every later read of
    ''' backup data goes through it.
    ''' </summary>
    Dim cnTemp As SqlConnection
    ''' <summary>
    ''' strTempFY holds the financial year derived from the chosen A.Y. and filters every FY table
    ''' copy made by a double-click; it is set only when a specific year is chosen.
    ''' </summary>
    Dim TempConnectionString, strTempFY As String
    Dim SQLTempCommand As SqlCommand
    Dim sqlTempReader As SqlDataReader
    ''' <summary>
    ''' Holds the assessee list read from the restored database and is bound to the import grid, so
    ''' the grid shows AssesseeNo, AssesseeName and PAN in columns 0, 1 and 2.
    ''' </summary>
    Dim dt As New DataTable
    Dim da As SqlDataAdapter
    ''' <summary>
    ''' The AY and FY lists hold one row per table name in a column called name, read from the
    ''' working database; the copy loops walk these lists. The two TempTaxPro lists are filled from
    ''' cnTemp but are not read by any copy loop.
    ''' </summary>
    Dim dtTempTaxProTableAY, dtTempTaxProTableFY, dtBriteRexTableAY, dtBriteRexTableFY As DataTable
    Private Sub frmCopySQLAssessee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo ErrPart
        lblImport.Text = ""
        Call TextBackColor(Panel1)
        MouseLeaveEvent(btnBrowse)
        MouseLeaveEvent(btnClose)
        ' The A.Y. list comes from the shared strAYList, and "All" is put first; the handlers
        ' treat "All" as "copy every AssesseeNo table without a year filter".
        cboAY.Items.AddRange(strAYList)
        cboAY.Items.Insert(0, "All")
ErrExit:
        Exit Sub
ErrPart:
        ClsError.LogError("frmCopySQLAssessee - frmCopySQLAssessee_Load")
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Each pick of a file clears the import grid before anything is validated, so a rejected file
    ''' still leaves the grid empty.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        On Error GoTo ErrPart
        Me.Cursor = Cursors.WaitCursor
        Dim BackupFileDialog As New OpenFileDialog
        BackupFileDialog.DefaultExt = ".bak"
        BackupFileDialog.Filter = "bak File (*.bak)|*.bak"
        If BackupFileDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' ClearRange with the last argument True clears data only, and setting RowCount to 0
            ' then removes the rows, so the grid is empty until FillAssesseeName binds new data.
            sprAssesseeImport_Sheet1.ClearRange(0, 0, sprAssesseeImport_Sheet1.RowCount, sprAssesseeImport_Sheet1.ColumnCount, True)
            sprAssesseeImport_Sheet1.RowCount = 0
            txtFolder.Text = BackupFileDialog.FileName
            ' The three checks run in order: an empty path, a name that does not end in .bak in
            ' any letter case, and a file that Dir cannot find; the first one that fails shows its
            ' message and stops the import.
            If Trim(txtFolder.Text) = "" Then
                MsgBox("Please specify the Path from which you want to restore the data.", MsgBoxStyle.Information)
                Exit Sub
            ElseIf UCase(Microsoft.VisualBasic.Right(txtFolder.Text, 4)) <> ".BAK" Then
                MsgBox("Not a valid backup file.", MsgBoxStyle.Information)
                Exit Sub
            ElseIf Dir(txtFolder.Text) = "" Then
                MsgBox("File Not Exist.", MsgBoxStyle.Information)
                Exit Sub
            End If
            lblImport.Text = "Please Wait Data is Importing"
            ' Every occurrence of "BriteRex" in the live connection string becomes "master"; for
            ' example, "Initial Catalog=BriteRex" becomes "Initial Catalog=master". The string
            ' must name the live database with exactly that text.
            TempConnectionString = strSqlConnection.Replace("BriteRex", "master")
            ' The master connection is needed because a database cannot be dropped or restored
            ' while the connection issuing the command is using it.
            cnTemp = New SqlConnection(TempConnectionString)
            cnTemp.Open()
            ' The header read below goes through cnTPIT, which is opened here only if it is not
            ' already open.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            ' RESTORE HEADERONLY reads the backup's metadata without restoring anything; the path
            ' is passed as a parameter rather than spliced into the text.
            StrSql = "RESTORE HEADERONLY FROM DISK = @BackupPath"
            SQLTempCommand = New SqlCommand(StrSql, cnTPIT)
            SQLTempCommand.Parameters.AddWithValue("@BackupPath", txtFolder.Text)
            Dim sqlHeaderReader As SqlDataReader = SQLTempCommand.ExecuteReader
            ' Only the first row, which is the first backup set in the file, is read; its
            ' DataBaseVersion is turned into a display name by SqlVerName and shown to the user.
            If sqlHeaderReader.HasRows = True Then
                sqlHeaderReader.Read()
                ShowMessage(SqlVerName(sqlHeaderReader.Item("DataBaseVersion").ToString))
            End If
            ' The header reader is closed before any other command, because cnTPIT and cnTemp are
            ' both used for later commands and an open reader blocks a second command on its own
            ' connection.
            sqlHeaderReader.Close()
            ' Looks the side database up by name on the master connection; if it is absent, the
            ' drop and recreate below are skipped and the restore creates it.
            StrSql = "SELECT * FROM sys.databases WHERE name = 'TempTaxPro'"
            SQLTempCommand = New SqlCommand(StrSql, cnTemp)
            sqlTempReader = SQLTempCommand.ExecuteReader
            If sqlTempReader.HasRows = True Then
                sqlTempReader.Read()
                sqlTempReader.Close()
                ' SINGLE_USER WITH ROLLBACK IMMEDIATE rolls back and disconnects every other
                ' session in the side database, including pooled ones left from an earlier browse,
                ' so the DROP below cannot be blocked by them.
                StrSql = "ALTER DATABASE TempTaxPro SET SINGLE_USER WITH ROLLBACK IMMEDIATE"
                SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                SQLTempCommand.ExecuteNonQuery()
                If cnTemp.State = ConnectionState.Open Then
                    cnTemp.Close()
                    ' ClearPool discards the pooled physical connections for this connection
                    ' string, so the connection opened again below is a new one rather than a
                    ' reused pooled session.
                    SqlConnection.ClearPool(cnTemp)
                    cnTemp.Dispose()
                End If
                ' The master connection string is built the same way as above, because the
                ' previous connection object was disposed.
                TempConnectionString = strSqlConnection.Replace("BriteRex", "master")
                cnTemp = New SqlConnection(TempConnectionString)
                cnTemp.Open()
                StrSql = "Drop database TempTaxPro"
                SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                SQLTempCommand.ExecuteNonQuery()
                ' The side database is recreated empty with these two settings; AttachDatabase
                ' then restores the backup over it with REPLACE.
                StrSql = "Create database [TempTaxPro]"
                StrSql += vbCrLf & "ALTER DATABASE [TempTaxPro] SET TRUSTWORTHY ON "
                StrSql += vbCrLf & "ALTER DATABASE [TempTaxPro] SET enable_broker "
                SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                SQLTempCommand.ExecuteNonQuery()
            End If
            ' When no side database existed, this is where the lookup reader gets closed; closing
            ' a reader that is already closed does nothing.
            sqlTempReader.Close()
            ' The order matters: FillAssesseeName reads from the restored database, so it must run
            ' after AttachDatabase. Because AttachDatabase catches its own errors,
            ' FillAssesseeName runs even after a failed restore.
            Call AttachDatabase()
            FillAssesseeName()
            Call SetSpreadAlternatingRowColor(sprAssesseeImport_Sheet1)
            Call SetSpreadAlternatingRowColor(sprAddAssessee_Sheet1)
            Me.Cursor = Cursors.Default
        End If
ErrExit:
        Exit Sub
ErrPart:
        ClsError.LogError("frmCopySQLAssessee - btnBrowse_Click")
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub
    ''' <summary>
    ''' Maps the DataBaseVersion text from the backup header to a display name through a fixed
    ''' table; several codes can map to the same name.
    ''' </summary>
    Private Function SqlVerName(ByVal strVar As String) As String
        Dim functionReturnValue As String
        Select Case strVar
            Case "895"
                functionReturnValue = "Sql Server 2019"
            Case "869"
                functionReturnValue = "Sql Server 2017"
            Case "852"
                functionReturnValue = "Sql Server 2016"
            Case "782"
                functionReturnValue = "Sql Server 2014"
            Case "706"
                functionReturnValue = "Sql Server 2012"
            Case "684"
                functionReturnValue = "Sql Server 2012"
            Case "660"
                functionReturnValue = "Sql Server 2008 R2"
            Case "661"
                functionReturnValue = "Sql Server 2008 R2"
            Case "655"
                functionReturnValue = "Sql Server 2008"
            Case "612"
                functionReturnValue = "Sql Server Sp2"
            Case "611"
                functionReturnValue = "Sql Server 2005"
            Case "539"
                functionReturnValue = "Sql Server 2000"
            ' An empty version string gives the old-version label, and any value not in the table
            ' leaves the result as Nothing.
            Case ""
                functionReturnValue = "Sql Server Old"
        End Select
        Return functionReturnValue
    End Function
    ''' <summary>
    ''' Copies the chosen backup to C:\TempBackUp under a fixed name and restores it there as
    ''' TempTaxPro. The logical files BriteRex and BriteRex_log are moved to TempTaxPro.mdf and
    ''' TempTaxPro.ldf, so the restore fails if the backup's logical file names differ. Errors are
    ''' shown in a message box and not rethrown, so btnBrowse_Click goes on to FillAssesseeName even
    ''' after a failed restore.
    ''' </summary>
    Private Sub AttachDatabase()
        Try
            ' One fixed local folder holds the copied backup and the restored data and log files,
            ' so each restore overwrites the previous one.
            Dim strFolder As String = "C:\TempBackUp"
            ' Dir without attributes matches files only, so for a folder path it may return an
            ' empty string even when the folder exists; CreateDirectory raises no error when the
            ' folder is already there.
            If Dir(strFolder) = "" Then
                My.Computer.FileSystem.CreateDirectory(strFolder)
            End If
            strFolder = strFolder
            ' CopyFile without an overwrite flag throws if the target exists, so the copy from the
            ' last run is deleted first.
            If My.Computer.FileSystem.FileExists(strFolder & "\TaxPro IT 2015.Bak") Then
                My.Computer.FileSystem.DeleteFile(strFolder & "\TaxPro IT 2015.Bak")
            End If
            ' The restore reads the local copy rather than the file the user picked, so the path
            ' in the RESTORE text is always this fixed one.
            My.Computer.FileSystem.CopyFile(txtFolder.Text, strFolder & "\TaxPro IT 2015.Bak")
            If cnTemp.State = ConnectionState.Closed Then cnTemp.Open()
            '- Restore Database
            StrSql = "RESTORE DATABASE [TempTaxPro] FROM  DISK = N'" & strFolder & "\TaxPro IT 2015.Bak " & "'" & " WITH Move 'BriteRex' TO '" & strFolder & "\TempTaxPro.mdf', Move 'BriteRex_log' to '" & strFolder & "\TempTaxPro.ldf',REPLACE,RECOVERY ,  STATS = 10"
            If cnTemp.State = ConnectionState.Closed Then cnTemp.Open()
            SQLTempCommand = New SqlCommand(StrSql, cnTemp)
            ' A CommandTimeout of 0 removes the time limit, so a large restore is not cut off by
            ' the default command timeout.
            SQLTempCommand.CommandTimeout = 0
            SQLTempCommand.ExecuteNonQuery()
            lblImport.Text = "Data Imported"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub FillAssesseeName()
        On Error GoTo ErrPart
        ' Rebuilds cnTemp on the restored database by putting the side database's name in place of
        ' the live one; cboAY_SelectedIndexChanged and the copy routines later read backup tables
        ' through this connection.
        TempConnectionString = strSqlConnection.Replace("BriteRex", "TempTaxPro")
        cnTemp = New SqlConnection(TempConnectionString)
        cnTemp.Open()
        ' Rows come back sorted by name, and the grid column order (number, name, PAN) is relied
        ' on by every handler that reads the grid by index.
        StrSql = "Select AssesseeNo,AssesseeName,PAN from AssesseeInfo order by AssesseeName"
        da = New SqlDataAdapter(StrSql, cnTemp)
        dt = New DataTable
        da.Fill(dt)
        ' Binding replaces the grid contents with the table, so the row count equals the number of
        ' assessees in the backup.
        sprAssesseeImport_Sheet1.DataSource = dt
        sprAssesseeImport_Sheet1.Columns(1).Width = 220
        sprAssesseeImport_Sheet1.Columns(2).Width = 103
        ShowMessage("Assessee Imported Successfully from Backup.")
ErrExit:
        Exit Sub
ErrPart:
        ClsError.LogError("frmCopySQLAssessee - FillAssesseeName")
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Copies one assessee from the restored database into the working database. If the PAN already
    ''' exists there, the matching rows are overwritten for the chosen A.Y.; otherwise the
    ''' AssesseeInfo row is copied first and the new working number is read back. Each copy reads
    ''' the backup rows for the backup number, deletes the working rows for the working number, and
    ''' inserts copies through an adapter built on an empty select.
    ''' </summary>
    Private Sub sprAssesseeImport_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAssesseeImport.CellDoubleClick
        On Error GoTo ErrPart
        Dim sqlAssNo, AssNo As String
        Dim dtTempTaxPro As New DataTable
        Dim dtBriteRex As New DataTable
        Dim daTemp, daBriteRex As SqlDataAdapter
        Dim dr1, dr2 As DataRow
        Me.Cursor = Cursors.WaitCursor
        ' AssNo is the assessee number inside the backup, read from grid column 0; Val turns an
        ' empty cell into 0, and the result is stored as text for splicing into the SQL strings.
        AssNo = Val(sprAssesseeImport_Sheet1.Cells(e.Row, 0).Value)
        ' The year must be chosen first, because dtBriteRexTableAY and strTempFY are set only by
        ' cboAY_SelectedIndexChanged.
        If cboAY.Text = "" Then
            ShowMessage("Select Assesseement Year from A.Y. list after that click here.If you want to import all A.Y. data then select All.")
            Me.Cursor = Cursors.Default
            cboAY.Focus()
            Exit Sub
        End If
        ' The PAN, column 2, is the key that links the backup assessee to a working one; single
        ' quotes are doubled so the PAN sits inside a T-SQL string literal.
        StrSql = "Select AssesseeNo from AssesseeInfo where PAN='" & Trim(sprAssesseeImport_Sheet1.Cells(e.Row, 2).Text).Replace("'", "''") & "'"
        sqlAssNo = Connect.GetSqlvalue(StrSql, Nothing)
        ' A non-empty result means the PAN is already in the working database, and sqlAssNo holds
        ' its working number, which may differ from AssNo.
        If sqlAssNo.ToString <> "" Then
            If MsgBox("PAN - " & Trim(sprAssesseeImport_Sheet1.Cells(e.Row, 2).Text) & " is already available in Assessee List." & vbCrLf &
                      "This will delete Income Head and Tax Calculation working of A.Y. " & cboAY.Text & " and import details from Backup file.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim ProdRow As Integer
                ' The log grid gets one more row when the import grid has at least as many rows as
                ' the log grid minus one; ProdRow is then the first empty row. For example, 3 rows
                ' with 2 filled gives ProdRow = 2.
                If sprAssesseeImport_Sheet1.RowCount >= sprAddAssessee_Sheet1.RowCount - 1 Then
                    sprAddAssessee_Sheet1.RowCount += 1
                End If
                ProdRow = sprAddAssessee_Sheet1.NonEmptyRowCount
                sprAddAssessee_Sheet1.Cells(ProdRow, 0).Text = sqlAssNo.ToString
                sprAddAssessee_Sheet1.Cells(ProdRow, 1).Text = sprAssesseeImport_Sheet1.Cells(e.Row, 1).Text
                sprAddAssessee_Sheet1.Cells(ProdRow, 2).Text = sprAssesseeImport_Sheet1.Cells(e.Row, 2).Text
                ' In this branch the AY list is used as the last cboAY selection left it, and no
                ' Bank entry is added, so Bank is copied only if that list already names it.
                For iTable As Int16 = 0 To dtBriteRexTableAY.Rows.Count - 1
                    ' AssesseeInfo is skipped because the assessee already exists in the working
                    ' database and only its dependent rows are replaced.
                    If dtBriteRexTableAY.Rows(iTable)("name").ToString <> "AssesseeInfo" Then
                        ' Checks that the table also exists in the restored database; sys.tables
                        ' lists tables only, so views and tables missing from the backup are
                        ' skipped.
                        StrSql = "Select * from sys.Tables where name ='" & dtBriteRexTableAY.Rows(iTable)("name").ToString & "'"
                        SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                        sqlTempReader = SQLTempCommand.ExecuteReader
                        If sqlTempReader.HasRows Then
                            sqlTempReader.Close()
                            ' With All selected, every row for the assessee is copied; otherwise
                            ' only rows whose AY equals the chosen text are selected and deleted.
                            If cboAY.Text = "" Or cboAY.Text = "All" Then
                                StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & ""
                            Else
                                StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & " and AY='" & cboAY.Text & "'"
                            End If
                            daTemp = New SqlDataAdapter(StrSql, cnTemp)
                            dtTempTaxPro = New DataTable
                            daTemp.Fill(dtTempTaxPro)
                            If cboAY.Text = "" Or cboAY.Text = "All" Then
                                StrSql = "Delete from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & ""
                            Else
                                StrSql = "Delete from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & " and AY='" & cboAY.Text & "'"
                            End If
                            ' Deleting before inserting makes the import replace the rows rather
                            ' than add to them, so running it twice leaves one copy of each row.
                            Call Connect.RunSql(StrSql)
                            ' AssesseeNo=-1 selects no rows and returns only the target table's
                            ' columns, giving an empty DataTable with the working schema to add
                            ' new rows to.
                            If cboAY.Text = "" Or cboAY.Text = "All" Then
                                StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=-1"
                            Else
                                StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=-1" & " and AY='" & cboAY.Text & "'"
                            End If
                            Call Connect.OpenConnection()
                            daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                            dtBriteRex = New DataTable
                            daBriteRex.Fill(dtBriteRex)
                            ' Columns are matched by name: a column present only in the backup is
                            ' dropped, a column present only in the working table keeps its
                            ' default, and AssesseeNo is replaced by the working number. For
                            ' example, backup number 12 and working number 45 gives rows inserted
                            ' with AssesseeNo 45.
                            For irow As Integer = 0 To dtTempTaxPro.Rows.Count - 1
                                dr1 = dtTempTaxPro.Rows(irow) ' This is row in original table
                                dr2 = dtBriteRex.NewRow
                                For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                                    If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                                        If dtTempTaxPro.Columns.Item(icolumn).ColumnName = "AssesseeNo" Then
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = sqlAssNo.ToString
                                        Else
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                                        End If
                                    End If
                                Next
                                ' Rows.Add marks each new row as Added, so the adapter Update
                                ' below sends an INSERT for each of them.
                                dtBriteRex.Rows.Add(dr2)
                            Next
                            ' SqlCommandBuilder derives the INSERT from the adapter's select text,
                            ' which is the same empty select that built dtBriteRex, so the
                            ' generated command matches the table's columns.
                            Dim cbo As New SqlCommandBuilder
                            Dim dAdapter As SqlDataAdapter
                            dAdapter = New SqlDataAdapter(StrSql, cnTPIT)
                            cbo = New SqlCommandBuilder(dAdapter)
                            dAdapter.Update(dtBriteRex)
                        Else
                            sqlTempReader.Close()
                        End If
                    End If
                Next
                ' The FY tables are filtered by strTempFY, the financial year derived from the
                ' chosen A.Y. in cboAY_SelectedIndexChanged. With All selected, that handler
                ' refreshes neither dtBriteRexTableFY nor strTempFY. Both keep the values from the
                ' last specific year chosen, or Nothing if none was.
                For iTable As Int16 = 0 To dtBriteRexTableFY.Rows.Count - 1
                    If dtBriteRexTableFY.Rows(iTable)("name").ToString <> "AssesseeInfo" Then
                        StrSql = "Select * from sys.Tables where name ='" & dtBriteRexTableFY.Rows(iTable)("name").ToString & "'"
                        SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                        sqlTempReader = SQLTempCommand.ExecuteReader
                        If sqlTempReader.HasRows Then
                            sqlTempReader.Close()
                            ' strTempFY is spliced in as text, so a year such as 2021-22 filters
                            ' the FY rows on '2020-21' in both the backup select and the working
                            ' delete.
                            StrSql = "select * from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & " and FY='" & strTempFY & "'"
                            daTemp = New SqlDataAdapter(StrSql, cnTemp)
                            dtTempTaxPro = New DataTable
                            daTemp.Fill(dtTempTaxPro)
                            StrSql = "Delete from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & " and FY='" & strTempFY & "'"
                            Call Connect.RunSql(StrSql)
                            StrSql = "select * from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=-1 and FY='" & strTempFY & "'"
                            Call Connect.OpenConnection()
                            daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                            dtBriteRex = New DataTable
                            daBriteRex.Fill(dtBriteRex)
                            For irow As Integer = 0 To dtTempTaxPro.Rows.Count - 1
                                dr1 = dtTempTaxPro.Rows(irow) ' This is row in original table
                                dr2 = dtBriteRex.NewRow
                                For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                                    If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                                        If dtTempTaxPro.Columns.Item(icolumn).ColumnName = "AssesseeNo" Then
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = sqlAssNo.ToString
                                        Else
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                                        End If
                                    End If
                                Next
                                dtBriteRex.Rows.Add(dr2)
                            Next
                            Dim cbo As New SqlCommandBuilder
                            Dim dAdapter As SqlDataAdapter
                            dAdapter = New SqlDataAdapter(StrSql, cnTPIT)
                            cbo = New SqlCommandBuilder(dAdapter)
                            dAdapter.Update(dtBriteRex)
                        Else
                            sqlTempReader.Close()
                        End If
                    End If
                Next
                ' This message appears once after all tables are processed; a failure in any table
                ' jumps to ErrPart and skips the message and the log row.
                ShowMessage("Data Imported Successfully.")
                Dim timeDateNow As DateTime = Convert.ToDateTime(DateTime.Now)
                ' An empty login is stored as a single space.
                If strLogin = "" Then strLogin = " "
                ' The log row records the backup assessee number, the user, the computer, the
                ' assessee name from grid column 1, and the local time in the sortable "s" pattern
                ' yyyy-MM-ddTHH:mm:ss.
                StrSql = "Insert Into TaxProLog(ANo,UserName,PCName,DeletedAssesseeName,strDateTime,WorkStatus)values(" & AssNo.ToString & ",'" & strLogin.ToString.Replace("'", "''") & "','" & strComputerName.Replace("'", "''") & "','" & sprAssesseeImport_Sheet1.Cells(e.Row, 1).Text.Replace("'", "''") & "', '" & timeDateNow.ToString("s") & "','Import Data')"
                Call Connect.RunSql(StrSql)
            Else
                Exit Sub
            End If
        Else
            ' Reached when the PAN is not in the working database; a Yes copies the AssesseeInfo
            ' row first so that a working assessee number exists before the dependent tables are
            ' copied.
            If MsgBox("Do you want to add Assessee- ' " & sprAssesseeImport_Sheet1.Cells(e.Row, 1).Text & "' PAN- '" & sprAssesseeImport_Sheet1.Cells(e.Row, 2).Text & "' with Income Head and Tax Calculation working from Backup?.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The backup's AssesseeInfo row is looked up by PAN, not by number, so the same
                ' key joins both databases.
                StrSql = "Select * from AssesseeInfo where PAN='" & Trim(sprAssesseeImport_Sheet1.Cells(e.Row, 2).Text).Replace("'", "''") & "'"
                If cnTemp.State <> ConnectionState.Open Then cnTemp.Open()
                daTemp = New SqlDataAdapter(StrSql, cnTemp)
                daTemp.Fill(dtTempTaxPro)
                ' An empty select gives the working AssesseeInfo schema; the backup row's columns
                ' are copied across by name with no number rewrite.
                StrSql = "select * from AssesseeInfo where AssesseeNo=-1"
                Call Connect.OpenConnection()
                daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                daBriteRex.Fill(dtBriteRex)
                ' Rows(0) takes the first backup row with this PAN; if there is none, the index
                ' fails and control goes to ErrPart before anything is written.
                dr1 = dtTempTaxPro.Rows(0) ' This is row in original table
                dr2 = dtBriteRex.NewRow
                For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                    If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                        dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                    End If
                Next
                ' The adapter Update inserts this one Added row, with the INSERT derived by
                ' SqlCommandBuilder from the same empty select.
                dtBriteRex.Rows.Add(dr2)
                Dim cbo As New SqlCommandBuilder
                Dim dAdapter As SqlDataAdapter
                dAdapter = New SqlDataAdapter(StrSql, cnTPIT)
                cbo = New SqlCommandBuilder(dAdapter)
                dAdapter.Update(dtBriteRex)
                ' The working number is read back by PAN after the insert rather than taken from
                ' the copied row, and every later delete and insert in this branch uses it.
                StrSql = "Select AssesseeNo from AssesseeInfo where PAN='" & Trim(sprAssesseeImport_Sheet1.Cells(e.Row, 2).Text).Replace("'", "''") & "'"
                sqlAssNo = Connect.GetSqlvalue(StrSql, Nothing)
                Dim ProdRow As Integer
                ' The new assessee is added to the log grid the same way as in the existing-PAN
                ' branch.
                If sprAssesseeImport_Sheet1.RowCount >= sprAddAssessee_Sheet1.RowCount - 1 Then
                    sprAddAssessee_Sheet1.RowCount += 1
                End If
                ProdRow = sprAddAssessee_Sheet1.NonEmptyRowCount
                sprAddAssessee_Sheet1.Cells(ProdRow, 0).Text = sqlAssNo.ToString
                sprAddAssessee_Sheet1.Cells(ProdRow, 1).Text = sprAssesseeImport_Sheet1.Cells(e.Row, 1).Text
                sprAddAssessee_Sheet1.Cells(ProdRow, 2).Text = sprAssesseeImport_Sheet1.Cells(e.Row, 2).Text
                ' Bank has no AY column, so it is not in the year-filtered list. It is appended
                ' here, and its select and delete skip the AY filter. The entry stays in
                ' dtBriteRexTableAY, so every further add appends another Bank entry. Each pass
                ' deletes before inserting, so a table processed twice still ends with one copy of
                ' its rows.
                dtBriteRexTableAY.Rows.Add("Bank")
                For iTable As Int16 = 0 To dtBriteRexTableAY.Rows.Count - 1

                    If dtBriteRexTableAY.Rows(iTable)("name").ToString <> "AssesseeInfo" Then
                        StrSql = "Select * from sys.Tables where name ='" & dtBriteRexTableAY.Rows(iTable)("name").ToString & "'"
                        SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                        sqlTempReader = SQLTempCommand.ExecuteReader
                        If sqlTempReader.HasRows Then
                            sqlTempReader.Close()
                            If cboAY.Text = "" Or cboAY.Text = "All" Then
                                StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & ""
                            Else
                                ' Bank is selected for the assessee with no AY filter even when a
                                ' specific year is chosen; the delete and the empty select below
                                ' follow the same rule.
                                If dtBriteRexTableAY.Rows(iTable)("name").ToString = "Bank" Then
                                    StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & ""
                                Else
                                    StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & " and AY='" & cboAY.Text & "'"
                                End If
                            End If
                            daTemp = New SqlDataAdapter(StrSql, cnTemp)
                            dtTempTaxPro = New DataTable
                            daTemp.Fill(dtTempTaxPro)
                            ' For a newly added assessee, the delete usually finds nothing; it
                            ' matters when the same table name occurs twice in the list, as with a
                            ' repeated Bank entry.
                            If cboAY.Text = "" Or cboAY.Text = "All" Then
                                StrSql = "Delete from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & ""
                            Else
                                If dtBriteRexTableAY.Rows(iTable)("name").ToString = "Bank" Then
                                    StrSql = "Delete from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & ""
                                Else
                                    StrSql = "Delete from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & " and AY='" & cboAY.Text & "'"
                                End If
                            End If
                            Call Connect.RunSql(StrSql)
                            If cboAY.Text = "" Or cboAY.Text = "All" Then
                                StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=-1"
                            Else
                                If dtBriteRexTableAY.Rows(iTable)("name").ToString = "Bank" Then
                                    StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=-1"
                                Else
                                    StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=-1" & " and AY='" & cboAY.Text & "'"
                                End If
                            End If
                            Call Connect.OpenConnection()
                            daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                            dtBriteRex = New DataTable
                            daBriteRex.Fill(dtBriteRex)
                            For irow As Integer = 0 To dtTempTaxPro.Rows.Count - 1
                                dr1 = dtTempTaxPro.Rows(irow) ' This is row in original table
                                dr2 = dtBriteRex.NewRow
                                For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                                    If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                                        If dtTempTaxPro.Columns.Item(icolumn).ColumnName = "AssesseeNo" Then
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = sqlAssNo.ToString
                                        Else
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                                        End If
                                    End If
                                Next
                                dtBriteRex.Rows.Add(dr2)
                            Next
                            Dim cbo1 As New SqlCommandBuilder
                            Dim dAdapter1 As SqlDataAdapter
                            dAdapter1 = New SqlDataAdapter(StrSql, cnTPIT)
                            cbo1 = New SqlCommandBuilder(dAdapter1)
                            dAdapter1.Update(dtBriteRex)
                        Else
                            sqlTempReader.Close()
                        End If
                    End If
                Next
                ' Same FY copy as in the existing-PAN branch, filtered on strTempFY and with
                ' AssesseeNo rewritten to the new working number.
                For iTable As Int16 = 0 To dtBriteRexTableFY.Rows.Count - 1
                    If dtBriteRexTableFY.Rows(iTable)("name").ToString <> "AssesseeInfo" Then
                        StrSql = "Select * from sys.Tables where name ='" & dtBriteRexTableFY.Rows(iTable)("name").ToString & "'"
                        SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                        sqlTempReader = SQLTempCommand.ExecuteReader
                        If sqlTempReader.HasRows Then
                            sqlTempReader.Close()
                            ' The backup rows are read for the backup number AssNo, and the delete
                            ' below targets the working number sqlAssNo.
                            StrSql = "select * from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & " and FY='" & strTempFY & "'"
                            daTemp = New SqlDataAdapter(StrSql, cnTemp)
                            dtTempTaxPro = New DataTable
                            daTemp.Fill(dtTempTaxPro)
                            StrSql = "Delete from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & " and FY='" & strTempFY & "'"
                            Call Connect.RunSql(StrSql)
                            If cboAY.Text = "" Or cboAY.Text <> "All" Then
                                StrSql = "select * from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=-1 and FY='" & strTempFY & "'"
                            End If
                            Call Connect.OpenConnection()
                            daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                            dtBriteRex = New DataTable
                            daBriteRex.Fill(dtBriteRex)
                            For irow As Integer = 0 To dtTempTaxPro.Rows.Count - 1
                                dr1 = dtTempTaxPro.Rows(irow) ' This is row in original table
                                dr2 = dtBriteRex.NewRow
                                For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                                    If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                                        If dtTempTaxPro.Columns.Item(icolumn).ColumnName = "AssesseeNo" Then
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = sqlAssNo.ToString
                                        Else
                                            dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                                        End If
                                    End If
                                Next
                                dtBriteRex.Rows.Add(dr2)
                            Next
                            Dim cbo1 As New SqlCommandBuilder
                            Dim dAdapter1 As SqlDataAdapter
                            dAdapter1 = New SqlDataAdapter(StrSql, cnTPIT)
                            cbo1 = New SqlCommandBuilder(dAdapter1)
                            dAdapter1.Update(dtBriteRex)
                        Else
                            sqlTempReader.Close()
                        End If
                    End If
                Next
                ' Shown with a modal box, unlike the existing-PAN branch, which uses ShowMessage;
                ' the log entry below is written after the user closes it.
                MsgBox("Data Imported Successfully", MsgBoxStyle.OkOnly)
                Dim timeDateNow As DateTime = Convert.ToDateTime(DateTime.Now)
                If strLogin = "" Then strLogin = " "
                StrSql = "Insert Into TaxProLog(ANo,UserName,PCName,DeletedAssesseeName,strDateTime,WorkStatus)values(" & AssNo.ToString & ",'" & strLogin.ToString.Replace("'", "''") & "','" & strComputerName.Replace("'", "''") & "','" & sprAssesseeImport_Sheet1.Cells(e.Row, 1).Text.Replace("'", "''") & "', '" & timeDateNow.ToString("s") & "','Add Assessee and Import Data')"
                Call Connect.RunSql(StrSql)
            Else
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        End If
        Me.Cursor = Cursors.Default
ErrExit:
        Exit Sub
ErrPart:
        ' StrSql still holds the last statement built when the error happened, so the message
        ' shows which table or query failed.
        ShowErrorMessage(StrSql)
        ClsError.LogError("frmCopySQLAssessee - sprAssesseeImport_CellDoubleClick")
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub

    Private Sub btnBrowse_MouseHover(sender As Object, e As EventArgs) Handles btnBrowse.MouseHover
        MouseHoverEvent(btnBrowse)
    End Sub

    Private Sub btnBrowse_MouseLeave(sender As Object, e As EventArgs) Handles btnBrowse.MouseLeave
        MouseLeaveEvent(btnBrowse)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(btnClose)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(btnClose)
    End Sub

    ''' <summary>
    ''' Filters the import grid as the user types, showing a row when its name (column 1) or PAN
    ''' (column 2) contains the search text in any letter case; clearing the box shows every row
    ''' again.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        On Error GoTo ErrPart
        Dim iRow As Int16
        If txtSearch.Text <> "" Then
            ' Only the first NonEmptyRowCount rows are visited. The counter is Int16, so a grid
            ' with more than 32767 filled rows overflows and goes to ErrPart.
            For iRow = 0 To sprAssesseeImport_Sheet1.NonEmptyRowCount - 1
                If UCase(sprAssesseeImport_Sheet1.Cells(iRow, 1).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprAssesseeImport_Sheet1.Cells(iRow, 2).Text).Contains(UCase(txtSearch.Text)) = True Then
                    sprAssesseeImport_Sheet1.Rows(iRow).Visible = True
                Else
                    sprAssesseeImport_Sheet1.Rows(iRow).Visible = False
                End If
            Next
        Else
            For iRow = 0 To sprAssesseeImport_Sheet1.NonEmptyRowCount - 1
                sprAssesseeImport_Sheet1.Rows(iRow).Visible = True
            Next
        End If
ErrExit:
        Exit Sub
ErrPart:
        ClsError.LogError("frmCopySQLAssessee - txtSearch_TextChanged")
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Rebuilds the table-name lists for the chosen year and derives strTempFY; the copy routines
    ''' read the lists built here. Because cnTemp is used, this handler needs a browse to have
    ''' opened it first, or it fails into ErrPart.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        On Error GoTo ErrPart
        ' With All, the AY list becomes every table or view with an AssesseeNo column, taken from
        ' INFORMATION_SCHEMA.COLUMNS and renamed to name so the loops read it the same way; the FY
        ' list is left as it was.
        If cboAY.Text = "All" Then
            StrSql = "Select TABLE_NAME as name  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
            dtBriteRexTableAY = Connect.GetTable(StrSql)
            StrSql = "Select TABLE_NAME as name  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
            da = New SqlDataAdapter(StrSql, cnTemp)
            dtTempTaxProTableAY = New DataTable
            da.Fill(dtTempTaxProTableAY)
        Else
            ' For a specific year, the AY list is every object that has both AssesseeNo and AY
            ' columns, leaving out names that are empty once carriage returns and line feeds are
            ' removed.
            StrSql = "SELECT name FROM sysobjects WHERE id IN ( SELECT id FROM syscolumns WHERE name = 'AssesseeNo' )and id in ( SELECT id FROM syscolumns WHERE name = 'AY' ) and REPLACE(REPLACE(name, CHAR(13), ''), CHAR(10), '') <>''"
            dtBriteRexTableAY = Connect.GetTable(StrSql)
            ' The FY list is every object that has both AssesseeNo and FY columns; a table that
            ' has AY as well as FY appears in both lists.
            StrSql = "SELECT name FROM sysobjects WHERE id IN ( SELECT id FROM syscolumns WHERE name = 'AssesseeNo' )and id in ( SELECT id FROM syscolumns WHERE name = 'FY')"
            dtBriteRexTableFY = Connect.GetTable(StrSql)
            StrSql = "SELECT name FROM sysobjects WHERE id IN ( SELECT id FROM syscolumns WHERE name = 'AssesseeNo' )and id in ( SELECT id FROM syscolumns WHERE name = 'AY' )"
            da = New SqlDataAdapter(StrSql, cnTemp)
            dtTempTaxProTableAY = New DataTable
            da.Fill(dtTempTaxProTableAY)
            StrSql = "SELECT name FROM sysobjects WHERE id IN ( SELECT id FROM syscolumns WHERE name = 'AssesseeNo' )and id in ( SELECT id FROM syscolumns WHERE name = 'FY')"
            da = New SqlDataAdapter(StrSql, cnTemp)
            dtTempTaxProTableFY = New DataTable
            da.Fill(dtTempTaxProTableFY)
        End If
        ' Only a specific year gives a financial year; All and an empty text leave strTempFY
        ' unchanged.
        If cboAY.Text <> "" And cboAY.Text <> "All" Then
            ' The financial year is the first four digits minus one, a hyphen, and characters 3
            ' and 4 of the A.Y. For example, "2021-22" gives 2020 and "21", so "2020-21".
            strTempFY = ((Val(Microsoft.VisualBasic.Left(cboAY.Text, 4)) - 1).ToString & "-" & Mid(cboAY.Text, 3, 2).ToString).ToString
        End If
ErrExit:
        Exit Sub
ErrPart:
        ClsError.LogError("frmCopySQLAssessee - cboAY_SelectedIndexChanged")
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Drops the side database through Connect.RunSql without asking first; the message is shown
    ''' only if no error was thrown.
    ''' </summary>
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        StrSql = "Drop database TempTaxPro"
        Call Connect.RunSql(StrSql)
        ShowMessage("Temp database deleted Successfully")
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then copies every assessee in the import grid through
    ''' ImportAllAssessee.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If MessageBox.Show("Are you sure want to Import All Details ' from DataBackup", "TaxPro IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Call ImportAllAssessee()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Asks before deleting Form 3CA/3CB data for all years through
    ''' clsDeleteDataDB.DeleteAuditReport; the success message appears only when that call returns
    ''' True.
    ''' </summary>
    Private Sub btnFinancial_Click(sender As Object, e As EventArgs) Handles btnFinancial.Click
        On Error GoTo ErrPart
        Me.Cursor = Cursors.WaitCursor
        Dim objClass As clsDeleteDataDB
        If ShowDialogMSG("Are you sure want to Delete All Year's Data of 3CA/3CB") = Windows.Forms.DialogResult.Yes Then
            objClass = New clsDeleteDataDB
            If objClass.DeleteAuditReport Then
                ShowMessage("Form 3CA/Form 3CB Data Deleted Successfully of All Year's.")
            End If
        End If
        Me.Cursor = Cursors.Default
ErrExit:
        Exit Sub
ErrPart:
        ClsError.LogError("frmCopySQLAssessee - PL_Financial")
        ClsError.ReportErrors()
        Resume ErrExit
    End Sub

    ''' <summary>
    ''' Copies each assessee in the import grid whose PAN is not yet in the working database: the
    ''' AssesseeInfo row first, then every AssesseeNo table and every FY table. Assessees whose PAN
    ''' already exists are only added to the log grid, and none of their data is copied.
    ''' </summary>
    Private Sub ImportAllAssessee()
        Dim sqlAssNo, AssNo As String
        Dim dtTempTaxPro As New DataTable
        Dim dtBriteRex As New DataTable
        Me.Cursor = Cursors.WaitCursor
        sprAssesseeImport_Sheet1.Columns(1).Width = 287
        ' The AY list is rebuilt here as every object with an AssesseeNo column, whatever is
        ' selected in cboAY, so the loop below walks all assessee tables.
        StrSql = "Select TABLE_NAME as name  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
        dtBriteRexTableAY = New DataTable
        dtBriteRexTableAY = Connect.GetTable(StrSql)

        StrSql = "Select TABLE_NAME as name  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
        If cnTemp.State <> ConnectionState.Open Then cnTemp.Open()
        da = New SqlDataAdapter(StrSql, cnTemp)
        dtTempTaxProTableAY = New DataTable
        da.Fill(dtTempTaxProTableAY)
        ' The FY list is rebuilt for the same objects that also have an FY column; unlike the
        ' double-click path, no FY filter is applied below.
        StrSql = "SELECT name FROM sysobjects WHERE id IN ( SELECT id FROM syscolumns WHERE name = 'AssesseeNo' )and id in ( SELECT id FROM syscolumns WHERE name = 'FY')"
        dtBriteRexTableFY = New DataTable
        dtBriteRexTableFY = Connect.GetTable(StrSql)
        Dim daTemp, daBriteRex As SqlDataAdapter
        Dim dr1, dr2 As DataRow
        ' The counter is Int16, so it covers at most 32767 grid rows.
        For irow As Int16 = 0 To sprAssesseeImport_Sheet1.NonEmptyRowCount - 1
            AssNo = Val(sprAssesseeImport_Sheet1.Cells(irow, 0).Value)
            StrSql = "Select AssesseeNo from AssesseeInfo where PAN='" & Trim(sprAssesseeImport_Sheet1.Cells(irow, 2).Text).Replace("'", "''") & "'"
            sqlAssNo = Connect.GetSqlvalue(StrSql, Nothing)
            ' An existing PAN only records the assessee in the log grid, and then the grid grows
            ' by one more row so a spare row is always left.
            If sqlAssNo.ToString <> "" Then
                Dim MyRow As Integer
                If sprAssesseeImport_Sheet1.RowCount >= sprAddAssessee_Sheet1.RowCount - 1 Then
                    sprAddAssessee_Sheet1.RowCount += 1
                End If
                MyRow = sprAddAssessee_Sheet1.NonEmptyRowCount
                sprAddAssessee_Sheet1.Cells(MyRow, 0).Text = sqlAssNo.ToString
                sprAddAssessee_Sheet1.Cells(MyRow, 1).Text = sprAssesseeImport_Sheet1.Cells(irow, 1).Text
                sprAddAssessee_Sheet1.Cells(MyRow, 2).Text = sprAssesseeImport_Sheet1.Cells(irow, 2).Text
                sprAddAssessee_Sheet1.RowCount += 1
            Else
                ' The backup's AssesseeInfo row is copied by column name into an empty working
                ' schema and inserted, the same way as in the double-click new-assessee branch.
                StrSql = "Select * from AssesseeInfo where PAN='" & Trim(sprAssesseeImport_Sheet1.Cells(irow, 2).Text).Replace("'", "''") & "'"
                If cnTemp.State <> ConnectionState.Open Then cnTemp.Open()
                daTemp = New SqlDataAdapter(StrSql, cnTemp)
                dtTempTaxPro = New DataTable
                daTemp.Fill(dtTempTaxPro)
                StrSql = "select * from AssesseeInfo where AssesseeNo=-1"
                Call Connect.OpenConnection()
                daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                dtBriteRex = New DataTable
                daBriteRex.Fill(dtBriteRex)
                dr1 = dtTempTaxPro.Rows(0) ' This is row in original table
                dr2 = dtBriteRex.NewRow
                For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                    If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                        dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                    End If
                Next
                dtBriteRex.Rows.Add(dr2)
                Dim cbo As New SqlCommandBuilder
                Dim dAdapter As SqlDataAdapter
                dAdapter = New SqlDataAdapter(StrSql, cnTPIT)
                cbo = New SqlCommandBuilder(dAdapter)
                dAdapter.Update(dtBriteRex)
                ' The working number is read back by PAN after the insert; if the lookup returns
                ' empty, no dependent tables are copied for this assessee.
                StrSql = "Select AssesseeNo from AssesseeInfo where PAN='" & Trim(sprAssesseeImport_Sheet1.Cells(irow, 2).Text).Replace("'", "''") & "'"
                sqlAssNo = Connect.GetSqlvalue(StrSql, Nothing)
                If sqlAssNo <> "" Then
                    If sprAssesseeImport_Sheet1.RowCount >= sprAddAssessee_Sheet1.RowCount - 1 Then
                        sprAddAssessee_Sheet1.RowCount += 1
                    End If
                    ' Bank is appended once for each new assessee, so the list grows with each
                    ' one, and later assessees see Bank several times; the delete before each
                    ' insert keeps the result to one copy.
                    dtBriteRexTableAY.Rows.Add("Bank")
                    For iTable As Int16 = 0 To dtBriteRexTableAY.Rows.Count - 1
                        If dtBriteRexTableAY.Rows(iTable)("name").ToString <> "AssesseeInfo" Then
                            StrSql = "Select * from sys.Tables where name ='" & dtBriteRexTableAY.Rows(iTable)("name").ToString & "'"
                            SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                            sqlTempReader = SQLTempCommand.ExecuteReader
                            If sqlTempReader.HasRows Then
                                sqlTempReader.Close()
                                ' A specific year in cboAY narrows only the backup select for
                                ' tables other than Bank; the delete below removes every working
                                ' row for the assessee whatever the year.
                                If cboAY.Text = "" Or cboAY.Text = "All" Then
                                    StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & ""
                                Else
                                    If dtBriteRexTableAY.Rows(iTable)("name").ToString = "Bank" Then
                                        StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & ""
                                    Else
                                        StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & " and AY='" & cboAY.Text & "'"
                                    End If
                                End If
                                daTemp = New SqlDataAdapter(StrSql, cnTemp)
                                dtTempTaxPro = New DataTable
                                daTemp.Fill(dtTempTaxPro)
                                ' The table name is spliced in unbracketed here but bracketed in
                                ' the FY delete; both take it as it appears in the list.
                                StrSql = "Delete from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=" & sqlAssNo.ToString & ""
                                Call Connect.RunSql(StrSql)
                                StrSql = "select * from " & dtBriteRexTableAY.Rows(iTable)("name").ToString & " where AssesseeNo=-1"
                                Call Connect.OpenConnection()
                                daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                                dtBriteRex = New DataTable
                                daBriteRex.Fill(dtBriteRex)
                                For Int1 As Integer = 0 To dtTempTaxPro.Rows.Count - 1
                                    dr1 = dtTempTaxPro.Rows(Int1) ' This is row in original table
                                    dr2 = dtBriteRex.NewRow
                                    For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                                        If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                                            If dtTempTaxPro.Columns.Item(icolumn).ColumnName = "AssesseeNo" Then
                                                dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = sqlAssNo.ToString
                                            Else
                                                dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                                            End If
                                        End If
                                    Next
                                    dtBriteRex.Rows.Add(dr2)
                                Next
                                Dim cbo1 As New SqlCommandBuilder
                                Dim dAdapter1 As SqlDataAdapter
                                dAdapter1 = New SqlDataAdapter(StrSql, cnTPIT)
                                cbo1 = New SqlCommandBuilder(dAdapter1)
                                dAdapter1.Update(dtBriteRex)
                            Else
                                sqlTempReader.Close()
                            End If
                        End If
                    Next
                    ' FY tables also have AssesseeNo, so they were already copied in the loop
                    ' above; this pass deletes and inserts them again, which still leaves one copy
                    ' of each row.
                    For iTable As Int16 = 0 To dtBriteRexTableFY.Rows.Count - 1
                        If dtBriteRexTableFY.Rows(iTable)("name").ToString <> "AssesseeInfo" Then
                            StrSql = "Select * from sys.Tables where name ='" & dtBriteRexTableFY.Rows(iTable)("name").ToString & "'"
                            SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                            sqlTempReader = SQLTempCommand.ExecuteReader
                            If sqlTempReader.HasRows Then
                                sqlTempReader.Close()
                                ' No FY filter is used here, so every FY row of the assessee in
                                ' the backup is copied, whatever strTempFY holds.
                                StrSql = "select * from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=" & AssNo.ToString & " "
                                daTemp = New SqlDataAdapter(StrSql, cnTemp)
                                dtTempTaxPro = New DataTable
                                daTemp.Fill(dtTempTaxPro)
                                StrSql = "Delete from [" & dtBriteRexTableFY.Rows(iTable)("name").ToString & "] where AssesseeNo=" & sqlAssNo.ToString & " "
                                Call Connect.RunSql(StrSql)
                                StrSql = "select * from " & dtBriteRexTableFY.Rows(iTable)("name").ToString & " where AssesseeNo=-1"
                                Call Connect.OpenConnection()
                                daBriteRex = New SqlDataAdapter(StrSql, cnTPIT)
                                dtBriteRex = New DataTable
                                daBriteRex.Fill(dtBriteRex)
                                For irow1 As Integer = 0 To dtTempTaxPro.Rows.Count - 1
                                    dr1 = dtTempTaxPro.Rows(irow1) ' This is row in original table
                                    dr2 = dtBriteRex.NewRow
                                    For icolumn As Integer = 0 To dtTempTaxPro.Columns.Count - 1
                                        If dtBriteRex.Columns.Contains(dtTempTaxPro.Columns.Item(icolumn).ColumnName) Then
                                            If dtTempTaxPro.Columns.Item(icolumn).ColumnName = "AssesseeNo" Then
                                                dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = sqlAssNo.ToString
                                            Else
                                                dr2(dtTempTaxPro.Columns.Item(icolumn).ColumnName) = dr1.Item(dtTempTaxPro.Columns(icolumn).ColumnName)
                                            End If
                                        End If
                                    Next
                                    dtBriteRex.Rows.Add(dr2)
                                Next
                                Dim cbo1 As New SqlCommandBuilder
                                Dim dAdapter1 As SqlDataAdapter
                                dAdapter1 = New SqlDataAdapter(StrSql, cnTPIT)
                                cbo1 = New SqlCommandBuilder(dAdapter1)
                                dAdapter1.Update(dtBriteRex)
                            Else
                                sqlTempReader.Close()
                            End If
                        End If
                    Next
                End If
            End If
        Next
        MsgBox("Data Imported Successfully...", MsgBoxStyle.OkOnly)
        Me.Cursor = Cursors.Default
    End Sub

End Class
