' Finds or creates the assessee record for the return being saved and returns its AssesseeNo.
' SaveGeneralInfo2020 picks the form to read from by the ITR number passed in. It looks up
' AssesseeInfo by that form's PAN. Only when no positive number comes back does it insert a new
' AssesseeInfo row, read the new key back with @@Identity on the same connection, and insert one
' Bank row per filled bank schedule row under that key. All statements share the class's
' cnTPITMysql connection and the strsql string, and none of them runs inside a transaction.
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData


    ''' <summary>
    ''' ITRName selects one of seven branches, "1" to "7", and each branch reads only its own form:
    ''' frmITR1_20, frmITR2_19, frmITR3_19, frmITR4_20, frmITR5_20, frmITR6_19 or frmITR7_19. An
    ''' assessee already stored under the same PAN is never updated, and no bank rows are added for
    ''' it. In that case only its existing number is returned. For example, if the lookup yields
    ''' "15", nothing is written and the result is 15.
    ''' </summary>
    Private Function SaveGeneralInfo2020(ITRName As String) As Long
        ' Holds the key as text in two ways: first the lookup result converted with ToString, then
        ' the @@Identity value from ExecuteScalar, implicitly converted to String. Val turns it
        ' back into a number for the bank rows and for the return value.
        Dim AssesseeNo As String
        ' Each branch follows the same order: look up by PAN, insert AssesseeInfo, read the
        ' identity, insert bank rows. The branches differ in which form they read and which
        ' columns they fill.
        Select Case ITRName
            Case "1"
                ' The PAN is passed through MySqlHelper.EscapeString before it goes between the
                ' single quotes. A quote inside the text therefore cannot end the literal early.
                ' This lookup is built by concatenation, while every insert below uses bound
                ' parameters.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR1_20.txtPAN.Text) & "'"
                ' strsql is declared outside this method, and every branch overwrites it.
                ' Getsqlvalue runs the lookup and its result is stored as text, so the test below
                ' works on a string.
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                ' Val reads leading digits and gives 0 for empty or non-numeric text. A missing
                ' assessee, or a result such as "" or "abc", therefore leads to the insert. A
                ' result such as "15" skips the whole block.
                If Val(AssesseeNo) <= 0 Then
                    ' Parameters are bound by name, so the AddWithValue calls below can come in
                    ' any order. Every placeholder in this column list still needs a matching
                    ' parameter.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)"
                    ' In MySQL, @@Identity returns the last auto-increment value generated on the
                    ' current connection. It must run on the same connection right after the
                    ' AssesseeInfo insert and before any other insert, or it would return a
                    ' different key.
                    Dim strSqlAns As String = "Select @@Identity"
                    ' The connection is opened only when it is not already open, and this method
                    ' never closes it. It is left open for whatever runs next on cnTPITMysql.
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    ' One command object serves two statements here. It runs the insert, then its
                    ' CommandText is replaced with the identity query, so both use the same
                    ' connection and session.
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR1_20.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR1_20.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR1_20.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR1_20.txtFatherName.Text)
                    ' Each name part is trimmed, the parts are joined with single spaces, and the
                    ' result is trimmed again. The outer Trim only removes spaces at the two ends.
                    ' For example, "Ravi", "" and "Kumar" give "Ravi  Kumar" with two inner
                    ' spaces, while "", "", "Kumar" gives "Kumar".
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR1_20.txtFirstName.Text) & " " & Trim(frmITR1_20.txtMiddleName.Text) & " " & Trim(frmITR1_20.txtLastName.Text)))
                    cmd.Parameters.AddWithValue("PAN", frmITR1_20.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR1_20.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR1_20.txtAadharNo.Text)
                    ' For ITRName "1", status and residential status are written as fixed values,
                    ' not read from the form.
                    cmd.Parameters.AddWithValue("status", "Individual")
                    cmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                    cmd.Parameters.AddWithValue("PAFlat", frmITR1_20.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR1_20.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR1_20.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR1_20.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR1_20.txtCity.Text)
                    ' PATown and PADistrict both take the city text box. In every branch the
                    ' district column holds the same value as the town.
                    cmd.Parameters.AddWithValue("PADistrict", frmITR1_20.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR1_20.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR1_20.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR1_20.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR1_20.txtEmail.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR1_20.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR1_20.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR1_20.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR1_20.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("EmpCat", frmITR1_20.cboEmployerCategory.Text)
                    ' Once this insert succeeds, the AssesseeInfo row stays even if a later
                    ' statement throws, because nothing here is wrapped in a transaction.
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = strSqlAns
                    ' The identity value replaces the empty or zero lookup result in AssesseeNo.
                    ' From here on, AssesseeNo is the new row's key for the bank inserts and for
                    ' the return value.
                    AssesseeNo = cmd.ExecuteScalar

                    ' The index runs from 0 to NonEmptyRowCount - 1. When the count is 0 the loop
                    ' body never runs and no Bank rows are written. The index is a Short, so it
                    ' cannot pass 32767.
                    For i As Short = 0 To frmITR1_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        ' Column 0 holds the IFSC code. A row whose IFSC cell is blank is skipped
                        ' even when its bank name or account number cells are filled.
                        If frmITR1_20.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            ' A new command is built for each row, so parameters from the previous
                            ' row are not carried over. The command still uses the same shared
                            ' connection.
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            ' Val converts the text key back to a number for the foreign key.
                            ' Every bank row in this branch gets the identity read just above.
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR1_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR1_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR1_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' Adds STD code, landline, second mobile, country and zip code columns that ITR1 does
            ' not fill, and does not fill EmpCat. Residential status is again a fixed value.
            Case "4"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR4_20.txtPAN.Text) & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then

                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)"
                    Dim strSqlAns As String = "Select @@Identity"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR4_20.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR4_20.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR4_20.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR4_20.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR4_20.txtFirstName.Text) & " " & Trim(frmITR4_20.txtMiddleName.Text) & " " & Trim(frmITR4_20.txtLastName.Text)))
                    cmd.Parameters.AddWithValue("PAN", frmITR4_20.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR4_20.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR4_20.txtAadharNo.Text)
                    ' Unlike the ITR1 branch, status comes from the form's status combo box, while
                    ' residential status below stays fixed.
                    cmd.Parameters.AddWithValue("status", frmITR4_20.cboStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR4_20.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR4_20.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR4_20.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR4_20.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR4_20.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR4_20.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR4_20.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR4_20.txtPIN.Text)
                    cmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR4_20.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR4_20.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR4_20.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR4_20.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR4_20.txtEmail.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR4_20.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR4_20.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR4_20.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR4_20.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR2_19.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR2_19.txtZipCode.Text)

                    ' The insert and the identity read that follows keep the same order as in the
                    ' other branches. Keep the identity query on this same command and connection.
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = strSqlAns
                    AssesseeNo = cmd.ExecuteScalar
                    ' This is the same bank schedule loop as in ITR1. Columns 0, 1 and 2 map to
                    ' IFSC code, bank name and account number.
                    For i As Short = 0 To frmITR4_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR4_20.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR4_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR4_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR4_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' ITR2 fills both e-mail columns, eFileMail and eMail2, and both mobile columns.
            ' Residential status is taken from the form's own combo box, not fixed.
            Case "2"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR2_19.txtPAN.Text) & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strSqlAns As String = "Select @@Identity"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR2_19.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR2_19.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR2_19.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR2_19.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR2_19.txtFirstName.Text) & " " & Trim(frmITR2_19.txtMiddleName.Text) & " " & Trim(frmITR2_19.txtLastName.Text)))
                    cmd.Parameters.AddWithValue("PAN", frmITR2_19.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR2_19.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR2_19.txtAadharNo.Text)
                    cmd.Parameters.AddWithValue("status", frmITR2_19.cboStatus.Text)
                    ' Residential status is read from cboResStatus, so whatever text the combo
                    ' shows is stored as is.
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR2_19.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR2_19.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR2_19.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR2_19.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR2_19.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR2_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR2_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR2_19.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR2_19.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR2_19.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR2_19.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR2_19.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR2_19.txtMobileNo2.Text)
                    ' txtEmail1 goes to eFileMail and txtEmail2 to eMail2. The ITR1 and ITR4 forms
                    ' have only one e-mail box, and their branches leave eMail2 unset.
                    cmd.Parameters.AddWithValue("eFileMail", frmITR2_19.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR2_19.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR2_19.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR2_19.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR2_19.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR2_19.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR2_19.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR2_19.txtZipCode.Text)

                    cmd.ExecuteNonQuery()
                    cmd.CommandText = strSqlAns
                    AssesseeNo = cmd.ExecuteScalar
                    ' Bank rows are keyed by the identity just read. A blank IFSC cell skips the
                    ' row.
                    For i As Short = 0 To frmITR2_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR2_19.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR2_19.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR2_19.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR2_19.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' Uses the same column list and the same control-to-column mapping as the ITR2 branch,
            ' but reads frmITR3_19. A change to one of these two branches usually needs the same
            ' change in the other.
            Case "3"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR3_19.txtPAN.Text) & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strSqlAns As String = "Select @@Identity"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR3_19.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR3_19.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR3_19.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR3_19.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR3_19.txtFirstName.Text) & " " & Trim(frmITR3_19.txtMiddleName.Text) & " " & Trim(frmITR3_19.txtLastName.Text)))
                    cmd.Parameters.AddWithValue("PAN", frmITR3_19.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR3_19.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR3_19.txtAadharNo.Text)
                    cmd.Parameters.AddWithValue("status", frmITR3_19.cboStatus.Text)
                    ' Residential status and status both come from this form's combo boxes, as in
                    ' ITR2.
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR3_19.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR3_19.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR3_19.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR3_19.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR3_19.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR3_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR3_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR3_19.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR3_19.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR3_19.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR3_19.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR3_19.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR3_19.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR3_19.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR3_19.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR3_19.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR3_19.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR3_19.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR3_19.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR3_19.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR3_19.txtZipCode.Text)

                    ' The insert runs first, then the command text is swapped to the identity
                    ' query on the same command.
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = strSqlAns
                    AssesseeNo = cmd.ExecuteScalar
                    ' Rows with an empty column 0 are skipped. Each remaining row becomes one Bank
                    ' record for the new assessee.
                    For i As Short = 0 To frmITR3_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR3_19.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR3_19.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR3_19.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR3_19.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' ITR5 stores an organisation, not a person, so there are no first or middle name
            ' columns and no AadharNo. The organisation name fills both LastName and AssesseeName.
            Case "5"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR5_20.txtPAN.Text) & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strSqlAns As String = "Select @@Identity"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)


                    ' The untrimmed organisation name goes to LastName, while AssesseeName below
                    ' gets the trimmed text. The two columns can differ only by leading or
                    ' trailing spaces.
                    cmd.Parameters.AddWithValue("LastName", frmITR5_20.txtOrgName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR5_20.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR5_20.txtOrgName.Text))
                    cmd.Parameters.AddWithValue("PAN", frmITR5_20.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR5_20.mskDOB.Text)
                    ' Only the status "AOP/BOI" is refined by the sub-status combo box. Any other
                    ' status text is stored unchanged by the Else branch.
                    If frmITR5_20.cboStatus.Text = "AOP/BOI" Then
                        ' Each Case must match the combo box text exactly, including spelling and
                        ' punctuation. Text that matches none of them falls to Case Else.
                        Select Case frmITR5_20.cboSubStatus.Text
                            Case "Partnership Firm"
                                cmd.Parameters.AddWithValue("status", "Professional Firm")
                            Case "Limited Liability Partnership"
                                cmd.Parameters.AddWithValue("status", "Limited Liability Firm")
                            Case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                cmd.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act")
                            ' Two sub-status texts map to the same stored status, "Co-operative
                            ' Society".
                            Case "Cooperative Society", "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                cmd.Parameters.AddWithValue("status", "Co-operative Society")
                            Case "Private Discretionary Trust"
                                cmd.Parameters.AddWithValue("status", "Private Discretionary Trust")
                            ' This sub-status stores an empty status string, not the sub-status
                            ' text.
                            Case "Estate of the deseased"
                                cmd.Parameters.AddWithValue("status", "")
                            Case "Any other Trust/Institution (same as PDT)"
                                cmd.Parameters.AddWithValue("status", "AOP(Trust)")
                            Case "Other Cooperative Bank"
                                cmd.Parameters.AddWithValue("status", "Co-operative Bank")
                            ' An AOP/BOI sub-status that is not listed above stores "AOP/BOI"
                            ' itself, since this reads cboStatus, not cboSubStatus.
                            Case Else
                                cmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                        End Select
                    Else
                        ' For statuses other than AOP/BOI, the combo text is stored directly.
                        cmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                    End If

                    ' The remaining parameters mirror the ITR2 and ITR3 mapping, with both mobile
                    ' and both e-mail columns filled from this form.
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR5_20.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR5_20.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR5_20.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR5_20.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR5_20.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR5_20.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR5_20.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR5_20.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR5_20.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR5_20.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR5_20.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR5_20.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR5_20.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR5_20.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR5_20.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR5_20.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR5_20.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR5_20.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR5_20.cboCountry.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR5_20.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR5_20.txtZipCode.Text)

                    ' As in the other branches, the key read by the identity query right after
                    ' this insert becomes AssesseeNo.
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = strSqlAns
                    AssesseeNo = cmd.ExecuteScalar
                    ' Same bank schedule loop as the other branches, reading frmITR5_20's sheet.
                    For i As Short = 0 To frmITR5_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR5_20.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR5_20.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR5_20.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR5_20.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' ITR6 also stores an organisation name, with no Aadhaar column. Unlike ITR1 to ITR5,
            ' it writes an extra Bank row flagged with ECS before the schedule rows.
            Case "6"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR6_19.txtPAN.Text) & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strSqlAns As String = "Select @@Identity"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    ' The assessee name text box fills LastName untrimmed and AssesseeName
                    ' trimmed.
                    cmd.Parameters.AddWithValue("LastName", frmITR6_19.txtAssesseeName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR6_19.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR6_19.txtAssesseeName.Text))
                    cmd.Parameters.AddWithValue("PAN", frmITR6_19.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR6_19.mskDOB.Text)
                    ' Status and residential status come straight from the form's combo boxes,
                    ' with no sub-status mapping.
                    cmd.Parameters.AddWithValue("status", frmITR6_19.cboStatus.Text)
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR6_19.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR6_19.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR6_19.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR6_19.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR6_19.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR6_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR6_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR6_19.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR6_19.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR6_19.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR6_19.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR6_19.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR6_19.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR6_19.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR6_19.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR6_19.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR6_19.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR6_19.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR6_19.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("EmpCat", frmITR6_19.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR6_19.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR6_19.txtZipCode.Text)
                    ' The insert and the identity read keep the same order and connection as in
                    ' the other branches.
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = strSqlAns
                    AssesseeNo = cmd.ExecuteScalar
                    ' This Bank row holds only AssesseeNo and ECS = "Y". It is written once per
                    ' new assessee, before and apart from any schedule rows.
                    strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)"
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                    cmd.Parameters.AddWithValue("@ECS", "Y")
                    cmd.ExecuteNonQuery()
                    ' Schedule rows follow the ECS row, so the first Bank record written for this
                    ' assessee is always the ECS one.
                    For i As Short = 0 To frmITR6_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR6_19.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR6_19.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR6_19.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR6_19.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' ITR7 lists AadharNo, AuthCap and EmpCat in its column list, but the parameters added
            ' below do not include them.
            Case "7"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR7_19.txtPAN.Text) & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim strSqlAns As String = "Select @@Identity"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    ' The form's full name text box fills LastName, AssesseeName (trimmed) and,
                    ' below, AuthName, so all three hold the same name.
                    cmd.Parameters.AddWithValue("LastName", frmITR7_19.txtFullName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR7_19.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR7_19.txtFullName.Text))
                    cmd.Parameters.AddWithValue("PAN", frmITR7_19.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR7_19.mskDOB.Text)
                    cmd.Parameters.AddWithValue("status", frmITR7_19.cboStatus.Text)
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR7_19.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR7_19.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR7_19.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR7_19.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR7_19.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR7_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR7_19.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR7_19.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR7_19.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR7_19.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR7_19.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR7_19.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR7_19.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR7_19.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR7_19.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR7_19.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR7_19.txtFatherName.Text)
                    ' The verification PAN is read from a text box named txtVerfPAN on this form,
                    ' not txtVerificationPAN as on the others.
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR7_19.txtVerfPAN.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR7_19.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR7_19.txtZipCode.Text)
                    ' The identity query below must run before the ECS and schedule inserts,
                    ' because both need the new key.
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = strSqlAns
                    AssesseeNo = cmd.ExecuteScalar
                    ' As in ITR6, one Bank row flagged ECS = "Y" is written for the new assessee
                    ' ahead of the schedule rows.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                    cmd.Parameters.AddWithValue("@ECS", "Y")
                    cmd.ExecuteNonQuery()
                    ' Same schedule loop as the other branches, reading frmITR7_19's sheet. Blank
                    ' IFSC rows are skipped.
                    For i As Short = 0 To frmITR7_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR7_19.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR7_19.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR7_19.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR7_19.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next

                End If

        End Select
        ' Val gives a Double, which is converted to the Long return type. The result is the
        ' existing number when the PAN was found, or the new identity when a row was inserted.
        Return Val(AssesseeNo)
    End Function
End Class
