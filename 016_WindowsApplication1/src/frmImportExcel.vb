' Loads assessee rows from an Excel sheet into a spread grid, or fills the grid from the
' AssesseeInfo table. The user edits them there and saves them back as inserts or updates, or
' deletes ticked assessees. Grid column 0 holds AssesseeNo, and its Tag is set to "U" by the
' Change, EditChange and ClipboardPasting handlers. Save reads that tag together with the number
' to choose between UPDATE, INSERT or skipping the row. blnUpdateDirector narrows the form to the
' name, PAN and director columns, and Save then writes only column 41. The shared blnIsMySql flag
' picks the SQL Server connection cnTPIT or the MySQL connection cnTPITMysql, and both paths use
' the same column layout.
Imports System.Data.OleDb
Imports System.Math
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Public Class frmImportExcel
    ''' <summary>
    ''' Read by Load, Save and chkMaster_CheckedChanged, so it must be set before the form is shown;
    ''' Load hides columns and checks chkMaster based on its value at that moment.
    ''' </summary>
    Public blnUpdateDirector As Boolean

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the chosen workbook through the ACE OLEDB provider and copies each data row into the
    ''' grid by position, leaving column 0 empty so that Save treats every imported row as a new
    ''' assessee.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        On Error GoTo ErrPart
        Dim fd As New OpenFileDialog
        fd.DefaultExt = ".xls"
        fd.Filter = "Excel File (*.xls)|*.xls|All files (*.*)|*.*"
        ' Cancelling leaves the path box and the grid as they were.
        If fd.ShowDialog() = DialogResult.Cancel Then Exit Sub
        Me.txtFolder.Text = fd.FileName
        ' HDR=NO makes the sheet's heading row arrive as data row 0 and names the columns F1, F2
        ' and so on, which the loop below relies on; IMEX=1 reads mixed-type columns as text.
        Dim strCon As String = "provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & txtFolder.Text & "';Extended Properties=""Excel 12.0;HDR=NO;IMEX=1;"""
        Dim oleCon As New OleDbConnection(strCon)
        ' The sheet must be named exactly "Assessee Information"; any other workbook makes Fill
        ' raise an error, which goes to ErrPart and leaves the grid untouched.
        Dim oleDat As New OleDbDataAdapter("select * from [Assessee Information$]", oleCon)
        oleDat.TableMappings.Add("Table", "TestTable")
        Dim ds As New DataTable
        oleDat.Fill(ds)
        oleCon.Close()
        ' Setting RowCount to 0 first drops all earlier rows. The new size is one more than the
        ' table's rows: a sheet with a heading plus 10 data rows gives 11 table rows, 12 grid
        ' rows, 10 filled and 2 blank at the end.
        sprExcel_Sheet1.RowCount = 0
        sprExcel_Sheet1.RowCount = ds.Rows.Count + 1
        ' Int16 counters limit the import to 32767 rows; a larger sheet overflows and lands in
        ' ErrPart.
        Dim i As Int16
        ' Despite its name, intCol is the grid row index; it starts at 0 while i starts at 1, so
        ' sheet row i goes to grid row i-1.
        Dim intCol As Int16 = 0
        ' Starting at 1 skips table row 0, which holds the sheet's headings because of HDR=NO.
        For i = 1 To ds.Rows.Count - 1
            ' F1 to F27 land in grid columns 1 to 27, the same layout Save reads (1-4 name parts,
            ' 5 father, 6 DOB, 7 Aadhar, 8 sex, 9 PAN and so on).
            sprExcel_Sheet1.Cells(intCol, 1).Text = ds.Rows(i)("F1").ToString
            sprExcel_Sheet1.Cells(intCol, 2).Text = ds.Rows(i)("F2").ToString
            sprExcel_Sheet1.Cells(intCol, 3).Text = ds.Rows(i)("F3").ToString
            sprExcel_Sheet1.Cells(intCol, 4).Text = ds.Rows(i)("F4").ToString
            sprExcel_Sheet1.Cells(intCol, 5).Text = ds.Rows(i)("F5").ToString
            sprExcel_Sheet1.Cells(intCol, 6).Text = ds.Rows(i)("F6").ToString
            sprExcel_Sheet1.Cells(intCol, 7).Text = ds.Rows(i)("F7").ToString
            sprExcel_Sheet1.Cells(intCol, 8).Text = ds.Rows(i)("F8").ToString
            sprExcel_Sheet1.Cells(intCol, 9).Text = ds.Rows(i)("F9").ToString
            sprExcel_Sheet1.Cells(intCol, 10).Text = ds.Rows(i)("F10").ToString
            sprExcel_Sheet1.Cells(intCol, 11).Text = ds.Rows(i)("F11").ToString
            sprExcel_Sheet1.Cells(intCol, 12).Text = ds.Rows(i)("F12").ToString
            sprExcel_Sheet1.Cells(intCol, 13).Text = ds.Rows(i)("F13").ToString
            sprExcel_Sheet1.Cells(intCol, 14).Text = ds.Rows(i)("F14").ToString
            sprExcel_Sheet1.Cells(intCol, 15).Text = ds.Rows(i)("F15").ToString
            sprExcel_Sheet1.Cells(intCol, 16).Text = ds.Rows(i)("F16").ToString
            sprExcel_Sheet1.Cells(intCol, 17).Text = ds.Rows(i)("F17").ToString
            sprExcel_Sheet1.Cells(intCol, 18).Text = ds.Rows(i)("F18").ToString
            sprExcel_Sheet1.Cells(intCol, 19).Text = ds.Rows(i)("F19").ToString
            sprExcel_Sheet1.Cells(intCol, 20).Text = ds.Rows(i)("F20").ToString
            sprExcel_Sheet1.Cells(intCol, 21).Text = ds.Rows(i)("F21").ToString
            sprExcel_Sheet1.Cells(intCol, 22).Text = ds.Rows(i)("F22").ToString
            sprExcel_Sheet1.Cells(intCol, 23).Text = ds.Rows(i)("F23").ToString
            sprExcel_Sheet1.Cells(intCol, 24).Text = ds.Rows(i)("F24").ToString
            sprExcel_Sheet1.Cells(intCol, 25).Text = ds.Rows(i)("F25").ToString
            sprExcel_Sheet1.Cells(intCol, 26).Text = ds.Rows(i)("F26").ToString
            sprExcel_Sheet1.Cells(intCol, 27).Text = ds.Rows(i)("F27").ToString
            ' From F28 onward each value moves one column right (F28 to 29, F40 to 41), so grid
            ' column 28 gets nothing from the sheet. Columns 35 to 39 then match the Bank fields
            ' Save writes, and column 41 holds the director value.
            sprExcel_Sheet1.Cells(intCol, 29).Text = ds.Rows(i)("F28").ToString
            sprExcel_Sheet1.Cells(intCol, 30).Text = ds.Rows(i)("F29").ToString
            sprExcel_Sheet1.Cells(intCol, 31).Text = ds.Rows(i)("F30").ToString
            sprExcel_Sheet1.Cells(intCol, 32).Text = ds.Rows(i)("F31").ToString
            sprExcel_Sheet1.Cells(intCol, 33).Text = ds.Rows(i)("F32").ToString
            sprExcel_Sheet1.Cells(intCol, 34).Text = ds.Rows(i)("F33").ToString
            sprExcel_Sheet1.Cells(intCol, 35).Text = ds.Rows(i)("F34").ToString
            sprExcel_Sheet1.Cells(intCol, 36).Text = ds.Rows(i)("F35").ToString
            sprExcel_Sheet1.Cells(intCol, 37).Text = ds.Rows(i)("F36").ToString
            sprExcel_Sheet1.Cells(intCol, 38).Text = ds.Rows(i)("F37").ToString
            sprExcel_Sheet1.Cells(intCol, 39).Text = ds.Rows(i)("F38").ToString
            sprExcel_Sheet1.Cells(intCol, 40).Text = ds.Rows(i)("F39").ToString
            sprExcel_Sheet1.Cells(intCol, 41).Text = ds.Rows(i)("F40").ToString
            intCol = intCol + 1
        Next
        ' Imported rows carry no AssesseeNo and no "U" tag, so Save takes its insert branch for
        ' each of them.
        ds.Dispose()
        BriteRexMain.ShowMessage("File Imported.")
ExitPart:
        Exit Sub
' Errors are logged and reported, then control resumes at ExitPart, so the form stays open with
' whatever rows were copied before the failure.
ErrPart:
        LogError("frmImportExcel - btnBrowse")
        ReportErrors()
        Resume ExitPart
    End Sub
    ''' <summary>
    ''' Writes grid rows to the database: director mode updates a single field per row; otherwise
    ''' each row becomes an UPDATE, an INSERT plus a Bank row, or is skipped.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrPart
        ' Director mode sends one UPDATE per row for AssDirector only; rows without a number give
        ' Val 0 and so target AssesseeNo=0.
        If blnUpdateDirector = True Then
            Dim ki As Int16
            ' NonEmptyRowCount runs up to the last row holding any data, so blank rows in between
            ' are still visited.
            For ki = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
                ' Replace doubles each single quote so text such as O'Brien becomes O''Brien
                ' inside the literal; Val turns the number cell into a numeric value, 0 when the
                ' cell is empty.
                StrSql = "Update AssesseeInfo set AssDirector='" & Replace(sprExcel_Sheet1.Cells(ki, 41).Text, "'", "''") & "' where AssesseeNo=" & Val(sprExcel_Sheet1.Cells(ki, 0).Value).ToString & ""
                Connect.RunSql(StrSql)
            Next
            ' Leaving through ExitPart skips the general loop and its closing message.
            GoTo ExitPart
        End If
        Dim strSql1 As String
        Dim cmd As SqlCommand
        Dim cmd1 As MySqlCommand
        Dim j As Int16
        For j = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
            Dim blnFound As Boolean = False
            ' The provider choice is made per row from the shared flag; both branches build the
            ' same statements and bind the same columns.
            If blnIsMySql = False Then
                ' The connection is opened when needed and left open for the later rows and for
                ' the identity query.
                If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                ' A row with an empty PAN (column 9) is skipped entirely: no write, no colour
                ' change.
                If sprExcel_Sheet1.Cells(j, 9).Text = "" Then GoTo nextrow
                ' Held here and used after an INSERT to read back the new key on the same
                ' connection and command.
                strSql1 = "Select @@Identity"
                ' An UPDATE needs a positive number and the "U" tag. A row loaded from the
                ' database but never edited has a number and no tag, so neither branch matches,
                ' blnFound stays False and the row is skipped.
                If Val(sprExcel_Sheet1.Cells(j, 0).Value) > 0 And sprExcel_Sheet1.Cells(j, 0).Tag = "U" Then
                    StrSql = "Update AssesseeInfo set Name_Prefix=@Name_Prefix,FirstName=@FirstName,MiddleName=@MiddleName,LastName=@LastName,FatherName=@FatherName,AssesseeName=@AssesseeName,PAN=@PAN,AadharNo=@AadharNo,TAN=@TAN,OfficeName=@OfficeName,DOB=@DOB,Sex=@Sex,Status=@Status,ResidentialStatus=@ResidentialStatus,PAFlat=@PAFlat,PAPremises=@PAPremises,PARoad=@PARoad,PAArea=@PAArea,PATown=@PATown,PADistrict=@PADistrict,PAState=@PAState,PAPin=@PAPin,PASTDCode=@PASTDCode,PAPhone=@PAPhone,PAMobileNo=@PAMobileNo,eFileMail=@eFileMail,Assessee_Group=@Assessee_Group,Assessee_SubGroup=@Assessee_SubGroup,eFilePwd=@eFilePwd,File_No=@File_No,AuthName=@AuthName,AuthFName=@AuthFName,AuthPAN=@AuthPAN,Ward=@Ward,AuthCap=@AuthCap,AssDirector=@AssDirector where AssesseeNo=@AssesseeNo"
                    If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                    cmd = New SqlCommand(StrSql, cnTPIT)
                    ' Only the UPDATE needs AssesseeNo; parameters bind by name, so adding it
                    ' before the others is harmless.
                    cmd.Parameters.AddWithValue("AssesseeNo", Val(sprExcel_Sheet1.Cells(j, 0).Value))
                    blnFound = True
                Else
                    ' Only rows with no number (Val gives 0) are inserted; a positive number
                    ' without the tag, or a negative one, matches neither branch.
                    If Val(sprExcel_Sheet1.Cells(j, 0).Value) = 0 Then
                        StrSql = "Insert into AssesseeInfo (Name_Prefix,FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,AadharNo,TAN,OfficeName,DOB,Sex,ResidentialStatus,Status,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup,eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector)values(@Name_Prefix,@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@AadharNo,@TAN,@OfficeName,@DOB,@Sex,@ResidentialStatus,@Status,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PASTDCode,@PAPhone,@PAMobileNo,@eFileMail,@Assessee_Group,@Assessee_SubGroup,@eFilePwd,@File_No,@Ward,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@AssDirector)"
                        cmd = New SqlCommand(StrSql, cnTPIT)
                        blnFound = True
                    End If
                End If
                ' One parameter block serves both statements, reading fixed grid columns in the
                ' layout that Browse and the master-list binding produce.
                If blnFound = True Then
                    cmd.Parameters.AddWithValue("Name_Prefix", sprExcel_Sheet1.Cells(j, 1).Text)
                    cmd.Parameters.AddWithValue("FirstName", sprExcel_Sheet1.Cells(j, 2).Text)
                    cmd.Parameters.AddWithValue("MiddleName", sprExcel_Sheet1.Cells(j, 3).Text)
                    cmd.Parameters.AddWithValue("LastName", sprExcel_Sheet1.Cells(j, 4).Text)
                    ' Built from the name parts rather than a column. First "X", middle empty and
                    ' last "Y" gives Trim(" Y") = "Y", then "X Y"; when all three are empty the
                    ' result is "".
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(sprExcel_Sheet1.Cells(j, 2).Text + " " + Trim(sprExcel_Sheet1.Cells(j, 3).Text + " " + sprExcel_Sheet1.Cells(j, 4).Text)))
                    cmd.Parameters.AddWithValue("FatherName", sprExcel_Sheet1.Cells(j, 5).Text)
                    ' DOB is passed as the cell's text, so the database decides how the date
                    ' string is read.
                    cmd.Parameters.AddWithValue("DOB", sprExcel_Sheet1.Cells(j, 6).Text)
                    cmd.Parameters.AddWithValue("AadharNo", sprExcel_Sheet1.Cells(j, 7).Text)
                    cmd.Parameters.AddWithValue("Sex", sprExcel_Sheet1.Cells(j, 8).Text)
                    cmd.Parameters.AddWithValue("PAN", sprExcel_Sheet1.Cells(j, 9).Text)
                    cmd.Parameters.AddWithValue("eFilePwd", sprExcel_Sheet1.Cells(j, 10).Text)
                    cmd.Parameters.AddWithValue("TAN", sprExcel_Sheet1.Cells(j, 11).Text)
                    ' An empty status cell defaults to "Individual", and an empty residential
                    ' status below defaults to "Resident".
                    cmd.Parameters.AddWithValue("status", IIf(sprExcel_Sheet1.Cells(j, 12).Text = "", "Individual", sprExcel_Sheet1.Cells(j, 12).Text))
                    cmd.Parameters.AddWithValue("ResidentialStatus", IIf(sprExcel_Sheet1.Cells(j, 13).Text = "", "Resident", sprExcel_Sheet1.Cells(j, 13).Text))
                    cmd.Parameters.AddWithValue("OfficeName", sprExcel_Sheet1.Cells(j, 14).Text)
                    cmd.Parameters.AddWithValue("PAFlat", sprExcel_Sheet1.Cells(j, 15).Text)
                    cmd.Parameters.AddWithValue("PAPremises", sprExcel_Sheet1.Cells(j, 16).Text)
                    cmd.Parameters.AddWithValue("PARoad", sprExcel_Sheet1.Cells(j, 17).Text)
                    cmd.Parameters.AddWithValue("PAArea", sprExcel_Sheet1.Cells(j, 18).Text)
                    cmd.Parameters.AddWithValue("PATown", sprExcel_Sheet1.Cells(j, 19).Text)
                    cmd.Parameters.AddWithValue("PADistrict", sprExcel_Sheet1.Cells(j, 20).Text)
                    cmd.Parameters.AddWithValue("PAState", sprExcel_Sheet1.Cells(j, 21).Text)
                    cmd.Parameters.AddWithValue("PAPin", sprExcel_Sheet1.Cells(j, 22).Text)
                    cmd.Parameters.AddWithValue("PASTDCode", sprExcel_Sheet1.Cells(j, 23).Text)
                    cmd.Parameters.AddWithValue("PAPhone", sprExcel_Sheet1.Cells(j, 24).Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", sprExcel_Sheet1.Cells(j, 25).Text)
                    cmd.Parameters.AddWithValue("eFileMail", sprExcel_Sheet1.Cells(j, 26).Text)
                    cmd.Parameters.AddWithValue("Assessee_Group", sprExcel_Sheet1.Cells(j, 27).Text)
                    cmd.Parameters.AddWithValue("Assessee_SubGroup", sprExcel_Sheet1.Cells(j, 28).Text)
                    cmd.Parameters.AddWithValue("ResAddressFlag", "False")
                    cmd.Parameters.AddWithValue("Ward", sprExcel_Sheet1.Cells(j, 29).Text)
                    cmd.Parameters.AddWithValue("File_No", sprExcel_Sheet1.Cells(j, 30).Text)
                    cmd.Parameters.AddWithValue("AuthName", sprExcel_Sheet1.Cells(j, 31).Text)
                    cmd.Parameters.AddWithValue("AuthFName", sprExcel_Sheet1.Cells(j, 32).Text)
                    cmd.Parameters.AddWithValue("AuthPAN", sprExcel_Sheet1.Cells(j, 33).Text)
                    cmd.Parameters.AddWithValue("AuthCap", sprExcel_Sheet1.Cells(j, 34).Text)
                    cmd.Parameters.AddWithValue("AssDirector", sprExcel_Sheet1.Cells(j, 41).Text)
                    cmd.ExecuteNonQuery()
                    ' Still 0 only for the row just inserted, so the generated key is fetched and
                    ' written into column 0. A later Save then no longer takes the insert branch
                    ' for this row.
                    If Val(sprExcel_Sheet1.Cells(j, 0).Value) = 0 Then
                        cmd.CommandText = strSql1
                        sprExcel_Sheet1.Cells(j, 0).Text = cmd.ExecuteScalar
                        ' Bank details are stored only for newly inserted assessees, keyed by the
                        ' number just read back; IFSC comes from column 35, then bank name,
                        ' branch, account type and account number from 36 to 39.
                        StrSql = "Insert into Bank (AssesseeNo,BankName,BranchAddress,AccountType,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@BranchAddress,@AccountType,@IFSCCode,@AccountNumber)"
                        cmd = New SqlCommand(StrSql, cnTPIT)
                        cmd.Parameters.AddWithValue("@AssesseeNo", Val(sprExcel_Sheet1.Cells(j, 0).Value))
                        cmd.Parameters.AddWithValue("@IFSCCode", sprExcel_Sheet1.Cells(j, 35).Text)
                        cmd.Parameters.AddWithValue("@BankName", sprExcel_Sheet1.Cells(j, 36).Text)
                        cmd.Parameters.AddWithValue("@BranchAddress", sprExcel_Sheet1.Cells(j, 37).Text)
                        cmd.Parameters.AddWithValue("@AccountType", sprExcel_Sheet1.Cells(j, 38).Text)
                        cmd.Parameters.AddWithValue("@AccountNumber", sprExcel_Sheet1.Cells(j, 39).Text)
                        cmd.Parameters.AddWithValue("@BSR", sprExcel_Sheet1.Cells(j, 40).Text)
                        cmd.ExecuteNonQuery()
                    End If
                    ' Green marks each row that was written in this pass.
                    sprExcel_Sheet1.Rows(j).BackColor = Color.Green
                End If
            Else
                ' MySQL path; same rules as above with cnTPITMysql and MySqlCommand.
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                If sprExcel_Sheet1.Cells(j, 9).Text = "" Then GoTo nextrowmysql
                strSql1 = "Select @@Identity"
                If Val(sprExcel_Sheet1.Cells(j, 0).Value) > 0 And sprExcel_Sheet1.Cells(j, 0).Tag = "U" Then
                    StrSql = "Update AssesseeInfo set Name_Prefix=@Name_Prefix,FirstName=@FirstName,MiddleName=@MiddleName,LastName=@LastName,FatherName=@FatherName,AssesseeName=@AssesseeName,PAN=@PAN,AadharNo=@AadharNo,TAN=@TAN,OfficeName=@OfficeName,DOB=@DOB,Sex=@Sex,Status=@Status,ResidentialStatus=@ResidentialStatus,PAFlat=@PAFlat,PAPremises=@PAPremises,PARoad=@PARoad,PAArea=@PAArea,PATown=@PATown,PADistrict=@PADistrict,PAState=@PAState,PAPin=@PAPin,PASTDCode=@PASTDCode,PAPhone=@PAPhone,PAMobileNo=@PAMobileNo,eFileMail=@eFileMail,Assessee_Group=@Assessee_Group,Assessee_SubGroup=@Assessee_SubGroup,eFilePwd=@eFilePwd,File_No=@File_No,AuthName=@AuthName,AuthFName=@AuthFName,AuthPAN=@AuthPAN,Ward=@Ward,AuthCap=@AuthCap,AssDirector=@AssDirector where AssesseeNo=@AssesseeNo"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    cmd1 = New MySqlCommand(StrSql, cnTPITMysql)
                    cmd1.Parameters.AddWithValue("AssesseeNo", Val(sprExcel_Sheet1.Cells(j, 0).Value))
                    blnFound = True
                Else
                    If Val(sprExcel_Sheet1.Cells(j, 0).Value) = 0 Then
                        StrSql = "Insert into AssesseeInfo (Name_Prefix,FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,AadharNo,TAN,OfficeName,DOB,Sex,ResidentialStatus,Status,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup,eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector)values(@Name_Prefix,@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@AadharNo,@TAN,@OfficeName,@DOB,@Sex,@ResidentialStatus,@Status,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PASTDCode,@PAPhone,@PAMobileNo,@eFileMail,@Assessee_Group,@Assessee_SubGroup,@eFilePwd,@File_No,@Ward,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@AssDirector)"
                        cmd1 = New MySqlCommand(StrSql, cnTPITMysql)
                        blnFound = True
                    End If
                End If
                If blnFound = True Then
                    cmd1.Parameters.AddWithValue("Name_Prefix", sprExcel_Sheet1.Cells(j, 1).Text)
                    cmd1.Parameters.AddWithValue("FirstName", sprExcel_Sheet1.Cells(j, 2).Text)
                    cmd1.Parameters.AddWithValue("MiddleName", sprExcel_Sheet1.Cells(j, 3).Text)
                    cmd1.Parameters.AddWithValue("LastName", sprExcel_Sheet1.Cells(j, 4).Text)
                    cmd1.Parameters.AddWithValue("AssesseeName", Trim(sprExcel_Sheet1.Cells(j, 2).Text + " " + Trim(sprExcel_Sheet1.Cells(j, 3).Text + " " + sprExcel_Sheet1.Cells(j, 4).Text)))
                    cmd1.Parameters.AddWithValue("FatherName", sprExcel_Sheet1.Cells(j, 5).Text)
                    cmd1.Parameters.AddWithValue("DOB", sprExcel_Sheet1.Cells(j, 6).Text)
                    cmd1.Parameters.AddWithValue("AadharNo", sprExcel_Sheet1.Cells(j, 7).Text)
                    cmd1.Parameters.AddWithValue("Sex", sprExcel_Sheet1.Cells(j, 8).Text)
                    cmd1.Parameters.AddWithValue("PAN", sprExcel_Sheet1.Cells(j, 9).Text)
                    cmd1.Parameters.AddWithValue("eFilePwd", sprExcel_Sheet1.Cells(j, 10).Text)
                    cmd1.Parameters.AddWithValue("TAN", sprExcel_Sheet1.Cells(j, 11).Text)
                    cmd1.Parameters.AddWithValue("status", IIf(sprExcel_Sheet1.Cells(j, 12).Text = "", "Individual", sprExcel_Sheet1.Cells(j, 12).Text))
                    cmd1.Parameters.AddWithValue("ResidentialStatus", IIf(sprExcel_Sheet1.Cells(j, 13).Text = "", "Resident", sprExcel_Sheet1.Cells(j, 13).Text))
                    cmd1.Parameters.AddWithValue("OfficeName", sprExcel_Sheet1.Cells(j, 14).Text)
                    cmd1.Parameters.AddWithValue("PAFlat", sprExcel_Sheet1.Cells(j, 15).Text)
                    cmd1.Parameters.AddWithValue("PAPremises", sprExcel_Sheet1.Cells(j, 16).Text)
                    cmd1.Parameters.AddWithValue("PARoad", sprExcel_Sheet1.Cells(j, 17).Text)
                    cmd1.Parameters.AddWithValue("PAArea", sprExcel_Sheet1.Cells(j, 18).Text)
                    cmd1.Parameters.AddWithValue("PATown", sprExcel_Sheet1.Cells(j, 19).Text)
                    cmd1.Parameters.AddWithValue("PADistrict", sprExcel_Sheet1.Cells(j, 20).Text)
                    cmd1.Parameters.AddWithValue("PAState", sprExcel_Sheet1.Cells(j, 21).Text)
                    cmd1.Parameters.AddWithValue("PAPin", sprExcel_Sheet1.Cells(j, 22).Text)
                    cmd1.Parameters.AddWithValue("PASTDCode", sprExcel_Sheet1.Cells(j, 23).Text)
                    cmd1.Parameters.AddWithValue("PAPhone", sprExcel_Sheet1.Cells(j, 24).Text)
                    cmd1.Parameters.AddWithValue("PAMobileNo", sprExcel_Sheet1.Cells(j, 25).Text)
                    cmd1.Parameters.AddWithValue("eFileMail", sprExcel_Sheet1.Cells(j, 26).Text)
                    cmd1.Parameters.AddWithValue("Assessee_Group", sprExcel_Sheet1.Cells(j, 27).Text)
                    cmd1.Parameters.AddWithValue("Assessee_SubGroup", sprExcel_Sheet1.Cells(j, 28).Text)
                    cmd1.Parameters.AddWithValue("ResAddressFlag", "False")
                    cmd1.Parameters.AddWithValue("Ward", sprExcel_Sheet1.Cells(j, 29).Text)
                    cmd1.Parameters.AddWithValue("File_No", sprExcel_Sheet1.Cells(j, 30).Text)
                    cmd1.Parameters.AddWithValue("AuthName", sprExcel_Sheet1.Cells(j, 31).Text)
                    cmd1.Parameters.AddWithValue("AuthFName", sprExcel_Sheet1.Cells(j, 32).Text)
                    cmd1.Parameters.AddWithValue("AuthPAN", sprExcel_Sheet1.Cells(j, 33).Text)
                    cmd1.Parameters.AddWithValue("AuthCap", sprExcel_Sheet1.Cells(j, 34).Text)
                    cmd1.Parameters.AddWithValue("AssDirector", sprExcel_Sheet1.Cells(j, 41).Text)
                    cmd1.ExecuteNonQuery()
                    If Val(sprExcel_Sheet1.Cells(j, 0).Value) = 0 Then
                        cmd1.CommandText = strSql1
                        sprExcel_Sheet1.Cells(j, 0).Text = cmd1.ExecuteScalar
                        StrSql = "Insert into Bank (AssesseeNo,BankName,BranchAddress,AccountType,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@BranchAddress,@AccountType,@IFSCCode,@AccountNumber)"
                        ' A separate command holds the Bank insert, so cmd1 keeps the identity
                        ' query it last ran.
                        Dim cmdBank As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
                        cmdBank.Parameters.AddWithValue("@AssesseeNo", Val(sprExcel_Sheet1.Cells(j, 0).Value))
                        cmdBank.Parameters.AddWithValue("@IFSCCode", sprExcel_Sheet1.Cells(j, 35).Text)
                        cmdBank.Parameters.AddWithValue("@BankName", sprExcel_Sheet1.Cells(j, 36).Text)
                        cmdBank.Parameters.AddWithValue("@BranchAddress", sprExcel_Sheet1.Cells(j, 37).Text)
                        cmdBank.Parameters.AddWithValue("@AccountType", sprExcel_Sheet1.Cells(j, 38).Text)
                        cmdBank.Parameters.AddWithValue("@AccountNumber", sprExcel_Sheet1.Cells(j, 39).Text)
                        cmdBank.Parameters.AddWithValue("@BSR", sprExcel_Sheet1.Cells(j, 40).Text)
                        cmdBank.ExecuteNonQuery()
                    End If
                    sprExcel_Sheet1.Rows(j).BackColor = Color.Green
                End If
            End If
' Both labels sit at the loop's end, so a skipped row on either path continues with the next j.
nextrow:
nextrowmysql:
        Next
        ' Shown once after the loop. Each statement runs on its own, so an error on one row jumps
        ' to ErrPart with earlier rows already written and later ones not.
        BriteRexMain.ShowMessage("Assessee Added / Updated Successfully.")
ExitPart:
        Exit Sub
ErrPart:
        LogError("frmImportExcel - btnBrowse")
        ReportErrors()
        Resume ExitPart
    End Sub

    ''' <summary>
    ''' Sets up the grid: frozen columns, combo cells for state, group and subgroup, and column
    ''' visibility for director mode.
    ''' </summary>
    Private Sub frmImportExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBackColor(Me)
        Dim j As Int16
        ' Columns 0 to 3 (number, prefix, first and middle name) stay in view while scrolling
        ' sideways.
        Me.sprExcel_Sheet1.FrozenColumnCount = 4
        ' Editable combo, so a state not in arrStateList can still be typed; it is attached to
        ' column 21, the PAState column.
        Dim cboState As New ComboBoxCellType
        With cboState
            .ListOffset = 0
            .ListWidth = 0
            .MaxDrop = 15
            .Editable = True
            .Items = arrStateList
        End With
        sprExcel_Sheet1.Columns(21).CellType = cboState
        ' Group names come from col1 and subgroup names from col2 of Master rows; the order by
        ' col1 fixes the order of both lists.
        StrSql = "select col1,col2,Description from Master where Description in ('group','SubGroup') order by col1"
        Dim dtbl As DataTable = Connect.GetTable(StrSql)
        Dim arrGroup() As String
        Dim arrSubGroup() As String
        Dim GroupCtr As Int16
        Dim SubGroupCtr As Int16
        With dtbl
            For j = 0 To dtbl.Rows.Count - 1
                ' Rows whose Description matches neither case are passed over.
                Select Case .Rows(j).Item("Description").ToString
                    Case "Group"
                        ' ReDim Preserve grows the array by one slot per match; when nothing
                        ' matches, the array stays Nothing, which the test below relies on.
                        ReDim Preserve arrGroup(GroupCtr)
                        arrGroup(GroupCtr) = dtbl.Rows(j).Item("col1").ToString
                        GroupCtr = GroupCtr + 1
                    Case "SubGroup"
                        ReDim Preserve arrSubGroup(SubGroupCtr)
                        arrSubGroup(SubGroupCtr) = dtbl.Rows(j).Item("col2").ToString
                        SubGroupCtr = SubGroupCtr + 1
                    Case Else
                        Continue For
                End Select
            Next
        End With
        dtbl.Dispose()
        ' The subgroup combo on column 28 is attached only when group names were found as well.
        If Not arrGroup Is Nothing Then
            Dim cboGroup As New ComboBoxCellType
            With cboGroup
                .Items = arrGroup
                .ListOffset = 0
                .ListWidth = 0
                .MaxDrop = 15
                .Editable = True
            End With
            sprExcel_Sheet1.Columns(27).CellType = cboGroup
            If Not arrSubGroup Is Nothing Then
                Dim cboSubGroup As New ComboBoxCellType
                With cboSubGroup
                    .Items = arrSubGroup
                    .ListOffset = 0
                    .ListWidth = 0
                    .MaxDrop = 15
                    .Editable = True
                End With
                sprExcel_Sheet1.Columns(28).CellType = cboSubGroup
            End If
        End If
        ' Director mode hides Aadhar and sex (7, 8) and columns 10 to ColumnCount-3. With 43
        ' columns, j runs 10 to 40, leaving 41 (director) and 42 (tick) visible.
        If blnUpdateDirector = True Then
            sprExcel_Sheet1.Columns(7).Visible = False
            sprExcel_Sheet1.Columns(8).Visible = False
            For j = 10 To sprExcel_Sheet1.ColumnCount - 3
                sprExcel_Sheet1.Columns(j).Visible = False
            Next
            ' Checking chkMaster raises its CheckedChanged handler, which loads the director list,
            ' but only if the box was unchecked before.
            chkMaster.Checked = True
        Else
            chkDirector.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Any committed change marks its row for UPDATE in Save. Typing at least four characters into
    ''' column 35 looks up the first four in dicBankIFS, and a match replaces that cell's text with
    ''' the dictionary's value.
    ''' </summary>
    Private Sub sprExcel_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExcel.Change
        sprExcel_Sheet1.Cells(e.Row, 0).Tag = "U"
        If e.Column = 35 Then
            If sprExcel_Sheet1.Cells(e.Row, 35).Text.Length < 4 Then Exit Sub
            If dicBankIFS.ContainsKey(sprExcel_Sheet1.Cells(e.Row, 35).Text.Substring(0, 4)) Then sprExcel_Sheet1.Cells(e.Row, 35).Text = dicBankIFS(sprExcel_Sheet1.Cells(e.Row, 35).Text.Substring(0, 4))
        End If
    End Sub

    Private Sub lnkExcel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked
        ' Opens the template download address through explorer in a maximized window.
        Shell("explorer https://downloads.example/temp/Assessee%20Info%20Template.rar", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub sprExcel_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprExcel.Advance
        ' Moving forward past the last cell adds a row, so data entry can continue without
        ' resizing the grid.
        If e.AdvanceNext Then sprExcel_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Acts only when the box becomes checked; unchecking leaves the grid as it is.
    ''' </summary>
    Private Sub chkMaster_CheckedChanged(sender As Object, e As EventArgs) Handles chkMaster.CheckedChanged
        If chkMaster.Checked = True Then
            If blnUpdateDirector = True Then
                StrSql = "Select AssesseeNo,Name_Prefix,FirstName,MiddleName,LastName,FatherName,DOB,AssesseeName,PAN,AssDirector from AssesseeInfo order by AssesseeName"
                Dim dtblAssDirector As DataTable = Connect.GetTable(StrSql)
                ' With automatic headings, cell types, sizing and columns off, the designer's
                ' columns and the combo types set in Load survive the binding. BindDataColumn puts
                ' each field at the index Save reads.
                sprExcel_Sheet1.DataAutoHeadings = False
                sprExcel_Sheet1.DataAutoCellTypes = False
                sprExcel_Sheet1.DataAutoSizeColumns = False
                sprExcel_Sheet1.AutoGenerateColumns = False
                sprExcel_Sheet1.DataSource = dtblAssDirector
                sprExcel_Sheet1.BindDataColumn(0, "AssesseeNo")
                sprExcel_Sheet1.BindDataColumn(1, "Name_Prefix")
                sprExcel_Sheet1.BindDataColumn(2, "FirstName")
                sprExcel_Sheet1.BindDataColumn(3, "MiddleName")
                sprExcel_Sheet1.BindDataColumn(4, "LastName")
                sprExcel_Sheet1.BindDataColumn(5, "FatherName")
                sprExcel_Sheet1.BindDataColumn(6, "DOB")
                sprExcel_Sheet1.BindDataColumn(9, "PAN")
                ' Director values sit in column 41, the same column Save's director mode updates.
                sprExcel_Sheet1.BindDataColumn(41, "AssDirector")
                ' The bank columns are hidden because rows loaded with a number never reach Save's
                ' Bank insert.
                sprExcel_Sheet1.Columns(35).Visible = False
                sprExcel_Sheet1.Columns(36).Visible = False
                sprExcel_Sheet1.Columns(37).Visible = False
                sprExcel_Sheet1.Columns(38).Visible = False
                sprExcel_Sheet1.Columns(39).Visible = False
                sprExcel_Sheet1.Columns(40).Visible = False
            Else
                ' Answering No leaves the grid's current rows in place.
                Select Case ShowDialogMSG("Do you want to clear all Data and Fill from Saved Master list.")
                    Case Windows.Forms.DialogResult.No
                        Exit Sub
                End Select
                ' Clearing the rows before rebinding drops any imported or typed rows that were
                ' not saved.
                sprExcel_Sheet1.RowCount = 0
                ' AssesseeName is fetched but not bound; Save rebuilds it from the name parts.
                StrSql = "Select AssesseeNo,Name_Prefix,FirstName,MiddleName,LastName,FatherName,DOB,AadharNo,AssesseeName,PAN,TAN,OfficeName,Sex,ResidentialStatus,Status,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup,eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector from AssesseeInfo order by AssesseeName"
                Dim dtbl As DataTable = Connect.GetTable(StrSql)
                sprExcel_Sheet1.DataAutoHeadings = False
                sprExcel_Sheet1.DataAutoCellTypes = False
                sprExcel_Sheet1.DataAutoSizeColumns = False
                sprExcel_Sheet1.AutoGenerateColumns = False
                sprExcel_Sheet1.DataSource = dtbl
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
                sprExcel_Sheet1.Columns(35).Visible = False
                sprExcel_Sheet1.Columns(36).Visible = False
                sprExcel_Sheet1.Columns(37).Visible = False
                sprExcel_Sheet1.Columns(38).Visible = False
                sprExcel_Sheet1.Columns(39).Visible = False
                sprExcel_Sheet1.Columns(40).Visible = False
            End If
        End If
    End Sub

    Private Sub sprExcel_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprExcel.EditChange
        ' Marks the row while the user is still typing, before Change fires on leaving the cell.
        sprExcel_Sheet1.Cells(e.Row, 0).Tag = "U"
    End Sub

    Private Sub sprExcel_ClipboardPasting(sender As Object, e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles sprExcel.ClipboardPasting
        ' Only the row of the active cell is tagged here when a paste starts.
        sprExcel_Sheet1.Cells(sprExcel_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub

    ''' <summary>
    ''' On every toggle, checked or unchecked, empty director cells in the used rows are filled with
    ''' "No".
    ''' </summary>
    Private Sub chkDirector_CheckedChanged(sender As Object, e As EventArgs) Handles chkDirector.CheckedChanged
        For j As Int16 = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(j, 41).Text = "" Then sprExcel_Sheet1.Cells(j, 41).Text = "No"
        Next
    End Sub

    ''' <summary>
    ''' Deletes the assessees whose tick cell in column 42 is True, after a Yes/No confirmation.
    ''' </summary>
    Private Sub btnDelUitick_Click(sender As Object, e As EventArgs) Handles btnDelUitick.Click
        Select Case MessageBox.Show("Are you sure want to delete ticked Assessee from Database ", "TaxPro IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case System.Windows.Forms.DialogResult.Yes
            Case Else
                Exit Sub
        End Select
        ' In no-data mode the grid holds only assessees without IncomeHeads rows, so one DELETE on
        ' AssesseeInfo is sent for all ticked numbers. Ticked rows numbered 12 and 15 give the
        ' list "12,15".
        If chkNoData.Checked = True Then
            Dim str As String
            For I = 0 To sprExcel_Sheet1.Rows.Count - 1
                If sprExcel_Sheet1.Cells(I, 42).Value = True Then
                    If str = "" Then
                        ' The first number starts the list; each later one is appended after a
                        ' comma.
                        str = Val(sprExcel_Sheet1.Cells(I, 0).Value)
                    Else
                        str = str + "," + Val(sprExcel_Sheet1.Cells(I, 0).Value).ToString
                    End If
                End If
            Next
            StrSql = "delete from AssesseeInfo where AssesseeNo in (" + str + ")"
            RunSql(StrSql)
            Connect.TableTriggered("Bulk Deleted")
        Else
            ' Otherwise every table with an AssesseeNo column is found through INFORMATION_SCHEMA
            ' and cleared per ticked assessee. Two ticked rows and five such tables send ten
            ' DELETE statements.
            Dim dtblTables As DataTable
            StrSql = "Select TABLE_NAME  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
            dtblTables = GetTable(StrSql)
            For I = 0 To sprExcel_Sheet1.Rows.Count - 1
                If sprExcel_Sheet1.Cells(I, 42).Value = True Then
                    For J As Int16 = 0 To dtblTables.Rows.Count - 1
                        StrSql = "delete from " + dtblTables.Rows(J)("TABLE_NAME").ToString() + " where AssesseeNo=" + Val(sprExcel_Sheet1.Cells(I, 0).Value).ToString + ""
                        RunSql(StrSql)
                    Next
                End If
                ' Runs on every pass of the outer loop, whether or not that row was ticked.
                Connect.TableTriggered("Bulk Deleted")
            Next
        End If
        ShowMessage("Assessee Deleted Successfully....")
    End Sub

    ''' <summary>
    ''' Each toggle clears the grid and leaves two empty rows. Checking it loads only assessees that
    ''' have no IncomeHeads rows, in the same column layout as the full master list.
    ''' </summary>
    Private Sub chkNoData_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoData.CheckedChanged
        sprExcel_Sheet1.RowCount = 0
        sprExcel_Sheet1.RowCount = 2
        If chkNoData.Checked = True Then
            StrSql = "Select AssesseeNo,Name_Prefix,FirstName,MiddleName,LastName,FatherName,DOB,AadharNo,AssesseeName,PAN,TAN,OfficeName,Sex,ResidentialStatus,Status,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PASTDCode,PAPhone,PAMobileNo,eFileMail,Assessee_Group,Assessee_SubGroup,eFilePwd,File_No,Ward,AuthName,AuthFName,AuthPAN,AuthCap,AssDirector from AssesseeInfo where AssesseeNo not in(select distinct Assesseeno from IncomeHeads) "
            Dim dtbl As DataTable = Connect.GetTable(StrSql)
            sprExcel_Sheet1.DataAutoHeadings = False
            sprExcel_Sheet1.DataAutoCellTypes = False
            sprExcel_Sheet1.DataAutoSizeColumns = False
            sprExcel_Sheet1.AutoGenerateColumns = False
            sprExcel_Sheet1.DataSource = dtbl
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
            Dim i As Int16
            ' Starting at 1 leaves column 0 as it is, while showing again every column hidden by
            ' Load or chkMaster, including the bank columns.
            For i = 1 To sprExcel_Sheet1.ColumnCount - 1
                sprExcel_Sheet1.Columns(i).Visible = True
            Next
            ' Every loaded row starts ticked, so pressing delete removes all of them unless the
            ' user unticks some first.
            For i = 0 To sprExcel_Sheet1.NonEmptyRowCount - 1
                sprExcel_Sheet1.Cells(i, 42).Value = True
            Next
        End If
    End Sub
End Class
