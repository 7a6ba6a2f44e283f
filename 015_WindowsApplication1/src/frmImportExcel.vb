' Loads assessee records into the sprExcel grid, either from an Excel workbook read through the
' ACE OLE DB provider or from the AssesseeInfo table, lets the user edit them, and writes them
' back to SQL Server or MySQL depending on blnIsMySql. Every routine relies on one fixed column
' layout: column 0 holds AssesseeNo and its Tag marks edited rows with "U", columns 1-34 are
' assessee fields, 35-40 are bank details, 41 is AssDirector and 42 is a tick box for deletion.
' ImportExcelDataFile, chkMaster_CheckedChanged and chkNoData_CheckedChanged fill the grid, and
' the change events flag rows. btnSave_Click then inserts rows whose column 0 is zero and updates
' flagged rows with a positive number. Setting blnUpdateDirector before the form loads narrows
' both the visible columns and the save to the AssDirector field.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Threading.Tasks.Task
Imports System.Threading.Tasks
Imports System.Data.OleDb
''' <summary>
''' The only form-level state is blnUpdateDirector. The grid carries the per-row save state between
''' the load, edit and save handlers through column 0's value and its Tag.
''' </summary>
Public Class frmImportExcel
    ''' <summary>
    ''' Must be set by the caller before the form is shown. frmImportExcel_Load reads it once to
    ''' hide columns and tick chkMaster, and btnSave_Click reads it again to choose the
    ''' director-only update path.
    ''' </summary>
    Public blnUpdateDirector As Boolean
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' Any failure in the import call jumps to L1. There it is logged with the form and method
        ' name and reported, and Resume L0 then leaves the sub.
        On Error GoTo L1
        ' ImportExcelDataFile is an Async Sub and is not awaited, so this handler returns as soon
        ' as that method reaches its first Await.
        ImportExcelDataFile()
L0:
        Exit Sub
L1:
        ' GetCurrentMethod().Name yields "btnBrowse_Click". When Me.Name is frmImportExcel, the
        ' logged text reads "frmImportExcel - btnBrowse_Click".
        Dim ErrorStr As String = Me.Name + " - " + System.Reflection.MethodBase.GetCurrentMethod().Name
        LogError(ErrorStr)
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Picks the worksheet to import: the first OLE DB table whose name contains "assessee" in any
    ''' case, otherwise the first table listed, otherwise an empty string. Example: tables 'Assessee
    ''' Data$' and Sheet2$ give Assessee Data$ once the single quotes are trimmed. A failure opening
    ''' or reading the workbook is shown in a message box and also yields an empty string, which
    ''' ImportExcelDataFile treats as "no valid sheet".
    ''' </summary>
    Private Function GetMatchingSheetName(filePath As String) As String
        Dim connStr As String
        Dim dtSheets As DataTable
        Try
            ' Worksheets appear in the schema table as tables whose names end in $. IMEX=1 asks
            ' the provider to read mixed-type columns as text.
            connStr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & filePath & ";Extended Properties='Excel 12.0;NO=YES;IMEX=1';"
            ' The Using block closes this separate connection even when a Return leaves from
            ' inside it.
            Using conn As New OleDbConnection(connStr)
                conn.Open()
                ' Passing Nothing as the restriction list returns every table the provider
                ' exposes, not just a filtered subset.
                dtSheets = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
                For Each row As DataRow In dtSheets.Rows
                    Dim sheetName As String = row("TABLE_NAME").ToString()
                    ' This is a substring test on the lowercased name, so "Assessees", "My
                    ' assessee list" and "ASSESSEE" all qualify. The first match in schema-table
                    ' order wins.
                    If sheetName.ToLower().Contains("assessee") Then
                        ' The provider wraps names containing spaces in single quotes. Trimming
                        ' them lets ImportExcelDataFile add its own square brackets around the
                        ' name.
                        Return sheetName.Trim("'"c)
                    End If
                Next
                ' Fallback for workbooks with no matching sheet: the first row of the schema
                ' table, that is, the first table in the provider's listing.
                If dtSheets.Rows.Count > 0 Then
                    Return dtSheets.Rows(0)("TABLE_NAME").ToString().Trim("'"c)
                End If
            End Using
        Catch ex As Exception
            ' Errors are shown here rather than thrown, so the caller only ever sees the
            ' empty-string result.
            MessageBox.Show("Error reading sheet names: " & ex.Message)
        End Try
        ' Reached when the workbook has no tables at all or an exception was caught above.
        Return ""
    End Function

    ''' <summary>
    ''' Writes the grid back row by row, using SQL Server commands on cnTPIT or MySQL commands on
    ''' cnTPITMysql as blnIsMySql selects. The loop covers rows 0 to NonEmptyRowCount - 1, and the
    ''' Int16 counter limits it to 32,767 rows.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' A failure jumps to L1, which logs and reports it and exits. Rows written before the
        ' failure stay written and green, later rows are not attempted, and the success message is
        ' not shown.
        On Error GoTo L1
        ' Set per row once a command has been prepared. Rows that qualify for neither insert nor
        ' update leave it False and are skipped.
        Dim Isinsert As Boolean
        Dim sqlcmd As SqlCommand
        Dim MySqlCmd As MySqlCommand
        ' Holds the identity query that is run after an insert to read the new AssesseeNo.
        Dim strMaxCmd As String
        Dim intRow As Int16

        ' Director-only mode: each non-empty row updates just AssDirector (column 41) for the
        ' AssesseeNo in column 0, regardless of the row's "U" flag.
        If blnUpdateDirector Then
            For intRow = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
                ' Val turns blank or non-numeric text into 0, so such a row builds "where
                ' AssesseeNo=0". The id is concatenated into the SQL, while the director value
                ' travels as a parameter.
                StrSql = "Update AssesseeInfo set AssDirector=@AssDirector where AssesseeNo=" & Val(sprExcel_Sheet1.Cells(intRow, 0).Value).ToString & ""
                If blnIsMySql = False Then
                    ' Opened only when needed and then left open, so one connection serves every
                    ' row.
                    If cnTPIT.State <> ConnectionState.Open Then
                        cnTPIT.Open()
                    End If
                    sqlcmd = New SqlCommand(StrSql, cnTPIT)
                    ' Column 41 is the same AssDirector column that chkMaster_CheckedChanged
                    ' binds.
                    sqlcmd.Parameters.AddWithValue("AssDirector", sprExcel_Sheet1.Cells(intRow, 41).Text)
                    sqlcmd.ExecuteNonQuery()
                Else
                    ' MySQL counterpart of the branch above, with the same SQL text and parameter
                    ' names.
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    MySqlCmd = New MySqlCommand(StrSql, cnTPITMysql)
                    MySqlCmd.Parameters.AddWithValue("AssDirector", sprExcel_Sheet1.Cells(intRow, 41).Text)
                    MySqlCmd.ExecuteNonQuery()
                End If
            Next
        Else

            ' Full save. A row needs a non-blank PAN in column 9. Then a positive AssesseeNo with
            ' the "U" flag is updated, an AssesseeNo of 0 is inserted, and a positive AssesseeNo
            ' without the flag is left alone. Example: id 57 edited by the user gives an UPDATE of
            ' 57, a blank id gives an INSERT, and an untouched id 57 loaded from the master list
            ' writes nothing.
            For intRow = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
                ' Reset for every row so that a command prepared for an earlier row is not
                ' executed again for this one.
                Isinsert = False
                If blnIsMySql = False Then
                    If cnTPIT.State <> ConnectionState.Open Then
                        cnTPIT.Open()
                    End If
                    ' Rows without a PAN are skipped entirely, which also passes over empty lines
                    ' left in the grid.
                    If sprExcel_Sheet1.Cells(intRow, 9).Text <> "" Then
                        ' The identity is read on the same open connection straight after the
                        ' insert, using the same command object.
                        strMaxCmd = "Select @@Identity"
                        ' VB's And does not short-circuit, so both sides are evaluated. The Tag
                        ' test only passes for rows flagged by the change, edit or paste handlers.
                        If Val(sprExcel_Sheet1.Cells(intRow, 0).Value) > 0 And sprExcel_Sheet1.Cells(intRow, 0).Tag = "U" Then
                            StrSql = "Update AssesseeInfo set Name_Prefix=@Name_Prefix,FirstName=@FirstName,MiddleName=@MiddleName,LastName=@LastName," &
                                "FatherName=@FatherName,AssesseeName=@AssesseeName,PAN=@PAN,AadharNo=@AadharNo,TAN=@TAN,OfficeName=@OfficeName,DOB=@DOB," &
                                "Sex=@Sex,Status=@Status,ResidentialStatus=@ResidentialStatus,PAFlat=@PAFlat,PAPremises=@PAPremises,PARoad=@PARoad,PAArea=@PAArea," &
                                "PATown=@PATown,PADistrict=@PADistrict,PAState=@PAState,PAPin=@PAPin,PASTDCode=@PASTDCode,PAPhone=@PAPhone," &
                                "PAMobileNo=@PAMobileNo,eFileMail=@eFileMail,Assessee_Group=@Assessee_Group,Assessee_SubGroup=@Assessee_SubGroup,eFilePwd=@eFilePwd,File_No=@File_No," &
                                "AuthName=@AuthName,AuthFName=@AuthFName,AuthPAN=@AuthPAN,Ward=@Ward,AuthCap=@AuthCap," &
                                "AssDirector=@AssDirector" &
                            " where AssesseeNo=@AssesseeNo"
                            If cnTPIT.State <> ConnectionState.Open Then
                                cnTPIT.Open()
                            End If
                            sqlcmd = New SqlCommand(StrSql, cnTPIT)
                            ' Only the update needs the key parameter. The field parameters added
                            ' below are shared with the insert path.
                            sqlcmd.Parameters.AddWithValue("AssesseeNo", Val(sprExcel_Sheet1.Cells(intRow, 0).Value))
                            Isinsert = True
                        Else
                            ' A negative value in column 0, or a positive one without the "U"
                            ' flag, falls through with Isinsert still False.
                            If Val(sprExcel_Sheet1.Cells(intRow, 0).Value) = 0 Then
                                ' The column list and the values list must stay in the same order.
                                ' The parameters below are matched by name, so the order in which
                                ' they are added does not matter.
                                StrSql = "Insert into AssesseeInfo " &
                            "(Name_Prefix,FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,AadharNo,TAN,OfficeName,DOB,Sex,ResidentialStatus,Status," &
                            "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup," &
                            "eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector" &
                            ")values(" &
                            "@Name_Prefix,@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@AadharNo,@TAN,@OfficeName,@DOB,@Sex,@ResidentialStatus,@Status," &
                            "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PASTDCode,@PAPhone,@PAMobileNo,@eFileMail,@Assessee_Group,@Assessee_SubGroup," &
                            "@eFilePwd,@File_No,@Ward,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@AssDirector" &
                            ")"
                                sqlcmd = New SqlCommand(StrSql, cnTPIT)
                                Isinsert = True
                            End If
                        End If
                        ' Shared by update and insert: every field is read from a fixed grid
                        ' column. Changing the grid layout therefore means changing these indexes,
                        ' the MySQL copy below, and the BindDataColumn calls in
                        ' chkMaster_CheckedChanged and chkNoData_CheckedChanged.
                        If Isinsert Then
                            sqlcmd.Parameters.AddWithValue("Name_Prefix", sprExcel_Sheet1.Cells(intRow, 1).Text)
                            sqlcmd.Parameters.AddWithValue("FirstName", sprExcel_Sheet1.Cells(intRow, 2).Text)
                            sqlcmd.Parameters.AddWithValue("MiddleName", sprExcel_Sheet1.Cells(intRow, 3).Text)
                            sqlcmd.Parameters.AddWithValue("LastName", sprExcel_Sheet1.Cells(intRow, 4).Text)
                            ' AssesseeName is derived rather than read from the grid: first,
                            ' middle and last names joined with single spaces and trimmed.
                            ' Example: with "A", "" and "B", the inner Trim turns " B" into "B"
                            ' and the outer one yields "A B".
                            sqlcmd.Parameters.AddWithValue("AssesseeName", Trim(sprExcel_Sheet1.Cells(intRow, 2).Text & " " & Trim(sprExcel_Sheet1.Cells(intRow, 3).Text & " " & sprExcel_Sheet1.Cells(intRow, 4).Text)))
                            sqlcmd.Parameters.AddWithValue("FatherName", sprExcel_Sheet1.Cells(intRow, 5).Text)
                            ' DOB is passed as the cell's text, so any conversion to a date
                            ' happens on the database side.
                            sqlcmd.Parameters.AddWithValue("DOB", sprExcel_Sheet1.Cells(intRow, 6).Text)
                            sqlcmd.Parameters.AddWithValue("AadharNo", sprExcel_Sheet1.Cells(intRow, 7).Text)
                            sqlcmd.Parameters.AddWithValue("Sex", sprExcel_Sheet1.Cells(intRow, 8).Text)
                            sqlcmd.Parameters.AddWithValue("PAN", sprExcel_Sheet1.Cells(intRow, 9).Text)
                            sqlcmd.Parameters.AddWithValue("eFilePwd", sprExcel_Sheet1.Cells(intRow, 10).Text)
                            sqlcmd.Parameters.AddWithValue("TAN", sprExcel_Sheet1.Cells(intRow, 11).Text)
                            ' A blank status cell falls back to "Individual" and a blank
                            ' residential status cell falls back to "Resident". IIf evaluates both
                            ' branches, and here both are plain cell reads.
                            sqlcmd.Parameters.AddWithValue("status", IIf(sprExcel_Sheet1.Cells(intRow, 12).Text = "", "Individual", sprExcel_Sheet1.Cells(intRow, 12).Text))
                            sqlcmd.Parameters.AddWithValue("ResidentialStatus", IIf(sprExcel_Sheet1.Cells(intRow, 13).Text = "", "Resident", sprExcel_Sheet1.Cells(intRow, 13).Text))
                            sqlcmd.Parameters.AddWithValue("OfficeName", sprExcel_Sheet1.Cells(intRow, 14).Text)
                            sqlcmd.Parameters.AddWithValue("PAFlat", sprExcel_Sheet1.Cells(intRow, 15).Text)
                            sqlcmd.Parameters.AddWithValue("PAPremises", sprExcel_Sheet1.Cells(intRow, 16).Text)
                            sqlcmd.Parameters.AddWithValue("PARoad", sprExcel_Sheet1.Cells(intRow, 17).Text)
                            sqlcmd.Parameters.AddWithValue("PAArea", sprExcel_Sheet1.Cells(intRow, 18).Text)
                            sqlcmd.Parameters.AddWithValue("PATown", sprExcel_Sheet1.Cells(intRow, 19).Text)
                            sqlcmd.Parameters.AddWithValue("PADistrict", sprExcel_Sheet1.Cells(intRow, 20).Text)
                            sqlcmd.Parameters.AddWithValue("PAState", sprExcel_Sheet1.Cells(intRow, 21).Text)
                            sqlcmd.Parameters.AddWithValue("PAPin", sprExcel_Sheet1.Cells(intRow, 22).Text)
                            sqlcmd.Parameters.AddWithValue("PASTDCode", sprExcel_Sheet1.Cells(intRow, 23).Text)
                            sqlcmd.Parameters.AddWithValue("PAPhone", sprExcel_Sheet1.Cells(intRow, 24).Text)
                            sqlcmd.Parameters.AddWithValue("PAMobileNo", sprExcel_Sheet1.Cells(intRow, 25).Text)
                            sqlcmd.Parameters.AddWithValue("eFileMail", sprExcel_Sheet1.Cells(intRow, 26).Text)
                            sqlcmd.Parameters.AddWithValue("Assessee_Group", sprExcel_Sheet1.Cells(intRow, 27).Text)
                            sqlcmd.Parameters.AddWithValue("Assessee_SubGroup", sprExcel_Sheet1.Cells(intRow, 28).Text)
                            sqlcmd.Parameters.AddWithValue("ResAddressFlag", "False")
                            sqlcmd.Parameters.AddWithValue("Ward", sprExcel_Sheet1.Cells(intRow, 29).Text)
                            sqlcmd.Parameters.AddWithValue("File_No", sprExcel_Sheet1.Cells(intRow, 30).Text)
                            sqlcmd.Parameters.AddWithValue("AuthName", sprExcel_Sheet1.Cells(intRow, 31).Text)
                            sqlcmd.Parameters.AddWithValue("AuthFName", sprExcel_Sheet1.Cells(intRow, 32).Text)
                            sqlcmd.Parameters.AddWithValue("AuthPAN", sprExcel_Sheet1.Cells(intRow, 33).Text)
                            sqlcmd.Parameters.AddWithValue("AuthCap", sprExcel_Sheet1.Cells(intRow, 34).Text)
                            sqlcmd.Parameters.AddWithValue("AssDirector", sprExcel_Sheet1.Cells(intRow, 41).Text)
                            ' Runs whichever UPDATE or INSERT was prepared above.
                            sqlcmd.ExecuteNonQuery()
                            ' True only after an insert, because column 0 still reads 0 until it
                            ' is refilled just below.
                            If Val(sprExcel_Sheet1.Cells(intRow, 0).Value) = 0 Then
                                ' The same command and connection now run the identity query.
                                sqlcmd.CommandText = strMaxCmd
                                ' The new AssesseeNo is written into column 0, so a later save
                                ' sees a positive id and no longer inserts this row. The Bank
                                ' insert below reads the id back from this cell.
                                sprExcel_Sheet1.Cells(intRow, 0).Text = sqlcmd.ExecuteScalar
                                ' Each new assessee gets one Bank row built from columns 35-39.
                                ' Updates never touch the Bank table.
                                StrSql = "Insert into Bank " &
                                "(AssesseeNo,BankName,BranchAddress,AccountType,IFSCCode,AccountNumber" &
                                ")values(" &
                                "@AssesseeNo,@BankName,@BranchAddress,@AccountType,@IFSCCode,@AccountNumber" &
                                ")"
                                sqlcmd = New SqlCommand(StrSql, cnTPIT)
                                sqlcmd.Parameters.AddWithValue("@AssesseeNo", Val(sprExcel_Sheet1.Cells(intRow, 0).Value))
                                sqlcmd.Parameters.AddWithValue("@IFSCCode", sprExcel_Sheet1.Cells(intRow, 35).Text)
                                sqlcmd.Parameters.AddWithValue("@BankName", sprExcel_Sheet1.Cells(intRow, 36).Text)
                                sqlcmd.Parameters.AddWithValue("@BranchAddress", sprExcel_Sheet1.Cells(intRow, 37).Text)
                                sqlcmd.Parameters.AddWithValue("@AccountType", sprExcel_Sheet1.Cells(intRow, 38).Text)
                                sqlcmd.Parameters.AddWithValue("@AccountNumber", sprExcel_Sheet1.Cells(intRow, 39).Text)
                                sqlcmd.Parameters.AddWithValue("@BSR", sprExcel_Sheet1.Cells(intRow, 40).Text)
                                sqlcmd.ExecuteNonQuery()
                            End If
                            ' Green marks rows that were written; skipped rows keep their colour.
                            sprExcel_Sheet1.Rows(intRow).BackColor = Color.Green
                        End If
                    End If

                Else
                    ' MySQL branch: it makes the same decisions and uses the same column mapping
                    ' as the SQL Server branch, but on cnTPITMysql.
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    If sprExcel_Sheet1.Cells(intRow, 9).Text <> "" Then
                        strMaxCmd = "Select @@Identity"
                        ' The same rule applies as in the SQL Server branch: a positive id plus
                        ' the "U" flag means update.
                        If Val(sprExcel_Sheet1.Cells(intRow, 0).Value) > 0 And sprExcel_Sheet1.Cells(intRow, 0).Tag = "U" Then
                            StrSql = "Update AssesseeInfo set Name_Prefix=@Name_Prefix,FirstName=@FirstName,MiddleName=@MiddleName,LastName=@LastName," &
                                "FatherName=@FatherName,AssesseeName=@AssesseeName,PAN=@PAN,AadharNo=@AadharNo,TAN=@TAN,OfficeName=@OfficeName,DOB=@DOB," &
                                "Sex=@Sex,Status=@Status,ResidentialStatus=@ResidentialStatus,PAFlat=@PAFlat,PAPremises=@PAPremises,PARoad=@PARoad,PAArea=@PAArea," &
                                "PATown=@PATown,PADistrict=@PADistrict,PAState=@PAState,PAPin=@PAPin,PASTDCode=@PASTDCode,PAPhone=@PAPhone," &
                                "PAMobileNo=@PAMobileNo,eFileMail=@eFileMail,Assessee_Group=@Assessee_Group,Assessee_SubGroup=@Assessee_SubGroup,eFilePwd=@eFilePwd,File_No=@File_No," &
                                "AuthName=@AuthName,AuthFName=@AuthFName,AuthPAN=@AuthPAN,Ward=@Ward,AuthCap=@AuthCap," &
                                "AssDirector=@AssDirector" &
                            " where AssesseeNo=@AssesseeNo"
                            If cnTPITMysql.State <> ConnectionState.Open Then
                                cnTPITMysql.Open()
                            End If
                            MySqlCmd = New MySqlCommand(StrSql, cnTPITMysql)
                            MySqlCmd.Parameters.AddWithValue("AssesseeNo", Val(sprExcel_Sheet1.Cells(intRow, 0).Value))
                            Isinsert = True
                        Else
                            ' A zero or blank id means a new assessee.
                            If Val(sprExcel_Sheet1.Cells(intRow, 0).Value) = 0 Then
                                StrSql = "Insert into AssesseeInfo " &
                            "(Name_Prefix,FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,AadharNo,TAN,OfficeName,DOB,Sex,ResidentialStatus,Status," &
                            "PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup," &
                            "eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector" &
                            ")values(" &
                            "@Name_Prefix,@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@AadharNo,@TAN,@OfficeName,@DOB,@Sex,@ResidentialStatus,@Status," &
                            "@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PASTDCode,@PAPhone,@PAMobileNo,@eFileMail,@Assessee_Group,@Assessee_SubGroup," &
                            "@eFilePwd,@File_No,@Ward,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@AssDirector" &
                            ")"
                                MySqlCmd = New MySqlCommand(StrSql, cnTPITMysql)
                                Isinsert = True
                            End If
                        End If
                        ' These field parameters mirror the SQL Server list one for one, so both
                        ' lists must be changed together.
                        If Isinsert Then
                            MySqlCmd.Parameters.AddWithValue("Name_Prefix", sprExcel_Sheet1.Cells(intRow, 1).Text)
                            MySqlCmd.Parameters.AddWithValue("FirstName", sprExcel_Sheet1.Cells(intRow, 2).Text)
                            MySqlCmd.Parameters.AddWithValue("MiddleName", sprExcel_Sheet1.Cells(intRow, 3).Text)
                            MySqlCmd.Parameters.AddWithValue("LastName", sprExcel_Sheet1.Cells(intRow, 4).Text)
                            MySqlCmd.Parameters.AddWithValue("AssesseeName", Trim(sprExcel_Sheet1.Cells(intRow, 2).Text & " " & Trim(sprExcel_Sheet1.Cells(intRow, 3).Text & " " & sprExcel_Sheet1.Cells(intRow, 4).Text)))
                            MySqlCmd.Parameters.AddWithValue("FatherName", sprExcel_Sheet1.Cells(intRow, 5).Text)
                            MySqlCmd.Parameters.AddWithValue("DOB", sprExcel_Sheet1.Cells(intRow, 6).Text)
                            MySqlCmd.Parameters.AddWithValue("AadharNo", sprExcel_Sheet1.Cells(intRow, 7).Text)
                            MySqlCmd.Parameters.AddWithValue("Sex", sprExcel_Sheet1.Cells(intRow, 8).Text)
                            MySqlCmd.Parameters.AddWithValue("PAN", sprExcel_Sheet1.Cells(intRow, 9).Text)
                            MySqlCmd.Parameters.AddWithValue("eFilePwd", sprExcel_Sheet1.Cells(intRow, 10).Text)
                            MySqlCmd.Parameters.AddWithValue("TAN", sprExcel_Sheet1.Cells(intRow, 11).Text)
                            MySqlCmd.Parameters.AddWithValue("status", IIf(sprExcel_Sheet1.Cells(intRow, 12).Text = "", "Individual", sprExcel_Sheet1.Cells(intRow, 12).Text))
                            MySqlCmd.Parameters.AddWithValue("ResidentialStatus", IIf(sprExcel_Sheet1.Cells(intRow, 13).Text = "", "Resident", sprExcel_Sheet1.Cells(intRow, 13).Text))
                            MySqlCmd.Parameters.AddWithValue("OfficeName", sprExcel_Sheet1.Cells(intRow, 14).Text)
                            MySqlCmd.Parameters.AddWithValue("PAFlat", sprExcel_Sheet1.Cells(intRow, 15).Text)
                            MySqlCmd.Parameters.AddWithValue("PAPremises", sprExcel_Sheet1.Cells(intRow, 16).Text)
                            MySqlCmd.Parameters.AddWithValue("PARoad", sprExcel_Sheet1.Cells(intRow, 17).Text)
                            MySqlCmd.Parameters.AddWithValue("PAArea", sprExcel_Sheet1.Cells(intRow, 18).Text)
                            MySqlCmd.Parameters.AddWithValue("PATown", sprExcel_Sheet1.Cells(intRow, 19).Text)
                            MySqlCmd.Parameters.AddWithValue("PADistrict", sprExcel_Sheet1.Cells(intRow, 20).Text)
                            MySqlCmd.Parameters.AddWithValue("PAState", sprExcel_Sheet1.Cells(intRow, 21).Text)
                            MySqlCmd.Parameters.AddWithValue("PAPin", sprExcel_Sheet1.Cells(intRow, 22).Text)
                            MySqlCmd.Parameters.AddWithValue("PASTDCode", sprExcel_Sheet1.Cells(intRow, 23).Text)
                            MySqlCmd.Parameters.AddWithValue("PAPhone", sprExcel_Sheet1.Cells(intRow, 24).Text)
                            MySqlCmd.Parameters.AddWithValue("PAMobileNo", sprExcel_Sheet1.Cells(intRow, 25).Text)
                            MySqlCmd.Parameters.AddWithValue("eFileMail", sprExcel_Sheet1.Cells(intRow, 26).Text)
                            MySqlCmd.Parameters.AddWithValue("Assessee_Group", sprExcel_Sheet1.Cells(intRow, 27).Text)
                            MySqlCmd.Parameters.AddWithValue("Assessee_SubGroup", sprExcel_Sheet1.Cells(intRow, 28).Text)
                            MySqlCmd.Parameters.AddWithValue("ResAddressFlag", "False")
                            MySqlCmd.Parameters.AddWithValue("Ward", sprExcel_Sheet1.Cells(intRow, 29).Text)
                            MySqlCmd.Parameters.AddWithValue("File_No", sprExcel_Sheet1.Cells(intRow, 30).Text)
                            MySqlCmd.Parameters.AddWithValue("AuthName", sprExcel_Sheet1.Cells(intRow, 31).Text)
                            MySqlCmd.Parameters.AddWithValue("AuthFName", sprExcel_Sheet1.Cells(intRow, 32).Text)
                            MySqlCmd.Parameters.AddWithValue("AuthPAN", sprExcel_Sheet1.Cells(intRow, 33).Text)
                            MySqlCmd.Parameters.AddWithValue("AuthCap", sprExcel_Sheet1.Cells(intRow, 34).Text)
                            MySqlCmd.Parameters.AddWithValue("AssDirector", sprExcel_Sheet1.Cells(intRow, 41).Text)
                            MySqlCmd.ExecuteNonQuery()
                            ' Only a freshly inserted row still shows 0 in column 0 at this point.
                            If Val(sprExcel_Sheet1.Cells(intRow, 0).Value) = 0 Then
                                MySqlCmd.CommandText = strMaxCmd
                                ' The identity is read on the MySQL connection straight after the
                                ' insert and stored in column 0 for the Bank row.
                                sprExcel_Sheet1.Cells(intRow, 0).Text = MySqlCmd.ExecuteScalar

                                StrSql = "Insert into Bank " &
                                "(AssesseeNo,BankName,BranchAddress,AccountType,IFSCCode,AccountNumber" &
                                ")values(" &
                                "@AssesseeNo,@BankName,@BranchAddress,@AccountType,@IFSCCode,@AccountNumber" &
                                ")"
                                ' A separate command is built for the Bank insert, leaving
                                ' MySqlCmd holding the identity query.
                                Dim MySqlCmd1 As MySqlCommand
                                MySqlCmd1 = New MySqlCommand(StrSql, cnTPITMysql)
                                MySqlCmd1.Parameters.AddWithValue("@AssesseeNo", Val(sprExcel_Sheet1.Cells(intRow, 0).Value))
                                MySqlCmd1.Parameters.AddWithValue("@IFSCCode", sprExcel_Sheet1.Cells(intRow, 35).Text)
                                MySqlCmd1.Parameters.AddWithValue("@BankName", sprExcel_Sheet1.Cells(intRow, 36).Text)
                                MySqlCmd1.Parameters.AddWithValue("@BranchAddress", sprExcel_Sheet1.Cells(intRow, 37).Text)
                                MySqlCmd1.Parameters.AddWithValue("@AccountType", sprExcel_Sheet1.Cells(intRow, 38).Text)
                                MySqlCmd1.Parameters.AddWithValue("@AccountNumber", sprExcel_Sheet1.Cells(intRow, 39).Text)
                                MySqlCmd1.Parameters.AddWithValue("@BSR", sprExcel_Sheet1.Cells(intRow, 40).Text)
                                MySqlCmd1.ExecuteNonQuery()
                            End If
                            ' Same green marking as the SQL Server branch.
                            sprExcel_Sheet1.Rows(intRow).BackColor = Color.Green
                        End If
                    End If

                End If
            Next
        End If
        ' Shown whenever both loops finish, even if no row qualified for saving.
        ShowMessage("Assessee Added / Updated Successfully.")

L0:
        Exit Sub
L1:
        ' Same logging pattern as btnBrowse_Click, naming this method through reflection.
        Dim ErrorStr As String = Me.Name + " - " + System.Reflection.MethodBase.GetCurrentMethod().Name
        LogError(ErrorStr)
        ReportErrors()
        Resume L0

    End Sub

    ''' <summary>
    ''' Prepares the grid: frozen identity and name columns, combo lists for state, group and
    ''' sub-group, and the director-mode column set.
    ''' </summary>
    Private Sub frmImportExcel_Load(sender As Object, e As EventArgs) Handles Me.Load
        TextBackColor(Me)
        ' Columns 0-3 (AssesseeNo, prefix, first and middle name) stay in view while scrolling
        ' sideways.
        sprExcel_Sheet1.FrozenColumnCount = 4
        Dim cItem4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        cItem4.ListOffset = 0
        cItem4.ListWidth = 0
        cItem4.MaxDrop = 15
        cItem4.Editable = True
        ' Column 21 is PAState. Editable lets users type a state that is not in arrStateList.
        cItem4.Items = arrStateList
        sprExcel_Sheet1.Columns(21).CellType = cItem4


        Dim StrGroup() As String
        Dim StrSubGroup() As String
        Dim GroupIndex As Int16
        Dim SubGroupIndex As Int16

        ' One query returns both lists: group rows supply col1 and sub-group rows supply col2,
        ' ordered by col1.
        StrSql = "select col1,col2,Description from Master where Description in ('group','SubGroup') order by col1"
        Dim dtdata As DataTable = GetTable(StrSql)
        For I = 0 To dtdata.Rows.Count - 1
            ' Description is compared exactly against "Group" and "SubGroup"; rows with any other
            ' spelling are ignored.
            Select Case dtdata.Rows(I).Item("Description").ToString
                Case "Group"
                    ' ReDim Preserve grows the array by one element per match and keeps earlier
                    ' entries, so GroupIndex ends equal to the number of groups.
                    ReDim Preserve StrGroup(GroupIndex)
                    StrGroup(GroupIndex) = dtdata.Rows(I).Item("col1").ToString
                    GroupIndex = GroupIndex + 1
                Case "SubGroup"
                    ReDim Preserve StrSubGroup(SubGroupIndex)
                    StrSubGroup(SubGroupIndex) = dtdata.Rows(I).Item("col2").ToString
                    SubGroupIndex = SubGroupIndex + 1
            End Select
        Next
        dtdata.Dispose()
        dtdata = Nothing

        ' The arrays stay Nothing when no rows matched, leaving the default cell types on columns
        ' 27 and 28. The sub-group combo is only applied when groups also exist.
        If StrGroup IsNot Nothing Then
            Dim cItem5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
            cItem5.Items = StrGroup
            cItem5.ListOffset = 0
            cItem5.ListWidth = 0
            cItem5.MaxDrop = 15
            cItem5.Editable = True
            sprExcel_Sheet1.Columns(27).CellType = cItem5
            If StrSubGroup IsNot Nothing Then
                Dim cItem6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
                cItem6.Items = StrSubGroup
                cItem6.ListOffset = 0
                cItem6.ListWidth = 0
                cItem6.MaxDrop = 15
                cItem6.Editable = True
                sprExcel_Sheet1.Columns(28).CellType = cItem6
            End If

        End If

        ' Director mode hides Aadhar and Sex (columns 7 and 8) and columns 10 through ColumnCount
        ' - 3. That leaves columns 0-6, PAN (9) and the last two columns visible.
        If blnUpdateDirector Then
            sprExcel_Sheet1.Columns(7).Visible = False
            sprExcel_Sheet1.Columns(8).Visible = False
            For Intcol = 10 To sprExcel_Sheet1.ColumnCount - 3
                sprExcel_Sheet1.Columns(Intcol).Visible = False
            Next
            ' If the box was unchecked, ticking it raises chkMaster_CheckedChanged, which loads
            ' the director list without the confirmation prompt.
            chkMaster.Checked = True
        Else
            ' The fill-blank-director checkbox is offered only in director mode.
            chkDirector.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Any change flags the row for update by setting column 0's Tag to "U", which btnSave_Click
    ''' checks.
    ''' </summary>
    Private Sub sprExcel_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExcel.Change
        sprExcel_Sheet1.Cells(e.Row, 0).Tag = "U"

        ' For the IFSC column (35), the first four characters are looked up in dicBankIFS. Shorter
        ' text or an unknown prefix leaves the cell unchanged. Otherwise the whole cell text is
        ' replaced by that key's dictionary value.
        If e.Column = 35 Then
            If sprExcel_Sheet1.Cells(e.Row, 35).Text.Length < 4 Then Exit Sub
            If dicBankIFS.ContainsKey(sprExcel_Sheet1.Cells(e.Row, 35).Text.Substring(0, 4)) = False Then Exit Sub
            sprExcel_Sheet1.Cells(e.Row, 35).Text = dicBankIFS.Item(sprExcel_Sheet1.Cells(e.Row, 35).Text.Substring(0, 4))
        End If
    End Sub

    Private Sub lnkExcel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked
        ' Opens the template download address through explorer in a maximized, focused window.
        Shell("explorer https://downloads.example/temp/Assessee%20Info%20Template.rar", vbMaximizedFocus)
    End Sub

    ''' <summary>
    ''' When the user advances forward from the current cell, the sheet gains a row so data entry
    ''' can continue below the last row.
    ''' </summary>
    Private Sub sprExcel_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprExcel.Advance
        If e.AdvanceNext Then
            sprExcel_Sheet1.RowCount += 1
        End If
    End Sub


    Private Sub chkMaster_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaster.CheckedChanged
        ' Only checking the box does anything; unchecking it leaves the grid as it is.
        If chkMaster.Checked Then
            If blnUpdateDirector Then
                ' Director mode loads only the fields needed to identify each assessee and edit
                ' AssDirector.
                StrSql = "Select AssesseeNo,Name_Prefix,FirstName,MiddleName,LastName,FatherName,DOB,AssesseeName,PAN,AssDirector from AssesseeInfo" &
                    " order by AssesseeName"
                Dim dtdata As DataTable = GetTable(StrSql)
                ' Turning off automatic headings, cell types, sizing and column generation keeps
                ' the designer's layout. Only the BindDataColumn mappings below link grid columns
                ' to table fields.
                sprExcel_Sheet1.DataAutoHeadings = False
                sprExcel_Sheet1.DataAutoCellTypes = False
                sprExcel_Sheet1.DataAutoSizeColumns = False
                sprExcel_Sheet1.AutoGenerateColumns = False
                sprExcel_Sheet1.DataSource = dtdata

                ' Fields are bound by name to the same column indexes that btnSave_Click reads.
                ' AssesseeName is selected but not bound, since the save rebuilds it from columns
                ' 2-4.
                sprExcel_Sheet1.BindDataColumn(0, "AssesseeNo")
                sprExcel_Sheet1.BindDataColumn(1, "Name_Prefix")
                sprExcel_Sheet1.BindDataColumn(2, "FirstName")
                sprExcel_Sheet1.BindDataColumn(3, "MiddleName")
                sprExcel_Sheet1.BindDataColumn(4, "LastName")
                sprExcel_Sheet1.BindDataColumn(5, "FatherName")
                sprExcel_Sheet1.BindDataColumn(6, "DOB")
                sprExcel_Sheet1.BindDataColumn(9, "PAN")
                sprExcel_Sheet1.BindDataColumn(41, "AssDirector")
                ' Bank columns 35-40 are hidden because this list does not load bank details.
                sprExcel_Sheet1.Columns(35).Visible = False
                sprExcel_Sheet1.Columns(36).Visible = False
                sprExcel_Sheet1.Columns(37).Visible = False
                sprExcel_Sheet1.Columns(38).Visible = False
                sprExcel_Sheet1.Columns(39).Visible = False
                sprExcel_Sheet1.Columns(40).Visible = False
            Else
                ' Replacing the grid discards unsaved rows, hence the confirmation; answering No
                ' keeps the current data.
                If ShowDialogMSG("Do you want to clear all Data and Fill from Saved Master list.") = DialogResult.No Then
                    Exit Sub
                End If
                ' Clears existing rows before the data source is attached.
                sprExcel_Sheet1.RowCount = 0
                StrSql = "Select AssesseeNo,Name_Prefix,FirstName,MiddleName,LastName,FatherName,DOB,AadharNo,AssesseeName,PAN,TAN,OfficeName,Sex," &
                "ResidentialStatus,Status,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState," &
                "PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup,eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector from AssesseeInfo" &
                " order by AssesseeName"
                Dim dtdata As DataTable = GetTable(StrSql)
                sprExcel_Sheet1.DataAutoHeadings = False
                sprExcel_Sheet1.DataAutoCellTypes = False
                sprExcel_Sheet1.DataAutoSizeColumns = False
                sprExcel_Sheet1.AutoGenerateColumns = False
                sprExcel_Sheet1.DataSource = dtdata

                ' Loaded rows arrive with a positive AssesseeNo and no "U" tag, so they are
                ' written back only after an edit flags them.
                sprExcel_Sheet1.BindDataColumn(0, "AssesseeNo")
                sprExcel_Sheet1.BindDataColumn(1, "Name_Prefix")
                sprExcel_Sheet1.BindDataColumn(2, "FirstName")
                sprExcel_Sheet1.BindDataColumn(3, "MiddleName")
                sprExcel_Sheet1.BindDataColumn(4, "LastName")
                sprExcel_Sheet1.BindDataColumn(5, "FatherName")
                sprExcel_Sheet1.BindDataColumn(6, "DOB")
                sprExcel_Sheet1.BindDataColumn(7, "AadharNo")
                sprExcel_Sheet1.BindDataColumn(8, "Sex")
                sprExcel_Sheet1.BindDataColumn(9, "PAN")
                sprExcel_Sheet1.BindDataColumn(10, "eFilePwd")
                sprExcel_Sheet1.BindDataColumn(11, "TAN")
                sprExcel_Sheet1.BindDataColumn(12, "Status")
                sprExcel_Sheet1.BindDataColumn(13, "ResidentialStatus")
                sprExcel_Sheet1.BindDataColumn(14, "OfficeName")
                sprExcel_Sheet1.BindDataColumn(15, "PAFlat")
                sprExcel_Sheet1.BindDataColumn(16, "PAPremises")
                sprExcel_Sheet1.BindDataColumn(17, "PARoad")
                sprExcel_Sheet1.BindDataColumn(18, "PAArea")
                sprExcel_Sheet1.BindDataColumn(19, "PATown")
                sprExcel_Sheet1.BindDataColumn(20, "PADistrict")
                sprExcel_Sheet1.BindDataColumn(21, "PAState")
                sprExcel_Sheet1.BindDataColumn(22, "PAPin")
                sprExcel_Sheet1.BindDataColumn(23, "PASTDCode")
                sprExcel_Sheet1.BindDataColumn(24, "PAPhone")
                sprExcel_Sheet1.BindDataColumn(25, "PAMobileNo")
                sprExcel_Sheet1.BindDataColumn(26, "eFileMail")
                sprExcel_Sheet1.BindDataColumn(27, "Assessee_Group")
                sprExcel_Sheet1.BindDataColumn(28, "Assessee_SubGroup")
                sprExcel_Sheet1.BindDataColumn(29, "Ward")
                sprExcel_Sheet1.BindDataColumn(30, "File_No")
                sprExcel_Sheet1.BindDataColumn(31, "AuthName")
                sprExcel_Sheet1.BindDataColumn(32, "AuthFName")
                sprExcel_Sheet1.BindDataColumn(33, "AuthPAN")
                sprExcel_Sheet1.BindDataColumn(34, "AuthCap")
                sprExcel_Sheet1.BindDataColumn(41, "AssDirector")
                ' The bank columns are hidden here too, since the master query does not include
                ' them.
                sprExcel_Sheet1.Columns(35).Visible = False
                sprExcel_Sheet1.Columns(36).Visible = False
                sprExcel_Sheet1.Columns(37).Visible = False
                sprExcel_Sheet1.Columns(38).Visible = False
                sprExcel_Sheet1.Columns(39).Visible = False
                sprExcel_Sheet1.Columns(40).Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags the row while its editor is still open, so typing counts before the change is
    ''' committed.
    ''' </summary>
    Private Sub sprExcel_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprExcel.EditChange
        sprExcel_Sheet1.Cells(e.Row, 0).Tag = "U"
    End Sub

    Private Sub sprExcel_ClipboardPasting(sender As Object, e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles sprExcel.ClipboardPasting
        ' Only the active row's Tag is set here, whatever the size of the pasted block.
        sprExcel_Sheet1.Cells(sprExcel_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    ''' <summary>
    ''' Fills blank AssDirector cells (column 41) with "No" in every non-empty row. It runs on both
    ''' checking and unchecking, never overwrites an existing value, and changes only the grid until
    ''' a save.
    ''' </summary>
    Private Sub chkDirector_CheckedChanged(sender As Object, e As EventArgs) Handles chkDirector.CheckedChanged
        For I As Int16 = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(I, 41).Text = "" Then
                sprExcel_Sheet1.Cells(I, 41).Text = "No"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes the ticked rows (column 42) after a yes/no confirmation, using one of two strategies
    ''' depending on chkNoData.
    ''' </summary>
    Private Sub btnDelUitick_Click(sender As Object, e As EventArgs) Handles btnDelUitick.Click
        If MessageBox.Show("Are you sure want to delete ticked Assessee from Database ", "TaxPro IT",
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' With chkNoData ticked, the grid lists assessees that have no IncomeHeads rows, so
            ' only AssesseeInfo is cleared, in one statement. Example: ticked ids 12 and 15 build
            ' "delete from AssesseeInfo where AssesseeNo in (12,15)".
            If chkNoData.Checked = True Then
                Dim strAssNo As String
                ' Every sheet row is scanned, not only the non-empty ones.
                For intRow = 0 To sprExcel_Sheet1.Rows.Count - 1
                    If sprExcel_Sheet1.Cells(intRow, 42).Value = True Then
                        If strAssNo = "" Then
                            ' The first id starts the list, and each later id is appended after a
                            ' comma.
                            strAssNo = Val(sprExcel_Sheet1.Cells(intRow, 0).Value)
                        Else
                            strAssNo = strAssNo & "," & Val(sprExcel_Sheet1.Cells(intRow, 0).Value).ToString
                        End If
                    End If
                Next
                StrSql = "delete from AssesseeInfo where AssesseeNo in (" & strAssNo & ")"
                RunSql(StrSql)
                TableTriggered("Bulk Deleted")
            Else
                ' Otherwise every table that has an AssesseeNo column is found through
                ' INFORMATION_SCHEMA. Each ticked assessee is removed from all of those tables,
                ' with one DELETE per table per row.
                StrSql = "Select TABLE_NAME  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
                Dim dtCTable As DataTable = GetTable(StrSql)
                For IntRow = 0 To sprExcel_Sheet1.Rows.Count - 1
                    If sprExcel_Sheet1.Cells(IntRow, 42).Value = True Then
                        For IntTable As Int16 = 0 To dtCTable.Rows.Count - 1
                            StrSql = "delete from " & dtCTable.Rows(IntTable).Item("TABLE_NAME").ToString & " where AssesseeNo=" & Val(sprExcel_Sheet1.Cells(IntRow, 0).Value).ToString & ""
                            RunSql(StrSql)
                        Next
                    End If
                    ' TableTriggered sits inside the row loop, so it is called once for every
                    ' sheet row, ticked or not.
                    TableTriggered("Bulk Deleted")
                Next
            End If
            ' Shown whenever the user confirmed, even if no row was ticked.
            ShowMessage("Assessee Deleted Successfully....")
        End If
    End Sub


    ''' <summary>
    ''' Any toggle clears the grid to two empty rows. Checking the box then loads the assessees that
    ''' have no IncomeHeads rows.
    ''' </summary>
    Private Sub chkNoData_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoData.CheckedChanged
        sprExcel_Sheet1.RowCount = 0
        sprExcel_Sheet1.RowCount = 2
        If chkNoData.Checked = True Then
            ' The sub-select excludes every AssesseeNo found in IncomeHeads, leaving the
            ' candidates for bulk deletion.
            StrSql = "Select AssesseeNo,Name_Prefix,FirstName,MiddleName,LastName,FatherName,DOB,AadharNo,AssesseeName,PAN,TAN,OfficeName,Sex," &
                "ResidentialStatus,Status,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState," &
                "PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup,eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector from AssesseeInfo" &
                " where AssesseeNo not in(select distinct Assesseeno from IncomeHeads) "
            Dim dtdata As DataTable = GetTable(StrSql)
            sprExcel_Sheet1.DataAutoHeadings = False
            sprExcel_Sheet1.DataAutoCellTypes = False
            sprExcel_Sheet1.DataAutoSizeColumns = False
            sprExcel_Sheet1.AutoGenerateColumns = False
            sprExcel_Sheet1.DataSource = dtdata

            ' Uses the same column mapping as the master list in chkMaster_CheckedChanged, so the
            ' save and delete handlers read the same indexes.
            sprExcel_Sheet1.BindDataColumn(0, "AssesseeNo")
            sprExcel_Sheet1.BindDataColumn(1, "Name_Prefix")
            sprExcel_Sheet1.BindDataColumn(2, "FirstName")
            sprExcel_Sheet1.BindDataColumn(3, "MiddleName")
            sprExcel_Sheet1.BindDataColumn(4, "LastName")
            sprExcel_Sheet1.BindDataColumn(5, "FatherName")
            sprExcel_Sheet1.BindDataColumn(6, "DOB")
            sprExcel_Sheet1.BindDataColumn(7, "AadharNo")
            sprExcel_Sheet1.BindDataColumn(8, "Sex")
            sprExcel_Sheet1.BindDataColumn(9, "PAN")
            sprExcel_Sheet1.BindDataColumn(10, "eFilePwd")
            sprExcel_Sheet1.BindDataColumn(11, "TAN")
            sprExcel_Sheet1.BindDataColumn(12, "Status")
            sprExcel_Sheet1.BindDataColumn(13, "ResidentialStatus")
            sprExcel_Sheet1.BindDataColumn(14, "OfficeName")
            sprExcel_Sheet1.BindDataColumn(15, "PAFlat")
            sprExcel_Sheet1.BindDataColumn(16, "PAPremises")
            sprExcel_Sheet1.BindDataColumn(17, "PARoad")
            sprExcel_Sheet1.BindDataColumn(18, "PAArea")
            sprExcel_Sheet1.BindDataColumn(19, "PATown")
            sprExcel_Sheet1.BindDataColumn(20, "PADistrict")
            sprExcel_Sheet1.BindDataColumn(21, "PAState")
            sprExcel_Sheet1.BindDataColumn(22, "PAPin")
            sprExcel_Sheet1.BindDataColumn(23, "PASTDCode")
            sprExcel_Sheet1.BindDataColumn(24, "PAPhone")
            sprExcel_Sheet1.BindDataColumn(25, "PAMobileNo")
            sprExcel_Sheet1.BindDataColumn(26, "eFileMail")
            sprExcel_Sheet1.BindDataColumn(27, "Assessee_Group")
            sprExcel_Sheet1.BindDataColumn(28, "Assessee_SubGroup")
            sprExcel_Sheet1.BindDataColumn(29, "Ward")
            sprExcel_Sheet1.BindDataColumn(30, "File_No")
            sprExcel_Sheet1.BindDataColumn(31, "AuthName")
            sprExcel_Sheet1.BindDataColumn(32, "AuthFName")
            sprExcel_Sheet1.BindDataColumn(33, "AuthPAN")
            sprExcel_Sheet1.BindDataColumn(34, "AuthCap")
            sprExcel_Sheet1.BindDataColumn(41, "AssDirector")

            ' Every column except 0 is made visible again, undoing any director-mode hiding;
            ' column 0 keeps its current visibility.
            For I As Int16 = 1 To sprExcel_Sheet1.ColumnCount - 1
                sprExcel_Sheet1.Columns(I).Visible = True
            Next
            ' All loaded rows are pre-ticked in column 42, so btnDelUitick_Click deletes the whole
            ' list unless the user unticks some.
            For I As Int16 = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
                sprExcel_Sheet1.Cells(I, 42).Value = True
            Next
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid with custom column headers to an .xls file through the spread's SaveExcel.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        On Error GoTo L1
        Dim FSave As New SaveFileDialog()
        FSave.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex 2 preselects the All files filter.
        FSave.FilterIndex = 2
        FSave.RestoreDirectory = True
        FSave.FileName = "TaxPro IT Assessee Report"
        If FSave.ShowDialog() = DialogResult.OK Then
            ' ".xls" is appended to whatever name the dialog returns.
            sprExcel.SaveExcel(FSave.FileName + ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.ColumnHeadersCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If
L0:
        Exit Sub
L1:
        ' The method name is written literally here instead of being read through reflection.
        Dim ErrorStr As String = Me.Name + " - " + "btnExport_Click"
        LogError(ErrorStr)
        ReportErrors()
        Resume L0

    End Sub

    ''' <summary>
    ''' Sets or clears the tick in column 42 for every non-empty row to match the checkbox.
    ''' </summary>
    Private Sub ChkSelectALL_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSelectALL.CheckedChanged
        For I As Int16 = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1

            If ChkSelectALL.Checked = True Then
                sprExcel_Sheet1.Cells(I, 42).Value = True
            Else
                sprExcel_Sheet1.Cells(I, 42).Value = False
            End If
        Next
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' The context menu deletes rows only when sprExcel was the last spread clicked, as
        ' recorded by sprExcel_MouseDown.
        If activeSpread.Name = "sprExcel" Then
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub sprExcel_MouseDown(sender As Object, e As MouseEventArgs) Handles sprExcel.MouseDown
        ' Records this grid as the target of the shared DeleteRows menu action.
        activeSpread = sprExcel
    End Sub

    ''' <summary>
    ''' Asks for a workbook, reads the chosen sheet into a DataTable and copies it cell by cell into
    ''' the grid, reporting progress on LabelMessage.
    ''' </summary>
    Private Async Sub ImportExcelDataFile()
        ' The one-second delay comes before the file dialog, and awaiting it lets btnBrowse_Click
        ' return first.
        Await Task.Delay(1000)
        Dim OpenFile As New OpenFileDialog()
        OpenFile.DefaultExt = ".xls"
        OpenFile.Filter = "Excel File (*.xls)|*.xls|All files (*.*)|*.*"
        ' Cancel leaves the grid and txtFolder untouched.
        If OpenFile.ShowDialog() = DialogResult.Cancel Then
        Else
            txtFolder.Text = OpenFile.FileName
            Dim strFilePath As String = txtFolder.Text
            ' HDR=YES makes the provider take the sheet's first row as column names, so that row
            ' is not imported as data.
            Dim cnExcel As New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & strFilePath & "';Extended Properties=""Excel 12.0;HDR=YES;IMEX=1""")
            ' The sheet is chosen over a separate connection. An empty result means the workbook
            ' could not be read or has no tables.
            Dim strSheetName As String = GetMatchingSheetName(strFilePath)
            If strSheetName = "" Then
                MessageBox.Show("No valid sheet found in the Excel file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Square brackets allow sheet names that contain spaces or the trailing $.
                Dim daExcel As New OleDbDataAdapter("SELECT * FROM [" & strSheetName & "]", cnExcel)
                Dim dtExcel As New DataTable()
                ' Fill opens the closed connection itself and closes it again when it is done.
                daExcel.Fill(dtExcel)
                cnExcel.Close()
                ' Removing an AssesseeNo column shifts the remaining columns left by one, and the
                ' copy below works by position starting at grid column 0.
                If dtExcel.Columns.Contains("AssesseeNo") Then dtExcel.Columns.Remove("AssesseeNo")
                ' A second title row is detected when the first data row's first cell contains
                ' "name" or "prefix" in any case. Example: a row whose first cell reads "Name
                ' Prefix" is dropped.
                Dim blnHeaderRow As Boolean = dtExcel.Rows.Count > 0 AndAlso (dtExcel.Rows(0)(0).ToString().ToLower().Contains("name") OrElse dtExcel.Rows(0)(0).ToString().ToLower().Contains("prefix"))
                If blnHeaderRow Then
                    ' AcceptChanges physically removes the deleted row, so Rows.Count and the row
                    ' indexes used below no longer include it.
                    dtExcel.Rows(0).Delete()
                    dtExcel.AcceptChanges()
                End If
                sprExcel_Sheet1.RowCount = 0
                ' Clearing to 0 first drops the old contents, and the extra row leaves an empty
                ' line below the data.
                sprExcel_Sheet1.RowCount = dtExcel.Rows.Count + 1
                Dim intSprRow As Int16 = 0
                Dim intColCount As Int16 = dtExcel.Columns.Count
                ' At most 43 columns are copied, matching grid columns 0-42. Extra workbook
                ' columns are ignored, and a narrower sheet leaves the remaining grid columns
                ' empty.
                Dim intMaxCol As Int16 = Math.Min(intColCount, 43)
                For intRow As Int16 = 0 To dtExcel.Rows.Count - 1
                    For intCol As Int16 = 0 To intMaxCol - 1
                        ' Values are copied as text through ToString, so DBNull cells become empty
                        ' strings.
                        sprExcel_Sheet1.Cells(intSprRow, intCol).Text = dtExcel.Rows(intRow)(intCol).ToString()
                    Next
                    intSprRow = intSprRow + 1
                    ' Progress is updated every 100 rows: rows 0, 100 and 200 show counts 1, 101
                    ' and 201. DoEvents lets the label repaint during the loop.
                    If intRow Mod 100 = 0 Then
                        LabelMessage.Text = "Data Importing... " & (intRow + 1).ToString()
                        Application.DoEvents()
                    End If
                Next
                dtExcel.Dispose()
                ShowMessage("✅ File Imported.")
                ' NonEmptyRowCount counts only rows holding data, so the spare empty row is not
                ' included in the total.
                LabelMessage.Text = "Total Records " & sprExcel_Sheet1.NonEmptyRowCount.ToString()
            End If
        End If
    End Sub

End Class
