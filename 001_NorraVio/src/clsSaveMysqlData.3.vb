' Creates, or looks up, the master record of one assessee for a tax-return screen, and returns its
' AssesseeNo. The return type picked by ITRName decides which form's controls are read. The PAN on
' that form is first looked up in AssesseeInfo, and a new row is written only when the lookup
' gives no positive number. After an insert, the generated id is read back on the same connection
' and used as the key for the Bank rows taken from the form's FarPoint bank sheet. The code shares
' the class-level strsql text and the cnTPITMysql connection, so the insert, the identity read and
' the bank inserts all run on that one connection, one after another.
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Returns the AssesseeNo for the PAN on the chosen form. An existing row is returned as it is
    ''' and is not updated; only a missing PAN causes new AssesseeInfo and Bank rows. Codes "1" to
    ''' "7" each read a different form, and any other code skips all database work and returns 0.
    ''' </summary>
    Private Function SaveGeneralInfo2019(ByVal ITRName As String) As Long
        ' Despite its prefix, this is a String. It first holds the lookup result as text and is
        ' then overwritten by the identity value after an insert. Only the final Val conversion
        ' turns it into a number.
        Dim intAssesseeNo As String
        ' Each branch follows the same order: look up by PAN, insert when not found, read the
        ' identity, then insert bank rows. The branches differ in which columns they fill and
        ' where each value comes from.
        Select Case ITRName
            Case "1"
                ' The PAN is passed through MySqlHelper.EscapeString before it is placed inside
                ' the quoted literal, so a quote typed in the PAN box cannot end the string early.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR1_19.txtPAN.Text) & "'"
                ' Getsqlvalue's result is turned into text so that Val can test it on the next
                ' line whatever type the driver returned.
                intAssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                ' Val reads the leading digits of the text. For example, "42" gives 42 and the
                ' branch is skipped, while "" or any non-numeric text gives 0 and leads to an
                ' insert. Because the test is "<= 0", a stored AssesseeNo of 0 or less is also
                ' treated as not found.
                If Val(intAssesseeNo) <= 0 Then
                    ' Values are bound by parameter name, not by position, so the AddWithValue
                    ' calls below may come in any order. Every name in this VALUES list must get a
                    ' matching parameter before the command runs.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)"
                    Dim strLastID As String = "Select @@Identity"
                    ' The shared connection is opened only when it is not already open, and this
                    ' method never closes it, so later calls and other methods keep using the same
                    ' open connection.
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mySQLcmd As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)

                    mySQLcmd.Parameters.AddWithValue("FirstName", frmITR1_19.txtFirstName.Text)
                    mySQLcmd.Parameters.AddWithValue("MiddleName", frmITR1_19.txtMiddleName.Text)
                    mySQLcmd.Parameters.AddWithValue("LastName", frmITR1_19.txtLastName.Text)
                    mySQLcmd.Parameters.AddWithValue("FatherName", frmITR1_19.txtFatherName.Text)
                    ' The three name parts are trimmed separately, joined with single spaces, and
                    ' then trimmed as a whole. Parts "A", "", "B" give "A  B", because the outer
                    ' Trim only removes spaces at the ends, so the gap left by an empty middle
                    ' name stays. Parts "A", "B", "" give "A B".
                    mySQLcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR1_19.txtFirstName.Text) & " " & Trim(frmITR1_19.txtMiddleName.Text) & " " & Trim(frmITR1_19.txtLastName.Text)))
                    mySQLcmd.Parameters.AddWithValue("PAN", frmITR1_19.txtPAN.Text)
                    ' The DOB is stored as the masked box's text, as typed, with no conversion to
                    ' a date.
                    mySQLcmd.Parameters.AddWithValue("DOB", frmITR1_19.mskDOB.Text)
                    mySQLcmd.Parameters.AddWithValue("AadharNo", frmITR1_19.txtAadharNo.Text)
                    ' This branch always stores "Individual" as the status instead of reading it
                    ' from a control.
                    mySQLcmd.Parameters.AddWithValue("status", "Individual")

                    ' This branch also stores "Resident" as a fixed residential status.
                    mySQLcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                    mySQLcmd.Parameters.AddWithValue("PAFlat", frmITR1_19.txtAddress1.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPremises", frmITR1_19.txtAddress2.Text)
                    mySQLcmd.Parameters.AddWithValue("PARoad", frmITR1_19.txtAddress3.Text)
                    mySQLcmd.Parameters.AddWithValue("PAArea", frmITR1_19.txtAddress4.Text)
                    mySQLcmd.Parameters.AddWithValue("PATown", frmITR1_19.txtCity.Text)
                    ' Town and district both take the same city text, so the two columns hold the
                    ' same value for every row this method creates.
                    mySQLcmd.Parameters.AddWithValue("PADistrict", frmITR1_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PAState", frmITR1_19.cboState.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPin", frmITR1_19.txtPIN.Text)
                    mySQLcmd.Parameters.AddWithValue("PAMobileNo", frmITR1_19.txtMobileNo1.Text)
                    mySQLcmd.Parameters.AddWithValue("eFileMail", frmITR1_19.txtEmail.Text)
                    ' The Auth columns are filled from the verification part of the form: full
                    ' name, father's name, verification PAN and capacity.
                    mySQLcmd.Parameters.AddWithValue("AuthName", frmITR1_19.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthFName", frmITR1_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthPAN", frmITR1_19.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthCap", frmITR1_19.cboCapacity.Text)
                    ' EmpCat comes from the employer-category combo. Among the branches that read
                    ' individual name parts, only this one writes that column.
                    mySQLcmd.Parameters.AddWithValue("EmpCat", frmITR1_19.cboEmployerCategory.Text)

                    ' The row must exist before the identity query. If this insert fails, the
                    ' exception leaves the method before any Bank rows are written.
                    mySQLcmd.ExecuteNonQuery()
                    ' The same command object is reused with new text. It still carries the
                    ' insert's parameters, but the identity query has no placeholders, so they are
                    ' not used.
                    mySQLcmd.CommandText = strLastID
                    ' ExecuteScalar returns the id as an object, and assigning it to the String
                    ' variable turns it into text, for example "57", which Val later reads back as
                    ' 57.
                    intAssesseeNo = mySQLcmd.ExecuteScalar()

                    ' NonEmptyRowCount limits the loop to rows that hold data. With no such rows
                    ' the range 0 To -1 runs no iterations and no Bank row is written. The counter
                    ' is a Short, so it cannot go past 32767 rows.
                    For k As Short = 0 To frmITR1_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        ' A row is saved only when column 0 (IFSC) has text. Rows that have only a
                        ' bank name or account number are skipped.
                        If frmITR1_19.sprSchBA_Sheet1.Cells(k, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            ' Each bank row gets a new command, so the previous row's parameters
                            ' are not carried over.
                            mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                            ' The text id is converted with Val so the parameter binds as a
                            ' number. For example, "57" binds as 57.
                            mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                            ' The sheet columns map as follows: 0 is the IFSC code, 1 is the bank
                            ' name and 2 is the account number.
                            mySQLcmd.Parameters.AddWithValue("@IFSCCode", frmITR1_19.sprSchBA_Sheet1.Cells(k, 0).Text)
                            mySQLcmd.Parameters.AddWithValue("@BankName", frmITR1_19.sprSchBA_Sheet1.Cells(k, 1).Text)
                            mySQLcmd.Parameters.AddWithValue("@AccountNumber", frmITR1_19.sprSchBA_Sheet1.Cells(k, 2).Text)
                            ' Each bank row is written on its own with no transaction around them.
                            ' A failure partway leaves the AssesseeInfo row and any earlier Bank
                            ' rows in place.
                            mySQLcmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' This branch reads frmITR4_19 and follows the same lookup-then-insert order. It adds
            ' STD code, landline, second mobile, country and zip columns, and drops EmpCat.
            Case "4"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR4_19.txtPAN.Text) & "'"
                intAssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                ' As in every branch, a found PAN skips the whole block, so the bank sheet on this
                ' form is not saved for an assessee who already exists.
                If Val(intAssesseeNo) <= 0 Then
                    ' There are 29 columns here against 25 in the first branch. Every placeholder
                    ' in the list gets a parameter below.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)"
                    Dim strLastID As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mySQLcmd As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)

                    mySQLcmd.Parameters.AddWithValue("FirstName", frmITR4_19.txtFirstName.Text)
                    mySQLcmd.Parameters.AddWithValue("MiddleName", frmITR4_19.txtMiddleName.Text)
                    mySQLcmd.Parameters.AddWithValue("LastName", frmITR4_19.txtLastName.Text)
                    mySQLcmd.Parameters.AddWithValue("FatherName", frmITR4_19.txtFatherName.Text)
                    ' The display name is built the same way as in the first branch. Parts "A",
                    ' "B", "C" give "A B C".
                    mySQLcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR4_19.txtFirstName.Text) & " " & Trim(frmITR4_19.txtMiddleName.Text) & " " & Trim(frmITR4_19.txtLastName.Text)))
                    mySQLcmd.Parameters.AddWithValue("PAN", frmITR4_19.txtPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("DOB", frmITR4_19.mskDOB.Text)
                    mySQLcmd.Parameters.AddWithValue("AadharNo", frmITR4_19.txtAadharNo.Text)
                    ' Unlike the first branch, the status comes from the form's status combo, so
                    ' whatever text the combo shows is stored.
                    mySQLcmd.Parameters.AddWithValue("status", frmITR4_19.cboStatus.Text)

                    mySQLcmd.Parameters.AddWithValue("PAFlat", frmITR4_19.txtAddress1.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPremises", frmITR4_19.txtAddress2.Text)
                    mySQLcmd.Parameters.AddWithValue("PARoad", frmITR4_19.txtAddress3.Text)
                    mySQLcmd.Parameters.AddWithValue("PAArea", frmITR4_19.txtAddress4.Text)
                    mySQLcmd.Parameters.AddWithValue("PATown", frmITR4_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PADistrict", frmITR4_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PAState", frmITR4_19.cboState.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPin", frmITR4_19.txtPIN.Text)
                    ' The residential status is still fixed to "Resident" here, not read from the
                    ' form.
                    mySQLcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                    ' STD code and phone number are kept in separate columns.
                    mySQLcmd.Parameters.AddWithValue("PASTDCode", frmITR4_19.txtSTDCode.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPhone", frmITR4_19.txtPhoneNo.Text)
                    mySQLcmd.Parameters.AddWithValue("PAMobileNo", frmITR4_19.txtMobileNo1.Text)
                    ' The second mobile box goes to RAMobile, and the first one goes to PAMobileNo
                    ' above.
                    mySQLcmd.Parameters.AddWithValue("RAMobile", frmITR4_19.txtMobileNo2.Text)
                    mySQLcmd.Parameters.AddWithValue("eFileMail", frmITR4_19.txtEmail.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthName", frmITR4_19.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthFName", frmITR4_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthPAN", frmITR4_19.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthCap", frmITR4_19.cboCapacity.Text)
                    mySQLcmd.Parameters.AddWithValue("CountryName", frmITR2_19.cboCountry.Text)
                    mySQLcmd.Parameters.AddWithValue("ZipCode", frmITR2_19.txtZipCode.Text)
                    ' This runs the insert. Its generated id is what the next two lines read.
                    mySQLcmd.ExecuteNonQuery()
                    mySQLcmd.CommandText = strLastID
                    ' The same pattern as the first branch: the id comes back as text and is later
                    ' parsed by Val for the bank rows and the return value.
                    intAssesseeNo = mySQLcmd.ExecuteScalar()

                    ' The bank rows come from this form's own sheet and use the same column
                    ' layout: IFSC, then name, then account number.
                    For k As Short = 0 To frmITR4_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR4_19.sprSchBA_Sheet1.Cells(k, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                            ' Every bank row for this assessee carries the same numeric
                            ' AssesseeNo, which links them to the new AssesseeInfo row.
                            mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                            mySQLcmd.Parameters.AddWithValue("@IFSCCode", frmITR4_19.sprSchBA_Sheet1.Cells(k, 0).Text)
                            mySQLcmd.Parameters.AddWithValue("@BankName", frmITR4_19.sprSchBA_Sheet1.Cells(k, 1).Text)
                            mySQLcmd.Parameters.AddWithValue("@AccountNumber", frmITR4_19.sprSchBA_Sheet1.Cells(k, 2).Text)
                            mySQLcmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' This branch reads frmITR2_19. It is the first branch that takes the residential
            ' status from a combo and also stores a second email address.
            Case "2"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR2_19.txtPAN.Text) & "'"
                ' The lookup uses this form's PAN, so the same PAN entered on different return
                ' types finds the same AssesseeInfo row.
                intAssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(intAssesseeNo) <= 0 Then
                    ' It has 30 columns, and branch "3" uses the same list.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strLastID As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mySQLcmd As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)

                    mySQLcmd.Parameters.AddWithValue("FirstName", frmITR2_19.txtFirstName.Text)
                    mySQLcmd.Parameters.AddWithValue("MiddleName", frmITR2_19.txtMiddleName.Text)
                    mySQLcmd.Parameters.AddWithValue("LastName", frmITR2_19.txtLastName.Text)
                    mySQLcmd.Parameters.AddWithValue("FatherName", frmITR2_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR2_19.txtFirstName.Text) & " " & Trim(frmITR2_19.txtMiddleName.Text) & " " & Trim(frmITR2_19.txtLastName.Text)))
                    mySQLcmd.Parameters.AddWithValue("PAN", frmITR2_19.txtPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("DOB", frmITR2_19.mskDOB.Text)
                    mySQLcmd.Parameters.AddWithValue("AadharNo", frmITR2_19.txtAadharNo.Text)
                    ' The status is taken as shown in the combo, with no mapping.
                    mySQLcmd.Parameters.AddWithValue("status", frmITR2_19.cboStatus.Text)

                    ' The residential status comes from the form's combo rather than a fixed
                    ' "Resident", so an empty combo stores an empty string.
                    mySQLcmd.Parameters.AddWithValue("ResidentialStatus", frmITR2_19.cboResStatus.Text)
                    mySQLcmd.Parameters.AddWithValue("PAFlat", frmITR2_19.txtAddress1.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPremises", frmITR2_19.txtAddress2.Text)
                    mySQLcmd.Parameters.AddWithValue("PARoad", frmITR2_19.txtAddress3.Text)
                    mySQLcmd.Parameters.AddWithValue("PAArea", frmITR2_19.txtAddress4.Text)
                    mySQLcmd.Parameters.AddWithValue("PATown", frmITR2_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PADistrict", frmITR2_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PAState", frmITR2_19.cboState.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPin", frmITR2_19.txtPIN.Text)
                    mySQLcmd.Parameters.AddWithValue("PASTDCode", frmITR2_19.txtSTDCode.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPhone", frmITR2_19.txtPhoneNo.Text)
                    mySQLcmd.Parameters.AddWithValue("PAMobileNo", frmITR2_19.txtMobileNo1.Text)
                    mySQLcmd.Parameters.AddWithValue("RAMobile", frmITR2_19.txtMobileNo2.Text)
                    ' The form's two email boxes go to eFileMail and eMail2, in that order.
                    mySQLcmd.Parameters.AddWithValue("eFileMail", frmITR2_19.txtEmail1.Text)
                    mySQLcmd.Parameters.AddWithValue("eMail2", frmITR2_19.txtEmail2.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthName", frmITR2_19.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthFName", frmITR2_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthPAN", frmITR2_19.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthCap", frmITR2_19.cboCapacity.Text)
                    ' Country and zip are taken from this form's own controls.
                    mySQLcmd.Parameters.AddWithValue("CountryName", frmITR2_19.cboCountry.Text)
                    mySQLcmd.Parameters.AddWithValue("ZipCode", frmITR2_19.txtZipCode.Text)
                    ' This is the insert that the identity read below depends on.
                    mySQLcmd.ExecuteNonQuery()
                    mySQLcmd.CommandText = strLastID
                    ' The id is read at once, before the bank loop runs any other insert on the
                    ' connection.
                    intAssesseeNo = mySQLcmd.ExecuteScalar()

                    ' This loop gives the same per-row bank save as the earlier branches, using
                    ' frmITR2_19's sheet.
                    For k As Short = 0 To frmITR2_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR2_19.sprSchBA_Sheet1.Cells(k, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                            ' Val of the identity text gives the numeric key each bank row shares.
                            mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                            mySQLcmd.Parameters.AddWithValue("@IFSCCode", frmITR2_19.sprSchBA_Sheet1.Cells(k, 0).Text)
                            mySQLcmd.Parameters.AddWithValue("@BankName", frmITR2_19.sprSchBA_Sheet1.Cells(k, 1).Text)
                            mySQLcmd.Parameters.AddWithValue("@AccountNumber", frmITR2_19.sprSchBA_Sheet1.Cells(k, 2).Text)
                            mySQLcmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' This branch copies branch "2" column for column but reads frmITR3_19. A change to
            ' one of the two lists usually has to be made in the other as well.
            Case "3"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR3_19.txtPAN.Text) & "'"
                ' When nothing matches, Val of the returned text is 0 and the insert path runs.
                intAssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(intAssesseeNo) <= 0 Then
                    ' The column list is the same as branch "2", so both write the same set of
                    ' AssesseeInfo fields.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strLastID As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mySQLcmd As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)

                    mySQLcmd.Parameters.AddWithValue("FirstName", frmITR3_19.txtFirstName.Text)
                    mySQLcmd.Parameters.AddWithValue("MiddleName", frmITR3_19.txtMiddleName.Text)
                    mySQLcmd.Parameters.AddWithValue("LastName", frmITR3_19.txtLastName.Text)
                    mySQLcmd.Parameters.AddWithValue("FatherName", frmITR3_19.txtFatherName.Text)
                    ' The display name is built from the three trimmed parts. Parts "A", "", ""
                    ' give "A", because the outer Trim removes both trailing spaces.
                    mySQLcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR3_19.txtFirstName.Text) & " " & Trim(frmITR3_19.txtMiddleName.Text) & " " & Trim(frmITR3_19.txtLastName.Text)))
                    mySQLcmd.Parameters.AddWithValue("PAN", frmITR3_19.txtPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("DOB", frmITR3_19.mskDOB.Text)
                    mySQLcmd.Parameters.AddWithValue("AadharNo", frmITR3_19.txtAadharNo.Text)
                    mySQLcmd.Parameters.AddWithValue("status", frmITR3_19.cboStatus.Text)

                    ' The residential status comes from the combo, as in branch "2".
                    mySQLcmd.Parameters.AddWithValue("ResidentialStatus", frmITR3_19.cboResStatus.Text)
                    mySQLcmd.Parameters.AddWithValue("PAFlat", frmITR3_19.txtAddress1.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPremises", frmITR3_19.txtAddress2.Text)
                    mySQLcmd.Parameters.AddWithValue("PARoad", frmITR3_19.txtAddress3.Text)
                    mySQLcmd.Parameters.AddWithValue("PAArea", frmITR3_19.txtAddress4.Text)
                    mySQLcmd.Parameters.AddWithValue("PATown", frmITR3_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PADistrict", frmITR3_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PAState", frmITR3_19.cboState.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPin", frmITR3_19.txtPIN.Text)
                    mySQLcmd.Parameters.AddWithValue("PASTDCode", frmITR3_19.txtSTDCode.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPhone", frmITR3_19.txtPhoneNo.Text)
                    mySQLcmd.Parameters.AddWithValue("PAMobileNo", frmITR3_19.txtMobileNo1.Text)
                    mySQLcmd.Parameters.AddWithValue("RAMobile", frmITR3_19.txtMobileNo2.Text)
                    mySQLcmd.Parameters.AddWithValue("eFileMail", frmITR3_19.txtEmail1.Text)
                    mySQLcmd.Parameters.AddWithValue("eMail2", frmITR3_19.txtEmail2.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthName", frmITR3_19.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthFName", frmITR3_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthPAN", frmITR3_19.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthCap", frmITR3_19.cboCapacity.Text)
                    ' Country and zip are read from this form.
                    mySQLcmd.Parameters.AddWithValue("CountryName", frmITR3_19.cboCountry.Text)
                    mySQLcmd.Parameters.AddWithValue("ZipCode", frmITR3_19.txtZipCode.Text)
                    mySQLcmd.ExecuteNonQuery()
                    mySQLcmd.CommandText = strLastID
                    ' The id is read back as text for the bank loop and the return value.
                    intAssesseeNo = mySQLcmd.ExecuteScalar()

                    ' This sheet is read the same way as the other forms' bank sheets: column 0 is
                    ' tested for text before anything is written.
                    For k As Short = 0 To frmITR3_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR3_19.sprSchBA_Sheet1.Cells(k, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                            mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                            mySQLcmd.Parameters.AddWithValue("@IFSCCode", frmITR3_19.sprSchBA_Sheet1.Cells(k, 0).Text)
                            mySQLcmd.Parameters.AddWithValue("@BankName", frmITR3_19.sprSchBA_Sheet1.Cells(k, 1).Text)
                            mySQLcmd.Parameters.AddWithValue("@AccountNumber", frmITR3_19.sprSchBA_Sheet1.Cells(k, 2).Text)
                            mySQLcmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' This branch reads frmITR5_20, a form for an organisation rather than a person. It
            ' writes no first, middle or Aadhaar columns, and it maps some statuses before storing
            ' them.
            Case "5"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR5_20.txtPAN.Text) & "'"
                ' The lookup by PAN is the same as in the other branches, so an organisation
                ' already saved from another screen is reused.
                intAssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(intAssesseeNo) <= 0 Then
                    ' The column list starts at LastName. The organisation's single name fills
                    ' that column, and FirstName and MiddleName are left out of the insert.
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strLastID As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mySQLcmd As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)

                    mySQLcmd.Parameters.AddWithValue("LastName", frmITR5_20.txtOrgName.Text)
                    mySQLcmd.Parameters.AddWithValue("FatherName", frmITR5_20.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR5_20.txtOrgName.Text))
                    mySQLcmd.Parameters.AddWithValue("PAN", frmITR5_20.txtPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("DOB", frmITR5_20.mskDOB.Text)
                    ' Only the status "AOP/BOI" is refined by its sub-status. Every other status
                    ' is stored as the combo shows it.
                    If frmITR5_20.cboStatus.Text = "AOP/BOI" Then
                        ' Sub-status texts are compared exactly, with case and punctuation as
                        ' written, so a combo entry that differs in any character falls to Case
                        ' Else.
                        Select Case frmITR5_20.cboSubStatus.Text
                            Case "Partnership Firm"
                                ' For example, status "AOP/BOI" with sub-status "Partnership Firm"
                                ' stores "Professional Firm".
                                mySQLcmd.Parameters.AddWithValue("status", "Professional Firm")
                            Case "Limited Liability Partnership"
                                mySQLcmd.Parameters.AddWithValue("status", "Limited Liability Firm")
                            Case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                mySQLcmd.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act")
                            ' Two different sub-statuses map to the same stored value,
                            ' "Co-operative Society".
                            Case "Cooperative Society", "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                mySQLcmd.Parameters.AddWithValue("status", "Co-operative Society")
                            Case "Private Discretionary Trust"
                                mySQLcmd.Parameters.AddWithValue("status", "Private Discretionary Trust")
                            ' This sub-status stores an empty status string.
                            Case "Estate of the deseased"
                                mySQLcmd.Parameters.AddWithValue("status", "")
                            Case "Any other Trust/Institution (same as PDT)"
                                mySQLcmd.Parameters.AddWithValue("status", "AOP(Trust)")
                            Case "Other Cooperative Bank"
                                mySQLcmd.Parameters.AddWithValue("status", "Co-operative Bank")
                            ' A sub-status that matches none of the cases stores the main status
                            ' itself, "AOP/BOI".
                            Case Else
                                mySQLcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                        End Select
                    Else
                        ' For any other main status the combo text is stored unchanged, for
                        ' example whatever text the combo shows.
                        mySQLcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                    End If
                    ' The residential status comes from this form's combo.
                    mySQLcmd.Parameters.AddWithValue("ResidentialStatus", frmITR5_20.cboResStatus.Text)
                    mySQLcmd.Parameters.AddWithValue("PAFlat", frmITR5_20.txtAddress1.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPremises", frmITR5_20.txtAddress2.Text)
                    mySQLcmd.Parameters.AddWithValue("PARoad", frmITR5_20.txtAddress3.Text)
                    mySQLcmd.Parameters.AddWithValue("PAArea", frmITR5_20.txtAddress4.Text)
                    mySQLcmd.Parameters.AddWithValue("PATown", frmITR5_20.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PADistrict", frmITR5_20.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PAState", frmITR5_20.cboState.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPin", frmITR5_20.txtPIN.Text)
                    mySQLcmd.Parameters.AddWithValue("PASTDCode", frmITR5_20.txtSTDCode.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPhone", frmITR5_20.txtPhoneNo.Text)
                    mySQLcmd.Parameters.AddWithValue("PAMobileNo", frmITR5_20.txtMobileNo1.Text)
                    mySQLcmd.Parameters.AddWithValue("RAMobile", frmITR5_20.txtMobileNo2.Text)
                    mySQLcmd.Parameters.AddWithValue("eFileMail", frmITR5_20.txtEmail1.Text)
                    mySQLcmd.Parameters.AddWithValue("eMail2", frmITR5_20.txtEmail2.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthName", frmITR5_20.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthFName", frmITR5_20.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthPAN", frmITR5_20.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthCap", frmITR5_20.cboCountry.Text)
                    mySQLcmd.Parameters.AddWithValue("CountryName", frmITR5_20.cboCountry.Text)
                    mySQLcmd.Parameters.AddWithValue("ZipCode", frmITR5_20.txtZipCode.Text)

                    ' The insert has to finish before the identity query on the next lines.
                    mySQLcmd.ExecuteNonQuery()
                    mySQLcmd.CommandText = strLastID
                    ' The new organisation's id, as text, becomes the key for its bank rows.
                    intAssesseeNo = mySQLcmd.ExecuteScalar()

                    ' The bank sheet is saved row by row, skipping rows with no IFSC in column 0.
                    For k As Short = 0 To frmITR5_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR5_20.sprSchBA_Sheet1.Cells(k, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                            mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                            mySQLcmd.Parameters.AddWithValue("@IFSCCode", frmITR5_20.sprSchBA_Sheet1.Cells(k, 0).Text)
                            mySQLcmd.Parameters.AddWithValue("@BankName", frmITR5_20.sprSchBA_Sheet1.Cells(k, 1).Text)
                            mySQLcmd.Parameters.AddWithValue("@AccountNumber", frmITR5_20.sprSchBA_Sheet1.Cells(k, 2).Text)
                            mySQLcmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' This branch reads frmITR6_19. Like branch "5" it uses one assessee name instead of
            ' name parts, and it also writes EmpCat plus an extra Bank row flagged for ECS.
            Case "6"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR6_19.txtPAN.Text) & "'"
                intAssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(intAssesseeNo) <= 0 Then
                    ' This list has EmpCat but no AadharNo, unlike the individual branches.
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strLastID As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mySQLcmd As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)

                    mySQLcmd.Parameters.AddWithValue("LastName", frmITR6_19.txtAssesseeName.Text)
                    mySQLcmd.Parameters.AddWithValue("FatherName", frmITR6_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR6_19.txtAssesseeName.Text))
                    mySQLcmd.Parameters.AddWithValue("PAN", frmITR6_19.txtPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("DOB", frmITR6_19.mskDOB.Text)

                    ' The status combo text is stored directly, with none of the mapping done in
                    ' branch "5".
                    mySQLcmd.Parameters.AddWithValue("status", frmITR6_19.cboStatus.Text)
                    mySQLcmd.Parameters.AddWithValue("ResidentialStatus", frmITR6_19.cboResStatus.Text)
                    mySQLcmd.Parameters.AddWithValue("PAFlat", frmITR6_19.txtAddress1.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPremises", frmITR6_19.txtAddress2.Text)
                    mySQLcmd.Parameters.AddWithValue("PARoad", frmITR6_19.txtAddress3.Text)
                    mySQLcmd.Parameters.AddWithValue("PAArea", frmITR6_19.txtAddress4.Text)
                    mySQLcmd.Parameters.AddWithValue("PATown", frmITR6_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PADistrict", frmITR6_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PAState", frmITR6_19.cboState.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPin", frmITR6_19.txtPIN.Text)
                    mySQLcmd.Parameters.AddWithValue("PASTDCode", frmITR6_19.txtSTDCode.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPhone", frmITR6_19.txtPhoneNo.Text)
                    mySQLcmd.Parameters.AddWithValue("PAMobileNo", frmITR6_19.txtMobileNo1.Text)
                    mySQLcmd.Parameters.AddWithValue("RAMobile", frmITR6_19.txtMobileNo2.Text)
                    ' Two email boxes go to eFileMail and eMail2.
                    mySQLcmd.Parameters.AddWithValue("eFileMail", frmITR6_19.txtEmail1.Text)
                    mySQLcmd.Parameters.AddWithValue("eMail2", frmITR6_19.txtEmail2.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthName", frmITR6_19.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthFName", frmITR6_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthPAN", frmITR6_19.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthCap", frmITR6_19.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("EmpCat", frmITR6_19.txtVerificationPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("CountryName", frmITR6_19.cboCountry.Text)
                    mySQLcmd.Parameters.AddWithValue("ZipCode", frmITR6_19.txtZipCode.Text)

                    ' This is the insert whose id the following lines depend on.
                    mySQLcmd.ExecuteNonQuery()
                    mySQLcmd.CommandText = strLastID
                    ' The id must be read before the ECS Bank insert below, or @@Identity would
                    ' return that row's id instead.
                    intAssesseeNo = mySQLcmd.ExecuteScalar()

                    ' Before the per-account rows, one Bank row is written with only the assessee
                    ' number and ECS "Y". A new assessee from this branch therefore has at least
                    ' one Bank row even with an empty sheet.
                    strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)"
                    mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                    ' The same numeric key links the ECS row and the account rows.
                    mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                    mySQLcmd.Parameters.AddWithValue("@ECS", "Y")
                    mySQLcmd.ExecuteNonQuery()
                    ' The account rows are added after the ECS row, one for each sheet row that
                    ' has an IFSC code.
                    For k As Short = 0 To frmITR6_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR6_19.sprSchBA_Sheet1.Cells(k, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                            mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                            mySQLcmd.Parameters.AddWithValue("@IFSCCode", frmITR6_19.sprSchBA_Sheet1.Cells(k, 0).Text)
                            mySQLcmd.Parameters.AddWithValue("@BankName", frmITR6_19.sprSchBA_Sheet1.Cells(k, 1).Text)
                            mySQLcmd.Parameters.AddWithValue("@AccountNumber", frmITR6_19.sprSchBA_Sheet1.Cells(k, 2).Text)
                            mySQLcmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' This branch reads frmITR7_19 and also writes an ECS-flagged Bank row before the
            ' account rows.
            Case "7"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR7_19.txtPAN.Text) & "'"
                ' If this PAN already exists, neither the ECS row nor the account rows are
                ' written.
                intAssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(intAssesseeNo) <= 0 Then
                    ' This list includes AadharNo, AuthCap and EmpCat. Each placeholder must have
                    ' a parameter by the time the command runs.
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strLastID As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    Dim mySQLcmd As MySqlCommand = New MySqlCommand(strsql, cnTPITMysql)

                    mySQLcmd.Parameters.AddWithValue("LastName", frmITR7_19.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("FatherName", frmITR7_19.txtFatherName.Text)
                    mySQLcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR7_19.txtFullName.Text))
                    mySQLcmd.Parameters.AddWithValue("PAN", frmITR7_19.txtPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("DOB", frmITR7_19.mskDOB.Text)

                    ' The status and residential status are both taken as the combos show them.
                    mySQLcmd.Parameters.AddWithValue("status", frmITR7_19.cboStatus.Text)
                    mySQLcmd.Parameters.AddWithValue("ResidentialStatus", frmITR7_19.cboResStatus.Text)
                    mySQLcmd.Parameters.AddWithValue("PAFlat", frmITR7_19.txtAddress1.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPremises", frmITR7_19.txtAddress2.Text)
                    mySQLcmd.Parameters.AddWithValue("PARoad", frmITR7_19.txtAddress3.Text)
                    mySQLcmd.Parameters.AddWithValue("PAArea", frmITR7_19.txtAddress4.Text)
                    mySQLcmd.Parameters.AddWithValue("PATown", frmITR7_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PADistrict", frmITR7_19.txtCity.Text)
                    mySQLcmd.Parameters.AddWithValue("PAState", frmITR7_19.cboState.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPin", frmITR7_19.txtPIN.Text)
                    mySQLcmd.Parameters.AddWithValue("PASTDCode", frmITR7_19.txtSTDCode.Text)
                    mySQLcmd.Parameters.AddWithValue("PAPhone", frmITR7_19.txtPhoneNo.Text)
                    mySQLcmd.Parameters.AddWithValue("PAMobileNo", frmITR7_19.txtMobileNo1.Text)
                    mySQLcmd.Parameters.AddWithValue("RAMobile", frmITR7_19.txtMobileNo2.Text)
                    mySQLcmd.Parameters.AddWithValue("eFileMail", frmITR7_19.txtEmail1.Text)
                    mySQLcmd.Parameters.AddWithValue("eMail2", frmITR7_19.txtEmail2.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthName", frmITR7_19.txtFullName.Text)
                    mySQLcmd.Parameters.AddWithValue("AuthFName", frmITR7_19.txtFatherName.Text)
                    ' The verification PAN here comes from txtVerfPAN, a different control name
                    ' from the other forms.
                    mySQLcmd.Parameters.AddWithValue("AuthPAN", frmITR7_19.txtVerfPAN.Text)
                    mySQLcmd.Parameters.AddWithValue("CountryName", frmITR7_19.cboCountry.Text)
                    mySQLcmd.Parameters.AddWithValue("ZipCode", frmITR7_19.txtZipCode.Text)

                    ' This runs the insert whose generated id the next query returns.
                    mySQLcmd.ExecuteNonQuery()
                    mySQLcmd.CommandText = strLastID
                    ' The id is read on the same connection right after the insert and before the
                    ' ECS row is written.
                    intAssesseeNo = mySQLcmd.ExecuteScalar()

                    ' A Bank row with ECS "Y" is written for this assessee before the rows read
                    ' from the sheet.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                    mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                    mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                    mySQLcmd.Parameters.AddWithValue("@ECS", "Y")
                    mySQLcmd.ExecuteNonQuery()
                    ' Each sheet row with an IFSC code in column 0 then becomes its own Bank row.
                    For k As Short = 0 To frmITR7_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR7_19.sprSchBA_Sheet1.Cells(k, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            mySQLcmd = New MySqlCommand(strsql, cnTPITMysql)
                            ' Each account row shares the numeric key parsed from the identity
                            ' text.
                            mySQLcmd.Parameters.AddWithValue("@AssesseeNo", Val(intAssesseeNo))
                            mySQLcmd.Parameters.AddWithValue("@IFSCCode", frmITR7_19.sprSchBA_Sheet1.Cells(k, 0).Text)
                            mySQLcmd.Parameters.AddWithValue("@BankName", frmITR7_19.sprSchBA_Sheet1.Cells(k, 1).Text)
                            mySQLcmd.Parameters.AddWithValue("@AccountNumber", frmITR7_19.sprSchBA_Sheet1.Cells(k, 2).Text)
                            mySQLcmd.ExecuteNonQuery()
                        End If
                    Next

                End If
        End Select

        ' Gives back the found or newly generated number. Val turns the text into a number: "57"
        ' gives 57, while an empty or unassigned value (an unknown ITRName) gives 0. CLng then
        ' returns it as a Long.
        Return CLng(Val(intAssesseeNo))
    End Function
End Class
