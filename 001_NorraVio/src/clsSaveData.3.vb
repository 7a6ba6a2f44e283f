' Saves a taxpayer's general details from one of seven return-entry forms into the AssesseeInfo
' table, saves the taxpayer's bank accounts into the Bank table, and returns the AssesseeNo key.
' SaveGeneralInfo2019 picks the source form from the ITRName text and first looks up an existing
' row by PAN; when it finds one, it returns that number without writing anything. Otherwise it
' opens the shared cnTPIT connection if needed and inserts the AssesseeInfo row with parameters
' read from the form's controls. It then reads the new key back with SELECT @@Identity on the same
' command and inserts one Bank row per filled grid row using that key. The insert has to come
' before the identity read and the bank inserts, because every bank row carries the key that only
' the identity read supplies.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class clsSaveData

    ''' <summary>
    ''' Returns the AssesseeNo for the PAN typed on the form that ITRName selects, either an
    ''' existing key or one created here. Each of the branches "1" to "7" runs the same lookup,
    ''' insert, identity read and bank loop, but reads a different form and writes a different set
    ''' of columns. The method starts no transaction and catches nothing, so an exception from a
    ''' later command propagates to the caller and leaves rows written by earlier commands in place.
    ''' </summary>
    Private Function SaveGeneralInfo2019(ITRName As String) As Long
        ' Holds the key as text throughout: first the lookup result, then the identity value
        ' converted from the object ExecuteScalar returns. Val turns it back into a number
        ' wherever a numeric key is needed. If ITRName matches none of the cases, this variable is
        ' never assigned.
        Dim strAssesseeNo As String
        ' Cases match exact strings, so a value such as "01" or " 1" matches no branch and no
        ' database work is done.
        Select Case ITRName
            Case "1"
                ' The lookup is built by concatenation, and Replace doubles every single quote so
                ' that a PAN containing an apostrophe still closes the SQL literal correctly. For
                ' example, O'X is sent as 'O''X'.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR1_19.txtPAN.Text, "'", "''") & "'"
                ' The lookup result is turned into text with ToString so that it can be tested
                ' with Val on the next line.
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                ' A positive number means the PAN is already on file. Exit Select leaves the
                ' branch, and that existing key is returned as it is, so saving the same PAN a
                ' second time neither updates the stored details nor adds bank rows. Text that Val
                ' reads as 0, such as a value with no leading digits, falls through to the insert.
                If Val(strAssesseeNo) > 0 Then
                    Exit Select
                End If

                ' The column list and the @ placeholders must stay in step: every placeholder
                ' needs a matching AddWithValue call below, or SQL Server rejects the statement
                ' because a variable is undeclared. SqlClient binds the parameters by name, so the
                ' order of the AddWithValue calls does not matter.
                strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)"
                ' @@Identity returns the last identity value produced in the current session, so
                ' it must run on the same connection right after the insert, with no other insert
                ' on cnTPIT in between.
                Dim strQry2 As String = "Select @@Identity"
                ' Opens the shared connection only when it is not already open; this method does
                ' not close it afterwards.
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                ' One command object carries the insert and then, with its text swapped, the
                ' identity query, which keeps both statements on cnTPIT.
                Dim cntpcmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                cntpcmd.Parameters.AddWithValue("FirstName", frmITR1_19.txtFirstName.Text)
                cntpcmd.Parameters.AddWithValue("MiddleName", frmITR1_19.txtMiddleName.Text)
                cntpcmd.Parameters.AddWithValue("LastName", frmITR1_19.txtLastName.Text)
                cntpcmd.Parameters.AddWithValue("FatherName", frmITR1_19.txtFatherName.Text)
                ' Each part is trimmed and the parts are joined with single spaces, then the outer
                ' Trim removes only the ends. For example, first "X", an empty middle name and
                ' last "Y" give "X  Y" with two spaces inside, while empty first and middle names
                ' with last "Y" give just "Y".
                cntpcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR1_19.txtFirstName.Text) & " " & Trim(frmITR1_19.txtMiddleName.Text) & " " & Trim(frmITR1_19.txtLastName.Text)))
                cntpcmd.Parameters.AddWithValue("PAN", frmITR1_19.txtPAN.Text)
                cntpcmd.Parameters.AddWithValue("DOB", frmITR1_19.mskDOB.Text)
                cntpcmd.Parameters.AddWithValue("AadharNo", frmITR1_19.txtAadharNo.Text)
                ' This branch writes the constant Individual as the status instead of reading a
                ' form value.
                cntpcmd.Parameters.AddWithValue("status", "Individual")

                ' Residential status is the constant Resident here. EmpCat is written only by this
                ' branch and the "6" branch.
                cntpcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                cntpcmd.Parameters.AddWithValue("PAFlat", frmITR1_19.txtAddress1.Text)
                cntpcmd.Parameters.AddWithValue("PAPremises", frmITR1_19.txtAddress2.Text)
                cntpcmd.Parameters.AddWithValue("PARoad", frmITR1_19.txtAddress3.Text)
                cntpcmd.Parameters.AddWithValue("PAArea", frmITR1_19.txtAddress4.Text)
                cntpcmd.Parameters.AddWithValue("PATown", frmITR1_19.txtCity.Text)
                ' PATown and PADistrict both receive the city text box, so in every branch the two
                ' columns hold the same value.
                cntpcmd.Parameters.AddWithValue("PADistrict", frmITR1_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PAState", frmITR1_19.cboState.Text)
                cntpcmd.Parameters.AddWithValue("PAPin", frmITR1_19.txtPIN.Text)
                cntpcmd.Parameters.AddWithValue("PAMobileNo", frmITR1_19.txtMobileNo1.Text)
                cntpcmd.Parameters.AddWithValue("eFileMail", frmITR1_19.txtEmail.Text)

                ' AuthFName reuses the assessee's father-name box in every branch, so it always
                ' equals the FatherName column.
                cntpcmd.Parameters.AddWithValue("AuthName", frmITR1_19.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("AuthFName", frmITR1_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AuthPAN", frmITR1_19.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("AuthCap", frmITR1_19.cboCapacity.Text)
                cntpcmd.Parameters.AddWithValue("EmpCat", frmITR1_19.cboEmployerCategory.Text)

                ' Writes the AssesseeInfo row; a constraint or conversion failure raises an
                ' exception here, before any key has been read.
                cntpcmd.ExecuteNonQuery()
                ' Reusing the command keeps the insert's parameters attached; the identity query
                ' references none of them.
                cntpcmd.CommandText = strQry2
                ' ExecuteScalar returns the identity as an object, and with Option Strict Off it
                ' is converted to text implicitly. For example, an identity of 42 becomes "42",
                ' and Val("42") later gives 42.
                strAssesseeNo = cntpcmd.ExecuteScalar

                ' Visits grid rows 0 through NonEmptyRowCount - 1. When the count is 0, the range
                ' 0 To -1 runs no iterations and no Bank rows are written. The counter is a Short,
                ' so it cannot pass 32767.
                For iRow As Short = 0 To frmITR1_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                    ' Rows whose first column, the IFSC cell, is empty are skipped even if the
                    ' name or account cells hold text; a first cell holding only spaces does not
                    ' count as empty, so that row is saved.
                    If (frmITR1_19.sprSchBA_Sheet1.Cells(iRow, 0).Text = "") Then
                    Else
                        ' Each account gets a fresh command. Grid column 0 maps to IFSCCode,
                        ' column 1 to BankName and column 2 to AccountNumber, which differs from
                        ' the column order in the SQL text.
                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                        cntpcmd = New SqlCommand(strsql, cnTPIT)
                        ' Val yields the key as a Double, so AddWithValue sends a float parameter
                        ' that SQL Server converts to the AssesseeNo column's type.
                        cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                        cntpcmd.Parameters.AddWithValue("@IFSCCode", frmITR1_19.sprSchBA_Sheet1.Cells(iRow, 0).Text)
                        cntpcmd.Parameters.AddWithValue("@BankName", frmITR1_19.sprSchBA_Sheet1.Cells(iRow, 1).Text)
                        cntpcmd.Parameters.AddWithValue("@AccountNumber", frmITR1_19.sprSchBA_Sheet1.Cells(iRow, 2).Text)
                        cntpcmd.ExecuteNonQuery()
                    End If

                Next iRow
            ' Follows the same sequence as the "1" branch but reads frmITR4_19, takes the status
            ' from its combo, and adds phone, second mobile, country and zip columns.
            Case "4"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR4_19.txtPAN.Text, "'", "''") & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) > 0 Then
                    Exit Select
                End If

                strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)"
                Dim strQry2 As String = "Select @@Identity"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                Dim cntpcmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                cntpcmd.Parameters.AddWithValue("FirstName", frmITR4_19.txtFirstName.Text)
                cntpcmd.Parameters.AddWithValue("MiddleName", frmITR4_19.txtMiddleName.Text)
                cntpcmd.Parameters.AddWithValue("LastName", frmITR4_19.txtLastName.Text)
                cntpcmd.Parameters.AddWithValue("FatherName", frmITR4_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR4_19.txtFirstName.Text) & " " & Trim(frmITR4_19.txtMiddleName.Text) & " " & Trim(frmITR4_19.txtLastName.Text)))
                cntpcmd.Parameters.AddWithValue("PAN", frmITR4_19.txtPAN.Text)
                cntpcmd.Parameters.AddWithValue("DOB", frmITR4_19.mskDOB.Text)
                cntpcmd.Parameters.AddWithValue("AadharNo", frmITR4_19.txtAadharNo.Text)
                ' The status here comes from the form's combo, unlike the fixed Individual written
                ' by the "1" branch.
                cntpcmd.Parameters.AddWithValue("status", frmITR4_19.cboStatus.Text)

                cntpcmd.Parameters.AddWithValue("PAFlat", frmITR4_19.txtAddress1.Text)
                cntpcmd.Parameters.AddWithValue("PAPremises", frmITR4_19.txtAddress2.Text)
                cntpcmd.Parameters.AddWithValue("PARoad", frmITR4_19.txtAddress3.Text)
                cntpcmd.Parameters.AddWithValue("PAArea", frmITR4_19.txtAddress4.Text)
                cntpcmd.Parameters.AddWithValue("PATown", frmITR4_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PADistrict", frmITR4_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PAState", frmITR4_19.cboState.Text)
                cntpcmd.Parameters.AddWithValue("PAPin", frmITR4_19.txtPIN.Text)
                ' Residential status is again the constant Resident; from the "2" branch onward it
                ' is read from cboResStatus.
                cntpcmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                cntpcmd.Parameters.AddWithValue("PASTDCode", frmITR4_19.txtSTDCode.Text)
                cntpcmd.Parameters.AddWithValue("PAPhone", frmITR4_19.txtPhoneNo.Text)
                cntpcmd.Parameters.AddWithValue("PAMobileNo", frmITR4_19.txtMobileNo1.Text)
                cntpcmd.Parameters.AddWithValue("RAMobile", frmITR4_19.txtMobileNo2.Text)
                cntpcmd.Parameters.AddWithValue("eFileMail", frmITR4_19.txtEmail.Text)
                cntpcmd.Parameters.AddWithValue("AuthName", frmITR4_19.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("AuthFName", frmITR4_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AuthPAN", frmITR4_19.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("AuthCap", frmITR4_19.cboCapacity.Text)
                cntpcmd.Parameters.AddWithValue("CountryName", frmITR2_19.cboCountry.Text)
                cntpcmd.Parameters.AddWithValue("ZipCode", frmITR2_19.txtZipCode.Text)

                cntpcmd.ExecuteNonQuery()
                cntpcmd.CommandText = strQry2
                ' This is the same identity read as in the "1" branch, and the bank loop below
                ' depends on it for the key.
                strAssesseeNo = cntpcmd.ExecuteScalar

                For iRow As Short = 0 To frmITR4_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                    If (frmITR4_19.sprSchBA_Sheet1.Cells(iRow, 0).Text = "") Then
                    Else
                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                        cntpcmd = New SqlCommand(strsql, cnTPIT)
                        cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                        cntpcmd.Parameters.AddWithValue("@IFSCCode", frmITR4_19.sprSchBA_Sheet1.Cells(iRow, 0).Text)
                        cntpcmd.Parameters.AddWithValue("@BankName", frmITR4_19.sprSchBA_Sheet1.Cells(iRow, 1).Text)
                        cntpcmd.Parameters.AddWithValue("@AccountNumber", frmITR4_19.sprSchBA_Sheet1.Cells(iRow, 2).Text)
                        cntpcmd.ExecuteNonQuery()
                    End If
                Next iRow

            ' Saves full personal details, including a second e-mail and a residential status
            ' taken from the form; the "3" branch writes the same columns from a different form.
            Case "2"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR2_19.txtPAN.Text, "'", "''") & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) > 0 Then
                    Exit Select
                End If

                strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                Dim strQry2 As String = "Select @@Identity"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                Dim cntpcmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                cntpcmd.Parameters.AddWithValue("FirstName", frmITR2_19.txtFirstName.Text)
                cntpcmd.Parameters.AddWithValue("MiddleName", frmITR2_19.txtMiddleName.Text)
                cntpcmd.Parameters.AddWithValue("LastName", frmITR2_19.txtLastName.Text)
                cntpcmd.Parameters.AddWithValue("FatherName", frmITR2_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR2_19.txtFirstName.Text) & " " & Trim(frmITR2_19.txtMiddleName.Text) & " " & Trim(frmITR2_19.txtLastName.Text)))
                cntpcmd.Parameters.AddWithValue("PAN", frmITR2_19.txtPAN.Text)
                cntpcmd.Parameters.AddWithValue("DOB", frmITR2_19.mskDOB.Text)
                cntpcmd.Parameters.AddWithValue("AadharNo", frmITR2_19.txtAadharNo.Text)
                cntpcmd.Parameters.AddWithValue("status", frmITR2_19.cboStatus.Text)

                cntpcmd.Parameters.AddWithValue("ResidentialStatus", frmITR2_19.cboResStatus.Text)
                cntpcmd.Parameters.AddWithValue("PAFlat", frmITR2_19.txtAddress1.Text)
                cntpcmd.Parameters.AddWithValue("PAPremises", frmITR2_19.txtAddress2.Text)
                cntpcmd.Parameters.AddWithValue("PARoad", frmITR2_19.txtAddress3.Text)
                cntpcmd.Parameters.AddWithValue("PAArea", frmITR2_19.txtAddress4.Text)
                cntpcmd.Parameters.AddWithValue("PATown", frmITR2_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PADistrict", frmITR2_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PAState", frmITR2_19.cboState.Text)
                cntpcmd.Parameters.AddWithValue("PAPin", frmITR2_19.txtPIN.Text)
                cntpcmd.Parameters.AddWithValue("PASTDCode", frmITR2_19.txtSTDCode.Text)
                cntpcmd.Parameters.AddWithValue("PAPhone", frmITR2_19.txtPhoneNo.Text)
                cntpcmd.Parameters.AddWithValue("PAMobileNo", frmITR2_19.txtMobileNo1.Text)
                cntpcmd.Parameters.AddWithValue("RAMobile", frmITR2_19.txtMobileNo2.Text)
                ' eFileMail takes the first e-mail box and eMail2 the second, whereas the "1" and
                ' "4" branches write a single e-mail.
                cntpcmd.Parameters.AddWithValue("eFileMail", frmITR2_19.txtEmail1.Text)
                cntpcmd.Parameters.AddWithValue("eMail2", frmITR2_19.txtEmail2.Text)
                cntpcmd.Parameters.AddWithValue("AuthName", frmITR2_19.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("AuthFName", frmITR2_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AuthPAN", frmITR2_19.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("AuthCap", frmITR2_19.cboCapacity.Text)
                cntpcmd.Parameters.AddWithValue("CountryName", frmITR2_19.cboCountry.Text)
                cntpcmd.Parameters.AddWithValue("ZipCode", frmITR2_19.txtZipCode.Text)

                cntpcmd.ExecuteNonQuery()
                cntpcmd.CommandText = strQry2
                strAssesseeNo = cntpcmd.ExecuteScalar

                ' Same bank-row loop as in the other branches, reading frmITR2_19's grid.
                For iRow As Short = 0 To frmITR2_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                    If (frmITR2_19.sprSchBA_Sheet1.Cells(iRow, 0).Text = "") Then
                    Else
                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                        cntpcmd = New SqlCommand(strsql, cnTPIT)
                        cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                        cntpcmd.Parameters.AddWithValue("@IFSCCode", frmITR2_19.sprSchBA_Sheet1.Cells(iRow, 0).Text)
                        cntpcmd.Parameters.AddWithValue("@BankName", frmITR2_19.sprSchBA_Sheet1.Cells(iRow, 1).Text)
                        cntpcmd.Parameters.AddWithValue("@AccountNumber", frmITR2_19.sprSchBA_Sheet1.Cells(iRow, 2).Text)
                        cntpcmd.ExecuteNonQuery()
                    End If
                Next iRow

            ' Mirrors the "2" branch field for field, reading frmITR3_19 instead.
            Case "3"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR3_19.txtPAN.Text, "'", "''") & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) > 0 Then
                    Exit Select
                End If

                strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                Dim strQry2 As String = "Select @@Identity"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                Dim cntpcmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                cntpcmd.Parameters.AddWithValue("FirstName", frmITR3_19.txtFirstName.Text)
                cntpcmd.Parameters.AddWithValue("MiddleName", frmITR3_19.txtMiddleName.Text)
                cntpcmd.Parameters.AddWithValue("LastName", frmITR3_19.txtLastName.Text)
                cntpcmd.Parameters.AddWithValue("FatherName", frmITR3_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR3_19.txtFirstName.Text) & " " & Trim(frmITR3_19.txtMiddleName.Text) & " " & Trim(frmITR3_19.txtLastName.Text)))
                cntpcmd.Parameters.AddWithValue("PAN", frmITR3_19.txtPAN.Text)
                cntpcmd.Parameters.AddWithValue("DOB", frmITR3_19.mskDOB.Text)
                cntpcmd.Parameters.AddWithValue("AadharNo", frmITR3_19.txtAadharNo.Text)
                cntpcmd.Parameters.AddWithValue("status", frmITR3_19.cboStatus.Text)

                ' As in the "2" branch, residential status comes from the form's combo rather than
                ' a constant.
                cntpcmd.Parameters.AddWithValue("ResidentialStatus", frmITR3_19.cboResStatus.Text)
                cntpcmd.Parameters.AddWithValue("PAFlat", frmITR3_19.txtAddress1.Text)
                cntpcmd.Parameters.AddWithValue("PAPremises", frmITR3_19.txtAddress2.Text)
                cntpcmd.Parameters.AddWithValue("PARoad", frmITR3_19.txtAddress3.Text)
                cntpcmd.Parameters.AddWithValue("PAArea", frmITR3_19.txtAddress4.Text)
                cntpcmd.Parameters.AddWithValue("PATown", frmITR3_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PADistrict", frmITR3_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PAState", frmITR3_19.cboState.Text)
                cntpcmd.Parameters.AddWithValue("PAPin", frmITR3_19.txtPIN.Text)
                cntpcmd.Parameters.AddWithValue("PASTDCode", frmITR3_19.txtSTDCode.Text)
                cntpcmd.Parameters.AddWithValue("PAPhone", frmITR3_19.txtPhoneNo.Text)
                cntpcmd.Parameters.AddWithValue("PAMobileNo", frmITR3_19.txtMobileNo1.Text)
                cntpcmd.Parameters.AddWithValue("RAMobile", frmITR3_19.txtMobileNo2.Text)
                cntpcmd.Parameters.AddWithValue("eFileMail", frmITR3_19.txtEmail1.Text)
                cntpcmd.Parameters.AddWithValue("eMail2", frmITR3_19.txtEmail2.Text)
                cntpcmd.Parameters.AddWithValue("AuthName", frmITR3_19.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("AuthFName", frmITR3_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AuthPAN", frmITR3_19.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("AuthCap", frmITR3_19.cboCapacity.Text)
                cntpcmd.Parameters.AddWithValue("CountryName", frmITR3_19.cboCountry.Text)
                cntpcmd.Parameters.AddWithValue("ZipCode", frmITR3_19.txtZipCode.Text)

                cntpcmd.ExecuteNonQuery()
                cntpcmd.CommandText = strQry2
                strAssesseeNo = cntpcmd.ExecuteScalar

                For iRow As Short = 0 To frmITR3_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                    If (frmITR3_19.sprSchBA_Sheet1.Cells(iRow, 0).Text = "") Then
                    Else
                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                        cntpcmd = New SqlCommand(strsql, cnTPIT)
                        cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                        cntpcmd.Parameters.AddWithValue("@IFSCCode", frmITR3_19.sprSchBA_Sheet1.Cells(iRow, 0).Text)
                        cntpcmd.Parameters.AddWithValue("@BankName", frmITR3_19.sprSchBA_Sheet1.Cells(iRow, 1).Text)
                        cntpcmd.Parameters.AddWithValue("@AccountNumber", frmITR3_19.sprSchBA_Sheet1.Cells(iRow, 2).Text)
                        cntpcmd.ExecuteNonQuery()
                    End If
                Next iRow

            ' Saves an organisation rather than a person, so no first or middle name is written.
            ' The organisation name fills both LastName and AssesseeName, and no AadharNo or
            ' EmpCat column is written.
            Case "5"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR5_20.txtPAN.Text, "'", "''") & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) > 0 Then
                    Exit Select
                End If

                strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                Dim strQry2 As String = "Select @@Identity"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                Dim cntpcmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                ' LastName receives the organisation name untrimmed, while AssesseeName on the
                ' line after next gets the trimmed copy.
                cntpcmd.Parameters.AddWithValue("LastName", frmITR5_20.txtOrgName.Text)
                cntpcmd.Parameters.AddWithValue("FatherName", frmITR5_20.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR5_20.txtOrgName.Text))
                cntpcmd.Parameters.AddWithValue("PAN", frmITR5_20.txtPAN.Text)
                cntpcmd.Parameters.AddWithValue("DOB", frmITR5_20.mskDOB.Text)
                ' Translates the form's status before storing it. Every path through this Select
                ' adds the status parameter exactly once, which the insert's @status placeholder
                ' requires.
                Select Case frmITR5_20.cboStatus.Text
                    Case "AOP/BOI"
                        ' Only the AOP/BOI status is refined by sub-status. For example,
                        ' sub-status "Limited Liability Partnership" is stored as "Limited
                        ' Liability Firm", and "Partnership Firm" is stored as "Professional
                        ' Firm".
                        Select Case frmITR5_20.cboSubStatus.Text
                            Case "Partnership Firm"
                                cntpcmd.Parameters.AddWithValue("status", "Professional Firm")
                            Case "Limited Liability Partnership"
                                cntpcmd.Parameters.AddWithValue("status", "Limited Liability Firm")
                            Case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                cntpcmd.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act")
                            ' Two different sub-statuses share one stored value: both are saved as
                            ' Co-operative Society.
                            Case "Cooperative Society", "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                cntpcmd.Parameters.AddWithValue("status", "Co-operative Society")
                            Case "Private Discretionary Trust"
                                cntpcmd.Parameters.AddWithValue("status", "Private Discretionary Trust")
                            ' This sub-status stores an empty status text rather than a name.
                            Case "Estate of the deseased"
                                cntpcmd.Parameters.AddWithValue("status", "")
                            Case "Any other Trust/Institution (same as PDT)"
                                cntpcmd.Parameters.AddWithValue("status", "AOP(Trust)")
                            Case "Other Cooperative Bank"
                                cntpcmd.Parameters.AddWithValue("status", "Co-operative Bank")
                            ' An AOP/BOI sub-status not listed above, or an empty one, falls back
                            ' to the main status text, so the row is stored with status AOP/BOI.
                            Case Else
                                cntpcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                        End Select
                    ' Any main status other than AOP/BOI is stored exactly as typed.
                    Case Else
                        cntpcmd.Parameters.AddWithValue("status", frmITR5_20.cboStatus.Text)
                End Select

                cntpcmd.Parameters.AddWithValue("ResidentialStatus", frmITR5_20.cboResStatus.Text)
                cntpcmd.Parameters.AddWithValue("PAFlat", frmITR5_20.txtAddress1.Text)
                cntpcmd.Parameters.AddWithValue("PAPremises", frmITR5_20.txtAddress2.Text)
                cntpcmd.Parameters.AddWithValue("PARoad", frmITR5_20.txtAddress3.Text)
                cntpcmd.Parameters.AddWithValue("PAArea", frmITR5_20.txtAddress4.Text)
                cntpcmd.Parameters.AddWithValue("PATown", frmITR5_20.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PADistrict", frmITR5_20.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PAState", frmITR5_20.cboState.Text)
                cntpcmd.Parameters.AddWithValue("PAPin", frmITR5_20.txtPIN.Text)
                cntpcmd.Parameters.AddWithValue("PASTDCode", frmITR5_20.txtSTDCode.Text)
                cntpcmd.Parameters.AddWithValue("PAPhone", frmITR5_20.txtPhoneNo.Text)
                cntpcmd.Parameters.AddWithValue("PAMobileNo", frmITR5_20.txtMobileNo1.Text)
                cntpcmd.Parameters.AddWithValue("RAMobile", frmITR5_20.txtMobileNo2.Text)
                cntpcmd.Parameters.AddWithValue("eFileMail", frmITR5_20.txtEmail1.Text)
                cntpcmd.Parameters.AddWithValue("eMail2", frmITR5_20.txtEmail2.Text)
                cntpcmd.Parameters.AddWithValue("AuthName", frmITR5_20.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("AuthFName", frmITR5_20.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AuthPAN", frmITR5_20.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("AuthCap", frmITR5_20.cboCountry.Text)
                cntpcmd.Parameters.AddWithValue("CountryName", frmITR5_20.cboCountry.Text)
                cntpcmd.Parameters.AddWithValue("ZipCode", frmITR5_20.txtZipCode.Text)

                cntpcmd.ExecuteNonQuery()
                cntpcmd.CommandText = strQry2
                ' This identity read supplies the key for the bank rows that follow.
                strAssesseeNo = cntpcmd.ExecuteScalar

                For iRow As Short = 0 To frmITR5_20.sprSchBA_Sheet1.NonEmptyRowCount - 1
                    If (frmITR5_20.sprSchBA_Sheet1.Cells(iRow, 0).Text = "") Then
                    Else
                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                        cntpcmd = New SqlCommand(strsql, cnTPIT)
                        cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                        cntpcmd.Parameters.AddWithValue("@IFSCCode", frmITR5_20.sprSchBA_Sheet1.Cells(iRow, 0).Text)
                        cntpcmd.Parameters.AddWithValue("@BankName", frmITR5_20.sprSchBA_Sheet1.Cells(iRow, 1).Text)
                        cntpcmd.Parameters.AddWithValue("@AccountNumber", frmITR5_20.sprSchBA_Sheet1.Cells(iRow, 2).Text)
                        cntpcmd.ExecuteNonQuery()
                    End If
                Next iRow

            ' Saves an organisation the same way as the "5" branch, but takes the name from the
            ' assessee-name box. It also writes an EmpCat column and adds a Bank row carrying only
            ' the ECS flag before the account rows.
            Case "6"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR6_19.txtPAN.Text, "'", "''") & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) > 0 Then
                    Exit Select
                End If

                strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                Dim strQry2 As String = "Select @@Identity"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                Dim cntpcmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                ' The assessee-name box supplies LastName untrimmed and AssesseeName trimmed.
                cntpcmd.Parameters.AddWithValue("LastName", frmITR6_19.txtAssesseeName.Text)
                cntpcmd.Parameters.AddWithValue("FatherName", frmITR6_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR6_19.txtAssesseeName.Text))
                cntpcmd.Parameters.AddWithValue("PAN", frmITR6_19.txtPAN.Text)
                cntpcmd.Parameters.AddWithValue("DOB", frmITR6_19.mskDOB.Text)
                ' The status is stored as typed; this branch has no sub-status translation.
                cntpcmd.Parameters.AddWithValue("status", frmITR6_19.cboStatus.Text)

                cntpcmd.Parameters.AddWithValue("ResidentialStatus", frmITR6_19.cboResStatus.Text)
                cntpcmd.Parameters.AddWithValue("PAFlat", frmITR6_19.txtAddress1.Text)
                cntpcmd.Parameters.AddWithValue("PAPremises", frmITR6_19.txtAddress2.Text)
                cntpcmd.Parameters.AddWithValue("PARoad", frmITR6_19.txtAddress3.Text)
                cntpcmd.Parameters.AddWithValue("PAArea", frmITR6_19.txtAddress4.Text)
                cntpcmd.Parameters.AddWithValue("PATown", frmITR6_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PADistrict", frmITR6_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PAState", frmITR6_19.cboState.Text)
                cntpcmd.Parameters.AddWithValue("PAPin", frmITR6_19.txtPIN.Text)
                cntpcmd.Parameters.AddWithValue("PASTDCode", frmITR6_19.txtSTDCode.Text)
                cntpcmd.Parameters.AddWithValue("PAPhone", frmITR6_19.txtPhoneNo.Text)
                cntpcmd.Parameters.AddWithValue("PAMobileNo", frmITR6_19.txtMobileNo1.Text)
                cntpcmd.Parameters.AddWithValue("RAMobile", frmITR6_19.txtMobileNo2.Text)
                cntpcmd.Parameters.AddWithValue("eFileMail", frmITR6_19.txtEmail1.Text)
                cntpcmd.Parameters.AddWithValue("eMail2", frmITR6_19.txtEmail2.Text)
                cntpcmd.Parameters.AddWithValue("AuthName", frmITR6_19.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("AuthFName", frmITR6_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AuthPAN", frmITR6_19.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("AuthCap", frmITR6_19.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("EmpCat", frmITR6_19.txtVerificationPAN.Text)
                cntpcmd.Parameters.AddWithValue("CountryName", frmITR6_19.cboCountry.Text)
                cntpcmd.Parameters.AddWithValue("ZipCode", frmITR6_19.txtZipCode.Text)

                cntpcmd.ExecuteNonQuery()
                cntpcmd.CommandText = strQry2
                strAssesseeNo = cntpcmd.ExecuteScalar

                ' Before the account rows, a Bank row holding only the key and ECS = Y is
                ' inserted. An assessee saved through this branch therefore gets one more Bank row
                ' than the grid has filled rows: two filled rows give three Bank rows.
                strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)"
                cntpcmd = New SqlCommand(strsql, cnTPIT)
                cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                cntpcmd.Parameters.AddWithValue("@ECS", "Y")
                cntpcmd.ExecuteNonQuery()

                ' Same account loop as in the other branches; these rows are written in addition
                ' to the ECS row above.
                For iRow As Short = 0 To frmITR6_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                    If (frmITR6_19.sprSchBA_Sheet1.Cells(iRow, 0).Text = "") Then
                    Else
                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                        cntpcmd = New SqlCommand(strsql, cnTPIT)
                        cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                        cntpcmd.Parameters.AddWithValue("@IFSCCode", frmITR6_19.sprSchBA_Sheet1.Cells(iRow, 0).Text)
                        cntpcmd.Parameters.AddWithValue("@BankName", frmITR6_19.sprSchBA_Sheet1.Cells(iRow, 1).Text)
                        cntpcmd.Parameters.AddWithValue("@AccountNumber", frmITR6_19.sprSchBA_Sheet1.Cells(iRow, 2).Text)
                        cntpcmd.ExecuteNonQuery()
                    End If
                Next iRow

            ' Works like the "6" branch but takes the name from the full-name box, writes no
            ' AuthCap or EmpCat, and reads the verification PAN from txtVerfPAN.
            Case "7"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & Replace(frmITR7_19.txtPAN.Text, "'", "''") & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) > 0 Then
                    Exit Select
                End If


                strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,CountryName,ZipCode,PASTDCode,PAPhone)values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                Dim strQry2 As String = "Select @@Identity"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                Dim cntpcmd As SqlCommand = New SqlCommand(strsql, cnTPIT)
                ' The full-name box supplies LastName, AssesseeName and AuthName alike.
                cntpcmd.Parameters.AddWithValue("LastName", frmITR7_19.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("FatherName", frmITR7_19.txtFatherName.Text)
                cntpcmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR7_19.txtFullName.Text))
                cntpcmd.Parameters.AddWithValue("PAN", frmITR7_19.txtPAN.Text)
                cntpcmd.Parameters.AddWithValue("DOB", frmITR7_19.mskDOB.Text)
                cntpcmd.Parameters.AddWithValue("status", frmITR7_19.cboStatus.Text)

                cntpcmd.Parameters.AddWithValue("ResidentialStatus", frmITR7_19.cboResStatus.Text)
                cntpcmd.Parameters.AddWithValue("PAFlat", frmITR7_19.txtAddress1.Text)
                cntpcmd.Parameters.AddWithValue("PAPremises", frmITR7_19.txtAddress2.Text)
                cntpcmd.Parameters.AddWithValue("PARoad", frmITR7_19.txtAddress3.Text)
                cntpcmd.Parameters.AddWithValue("PAArea", frmITR7_19.txtAddress4.Text)
                cntpcmd.Parameters.AddWithValue("PATown", frmITR7_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PADistrict", frmITR7_19.txtCity.Text)
                cntpcmd.Parameters.AddWithValue("PAState", frmITR7_19.cboState.Text)
                cntpcmd.Parameters.AddWithValue("PAPin", frmITR7_19.txtPIN.Text)
                cntpcmd.Parameters.AddWithValue("PASTDCode", frmITR7_19.txtSTDCode.Text)
                cntpcmd.Parameters.AddWithValue("PAPhone", frmITR7_19.txtPhoneNo.Text)
                cntpcmd.Parameters.AddWithValue("PAMobileNo", frmITR7_19.txtMobileNo1.Text)
                cntpcmd.Parameters.AddWithValue("RAMobile", frmITR7_19.txtMobileNo2.Text)
                cntpcmd.Parameters.AddWithValue("eFileMail", frmITR7_19.txtEmail1.Text)
                cntpcmd.Parameters.AddWithValue("eMail2", frmITR7_19.txtEmail2.Text)
                cntpcmd.Parameters.AddWithValue("AuthName", frmITR7_19.txtFullName.Text)
                cntpcmd.Parameters.AddWithValue("AuthFName", frmITR7_19.txtFatherName.Text)
                ' On this form the verification PAN box is named txtVerfPAN, not
                ' txtVerificationPAN as on the other forms.
                cntpcmd.Parameters.AddWithValue("AuthPAN", frmITR7_19.txtVerfPAN.Text)
                cntpcmd.Parameters.AddWithValue("CountryName", frmITR7_19.cboCountry.Text)
                cntpcmd.Parameters.AddWithValue("ZipCode", frmITR7_19.txtZipCode.Text)

                cntpcmd.ExecuteNonQuery()
                cntpcmd.CommandText = strQry2
                ' The identity must be read before the ECS row below is inserted, because that row
                ' needs the key.
                strAssesseeNo = cntpcmd.ExecuteScalar

                ' This is the same ECS-only Bank row as in the "6" branch, inserted ahead of the
                ' grid rows.
                strsql = "Insert into Bank (AssesseeNo,ECS)values(@AssesseeNo,@ECS)"
                cntpcmd = New SqlCommand(strsql, cnTPIT)
                cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                cntpcmd.Parameters.AddWithValue("@ECS", "Y")
                cntpcmd.ExecuteNonQuery()
                ' The account rows are added after the ECS row, so the count again comes to one
                ' more than the filled grid rows.
                For iRow As Short = 0 To frmITR7_19.sprSchBA_Sheet1.NonEmptyRowCount - 1
                    If (frmITR7_19.sprSchBA_Sheet1.Cells(iRow, 0).Text = "") Then
                    Else
                        strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                        cntpcmd = New SqlCommand(strsql, cnTPIT)
                        cntpcmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                        cntpcmd.Parameters.AddWithValue("@IFSCCode", frmITR7_19.sprSchBA_Sheet1.Cells(iRow, 0).Text)
                        cntpcmd.Parameters.AddWithValue("@BankName", frmITR7_19.sprSchBA_Sheet1.Cells(iRow, 1).Text)
                        cntpcmd.Parameters.AddWithValue("@AccountNumber", frmITR7_19.sprSchBA_Sheet1.Cells(iRow, 2).Text)
                        cntpcmd.ExecuteNonQuery()
                    End If
                Next iRow

        End Select
        ' Val turns the key text into a Double, which Option Strict Off narrows implicitly to the
        ' Long return type. For example, "42" returns 42, whether it came from the lookup or from
        ' the identity read.
        Return Val(strAssesseeNo)
    End Function


End Class
