' Saves an assessee's general details from one of the ITR entry forms into the AssesseeInfo and
' Bank tables and returns the assessee's number. The form is chosen by the number passed in. Its
' PAN is looked up first. A match returns the stored number and writes nothing; no match inserts a
' new AssesseeInfo row, reads back its identity value on the same connection, and uses that value
' as the key for the Bank rows. Forms 1, 4, 6 and 7 also add one bank row from their bank text
' boxes, flagged ECS "Y", and every form adds each grid row whose first cell is filled. All steps
' share the cnTPIT connection, which is opened when needed and left open, and the strsql text
' variable, which is overwritten at every step.
Partial Public Class clsSaveData

    ''' <summary>
    ''' Returns the AssesseeNo stored for the PAN on the chosen form, or the identity of the row
    ''' inserted for it. ITRName is compared as text, so "1" matches but 1 formatted as "01" would
    ''' not. The method reads controls on the default instances of the forms directly, so the chosen
    ''' form must already hold the user's entries. The result comes from Val on the text kept in
    ''' AssesseeNo; Val returns a Double, which is narrowed to Long on return.
    ''' </summary>
    Private Function SaveGeneralInfo(ByVal ITRName As String) As Long

        ' Holds text in two stages: first the lookup result converted with ToString, then the
        ' identity value from ExecuteScalar, converted implicitly to String. Every later use
        ' passes it through Val to turn it back into a number.
        Dim AssesseeNo As String

        ' Each Case repeats the same pattern (lookup, insert, identity read-back, bank rows) but
        ' reads its own form and sends its own column set. A change to the shared steps has to be
        ' made in all seven branches. For a value outside "1" to "7", no row is read or written.
        Select Case ITRName
            Case "1"
                'Save for ITR1
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR1.txtPAN.Text, "'", "''") & "'"
                ' Getsqlvalue runs the lookup with no transaction. Its result is turned to text so
                ' that the Val test below can treat any result that doesn't parse to a positive
                ' number as "not found".
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                ' A PAN that is already stored returns its number unchanged. No AssesseeInfo
                ' column is updated and no Bank row is added on that path, so edits to an existing
                ' assessee's details on the form are not saved by this method.
                If Val(AssesseeNo) <= 0 Then
                    ' The ITR1 column list includes EmpCat, but it has no STD code, landline
                    ' phone, second mobile, second e-mail, country or zip columns. Every @name in
                    ' the VALUES list must have a matching AddWithValue below, or the insert fails
                    ' when it runs.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat," _
                        & "PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)" _
                        & "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea," _
                            & "@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)"

                    ' SELECT @@Identity returns the last identity value created in this
                    ' connection's session. That is why it has to run on cnTPIT right after the
                    ' AssesseeInfo insert and before any Bank insert: a Bank insert that created
                    ' an identity value would change what it returns.
                    Dim str = "Select @@Identity"

                    ' The connection is opened only if it is not already open, and this method
                    ' never closes it. Both the insert and the @@Identity read depend on running
                    ' in one open session.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    ' The insert values go in as parameters built from the form's control text, so
                    ' quotes in names or addresses need no escaping here. AddWithValue sends each
                    ' value as a string parameter.
                    Dim cmdDB As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, cnTPIT)

                    cmdDB.Parameters.AddWithValue("FirstName", frmITR1.txtFirstName.Text)
                    cmdDB.Parameters.AddWithValue("MiddleName", frmITR1.txtMiddleName.Text)
                    cmdDB.Parameters.AddWithValue("LastName", frmITR1.txtLastName.Text)
                    cmdDB.Parameters.AddWithValue("FatherName", frmITR1.txtFatherName.Text)
                    ' The display name joins the trimmed first, middle and last names with single
                    ' spaces, then trims the ends. For example, "First", an empty middle name and
                    ' " Last " give "First" & " " & "" & " " & "Last", which is "First  Last": the
                    ' two spaces inside stay, because only the ends are trimmed.
                    cmdDB.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR1.txtFirstName.Text) & " " & Trim(frmITR1.txtMiddleName.Text) & " " & Trim(frmITR1.txtLastName.Text)))
                    cmdDB.Parameters.AddWithValue("PAN", frmITR1.txtPAN.Text)
                    ' DOB is sent exactly as the masked box shows it. The text's format, including
                    ' any unfilled mask characters, is what reaches the column.
                    cmdDB.Parameters.AddWithValue("DOB", frmITR1.mskDOB.Text)
                    cmdDB.Parameters.AddWithValue("AadharNo", frmITR1.txtAadharNo.Text)
                    ' For ITR1, status and residential status are fixed text rather than read from
                    ' the form, so every new ITR1 assessee is saved as an individual resident.
                    cmdDB.Parameters.AddWithValue("status", "Individual")
                    cmdDB.Parameters.AddWithValue("ResidentialStatus", "Resident")
                    cmdDB.Parameters.AddWithValue("PAFlat", frmITR1.txtAddress1.Text)
                    cmdDB.Parameters.AddWithValue("PAPremises", frmITR1.txtAddress2.Text)
                    cmdDB.Parameters.AddWithValue("PARoad", frmITR1.txtAddress3.Text)
                    cmdDB.Parameters.AddWithValue("PAArea", frmITR1.txtAddress4.Text)
                    cmdDB.Parameters.AddWithValue("PATown", frmITR1.txtCity.Text)
                    ' PATown and PADistrict both take the city box, so the two columns always hold
                    ' the same text for a new record.
                    cmdDB.Parameters.AddWithValue("PADistrict", frmITR1.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PAState", frmITR1.cboState.Text)
                    cmdDB.Parameters.AddWithValue("PAPin", frmITR1.txtPIN.Text)
                    cmdDB.Parameters.AddWithValue("PAMobileNo", frmITR1.txtMobileNo1.Text)
                    cmdDB.Parameters.AddWithValue("eFileMail", frmITR1.txtEmail.Text)
                    ' The verification name comes from its own box, but the verifier's father's
                    ' name reuses the assessee's father's name box.
                    cmdDB.Parameters.AddWithValue("AuthName", frmITR1.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("AuthFName", frmITR1.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AuthPAN", frmITR1.txtVerificationPAN.Text)
                    cmdDB.Parameters.AddWithValue("AuthCap", frmITR1.cboCapacity.Text)
                    cmdDB.Parameters.AddWithValue("EmpCat", frmITR1.cboEmployerCategory.Text)

                    ' The insert must finish before the command text is switched. The identity
                    ' query that follows reads the value this statement created.
                    cmdDB.ExecuteNonQuery()
                    ' The same command object is reused for the identity query. Its insert
                    ' parameters stay attached, but the new text refers to none of them.
                    cmdDB.CommandText = str

                    ' ExecuteScalar returns the identity as an object, and it is converted to text
                    ' on assignment. For example, a new identity of 57 becomes "57", and Val later
                    ' turns it back into 57 for the Bank rows and the return value.
                    AssesseeNo = cmdDB.ExecuteScalar()

                    ' The main bank account from the form's bank text boxes is saved first, with
                    ' ECS set to "Y". Grid accounts added below leave ECS unset, so this is the
                    ' one row per new ITR1 assessee flagged for ECS.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"

                    cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                    ' The foreign key is the numeric form of the identity just read, so this row
                    ' belongs to the AssesseeInfo row inserted above.
                    cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                    cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR1.txtIFSCCODE.Text)
                    cmdDB.Parameters.AddWithValue("@BankName", frmITR1.txtBankName.Text)
                    cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR1.txtbankAccountNumber.Text)
                    cmdDB.Parameters.AddWithValue("@ECS", "Y")


                    cmdDB.ExecuteNonQuery()

                    ' The loop visits row indexes 0 to NonEmptyRowCount - 1 of the bank grid. For
                    ' example, a count of 3 visits rows 0, 1 and 2. With a count of 0 the loop
                    ' body never runs, and only the ECS row above is saved.
                    For i As Short = 0 To frmITR1.sprSchBA_Sheet1.NonEmptyRowCount - 1

                        ' A row is saved only if its first cell, the IFSC code, has text. A row
                        ' with a bank name or account number but no IFSC code is skipped.
                        If frmITR1.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            ' Grid columns map as 0 = IFSC code, 1 = bank name and 2 = account
                            ' number. A new command is built for each row, so parameters from the
                            ' previous row never carry over.
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"

                            cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                            cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR1.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmdDB.Parameters.AddWithValue("@BankName", frmITR1.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR1.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmdDB.ExecuteNonQuery()
                        End If

                    Next
                End If
            ' The ITR4 branch follows the ITR1 steps, reading frmITR4 instead, and adds the
            ' landline, second mobile, country and zip code columns.
            Case "4"
                'save for ITR4
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR4.txtPAN.Text, "'", "''") & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                ' As in the other branches, a PAN found here returns its stored number and skips
                ' all inserts below.
                If Val(AssesseeNo) <= 0 Then
                    ' Unlike ITR1, this column list has no EmpCat but adds PASTDCode, PAPhone,
                    ' RAMobile, CountryName and ZipCode. Each @name here must have a parameter
                    ' added further down.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat," _
                        & "PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap," _
                        & "PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)" _
                        & "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea," _
                            & "@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone," _
                            & "@RAMobile,@CountryName,@ZipCode)"
                    Dim str = "Select @@Identity"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmdDB As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, cnTPIT)

                    cmdDB.Parameters.AddWithValue("FirstName", frmITR4.txtFirstName.Text)
                    cmdDB.Parameters.AddWithValue("MiddleName", frmITR4.txtMiddleName.Text)
                    cmdDB.Parameters.AddWithValue("LastName", frmITR4.txtLastName.Text)
                    cmdDB.Parameters.AddWithValue("FatherName", frmITR4.txtFatherName.Text)
                    ' The same trimmed first-middle-last join as ITR1 builds the display name, so
                    ' an empty middle name also leaves two spaces between first and last.
                    cmdDB.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR4.txtFirstName.Text) & " " & Trim(frmITR4.txtMiddleName.Text) & " " & Trim(frmITR4.txtLastName.Text)))
                    cmdDB.Parameters.AddWithValue("PAN", frmITR4.txtPAN.Text)
                    cmdDB.Parameters.AddWithValue("DOB", frmITR4.mskDOB.Text)
                    cmdDB.Parameters.AddWithValue("AadharNo", frmITR4.txtAadharNo.Text)
                    ' Status is taken from the form's status list here, while ITR1 uses fixed
                    ' text.
                    cmdDB.Parameters.AddWithValue("status", frmITR4.cboStatus.Text)
                    cmdDB.Parameters.AddWithValue("PAFlat", frmITR4.txtAddress1.Text)
                    cmdDB.Parameters.AddWithValue("PAPremises", frmITR4.txtAddress2.Text)
                    cmdDB.Parameters.AddWithValue("PARoad", frmITR4.txtAddress3.Text)
                    cmdDB.Parameters.AddWithValue("PAArea", frmITR4.txtAddress4.Text)
                    cmdDB.Parameters.AddWithValue("PATown", frmITR4.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PADistrict", frmITR4.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PAState", frmITR4.cboState.Text)
                    cmdDB.Parameters.AddWithValue("PAPin", frmITR4.txtPIN.Text)
                    ' The STD code and landline number are kept in separate columns, and the
                    ' second mobile goes to RAMobile.
                    cmdDB.Parameters.AddWithValue("PASTDCode", frmITR4.txtSTDCode.Text)
                    cmdDB.Parameters.AddWithValue("PAPhone", frmITR4.txtPhoneNo.Text)
                    cmdDB.Parameters.AddWithValue("PAMobileNo", frmITR4.txtMobileNo1.Text)
                    cmdDB.Parameters.AddWithValue("RAMobile", frmITR4.txtMobileNo2.Text)
                    cmdDB.Parameters.AddWithValue("eFileMail", frmITR4.txtEmail.Text)
                    cmdDB.Parameters.AddWithValue("AuthName", frmITR4.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("AuthFName", frmITR4.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AuthPAN", frmITR4.txtVerificationPAN.Text)
                    cmdDB.Parameters.AddWithValue("AuthCap", frmITR4.cboCapacity.Text)
                    cmdDB.Parameters.AddWithValue("CountryName", frmITR2.cboCountry.Text)
                    cmdDB.Parameters.AddWithValue("ZipCode", frmITR2.txtZipCode.Text)

                    cmdDB.ExecuteNonQuery()
                    cmdDB.CommandText = str

                    ' The identity read-back must follow the AssesseeInfo insert on the same open
                    ' connection, as in the ITR1 branch.
                    AssesseeNo = cmdDB.ExecuteScalar()

                    ' This branch also saves the form's main bank account with ECS "Y" before any
                    ' grid rows.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"

                    cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                    cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR4.txtIFSCCODE.Text)
                    cmdDB.Parameters.AddWithValue("@BankName", frmITR4.txtBankName.Text)
                    cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR4.txtbankAccountNumber.Text)
                    cmdDB.Parameters.AddWithValue("@ECS", "Y")


                    cmdDB.ExecuteNonQuery()

                    ' Grid rows are saved only when the IFSC cell has text, keyed to the new
                    ' assessee, with ECS left unset.
                    For i As Short = 0 To frmITR4.sprSchBA_Sheet1.NonEmptyRowCount - 1

                        If frmITR4.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"

                            cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                            cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR4.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmdDB.Parameters.AddWithValue("@BankName", frmITR4.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR4.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmdDB.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' The ITR2 branch reads frmITR2 and sends both mobile numbers, both e-mail addresses,
            ' a chosen residential status, country and zip. It saves no ECS-flagged bank row.
            Case "2"

                'save for ITR2
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR2.txtPAN.Text, "'", "''") & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    ' This column list adds RAMobile and eMail2 to the ITR4 set and has no EmpCat.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat," _
                        & "PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap," _
                        & "CountryName,ZipCode,PASTDCode,PAPhone)" _
                        & "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea," _
                            & "@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap," _
                            & "@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim str = "Select @@Identity"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmdDB As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, cnTPIT)

                    cmdDB.Parameters.AddWithValue("FirstName", frmITR2.txtFirstName.Text)
                    cmdDB.Parameters.AddWithValue("MiddleName", frmITR2.txtMiddleName.Text)
                    cmdDB.Parameters.AddWithValue("LastName", frmITR2.txtLastName.Text)
                    cmdDB.Parameters.AddWithValue("FatherName", frmITR2.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR2.txtFirstName.Text) & " " & Trim(frmITR2.txtMiddleName.Text) & " " & Trim(frmITR2.txtLastName.Text)))
                    cmdDB.Parameters.AddWithValue("PAN", frmITR2.txtPAN.Text)
                    cmdDB.Parameters.AddWithValue("DOB", frmITR2.mskDOB.Text)
                    cmdDB.Parameters.AddWithValue("AadharNo", frmITR2.txtAadharNo.Text)
                    cmdDB.Parameters.AddWithValue("status", frmITR2.cboStatus.Text)
                    ' Residential status comes from the form's list, so it is not limited to the
                    ' fixed "Resident" used for ITR1.
                    cmdDB.Parameters.AddWithValue("ResidentialStatus", frmITR2.cboResStatus.Text)
                    cmdDB.Parameters.AddWithValue("PAFlat", frmITR2.txtAddress1.Text)
                    cmdDB.Parameters.AddWithValue("PAPremises", frmITR2.txtAddress2.Text)
                    cmdDB.Parameters.AddWithValue("PARoad", frmITR2.txtAddress3.Text)
                    cmdDB.Parameters.AddWithValue("PAArea", frmITR2.txtAddress4.Text)
                    cmdDB.Parameters.AddWithValue("PATown", frmITR2.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PADistrict", frmITR2.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PAState", frmITR2.cboState.Text)
                    cmdDB.Parameters.AddWithValue("PAPin", frmITR2.txtPIN.Text)
                    cmdDB.Parameters.AddWithValue("PASTDCode", frmITR2.txtSTDCode.Text)
                    cmdDB.Parameters.AddWithValue("PAPhone", frmITR2.txtPhoneNo.Text)
                    cmdDB.Parameters.AddWithValue("PAMobileNo", frmITR2.txtMobileNo1.Text)
                    cmdDB.Parameters.AddWithValue("RAMobile", frmITR2.txtMobileNo2.Text)
                    ' The first e-mail box fills eFileMail and the second fills eMail2.
                    cmdDB.Parameters.AddWithValue("eFileMail", frmITR2.txtEmail1.Text)
                    cmdDB.Parameters.AddWithValue("eMail2", frmITR2.txtEmail2.Text)
                    cmdDB.Parameters.AddWithValue("AuthName", frmITR2.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("AuthFName", frmITR2.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AuthPAN", frmITR2.txtVerificationPAN.Text)
                    cmdDB.Parameters.AddWithValue("AuthCap", frmITR2.cboCapacity.Text)
                    cmdDB.Parameters.AddWithValue("CountryName", frmITR2.cboCountry.Text)
                    cmdDB.Parameters.AddWithValue("ZipCode", frmITR2.txtZipCode.Text)


                    cmdDB.ExecuteNonQuery()
                    cmdDB.CommandText = str

                    ' After the identity is read, this branch goes straight to the grid. A new
                    ' ITR2 assessee's Bank rows come only from grid rows that have an IFSC code.
                    AssesseeNo = cmdDB.ExecuteScalar()

                    ' For example, a grid count of 2 with an empty IFSC cell in row 1 saves only
                    ' row 0.
                    For i As Short = 0 To frmITR2.sprSchBA_Sheet1.NonEmptyRowCount - 1

                        If frmITR2.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"

                            cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                            cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR2.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmdDB.Parameters.AddWithValue("@BankName", frmITR2.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR2.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmdDB.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' The ITR3 branch mirrors ITR2 and reads frmITR3. It also lists EmpCat among its
            ' columns.
            Case "3"
                'save for ITR3
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR3.txtPAN.Text, "'", "''") & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    ' Both EmpCat and the ITR2 contact columns appear here. Any column added to
                    ' this list needs its @name added to VALUES and a matching parameter below.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat," _
                        & "PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)" _
                        & "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea," _
                            & "@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim str = "Select @@Identity"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmdDB As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, cnTPIT)

                    cmdDB.Parameters.AddWithValue("FirstName", frmITR3.txtFirstName.Text)
                    cmdDB.Parameters.AddWithValue("MiddleName", frmITR3.txtMiddleName.Text)
                    cmdDB.Parameters.AddWithValue("LastName", frmITR3.txtLastName.Text)
                    cmdDB.Parameters.AddWithValue("FatherName", frmITR3.txtFatherName.Text)
                    ' The display name is built from the three name boxes by the same trimmed join
                    ' as the other individual forms.
                    cmdDB.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR3.txtFirstName.Text) & " " & Trim(frmITR3.txtMiddleName.Text) & " " & Trim(frmITR3.txtLastName.Text)))
                    cmdDB.Parameters.AddWithValue("PAN", frmITR3.txtPAN.Text)
                    cmdDB.Parameters.AddWithValue("DOB", frmITR3.mskDOB.Text)
                    cmdDB.Parameters.AddWithValue("AadharNo", frmITR3.txtAadharNo.Text)
                    cmdDB.Parameters.AddWithValue("status", frmITR3.cboStatus.Text)
                    cmdDB.Parameters.AddWithValue("ResidentialStatus", frmITR3.cboResStatus.Text)
                    cmdDB.Parameters.AddWithValue("PAFlat", frmITR3.txtAddress1.Text)
                    cmdDB.Parameters.AddWithValue("PAPremises", frmITR3.txtAddress2.Text)
                    cmdDB.Parameters.AddWithValue("PARoad", frmITR3.txtAddress3.Text)
                    cmdDB.Parameters.AddWithValue("PAArea", frmITR3.txtAddress4.Text)
                    cmdDB.Parameters.AddWithValue("PATown", frmITR3.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PADistrict", frmITR3.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PAState", frmITR3.cboState.Text)
                    cmdDB.Parameters.AddWithValue("PAPin", frmITR3.txtPIN.Text)
                    cmdDB.Parameters.AddWithValue("PASTDCode", frmITR3.txtSTDCode.Text)
                    cmdDB.Parameters.AddWithValue("PAPhone", frmITR3.txtPhoneNo.Text)
                    cmdDB.Parameters.AddWithValue("PAMobileNo", frmITR3.txtMobileNo1.Text)
                    cmdDB.Parameters.AddWithValue("RAMobile", frmITR3.txtMobileNo2.Text)
                    cmdDB.Parameters.AddWithValue("eFileMail", frmITR3.txtEmail1.Text)
                    cmdDB.Parameters.AddWithValue("eMail2", frmITR3.txtEmail2.Text)
                    cmdDB.Parameters.AddWithValue("AuthName", frmITR3.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("AuthFName", frmITR3.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AuthPAN", frmITR3.txtVerificationPAN.Text)
                    cmdDB.Parameters.AddWithValue("AuthCap", frmITR3.cboCapacity.Text)
                    cmdDB.Parameters.AddWithValue("CountryName", frmITR3.cboCountry.Text)
                    cmdDB.Parameters.AddWithValue("ZipCode", frmITR3.txtZipCode.Text)

                    cmdDB.ExecuteNonQuery()
                    cmdDB.CommandText = str

                    ' The identity must be read before the grid loop, because each grid row's
                    ' AssesseeNo comes from it.
                    AssesseeNo = cmdDB.ExecuteScalar()


                    ' As with ITR2, no ECS-flagged row is written. Only grid rows with an IFSC
                    ' code become Bank rows.
                    For i As Short = 0 To frmITR3.sprSchBA_Sheet1.NonEmptyRowCount - 1

                        If frmITR3.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"

                            cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                            cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR3.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmdDB.Parameters.AddWithValue("@BankName", frmITR3.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR3.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmdDB.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' The ITR5 branch saves an organisation: there are no first or middle name columns and
            ' no Aadhaar number, and the status stored can be a mapped name instead of the form's
            ' text.
            Case "5"
                'save for ITR5
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR5.txtPAN.Text, "'", "''") & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    ' Compared with the individual forms, FirstName, MiddleName and AadharNo are
                    ' absent, so those columns are not supplied for a new ITR5 record.
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat," _
                        & "PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap," _
                        & "CountryName,ZipCode,PASTDCode,PAPhone)" _
                        & "values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea," _
                            & "@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap," _
                            & "@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim str = "Select @@Identity"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmdDB As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, cnTPIT)


                    ' The organisation name fills both LastName and AssesseeName. AssesseeName is
                    ' trimmed at both ends; LastName keeps the text as typed.
                    cmdDB.Parameters.AddWithValue("LastName", frmITR5.txtOrgName.Text)
                    cmdDB.Parameters.AddWithValue("FatherName", frmITR5.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AssesseeName", Trim(frmITR5.txtOrgName.Text))
                    cmdDB.Parameters.AddWithValue("PAN", frmITR5.txtPAN.Text)
                    cmdDB.Parameters.AddWithValue("DOB", frmITR5.mskDOB.Text)

                    ' Only the "AOP/BOI" status looks at the sub-status; every other status is
                    ' stored as shown in the list. Because the branches exclude each other,
                    ' exactly one status parameter is added.
                    If frmITR5.cboStatus.Text = "AOP/BOI" Then
                        ' The sub-status text is matched exactly, including spelling and spacing.
                        ' For example, "Limited Liability Partnership" is stored as "Limited
                        ' Liability Firm".
                        Select Case frmITR5.cboSubStatus.Text
                            Case "Partnership Firm"
                                cmdDB.Parameters.AddWithValue("status", "Professional Firm")
                            Case "Limited Liability Partnership"
                                cmdDB.Parameters.AddWithValue("status", "Limited Liability Firm")
                            Case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                cmdDB.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act")
                            Case "Cooperative Society"
                                cmdDB.Parameters.AddWithValue("status", "Co-operative Society")
                            ' Two sub-statuses share one result: both "Cooperative Society" and
                            ' this entry are stored as "Co-operative Society".
                            Case "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                cmdDB.Parameters.AddWithValue("status", "Co-operative Society")
                            Case "Private Discretionary Trust"
                                cmdDB.Parameters.AddWithValue("status", "Private Discretionary Trust")
                            Case "Estate of the deseased"
                                cmdDB.Parameters.AddWithValue("status", "")
                            Case "Any other Trust/Institution (same as PDT)"
                                cmdDB.Parameters.AddWithValue("status", "AOP(Trust)")
                            Case "Other Cooperative Bank"
                                cmdDB.Parameters.AddWithValue("status", "Co-operative Bank")
                            ' A sub-status not named above keeps the main status, so the stored
                            ' value is "AOP/BOI".
                            Case Else
                                cmdDB.Parameters.AddWithValue("status", frmITR5.cboStatus.Text)
                        End Select
                    Else
                        ' For example, a status other than "AOP/BOI" is stored unchanged, whatever
                        ' the sub-status list shows.
                        cmdDB.Parameters.AddWithValue("status", frmITR5.cboStatus.Text)
                    End If

                    cmdDB.Parameters.AddWithValue("ResidentialStatus", frmITR5.cboResStatus.Text)
                    cmdDB.Parameters.AddWithValue("PAFlat", frmITR5.txtAddress1.Text)
                    cmdDB.Parameters.AddWithValue("PAPremises", frmITR5.txtAddress2.Text)
                    cmdDB.Parameters.AddWithValue("PARoad", frmITR5.txtAddress3.Text)
                    cmdDB.Parameters.AddWithValue("PAArea", frmITR5.txtAddress4.Text)
                    cmdDB.Parameters.AddWithValue("PATown", frmITR5.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PADistrict", frmITR5.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PAState", frmITR5.cboState.Text)
                    cmdDB.Parameters.AddWithValue("PAPin", frmITR5.txtPIN.Text)
                    cmdDB.Parameters.AddWithValue("PASTDCode", frmITR5.txtSTDCode.Text)
                    cmdDB.Parameters.AddWithValue("PAPhone", frmITR5.txtPhoneNo.Text)
                    cmdDB.Parameters.AddWithValue("PAMobileNo", frmITR5.txtMobileNo1.Text)
                    cmdDB.Parameters.AddWithValue("RAMobile", frmITR5.txtMobileNo2.Text)
                    cmdDB.Parameters.AddWithValue("eFileMail", frmITR5.txtEmail1.Text)
                    cmdDB.Parameters.AddWithValue("eMail2", frmITR5.txtEmail2.Text)
                    cmdDB.Parameters.AddWithValue("AuthName", frmITR5.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("AuthFName", frmITR5.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AuthPAN", frmITR5.txtVerificationPAN.Text)
                    cmdDB.Parameters.AddWithValue("AuthCap", frmITR5.cboCountry.Text)
                    cmdDB.Parameters.AddWithValue("CountryName", frmITR5.cboCountry.Text)
                    cmdDB.Parameters.AddWithValue("ZipCode", frmITR5.txtZipCode.Text)

                    cmdDB.ExecuteNonQuery()
                    cmdDB.CommandText = str

                    ' The identity is read on the same connection right after the insert and
                    ' becomes the key for the grid rows below.
                    AssesseeNo = cmdDB.ExecuteScalar()


                    ' Like ITR2 and ITR3, ITR5 writes no ECS-flagged bank row; only grid rows with
                    ' an IFSC code are saved.
                    For i As Short = 0 To frmITR5.sprSchBA_Sheet1.NonEmptyRowCount - 1

                        If frmITR5.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"

                            cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                            cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR5.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmdDB.Parameters.AddWithValue("@BankName", frmITR5.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR5.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmdDB.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' The ITR6 branch saves an organisation under the form's assessee name and includes a
            ' main bank account flagged ECS "Y".
            Case "6"
                'save for ITR6
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR6.txtPAN.Text, "'", "''") & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    ' This list has no AuthCap column, so no verification capacity is saved for a
                    ' new ITR6 record.
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat," _
                        & "PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,CountryName,ZipCode,PASTDCode,PAPhone)" _
                        & "values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea," _
                            & "@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim str = "Select @@Identity"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmdDB As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, cnTPIT)

                    ' The assessee name box fills LastName as typed and AssesseeName trimmed, in
                    ' the same way as the organisation name on ITR5.
                    cmdDB.Parameters.AddWithValue("LastName", frmITR6.txtAssesseeName.Text)
                    cmdDB.Parameters.AddWithValue("FatherName", frmITR6.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AssesseeName", Trim(frmITR6.txtAssesseeName.Text))
                    cmdDB.Parameters.AddWithValue("PAN", frmITR6.txtPAN.Text)
                    cmdDB.Parameters.AddWithValue("DOB", frmITR6.mskDOB.Text)
                    cmdDB.Parameters.AddWithValue("status", frmITR6.cboStatus.Text)
                    cmdDB.Parameters.AddWithValue("ResidentialStatus", frmITR6.cboResStatus.Text)
                    cmdDB.Parameters.AddWithValue("PAFlat", frmITR6.txtAddress1.Text)
                    cmdDB.Parameters.AddWithValue("PAPremises", frmITR6.txtAddress2.Text)
                    cmdDB.Parameters.AddWithValue("PARoad", frmITR6.txtAddress3.Text)
                    cmdDB.Parameters.AddWithValue("PAArea", frmITR6.txtAddress4.Text)
                    cmdDB.Parameters.AddWithValue("PATown", frmITR6.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PADistrict", frmITR6.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PAState", frmITR6.cboState.Text)
                    cmdDB.Parameters.AddWithValue("PAPin", frmITR6.txtPIN.Text)
                    cmdDB.Parameters.AddWithValue("PASTDCode", frmITR6.txtSTDCode.Text)
                    cmdDB.Parameters.AddWithValue("PAPhone", frmITR6.txtPhoneNo.Text)
                    cmdDB.Parameters.AddWithValue("PAMobileNo", frmITR6.txtMobileNo1.Text)
                    cmdDB.Parameters.AddWithValue("RAMobile", frmITR6.txtMobileNo2.Text)
                    cmdDB.Parameters.AddWithValue("eFileMail", frmITR6.txtEmail1.Text)
                    cmdDB.Parameters.AddWithValue("eMail2", frmITR6.txtEmail2.Text)
                    cmdDB.Parameters.AddWithValue("AuthName", frmITR6.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("AuthFName", frmITR6.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AuthPAN", frmITR6.txtVerificationPAN.Text)
                    cmdDB.Parameters.AddWithValue("CountryName", frmITR6.cboCountry.Text)
                    cmdDB.Parameters.AddWithValue("ZipCode", frmITR6.txtZipCode.Text)

                    cmdDB.ExecuteNonQuery()
                    cmdDB.CommandText = str

                    ' This identity value keys both the ECS row and every grid row inserted after
                    ' it.
                    AssesseeNo = cmdDB.ExecuteScalar()

                    ' The main bank account comes from the txtIFSC and txtBankAcNumber boxes on
                    ' this form, which are named differently from those on forms 1 and 4.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"

                    cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                    cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR6.txtIFSC.Text)
                    cmdDB.Parameters.AddWithValue("@BankName", frmITR6.txtBankName.Text)
                    cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR6.txtBankAcNumber.Text)
                    cmdDB.Parameters.AddWithValue("@ECS", "Y")
                    cmdDB.ExecuteNonQuery()


                    ' Grid rows follow the ECS row and are saved only when their IFSC cell has
                    ' text.
                    For i As Short = 0 To frmITR6.sprSchBA_Sheet1.NonEmptyRowCount - 1

                        If frmITR6.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"

                            cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                            cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR6.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmdDB.Parameters.AddWithValue("@BankName", frmITR6.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR6.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmdDB.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' The ITR7 branch takes the assessee name from the full-name box, which also supplies
            ' the verifying person's name.
            Case "7"

                'save for ITR7
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR7.txtPAN.Text, "'", "''") & "'"
                AssesseeNo = Getsqlvalue(strsql, Nothing).ToString
                If Val(AssesseeNo) <= 0 Then
                    ' This column set matches ITR5's, organisation-style, without name parts or an
                    ' Aadhaar number.
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat," _
                        & "PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)" _
                        & "values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea," _
                            & "@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim str = "Select @@Identity"

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmdDB As SqlClient.SqlCommand = New SqlClient.SqlCommand(strsql, cnTPIT)

                    ' One box fills LastName, AssesseeName and, further down, AuthName, so all
                    ' three start with the same text; only AssesseeName is trimmed.
                    cmdDB.Parameters.AddWithValue("LastName", frmITR7.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("FatherName", frmITR7.txtFatherName.Text)
                    cmdDB.Parameters.AddWithValue("AssesseeName", Trim(frmITR7.txtFullName.Text))
                    cmdDB.Parameters.AddWithValue("PAN", frmITR7.txtPAN.Text)
                    cmdDB.Parameters.AddWithValue("DOB", frmITR7.mskDOB.Text)
                    cmdDB.Parameters.AddWithValue("status", frmITR7.cboStatus.Text)
                    cmdDB.Parameters.AddWithValue("ResidentialStatus", frmITR7.cboResStatus.Text)
                    cmdDB.Parameters.AddWithValue("PAFlat", frmITR7.txtAddress1.Text)
                    cmdDB.Parameters.AddWithValue("PAPremises", frmITR7.txtAddress2.Text)
                    cmdDB.Parameters.AddWithValue("PARoad", frmITR7.txtAddress3.Text)
                    cmdDB.Parameters.AddWithValue("PAArea", frmITR7.txtAddress4.Text)
                    cmdDB.Parameters.AddWithValue("PATown", frmITR7.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PADistrict", frmITR7.txtCity.Text)
                    cmdDB.Parameters.AddWithValue("PAState", frmITR7.cboState.Text)
                    cmdDB.Parameters.AddWithValue("PAPin", frmITR7.txtPIN.Text)
                    cmdDB.Parameters.AddWithValue("PASTDCode", frmITR7.txtSTDCode.Text)
                    cmdDB.Parameters.AddWithValue("PAPhone", frmITR7.txtPhoneNo.Text)
                    cmdDB.Parameters.AddWithValue("PAMobileNo", frmITR7.txtMobileNo1.Text)
                    cmdDB.Parameters.AddWithValue("RAMobile", frmITR7.txtMobileNo2.Text)
                    cmdDB.Parameters.AddWithValue("eFileMail", frmITR7.txtEmail1.Text)
                    cmdDB.Parameters.AddWithValue("eMail2", frmITR7.txtEmail2.Text)
                    cmdDB.Parameters.AddWithValue("AuthName", frmITR7.txtFullName.Text)
                    cmdDB.Parameters.AddWithValue("AuthFName", frmITR7.txtFatherName.Text)
                    ' The verification PAN comes from txtVerfPAN on this form, not
                    ' txtVerificationPAN as on the others.
                    cmdDB.Parameters.AddWithValue("AuthPAN", frmITR7.txtVerfPAN.Text)
                    ' The designation box supplies the verification capacity stored in AuthCap.
                    cmdDB.Parameters.AddWithValue("AuthCap", frmITR7.txtDesignation.Text)
                    cmdDB.Parameters.AddWithValue("CountryName", frmITR7.cboCountry.Text)
                    cmdDB.Parameters.AddWithValue("ZipCode", frmITR7.txtZipCode.Text)

                    cmdDB.ExecuteNonQuery()
                    cmdDB.CommandText = str

                    ' The identity is read before any Bank insert so that it refers to the
                    ' AssesseeInfo row just written.
                    AssesseeNo = cmdDB.ExecuteScalar()

                    ' As on ITR6, the form's main bank account is saved with ECS "Y" ahead of the
                    ' grid rows.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"

                    cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                    cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR7.txtIFSC.Text)
                    cmdDB.Parameters.AddWithValue("@BankName", frmITR7.txtBankName.Text)
                    cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR7.txtBankAcNumber.Text)
                    cmdDB.Parameters.AddWithValue("@ECS", "Y")
                    cmdDB.ExecuteNonQuery()


                    ' Each grid row with text in its IFSC cell is saved against the new assessee,
                    ' with ECS left unset.
                    For i As Short = 0 To frmITR7.sprSchBA_Sheet1.NonEmptyRowCount - 1

                        If frmITR7.sprSchBA_Sheet1.Cells(i, 0).Text = "" Then
                        Else
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"

                            cmdDB = New SqlClient.SqlCommand(strsql, cnTPIT)
                            cmdDB.Parameters.AddWithValue("@AssesseeNo", Val(AssesseeNo))
                            cmdDB.Parameters.AddWithValue("@IFSCCode", frmITR7.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmdDB.Parameters.AddWithValue("@BankName", frmITR7.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmdDB.Parameters.AddWithValue("@AccountNumber", frmITR7.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmdDB.ExecuteNonQuery()
                        End If
                    Next
                End If
        End Select

        ' The value is either the number found by the PAN lookup or the identity read after the
        ' insert. For example, "57" gives 57 as a Long.
        Return Val(AssesseeNo)

    End Function

End Class
