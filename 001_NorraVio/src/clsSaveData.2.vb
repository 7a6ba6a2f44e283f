' Saves the basic identity, address and bank details of an assessee for one of seven return forms,
' picked by a code from "1" to "7". For that form, the PAN typed on screen is looked up in
' AssesseeInfo. Only when no positive assessee number comes back is a new AssesseeInfo row
' inserted from that form's controls. The generated number is then read back on the same command
' and used as the key for Bank rows built from the form's bank grid. The blnIsMySql flag picks
' between SQL Server through cnTPIT and MySQL through cnTPITMysql, with matching statements in
' each branch. SqlLiteralText escapes the one value that is joined into SQL text rather than
' passed as a parameter.
Imports NorraVio.Common
Imports NorraVio.TPSaveData
Imports NorraVio.Masters
Imports NorraVio.BaseConnection
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports NorraVio.MySqlBaseConnection
Imports NorraVio.clsMySqlSaveData
Imports System.Data.SqlClient

Partial Public Class clsSaveData

#Region "Save BasicInfo"

    ''' <summary>
    ''' Turns a value into text that can sit inside a single-quoted SQL literal. Every apostrophe is
    ''' doubled, so a PAN typed as AB'C becomes AB''C and the quote cannot end the literal early.
    ''' The result carries no surrounding quotes, so callers must add them. The PAN lookups in
    ''' SaveGeneralInfo2020 are its only use here, because those are the only statements built by
    ''' joining strings. It reads the shared blnIsMySql flag, so the escaping always matches
    ''' whichever server is active when it is called.
    ''' </summary>
    Private Shared Function SqlLiteralText(ByVal value As String) As String
        ' MySQL treats a backslash inside a string literal as an escape character by default, so
        ' each one is doubled first. On that server, a\b becomes a\\b and the backslash reaches
        ' the server as a plain character. SQL Server gives backslash no special meaning, so its
        ' text is left alone there. Doing this before the quote step is harmless either way,
        ' because doubling quotes never adds a backslash.
        If blnIsMySql Then value = Replace(value, "\", "\\")
        ' A single quote ends a literal in both dialects, and doubling it is the standard way to
        ' embed one. For example, O'Neil becomes O''Neil, which the server reads back as O'Neil.
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Returns the AssesseeInfo number for the PAN on the form named by ITRName, creating the
    ''' assessee first when none exists. The result is either the number the lookup found or the
    ''' identity the new insert produced, and Val turns it into a Long at the end. If the PAN is
    ''' already stored, nothing in AssesseeInfo or Bank is changed, even when the on-screen details
    ''' differ. The method reads the form instances directly, so those forms must already hold the
    ''' values being saved when it is called.
    ''' </summary>
    Private Function SaveGeneralInfo2020(ByVal ITRName As String) As Long
        ' Held as text because it is filled from three places: the lookup's ToString, an implicit
        ' conversion of ExecuteScalar's Object, and finally Val. Keeping one string lets every
        ' branch feed the same Val calls.
        Dim AssesseeNo As String
        ' The codes are compared as strings, so ITRName must be exactly "1" to "7". A value such
        ' as "01" or " 1" matches no Case, no branch runs, and no branch assigns AssesseeNo before
        ' the final Return.
        Select Case ITRName
            ' Form 1 takes its data from frmITR1_20. The status is always Individual and the
            ' residential status always Resident. The insert carries the employer category but no
            ' STD code, landline, second mobile, second email, country or zip.
            Case "1"
                ' The PAN is joined into the query text rather than bound as a parameter, so
                ' SqlLiteralText is what keeps a stray quote in the text box from breaking the
                ' statement. strsql is a shared field, and this assignment overwrites whatever an
                ' earlier statement left in it.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & SqlLiteralText(frmITR1_20.txtPAN.Text) & "'"
                ' Whatever Getsqlvalue yields is turned into text, so a missing PAN row ends up as
                ' an empty or non-numeric string. Val of "" or of any text that does not start
                ' with digits gives 0, which sends control into the insert path below.
                AssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString()
                ' Each form code has a SQL Server part and a MySQL part that build the same
                ' statements. An edit to one must be repeated in the other, or the two servers
                ' will store different data for the same form.
                If blnIsMySql = False Then
                    ' Zero or a negative number means the PAN was not found. Any positive number
                    ' skips the insert and the bank rows entirely, so this method never creates a
                    ' second assessee row for a PAN already on file.
                    If Val(AssesseeNo) <= 0 Then
                        ' Column names and @ placeholders are listed in the same order here, but
                        ' the values are bound by name further down. Each placeholder needs a
                        ' parameter of the same name, or the server rejects the statement.
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat" &
                            ")"

                        ' Asks the server for the identity value the insert just produced. It only
                        ' works as long as no other insert runs on this connection between the two
                        ' statements, because the value reflects the latest identity generated in
                        ' the session.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens the shared SQL Server connection only when it is not already open;
                        ' calling Open on an open connection raises an error. The method never
                        ' closes it, so the connection stays open for the identity read, the bank
                        ' rows and later callers.
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        ' The same command object is kept for the identity read so that the read
                        ' travels over the same connection and session as the insert.
                        Dim tpitrcmd As New SqlCommand(strsql, cnTPIT)
                        ' Parameters are matched to placeholders by name, so the order of these
                        ' AddWithValue calls need not follow the column list. Each value is the
                        ' control's current Text, so an empty box stores an empty string, not
                        ' NULL.
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR1_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR1_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR1_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR1_20.txtFatherName.Text)
                        ' The display name joins the trimmed first, middle and last names with
                        ' single spaces, then trims the whole. First A, middle blank and last B
                        ' give "A  B" with two spaces, because only the ends are trimmed. Blank
                        ' first and middle with last B give just "B".
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR1_20.txtFirstName.Text) & " " & Trim(frmITR1_20.txtMiddleName.Text) & " " & Trim(frmITR1_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR1_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR1_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR1_20.txtAadharNo.Text)
                        ' Form 1 hard-codes both the status and the residential status instead of
                        ' reading combo boxes, so every assessee created from this form is stored
                        ' as an Individual Resident.
                        tpitrcmd.Parameters.AddWithValue("status", "Individual")
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR1_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR1_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR1_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR1_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR1_20.txtCity.Text)
                        ' The same city text box feeds both the town and the district columns.
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR1_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR1_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR1_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR1_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR1_20.txtEmail.Text)
                        ' The authorisation block reuses the assessee's father's name for
                        ' AuthFName. Only the authorising name, PAN and capacity come from their
                        ' own controls.
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR1_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR1_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR1_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR1_20.cboCapacity.Text)
                        tpitrcmd.Parameters.AddWithValue("EmpCat", frmITR1_20.cboEmployerCategory.Text)
                        ' The insert has to finish before the identity read below. Otherwise
                        ' @@Identity would report an older value or none.
                        tpitrcmd.ExecuteNonQuery()
                        ' Only the text of the command changes; its connection, and the parameters
                        ' already added, stay attached. The select statement uses none of those
                        ' parameters.
                        tpitrcmd.CommandText = strAsseeNo
                        ' ExecuteScalar returns an Object that is converted to a String by
                        ' implicit conversion. An identity of 57 becomes "57", which the Val calls
                        ' below and the final Return turn back into 57.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' Walks the grid rows up to NonEmptyRowCount. When that count is 0, the
                        ' range 0 to -1 runs no iterations and no Bank row is written. The counter
                        ' is an Int16.
                        For i As Int16 = 0 To frmITR1_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            ' Rows whose first column, the IFSC code, is blank are skipped, so a
                            ' row holding only a bank name or an account number is never saved.
                            If frmITR1_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                ' One Bank row is written per filled grid row, all keyed to the
                                ' assessee number just read back.
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A fresh command per row stops parameters from piling up. Reusing
                                ' the earlier command would carry over the 25 assessee parameters
                                ' and add duplicate bank parameter names on each pass.
                                tpitrcmd = New SqlCommand(strsql, cnTPIT)
                                ' Val turns the identity text into a number for the foreign key
                                ' column. For example, "57" gives 57.
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                ' Grid column 0 holds the IFSC code, column 1 the bank name and
                                ' column 2 the account number. Changing the grid layout means
                                ' changing these indexes in every form's branch.
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR1_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR1_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR1_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                ' Each statement commits on its own, with no transaction around
                                ' them. If one Bank insert throws, the AssesseeInfo row and the
                                ' Bank rows already written stay in the database, and the
                                ' exception leaves the method with no number returned.
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                Else ' For MySQl 
                    ' Same rule as the SQL Server branch: the insert runs only when the PAN lookup
                    ' produced no positive number.
                    If Val(AssesseeNo) <= 0 Then
                        ' The column list is word for word the one sent to SQL Server, so both
                        ' servers need the same AssesseeInfo schema for form 1.
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat" &
                            ")"

                        ' On MySQL, @@identity is a synonym for LAST_INSERT_ID(), which is kept
                        ' per connection. The read is correct only because it runs on the same
                        ' connection as the insert, with nothing in between.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens the MySQL connection only when it is not already open, and, like
                        ' the SQL Server one, leaves it open after the method returns.
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        ' A MySqlCommand fully qualified by namespace. Both client libraries are
                        ' imported, and the code spells out which command type it builds.
                        Dim tpitrcmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR1_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR1_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR1_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR1_20.txtFatherName.Text)
                        ' Builds the display name the same way as the SQL Server branch, so a
                        ' record looks the same whichever server stored it.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR1_20.txtFirstName.Text) & " " & Trim(frmITR1_20.txtMiddleName.Text) & " " & Trim(frmITR1_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR1_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR1_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR1_20.txtAadharNo.Text)
                        tpitrcmd.Parameters.AddWithValue("status", "Individual")
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR1_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR1_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR1_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR1_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR1_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR1_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR1_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR1_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR1_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR1_20.txtEmail.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR1_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR1_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR1_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR1_20.cboCapacity.Text)
                        tpitrcmd.Parameters.AddWithValue("EmpCat", frmITR1_20.cboEmployerCategory.Text)
                        ' Runs the insert first. The identity read below depends on this row being
                        ' the latest one inserted on cnTPITMysql.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        ' The identity comes back as an Object and is converted to text, ready for
                        ' Val in the bank loop and in the final Return.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' The same grid walk as the SQL Server branch. An empty grid writes
                        ' nothing, and rows with a blank IFSC column are skipped.
                        For i As Int16 = 0 To frmITR1_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR1_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A new MySqlCommand per row keeps each insert limited to its four
                                ' bank parameters.
                                tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR1_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR1_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR1_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
            ' Form 4 reads frmITR4_20. The status comes from a combo box, but the residential
            ' status is still fixed to Resident. The insert adds STD code, landline, a second
            ' mobile, country and zip, and leaves out the employer category.
            Case "4"
                ' Looks up the form 4 PAN with the same escaping rule, so the existence test works
                ' the same way for every form.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & SqlLiteralText(frmITR4_20.txtPAN.Text) & "'"
                ' A PAN already saved from another form code resolves to the same number here,
                ' because the lookup filters only on PAN.
                AssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString()
                If blnIsMySql = False Then
                    ' Only an unknown PAN reaches the insert; a known one returns its number with
                    ' no change to the stored details.
                    If Val(AssesseeNo) <= 0 Then
                        ' Compared with form 1, this list drops EmpCat and adds PASTDCode,
                        ' PAPhone, RAMobile, CountryName and ZipCode. Every placeholder here needs
                        ' a parameter of the same name further down.
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode" &
                            ")"

                        ' The identity query is sent on the same command right after the insert,
                        ' so it reports this row's number.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens the SQL Server connection only if it is closed, and leaves it
                        ' open.
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        Dim tpitrcmd As New SqlCommand(strsql, cnTPIT)
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR4_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR4_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR4_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR4_20.txtFatherName.Text)
                        ' Full name rule: trimmed first, middle and last names joined with single
                        ' spaces, then trimmed again at both ends.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR4_20.txtFirstName.Text) & " " & Trim(frmITR4_20.txtMiddleName.Text) & " " & Trim(frmITR4_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR4_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR4_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR4_20.txtAadharNo.Text)
                        ' Unlike form 1, the status is whatever the status combo shows, copied as
                        ' text.
                        tpitrcmd.Parameters.AddWithValue("status", frmITR4_20.cboStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR4_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR4_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR4_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR4_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR4_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR4_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR4_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR4_20.txtPIN.Text)
                        ' The residential status is hard-coded here too, so form 4 assessees are
                        ' always stored as Resident.
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                        ' The STD code and landline number go into separate columns.
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR4_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR4_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR4_20.txtMobileNo1.Text)
                        ' The second mobile box fills RAMobile, while the first fills PAMobileNo.
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR4_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR4_20.txtEmail.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR4_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR4_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR4_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR4_20.cboCapacity.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR2_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR2_20.txtZipCode.Text)
                        ' Inserts the form 4 assessee row. The identity read that follows depends
                        ' on this statement succeeding first.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        ' Takes the new number as text, for the bank rows and the final return.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' Bank rows for form 4 come from frmITR4_20's own grid. Empty grids and
                        ' rows with a blank IFSC column produce no rows.
                        For i As Int16 = 0 To frmITR4_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR4_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A new command per grid row, so each statement carries only its
                                ' own four parameters.
                                tpitrcmd = New SqlCommand(strsql, cnTPIT)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR4_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR4_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR4_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                Else 'MySql
                    ' The MySQL copy of the form 4 insert, which runs only when the PAN lookup
                    ' produced no positive number.
                    If Val(AssesseeNo) <= 0 Then
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode" &
                            ")"

                        ' LAST_INSERT_ID semantics on MySQL: the value belongs to this connection,
                        ' so it has to be read before any other insert runs on cnTPITMysql.
                        Dim strAsseeNo As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        Dim tpitrcmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR4_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR4_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR4_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR4_20.txtFatherName.Text)
                        ' Builds the display name the same way as every other individual form,
                        ' with only the ends trimmed.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR4_20.txtFirstName.Text) & " " & Trim(frmITR4_20.txtMiddleName.Text) & " " & Trim(frmITR4_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR4_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR4_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR4_20.txtAadharNo.Text)
                        ' The status is copied from the combo as text, with no mapping, just as in
                        ' the SQL Server branch.
                        tpitrcmd.Parameters.AddWithValue("status", frmITR4_20.cboStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR4_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR4_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR4_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR4_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR4_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR4_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR4_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR4_20.txtPIN.Text)
                        ' Fixed Resident value, kept the same as in the SQL Server branch.
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR4_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR4_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR4_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR4_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR4_20.txtEmail.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR4_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR4_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR4_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR4_20.cboCapacity.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR2_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR2_20.txtZipCode.Text)
                        ' The insert runs before the identity read, which relies on this row being
                        ' the latest.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' The grid walk matches the SQL Server branch, so both servers get the
                        ' same set of Bank rows.
                        For i As Int16 = 0 To frmITR4_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR4_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR4_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR4_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR4_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
            ' Form 2 reads frmITR2_20. Both the status and the residential status come from combo
            ' boxes, and the insert stores two email addresses, country and zip.
            Case "2"
                ' The PAN is escaped before it is joined into the lookup query.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & SqlLiteralText(frmITR2_20.txtPAN.Text) & "'"
                ' A missing PAN turns into text that Val reads as 0, which leads to the insert
                ' below.
                AssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString()
                If blnIsMySql = False Then
                    ' When the PAN is already known, the insert and bank rows are skipped, and
                    ' only its number goes back to the caller.
                    If Val(AssesseeNo) <= 0 Then
                        ' This column list adds RAMobile, eMail2, CountryName, ZipCode, PASTDCode
                        ' and PAPhone, and leaves out EmpCat. Forms 2 and 3 share this exact list.
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' Reads back the identity created by the insert below on the same session.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens cnTPIT only when it is closed, and leaves it open afterwards.
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        Dim tpitrcmd As New SqlCommand(strsql, cnTPIT)
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR2_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR2_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR2_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR2_20.txtFatherName.Text)
                        ' Display name from the three trimmed name parts. Inner double spaces
                        ' remain when the middle name is blank.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR2_20.txtFirstName.Text) & " " & Trim(frmITR2_20.txtMiddleName.Text) & " " & Trim(frmITR2_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR2_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR2_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR2_20.txtAadharNo.Text)
                        tpitrcmd.Parameters.AddWithValue("status", frmITR2_20.cboStatus.Text)
                        ' Unlike forms 1 and 4, the residential status is taken from its own combo
                        ' box, so non-resident values can be stored.
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR2_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR2_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR2_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR2_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR2_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR2_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR2_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR2_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR2_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR2_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR2_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR2_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR2_20.txtMobileNo2.Text)
                        ' The first email box fills eFileMail and the second fills eMail2,
                        ' matching the extra column in this list.
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR2_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR2_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR2_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR2_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR2_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR2_20.cboCapacity.Text)
                        ' Country and zip come from this form's own controls.
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR2_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR2_20.txtZipCode.Text)
                        ' Inserts the form 2 assessee; the identity read that follows depends on
                        ' it.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        ' Stores the new identity as text for the bank loop and the return value.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' Saves each filled bank grid row of form 2 against the new number. Rows
                        ' with a blank IFSC column are skipped.
                        For i As Int16 = 0 To frmITR2_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR2_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A fresh command per row, so the bank parameters never mix with
                                ' the assessee ones.
                                tpitrcmd = New SqlCommand(strsql, cnTPIT)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR2_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR2_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR2_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                Else 'MySql
                    ' The MySQL path for form 2, following the same insert-only-when-missing rule.
                    If Val(AssesseeNo) <= 0 Then
                        ' The same column list as the SQL Server statement for form 2.
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' On MySQL this reads LAST_INSERT_ID for the connection, which is valid
                        ' right after the insert below.
                        Dim strAsseeNo As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        Dim tpitrcmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR2_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR2_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR2_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR2_20.txtFatherName.Text)
                        ' Builds the same display name as the SQL Server branch, so both servers
                        ' hold identical text.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR2_20.txtFirstName.Text) & " " & Trim(frmITR2_20.txtMiddleName.Text) & " " & Trim(frmITR2_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR2_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR2_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR2_20.txtAadharNo.Text)
                        tpitrcmd.Parameters.AddWithValue("status", frmITR2_20.cboStatus.Text)
                        ' The residential status comes from the combo here as well, keeping the
                        ' two servers in step.
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR2_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR2_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR2_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR2_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR2_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR2_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR2_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR2_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR2_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR2_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR2_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR2_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR2_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR2_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR2_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR2_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR2_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR2_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR2_20.cboCapacity.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR2_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR2_20.txtZipCode.Text)
                        ' Runs the insert before the identity read that depends on it.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' The same grid walk and IFSC filter as the SQL Server branch.
                        For i As Int16 = 0 To frmITR2_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR2_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR2_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR2_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR2_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
            ' Form 3 reads frmITR3_20 and binds the same columns as form 2, with both statuses
            ' from combos and two emails.
            Case "3"
                ' The lookup uses the escaped PAN from form 3.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & SqlLiteralText(frmITR3_20.txtPAN.Text) & "'"
                ' Val reads a missing or non-numeric result as 0, which triggers the insert.
                AssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString()
                If blnIsMySql = False Then
                    ' Known PANs keep their stored details; only new ones are inserted.
                    If Val(AssesseeNo) <= 0 Then
                        ' This column list is identical to form 2's. Keeping them the same lets
                        ' both forms create rows with the same shape.
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' The identity read for the form 3 insert, on the same command and
                        ' session.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens cnTPIT only when it is closed.
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        Dim tpitrcmd As New SqlCommand(strsql, cnTPIT)
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR3_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR3_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR3_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR3_20.txtFatherName.Text)
                        ' The display name follows the same trim-and-join rule as the other
                        ' individual forms.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR3_20.txtFirstName.Text) & " " & Trim(frmITR3_20.txtMiddleName.Text) & " " & Trim(frmITR3_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR3_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR3_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR3_20.txtAadharNo.Text)
                        tpitrcmd.Parameters.AddWithValue("status", frmITR3_20.cboStatus.Text)
                        ' The residential status is taken from form 3's combo box.
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR3_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR3_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR3_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR3_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR3_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR3_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR3_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR3_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR3_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR3_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR3_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR3_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR3_20.txtMobileNo2.Text)
                        ' The two email boxes fill eFileMail and eMail2 in that order.
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR3_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR3_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR3_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR3_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR3_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR3_20.cboCapacity.Text)
                        ' Form 3 supplies its own country and zip controls.
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR3_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR3_20.txtZipCode.Text)
                        ' Inserts the row; the following identity read depends on it.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        ' Keeps the new number as text for the bank rows and the final Val.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' Writes one Bank row per filled form 3 grid row.
                        For i As Int16 = 0 To frmITR3_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR3_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A new command per row, so each bank insert binds only its own
                                ' values.
                                tpitrcmd = New SqlCommand(strsql, cnTPIT)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR3_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR3_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR3_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                Else 'MySql
                    ' The MySQL path for form 3, guarded by the same lookup result.
                    If Val(AssesseeNo) <= 0 Then
                        strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' LAST_INSERT_ID on this connection is valid only directly after the
                        ' insert below.
                        Dim strAsseeNo As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        Dim tpitrcmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        tpitrcmd.Parameters.AddWithValue("FirstName", frmITR3_20.txtFirstName.Text)
                        tpitrcmd.Parameters.AddWithValue("MiddleName", frmITR3_20.txtMiddleName.Text)
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR3_20.txtLastName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR3_20.txtFatherName.Text)
                        ' Same display name rule, keeping both servers consistent.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR3_20.txtFirstName.Text) & " " & Trim(frmITR3_20.txtMiddleName.Text) & " " & Trim(frmITR3_20.txtLastName.Text)))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR3_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR3_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("AadharNo", frmITR3_20.txtAadharNo.Text)
                        tpitrcmd.Parameters.AddWithValue("status", frmITR3_20.cboStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR3_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR3_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR3_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR3_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR3_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR3_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR3_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR3_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR3_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR3_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR3_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR3_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR3_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR3_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR3_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR3_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR3_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR3_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR3_20.cboCapacity.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR3_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR3_20.txtZipCode.Text)
                        ' The insert must come before the identity read.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' The grid walk with the same IFSC filter as the SQL Server branch.
                        For i As Int16 = 0 To frmITR3_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR3_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR3_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR3_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR3_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
            ' Form 5 is for a non-individual assessee. There are no first or middle name and no
            ' Aadhaar columns, and the organisation name stands in for the person's name.
            Case "5"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & SqlLiteralText(frmITR5_20.txtPAN.Text) & "'"
                AssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString()
                If blnIsMySql = False Then
                    If Val(AssesseeNo) <= 0 Then
                        ' The list starts at LastName and omits FirstName, MiddleName, AadharNo
                        ' and EmpCat. Those columns are left to whatever the table gives rows that
                        ' don't set them.
                        strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' Reads back the identity of the form 5 insert on the same session.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens cnTPIT only when it is closed.
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        Dim tpitrcmd As New SqlCommand(strsql, cnTPIT)
                        ' The organisation name is stored in LastName, so code that reads a
                        ' surname finds the entity name there.
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR5_20.txtOrgName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR5_20.txtFatherName.Text)
                        ' The display name is the trimmed organisation name with nothing added,
                        ' unlike the three-part join used for individuals.
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR5_20.txtOrgName.Text))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR5_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR5_20.mskDOB.Text)

                        ' Only the AOP/BOI status is refined by the sub-status combo. Every other
                        ' status is copied unchanged in the Else part below.
                        If frmITR5_20.cboStatus.Text = "AOP/BOI" Then
                            ' Maps sub-status text to the status text stored in AssesseeInfo. For
                            ' example, status AOP/BOI with sub-status Cooperative Society stores
                            ' Co-operative Society. The match is exact and case-sensitive against
                            ' the combo text, so any wording change in the combo list drops the
                            ' value into Case Else.
                            Select Case frmITR5_20.cboSubStatus.Text
                                ' A sub-status of Partnership Firm is saved under the label
                                ' Professional Firm.
                                Case "Partnership Firm"
                                    tpitrcmd.Parameters.AddWithValue("status", "Professional Firm")
                                Case "Limited Liability Partnership"
                                    tpitrcmd.Parameters.AddWithValue("status", "Limited Liability Firm")
                                Case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                    tpitrcmd.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act")
                                ' Two different sub-statuses collapse to the same stored status,
                                ' so the stored value alone cannot tell them apart.
                                Case "Cooperative Society", "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                    tpitrcmd.Parameters.AddWithValue("status", "Co-operative Society")
                                Case "Private Discretionary Trust"
                                    tpitrcmd.Parameters.AddWithValue("status", "Private Discretionary Trust")
                                ' This sub-status is stored with an empty status string.
                                Case "Estate of the deseased"
                                    tpitrcmd.Parameters.AddWithValue("status", "")
                                ' This sub-status stores AOP(Trust).
                                Case "Any other Trust/Institution (same as PDT)"
                                    tpitrcmd.Parameters.AddWithValue("status", "AOP(Trust)")
                                Case "Other Cooperative Bank"
                                    tpitrcmd.Parameters.AddWithValue("status", "Co-operative Bank")
                                ' An AOP/BOI sub-status not listed above falls back to the main
                                ' status text, so the row stores AOP/BOI itself.
                                Case Else
                                    tpitrcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                            End Select
                        Else
                            ' Any status other than AOP/BOI is stored as the combo shows it, with
                            ' no mapping.
                            tpitrcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                        End If

                        ' The residential status comes from form 5's own combo box.
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR5_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR5_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR5_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR5_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR5_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR5_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR5_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR5_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR5_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR5_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR5_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR5_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR5_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR5_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR5_20.txtEmail2.Text)
                        ' The authorising person's name and father's name come from their own
                        ' boxes; for form 5 the same father's name box also feeds FatherName
                        ' above.
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR5_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR5_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR5_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR5_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR5_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR5_20.txtZipCode.Text)
                        ' Inserts the form 5 row; the identity read that follows depends on it.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        ' Keeps the number of the new organisation row as text.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' Saves each filled bank grid row of form 5 against the new number.
                        For i As Int16 = 0 To frmITR5_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR5_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A fresh command per row keeps the bank parameters apart from the
                                ' assessee ones.
                                tpitrcmd = New SqlCommand(strsql, cnTPIT)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR5_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR5_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR5_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                Else 'MySql
                    ' The MySQL path for form 5, run only when the PAN lookup produced no positive
                    ' number.
                    If Val(AssesseeNo) <= 0 Then
                        strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' The identity read, valid only while no other insert has run on
                        ' cnTPITMysql since the insert below.
                        Dim strAsseeNo As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        Dim tpitrcmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        ' The organisation name again fills LastName, as in the SQL Server branch.
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR5_20.txtOrgName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR5_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR5_20.txtOrgName.Text))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR5_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR5_20.mskDOB.Text)

                        ' This status mapping is a copy of the SQL Server one. A sub-status added
                        ' or renamed in one must be changed in the other, or the two servers will
                        ' store different status text.
                        If frmITR5_20.cboStatus.Text = "AOP/BOI" Then
                            Select Case frmITR5_20.cboSubStatus.Text
                                Case "Partnership Firm"
                                    tpitrcmd.Parameters.AddWithValue("status", "Professional Firm")
                                Case "Limited Liability Partnership"
                                    tpitrcmd.Parameters.AddWithValue("status", "Limited Liability Firm")
                                Case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                    tpitrcmd.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act")
                                Case "Cooperative Society", "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                    tpitrcmd.Parameters.AddWithValue("status", "Co-operative Society")
                                Case "Private Discretionary Trust"
                                    tpitrcmd.Parameters.AddWithValue("status", "Private Discretionary Trust")
                                ' The same empty status string as the SQL Server branch for this
                                ' sub-status.
                                Case "Estate of the deseased"
                                    tpitrcmd.Parameters.AddWithValue("status", "")
                                Case "Any other Trust/Institution (same as PDT)"
                                    tpitrcmd.Parameters.AddWithValue("status", "AOP(Trust)")
                                Case "Other Cooperative Bank"
                                    tpitrcmd.Parameters.AddWithValue("status", "Co-operative Bank")
                                ' Unlisted sub-statuses store the main status, AOP/BOI, as on SQL
                                ' Server.
                                Case Else
                                    tpitrcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                            End Select
                        Else
                            tpitrcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                        End If

                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR5_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR5_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR5_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR5_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR5_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR5_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR5_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR5_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR5_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR5_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR5_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR5_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR5_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR5_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR5_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR5_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR5_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR5_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR5_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR5_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR5_20.txtZipCode.Text)
                        ' The insert has to finish before the identity read.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' The grid walk for form 5 on MySQL, with the same blank-IFSC skip.
                        For i As Int16 = 0 To frmITR5_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR5_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR5_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR5_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR5_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
            ' Form 6 also stores an organisation, taking its name from txtAssesseeName. After the
            ' insert it writes one extra Bank row flagged ECS before the grid rows.
            Case "6"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & SqlLiteralText(frmITR6_20.txtPAN.Text) & "'"
                AssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString()
                If blnIsMySql = False Then
                    If Val(AssesseeNo) <= 0 Then
                        ' Like form 5, there are no first or middle name and no Aadhaar columns,
                        ' but EmpCat is included here.
                        strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' The identity read for the form 6 insert, on the same session.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens cnTPIT only when it is closed.
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        Dim tpitrcmd As New SqlCommand(strsql, cnTPIT)
                        ' The entity name goes into LastName, and its trimmed copy into
                        ' AssesseeName.
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR6_20.txtAssesseeName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR6_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR6_20.txtAssesseeName.Text))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR6_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR6_20.mskDOB.Text)
                        ' Form 6's status is copied from the combo with no sub-status mapping.
                        tpitrcmd.Parameters.AddWithValue("status", frmITR6_20.cboStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR6_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR6_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR6_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR6_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR6_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR6_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR6_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR6_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR6_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR6_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR6_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR6_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR6_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR6_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR6_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR6_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR6_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR6_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR6_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("EmpCat", frmITR6_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR6_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR6_20.txtZipCode.Text)
                        ' Inserts the form 6 row; everything after it is keyed to the identity
                        ' read next.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        ' Keeps the new number as text for the ECS row, the grid rows and the
                        ' return value.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' Before any grid rows, a Bank row holding only the assessee number and
                        ' ECS = Y is written. So a new form 6 assessee always gets at least one
                        ' Bank row, even with an empty grid.
                        strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)"
                        ' A new command for the ECS row, so the assessee parameters are not
                        ' carried into it.
                        tpitrcmd = New SqlCommand(strsql, cnTPIT)
                        tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                        tpitrcmd.Parameters.AddWithValue("@ECS", "Y")
                        ' The ECS row is committed on its own, before the loop, so it stays even
                        ' if a later grid row fails.
                        tpitrcmd.ExecuteNonQuery()

                        ' Adds one Bank row per filled grid row, after the ECS row. Rows with a
                        ' blank IFSC column are skipped.
                        For i As Int16 = 0 To frmITR6_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR6_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A fresh command per grid row, keeping each insert to its four
                                ' values.
                                tpitrcmd = New SqlCommand(strsql, cnTPIT)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR6_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR6_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR6_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                Else 'MySql
                    ' The MySQL path for form 6, under the same insert-only-when-missing rule.
                    If Val(AssesseeNo) <= 0 Then
                        strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                            "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat" &
                            ",CountryName,ZipCode,PASTDCode,PAPhone" &
                            ")values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                            "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat" &
                            ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                            ")"

                        ' LAST_INSERT_ID for this connection, which the ECS row and grid rows
                        ' below depend on.
                        Dim strAsseeNo As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        Dim tpitrcmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        ' The entity name fills LastName, mirroring the SQL Server branch.
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR6_20.txtAssesseeName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR6_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR6_20.txtAssesseeName.Text))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR6_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR6_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("status", frmITR6_20.cboStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR6_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR6_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR6_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR6_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR6_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR6_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR6_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR6_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR6_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR6_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR6_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR6_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR6_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR6_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR6_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR6_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR6_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR6_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthCap", frmITR6_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("EmpCat", frmITR6_20.txtVerificationPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR6_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR6_20.txtZipCode.Text)
                        ' The insert must come before the identity read.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        ' The same ECS = Y Bank row as on SQL Server, written before the grid
                        ' rows.
                        strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)"
                        tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                        tpitrcmd.Parameters.AddWithValue("@ECS", "Y")
                        ' Commits the ECS row before the grid loop begins.
                        tpitrcmd.ExecuteNonQuery()

                        ' The grid rows follow the ECS row, with blank IFSC rows skipped.
                        For i As Int16 = 0 To frmITR6_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR6_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR6_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR6_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR6_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
            ' Form 7 reads frmITR7_20 and uses the full name box as the entity name. Here the
            ' existence test sits outside the server choice, and the effect is the same as in the
            ' other forms.
            Case "7"
                ' Escapes the form 7 PAN before joining it into the lookup.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & SqlLiteralText(frmITR7_20.txtPAN.Text) & "'"
                ' Val turns a missing result into 0 for the test below.
                AssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString()
                ' Checked once for both servers; only an unknown PAN leads to any insert.
                If Val(AssesseeNo) <= 0 Then
                    ' SQL Server part of form 7; the Else part below holds the MySQL copy.
                    If blnIsMySql = False Then
                        strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                                                   "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat" &
                                   ",CountryName,ZipCode,PASTDCode,PAPhone" &
                                   ")values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                                   "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat" &
                                   ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                                   ")"

                        ' The identity read for the form 7 insert, on the same session.
                        Dim strAsseeNo As String = "Select @@Identity"
                        ' Opens cnTPIT only when it is closed.
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        Dim tpitrcmd As New SqlCommand(strsql, cnTPIT)
                        ' The full name box fills LastName, AssesseeName and AuthName, so one
                        ' entry names both the assessee and the authorising person.
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR7_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR7_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR7_20.txtFullName.Text))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR7_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR7_20.mskDOB.Text)
                        ' Status and residential status are copied from their combos with no
                        ' mapping.
                        tpitrcmd.Parameters.AddWithValue("status", frmITR7_20.cboStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR7_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR7_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR7_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR7_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR7_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR7_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR7_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR7_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR7_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR7_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR7_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR7_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR7_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR7_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR7_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR7_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR7_20.txtFatherName.Text)
                        ' Form 7's verification PAN comes from a control named txtVerfPAN, not
                        ' txtVerificationPAN as on the other forms.
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR7_20.txtVerfPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR7_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR7_20.txtZipCode.Text)
                        ' Inserts the form 7 row before the identity read.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        ' Keeps the new number as text for the Bank rows and the return value.
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                        tpitrcmd = New SqlCommand(strsql, cnTPIT)
                        tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                        tpitrcmd.Parameters.AddWithValue("@ECS", "Y")
                        tpitrcmd.ExecuteNonQuery()

                        ' Adds one Bank row per filled grid row of form 7. Rows with a blank IFSC
                        ' column are skipped.
                        For i As Int16 = 0 To frmITR7_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR7_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                ' A fresh command per grid row, binding only the four bank values.
                                tpitrcmd = New SqlCommand(strsql, cnTPIT)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR7_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR7_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR7_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    Else 'MySql

                        ' The MySQL copy of the form 7 insert, reached only for an unknown PAN.
                        strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad," &
                                                   "PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat" &
                                   ",CountryName,ZipCode,PASTDCode,PAPhone" &
                                   ")values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad," &
                                   "@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat" &
                                   ",@CountryName,@ZipCode,@PASTDCode,@PAPhone" &
                                   ")"

                        ' LAST_INSERT_ID for cnTPITMysql, which has to be read straight after the
                        ' insert below.
                        Dim strAsseeNo As String = "Select @@Identity"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        Dim tpitrcmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        ' As on SQL Server, the full name box fills the entity name columns.
                        tpitrcmd.Parameters.AddWithValue("LastName", frmITR7_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("FatherName", frmITR7_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR7_20.txtFullName.Text))
                        tpitrcmd.Parameters.AddWithValue("PAN", frmITR7_20.txtPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("DOB", frmITR7_20.mskDOB.Text)
                        tpitrcmd.Parameters.AddWithValue("status", frmITR7_20.cboStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("ResidentialStatus", frmITR7_20.cboResStatus.Text)
                        tpitrcmd.Parameters.AddWithValue("PAFlat", frmITR7_20.txtAddress1.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPremises", frmITR7_20.txtAddress2.Text)
                        tpitrcmd.Parameters.AddWithValue("PARoad", frmITR7_20.txtAddress3.Text)
                        tpitrcmd.Parameters.AddWithValue("PAArea", frmITR7_20.txtAddress4.Text)
                        tpitrcmd.Parameters.AddWithValue("PATown", frmITR7_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PADistrict", frmITR7_20.txtCity.Text)
                        tpitrcmd.Parameters.AddWithValue("PAState", frmITR7_20.cboState.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPin", frmITR7_20.txtPIN.Text)
                        tpitrcmd.Parameters.AddWithValue("PASTDCode", frmITR7_20.txtSTDCode.Text)
                        tpitrcmd.Parameters.AddWithValue("PAPhone", frmITR7_20.txtPhoneNo.Text)
                        tpitrcmd.Parameters.AddWithValue("PAMobileNo", frmITR7_20.txtMobileNo1.Text)
                        tpitrcmd.Parameters.AddWithValue("RAMobile", frmITR7_20.txtMobileNo2.Text)
                        tpitrcmd.Parameters.AddWithValue("eFileMail", frmITR7_20.txtEmail1.Text)
                        tpitrcmd.Parameters.AddWithValue("eMail2", frmITR7_20.txtEmail2.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthName", frmITR7_20.txtFullName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthFName", frmITR7_20.txtFatherName.Text)
                        tpitrcmd.Parameters.AddWithValue("AuthPAN", frmITR7_20.txtVerfPAN.Text)
                        tpitrcmd.Parameters.AddWithValue("CountryName", frmITR7_20.cboCountry.Text)
                        tpitrcmd.Parameters.AddWithValue("ZipCode", frmITR7_20.txtZipCode.Text)
                        ' The insert must run before the identity read.
                        tpitrcmd.ExecuteNonQuery()
                        tpitrcmd.CommandText = strAsseeNo
                        AssesseeNo = tpitrcmd.ExecuteScalar()

                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                        tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                        tpitrcmd.Parameters.AddWithValue("@ECS", "Y")
                        tpitrcmd.ExecuteNonQuery()

                        ' The grid walk for form 7 on MySQL, matching the SQL Server branch.
                        For i As Int16 = 0 To frmITR7_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                            If frmITR7_20.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                                strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                                tpitrcmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                                tpitrcmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                                tpitrcmd.Parameters.AddWithValue("@IFSCCode", frmITR7_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                                tpitrcmd.Parameters.AddWithValue("@BankName", frmITR7_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                                tpitrcmd.Parameters.AddWithValue("@AccountNumber", frmITR7_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                                tpitrcmd.ExecuteNonQuery()
                            End If
                        Next
                    End If
                End If
        End Select
        ' Converts the stored text to a Long. "57" returns 57, whether it came from the lookup of
        ' an existing PAN or from a fresh identity. Text that Val cannot read as a number gives 0.
        Return CLng(Val(AssesseeNo))
    End Function

#End Region

End Class
