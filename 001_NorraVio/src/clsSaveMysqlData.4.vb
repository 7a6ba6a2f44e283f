' Finds or creates the assessee record for one return type and returns its numeric key.
' SaveGeneralInfo picks one of seven forms by ITRName and looks up AssesseeInfo by that form's
' PAN. Only when the lookup gives no positive number does it insert a new AssesseeInfo row from
' the form's controls, read the new key with Select @@Identity on the same command, and then write
' Bank rows that carry that key. The inserts run on cnTPITMysql, which is opened here when needed
' and left open, while the lookup goes through Connect.Getsqlvalue. strsql is declared outside
' this method, so each step overwrites its value.
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    '*********** New Code for 2018 ******************* 
    Private Function SaveGeneralInfo(ByVal ITRName As String) As Long
        ' Holds the text of the existing key from the PAN lookup, or on the insert path the new
        ' identity value. The final Return converts whichever was stored last. Example: a lookup
        ' that gives "15" returns 15 and writes nothing.
        Dim strAssesseeNo As String
        ' Each branch reads only the controls of its own form, so the caller must pass the form
        ' number as a string from "1" to "7". Any other value matches no Case, runs no SQL and
        ' leaves strAssesseeNo unassigned by this method.
        Select Case ITRName
            Case "1"
                ' The PAN is concatenated into the SQL text, so MySqlHelper.EscapeString escapes
                ' quotes and other special characters inside the literal. Every other value in
                ' this method goes in as a command parameter instead.
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR1.txtPAN.Text) & "'"
                ' The lookup result is turned into text and then tested with Val below. Val reads
                ' leading digits and gives 0 for text that does not start with a number.
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                ' Val turns "15" into 15 and "" into 0, so zero or a negative number means no row
                ' was found and the new-assessee path runs. An assessee found here keeps its
                ' stored details: no field and no bank row is updated, and the existing key is
                ' returned as it is.
                If Val(strAssesseeNo) <= 0 Then
                    ' Columns and values are matched by parameter name, so the order of the
                    ' AddWithValue calls below does not need to follow this list.
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat)" & _
                             "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat)"
                    Dim StrSq As String = "Select @@Identity"
                    ' The connection is opened only if it is not already open. This method does
                    ' not close it, so it stays open for later calls.
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    ' The command is bound to cnTPITMysql, the connection just checked, so the
                    ' insert and the identity query share one session.
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR1.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR1.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR1.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR1.txtFatherName.Text)
                    ' The inner Trims strip each part and the outer Trim strips only the two ends.
                    ' Example: first "A", middle "", last "B" gives "A" & " " & "" & " " & "B" =
                    ' "A  B", which keeps two spaces inside. With first and middle both empty, "
                    ' B" becomes "B".
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR1.txtFirstName.Text) & " " & Trim(frmITR1.txtMiddleName.Text) & " " & Trim(frmITR1.txtLastName.Text)))

                    ' This is the same PAN text the lookup above searched for, bound raw rather
                    ' than escaped, so a later call with this PAN finds the row written here.
                    cmd.Parameters.AddWithValue("PAN", frmITR1.txtPAN.Text)
                    ' DOB is bound as the masked box's Text string, in whatever format the mask
                    ' shows, and not as a Date value.
                    cmd.Parameters.AddWithValue("DOB", frmITR1.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR1.txtAadharNo.Text)
                    ' Form 1 stores a fixed status and a fixed residential status instead of
                    ' reading them from controls.
                    cmd.Parameters.AddWithValue("status", "Individual")
                    cmd.Parameters.AddWithValue("ResidentialStatus", "Resident")
                    cmd.Parameters.AddWithValue("PAFlat", frmITR1.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR1.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR1.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR1.txtAddress4.Text)
                    ' PATown and PADistrict are both filled from the same city box.
                    cmd.Parameters.AddWithValue("PATown", frmITR1.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR1.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR1.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR1.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR1.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR1.txtEmail.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR1.txtFullName.Text)
                    ' AuthFName reuses the father's-name box that also fills FatherName above.
                    cmd.Parameters.AddWithValue("AuthFName", frmITR1.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR1.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR1.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("EmpCat", frmITR1.cboEmployerCategory.Text)

                    ' No transaction wraps these statements and no exception is caught here. If a
                    ' later insert fails, the AssesseeInfo row already written stays. A repeat
                    ' call then finds that row by PAN and skips every insert, bank rows included.
                    cmd.ExecuteNonQuery()
                    ' Reusing the command keeps the identity query on the same connection and
                    ' session as the insert. The parameters still attached are not referenced by
                    ' the new text.
                    cmd.CommandText = StrSq
                    ' ExecuteScalar returns an Object that is converted to text here, for example
                    ' "42". Val then gives 42 for the Bank rows and for the return value.
                    strAssesseeNo = cmd.ExecuteScalar

                    ' The account typed into the form's own bank boxes becomes the first Bank row,
                    ' with ECS set to "Y". The grid rows below are inserted without an ECS column,
                    ' so that column takes whatever the table supplies.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)" & _
                     "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    ' Val returns a Double, so the key is bound as a floating-point value, for
                    ' example 42.0 for an identity of "42".
                    cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                    cmd.Parameters.AddWithValue("@IFSCCode", frmITR1.txtIFSCCODE.Text)
                    cmd.Parameters.AddWithValue("@BankName", frmITR1.txtBankName.Text)
                    cmd.Parameters.AddWithValue("@AccountNumber", frmITR1.txtbankAccountNumber.Text)
                    cmd.Parameters.AddWithValue("@ECS", "Y")
                    cmd.ExecuteNonQuery()

                    ' When the sheet has no filled rows, NonEmptyRowCount is 0 and the loop runs
                    ' from 0 to -1, so it does nothing. The counter is a Short, so row indexes
                    ' stay within 0 to 32767.
                    For i As Short = 0 To frmITR1.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        ' Column 0 holds the IFSC code, column 1 the bank name and column 2 the
                        ' account number. A row with an empty IFSC cell is skipped even when its
                        ' other cells are filled.
                        If frmITR1.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)" & _
                                                      "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            ' A new command is built for each row so the parameters added for the
                            ' previous row are not carried into this insert.
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR1.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR1.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR1.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' Form 4 follows the same steps as form 1. It reads status from a combo box, adds STD
            ' code, phone, second mobile, country and ZIP columns, and leaves out EmpCat.
            Case "4"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR4.txtPAN.Text) & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                ' Same rule as form 1: a positive key from the lookup skips every insert and is
                ' returned unchanged.
                If Val(strAssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,eFileMail,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,PASTDCode,PAPhone,RAMobile,CountryName,ZipCode)" & _
                             "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@eFileMail,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@PASTDCode,@PAPhone,@RAMobile,@CountryName,@ZipCode)"
                    Dim StrSq As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR4.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR4.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR4.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR4.txtFatherName.Text)
                    ' The display name is built from this form's three name boxes in the same way
                    ' as for form 1, so an empty middle name leaves two spaces between the first
                    ' and last names.
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR4.txtFirstName.Text) & " " & Trim(frmITR4.txtMiddleName.Text) & " " & Trim(frmITR4.txtLastName.Text)))

                    cmd.Parameters.AddWithValue("PAN", frmITR4.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR4.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR4.txtAadharNo.Text)
                    ' Unlike form 1, status comes from the form's own combo box.
                    cmd.Parameters.AddWithValue("status", frmITR4.cboStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR4.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR4.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR4.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR4.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR4.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR4.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR4.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR4.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR4.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR4.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR4.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR4.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR4.txtEmail.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR4.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR4.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR4.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR4.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR2.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR2.txtZipCode.Text)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = StrSq
                    ' The new key read back here is the value that every Bank row in this branch
                    ' refers to.
                    strAssesseeNo = cmd.ExecuteScalar

                    ' As for form 1, the main account from the form's bank boxes is written first
                    ' with ECS "Y", followed by each grid row that has an IFSC code.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)" & _
                     "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                    cmd.Parameters.AddWithValue("@IFSCCode", frmITR4.txtIFSCCODE.Text)
                    cmd.Parameters.AddWithValue("@BankName", frmITR4.txtBankName.Text)
                    cmd.Parameters.AddWithValue("@AccountNumber", frmITR4.txtbankAccountNumber.Text)
                    cmd.Parameters.AddWithValue("@ECS", "Y")
                    cmd.ExecuteNonQuery()

                    ' Grid rows are read up to NonEmptyRowCount and filtered on the IFSC column,
                    ' with the same column order as form 1.
                    For i As Short = 0 To frmITR4.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR4.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)" & _
                                                      "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR4.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR4.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR4.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If

            ' Form 2 adds a second e-mail and reads residential status from its own combo box.
            ' After the AssesseeInfo insert it writes Bank rows only from the grid, with no
            ' separate ECS row.
            Case "2"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR2.txtPAN.Text) & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)" & _
                             "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim StrSq As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR2.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR2.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR2.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR2.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR2.txtFirstName.Text) & " " & Trim(frmITR2.txtMiddleName.Text) & " " & Trim(frmITR2.txtLastName.Text)))
                    cmd.Parameters.AddWithValue("PAN", frmITR2.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR2.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR2.txtAadharNo.Text)
                    cmd.Parameters.AddWithValue("status", frmITR2.cboStatus.Text)
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR2.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR2.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR2.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR2.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR2.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR2.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR2.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR2.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR2.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR2.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR2.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR2.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR2.txtMobileNo2.Text)
                    ' Email1 fills eFileMail and Email2 fills eMail2, whereas forms 1 and 4 have a
                    ' single e-mail box.
                    cmd.Parameters.AddWithValue("eFileMail", frmITR2.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR2.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR2.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR2.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR2.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR2.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR2.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR2.txtZipCode.Text)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = StrSq
                    ' The identity read here feeds straight into the grid loop. If the grid has no
                    ' row with an IFSC code, only the AssesseeInfo row is written.
                    strAssesseeNo = cmd.ExecuteScalar
                    For i As Short = 0 To frmITR2.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR2.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)" & _
                                                      "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR2.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR2.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR2.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If

            ' Form 3 stores the same fields as form 2 plus EmpCat. Like form 2, it writes Bank
            ' rows only from the grid.
            Case "3"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR3.txtPAN.Text) & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(FirstName,MiddleName,LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)" & _
                             "values(@FirstName,@MiddleName,@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim StrSq As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("FirstName", frmITR3.txtFirstName.Text)
                    cmd.Parameters.AddWithValue("MiddleName", frmITR3.txtMiddleName.Text)
                    cmd.Parameters.AddWithValue("LastName", frmITR3.txtLastName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR3.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(Trim(frmITR3.txtFirstName.Text) & " " & Trim(frmITR3.txtMiddleName.Text) & " " & Trim(frmITR3.txtLastName.Text)))
                    cmd.Parameters.AddWithValue("PAN", frmITR3.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR3.mskDOB.Text)
                    cmd.Parameters.AddWithValue("AadharNo", frmITR3.txtAadharNo.Text)
                    cmd.Parameters.AddWithValue("status", frmITR3.cboStatus.Text)
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR3.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR3.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR3.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR3.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR3.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR3.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR3.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR3.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR3.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR3.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR3.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR3.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR3.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR3.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR3.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR3.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR3.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR3.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR3.cboCapacity.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR3.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR3.txtZipCode.Text)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = StrSq
                    strAssesseeNo = cmd.ExecuteScalar

                    ' Each grid row with an IFSC code becomes one Bank row tied to the key read in
                    ' the previous step.
                    For i As Short = 0 To frmITR3.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR3.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)" & _
                                                      "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR3.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR3.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR3.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' Form 5 has no first-name or middle-name columns. The single name box txtOrgName
            ' fills both LastName and AssesseeName.
            Case "5"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR5.txtPAN.Text) & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,AuthCap,CountryName,ZipCode,PASTDCode,PAPhone)" & _
                             "values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim StrSq As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    ' LastName keeps the untrimmed name, while AssesseeName below gets the trimmed
                    ' one. For " X " the two differ by the outer spaces.
                    cmd.Parameters.AddWithValue("LastName", frmITR5.txtOrgName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR5.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR5.txtOrgName.Text))
                    cmd.Parameters.AddWithValue("PAN", frmITR5.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR5.mskDOB.Text)
                    ' Only the status "AOP/BOI" is refined by the sub-status combo; every other
                    ' status is stored as chosen. Each path adds exactly one status parameter, so
                    ' @status is bound once whichever branch runs.
                    If frmITR5.cboStatus.Text = "AOP/BOI" Then
                        ' Maps the sub-status text to the status stored in AssesseeInfo. Under the
                        ' default binary comparison the Case texts must match the combo items
                        ' exactly. Example: "Cooperative Society" and "Primary Agricultural Credit
                        ' Society/ Primary Co-operative Agricultural Bank" both become
                        ' "Co-operative Society".
                        Select Case frmITR5.cboSubStatus.Text
                            Case "Partnership Firm"
                                cmd.Parameters.AddWithValue("status", "Professional Firm")
                            Case "Limited Liability Partnership"
                                cmd.Parameters.AddWithValue("status", "Limited Liability Firm")
                            Case "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                                cmd.Parameters.AddWithValue("status", "Society Regd under Societies Regd Act")
                            Case "Cooperative Society", "Primary Agricultural Credit Society/ Primary Co-operative Agricultural Bank"
                                cmd.Parameters.AddWithValue("status", "Co-operative Society")
                            Case "Private Discretionary Trust" 'Pvt Discretionary Trust
                                cmd.Parameters.AddWithValue("status", "Private Discretionary Trust")
                            ' This sub-status is stored with an empty status string.
                            Case "Estate of the deseased"
                                cmd.Parameters.AddWithValue("status", "")
                            Case "Any other Trust/Institution (same as PDT)"
                                cmd.Parameters.AddWithValue("status", "AOP(Trust)")
                            Case "Other Cooperative Bank"
                                cmd.Parameters.AddWithValue("status", "Co-operative Bank")
                            ' A sub-status not listed here, including an empty one, falls back to
                            ' the main status, so the row gets "AOP/BOI".
                            Case Else
                                cmd.Parameters.AddWithValue("status", frmITR5.cboStatus.Text)
                        End Select
                    Else
                        cmd.Parameters.AddWithValue("status", frmITR5.cboStatus.Text)
                    End If
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR5.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR5.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR5.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR5.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR5.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR5.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR5.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR5.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR5.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR5.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR5.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR5.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR5.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR5.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR5.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR5.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR5.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR5.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR5.cboCountry.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR5.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR5.txtZipCode.Text)
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = StrSq
                    ' The key read here feeds only the grid loop, because form 5 writes no ECS row
                    ' from separate bank boxes.
                    strAssesseeNo = cmd.ExecuteScalar

                    ' The same grid rule applies here: one Bank row for each row whose IFSC cell
                    ' is filled, and none when the grid is empty.
                    For i As Short = 0 To frmITR5.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR5.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)" & _
                                                      "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR5.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR5.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR5.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If


            ' In form 6 one name box fills both LastName and AssesseeName. Its column list has no
            ' AadharNo, AuthCap or EmpCat.
            Case "6"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR6.txtPAN.Text) & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AuthName,AuthFName,AuthPAN,CountryName,ZipCode,PASTDCode,PAPhone)" & _
                             "values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AuthName,@AuthFName,@AuthPAN,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim StrSq As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("LastName", frmITR6.txtAssesseeName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR6.txtFatherName.Text)
                    ' The trimmed name is used for AssesseeName, while LastName above keeps the
                    ' raw text.
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR6.txtAssesseeName.Text))
                    cmd.Parameters.AddWithValue("PAN", frmITR6.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR6.mskDOB.Text)
                    cmd.Parameters.AddWithValue("status", frmITR6.cboStatus.Text)
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR6.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR6.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR6.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR6.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR6.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR6.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR6.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR6.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR6.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR6.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR6.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR6.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR6.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR6.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR6.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR6.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR6.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR6.txtVerificationPAN.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR6.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR6.txtZipCode.Text)


                    cmd.ExecuteNonQuery()
                    cmd.CommandText = StrSq
                    strAssesseeNo = cmd.ExecuteScalar

                    ' Forms 6 and 7 read the main account from txtIFSC and txtBankAcNumber instead
                    ' of the txtIFSCCODE and txtbankAccountNumber boxes of forms 1 and 4. They
                    ' still mark it with ECS "Y".
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)" & _
                     "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                    cmd.Parameters.AddWithValue("@IFSCCode", frmITR6.txtIFSC.Text)
                    cmd.Parameters.AddWithValue("@BankName", frmITR6.txtBankName.Text)
                    cmd.Parameters.AddWithValue("@AccountNumber", frmITR6.txtBankAcNumber.Text)
                    cmd.Parameters.AddWithValue("@ECS", "Y")
                    cmd.ExecuteNonQuery()

                    ' Grid rows follow the main account and use the same column order and IFSC
                    ' filter as the other forms.
                    For i As Short = 0 To frmITR6.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR6.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)" & _
                                                      "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR6.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR6.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR6.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
            ' Form 7 uses one full-name box for LastName, AssesseeName and AuthName. It takes
            ' AuthCap from a designation box and the verifying PAN from txtVerfPAN.
            Case "7"
                strsql = "select AssesseeNo from AssesseeInfo where PAN='" & MySqlHelper.EscapeString(frmITR7.txtPAN.Text) & "'"
                strAssesseeNo = Connect.Getsqlvalue(strsql, Nothing).ToString
                If Val(strAssesseeNo) <= 0 Then
                    strsql = "insert into AssesseeInfo(LastName,FatherName,AssesseeName,PAN,DOB,ResidentialStatus,PAFlat,PAPremises,PARoad,PAArea,PATown,PADistrict,PAState,PAPin,PAMobileNo,RAMobile,eFileMail,eMail2,status,AadharNo,AuthName,AuthFName,AuthPAN,AuthCap,EmpCat,CountryName,ZipCode,PASTDCode,PAPhone)" & _
                             "values(@LastName,@FatherName,@AssesseeName,@PAN,@DOB,@ResidentialStatus,@PAFlat,@PAPremises,@PARoad,@PAArea,@PATown,@PADistrict,@PAState,@PAPin,@PAMobileNo,@RAMobile,@eFileMail,@eMail2,@status,@AadharNo,@AuthName,@AuthFName,@AuthPAN,@AuthCap,@EmpCat,@CountryName,@ZipCode,@PASTDCode,@PAPhone)"
                    Dim StrSq As String = "Select @@Identity"
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("LastName", frmITR7.txtFullName.Text)
                    cmd.Parameters.AddWithValue("FatherName", frmITR7.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AssesseeName", Trim(frmITR7.txtFullName.Text))
                    cmd.Parameters.AddWithValue("PAN", frmITR7.txtPAN.Text)
                    cmd.Parameters.AddWithValue("DOB", frmITR7.mskDOB.Text)
                    cmd.Parameters.AddWithValue("status", frmITR7.cboStatus.Text)
                    cmd.Parameters.AddWithValue("ResidentialStatus", frmITR7.cboResStatus.Text)
                    cmd.Parameters.AddWithValue("PAFlat", frmITR7.txtAddress1.Text)
                    cmd.Parameters.AddWithValue("PAPremises", frmITR7.txtAddress2.Text)
                    cmd.Parameters.AddWithValue("PARoad", frmITR7.txtAddress3.Text)
                    cmd.Parameters.AddWithValue("PAArea", frmITR7.txtAddress4.Text)
                    cmd.Parameters.AddWithValue("PATown", frmITR7.txtCity.Text)
                    cmd.Parameters.AddWithValue("PADistrict", frmITR7.txtCity.Text)
                    cmd.Parameters.AddWithValue("PAState", frmITR7.cboState.Text)
                    cmd.Parameters.AddWithValue("PAPin", frmITR7.txtPIN.Text)
                    cmd.Parameters.AddWithValue("PASTDCode", frmITR7.txtSTDCode.Text)
                    cmd.Parameters.AddWithValue("PAPhone", frmITR7.txtPhoneNo.Text)
                    cmd.Parameters.AddWithValue("PAMobileNo", frmITR7.txtMobileNo1.Text)
                    cmd.Parameters.AddWithValue("RAMobile", frmITR7.txtMobileNo2.Text)
                    cmd.Parameters.AddWithValue("eFileMail", frmITR7.txtEmail1.Text)
                    cmd.Parameters.AddWithValue("eMail2", frmITR7.txtEmail2.Text)
                    cmd.Parameters.AddWithValue("AuthName", frmITR7.txtFullName.Text)
                    cmd.Parameters.AddWithValue("AuthFName", frmITR7.txtFatherName.Text)
                    cmd.Parameters.AddWithValue("AuthPAN", frmITR7.txtVerfPAN.Text)
                    cmd.Parameters.AddWithValue("AuthCap", frmITR7.txtDesignation.Text)
                    cmd.Parameters.AddWithValue("CountryName", frmITR7.cboCountry.Text)
                    cmd.Parameters.AddWithValue("ZipCode", frmITR7.txtZipCode.Text)
                    ' This runs the insert. The next two steps fetch its key on the same command
                    ' before any other statement runs on this connection.
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = StrSq
                    strAssesseeNo = cmd.ExecuteScalar
                    ' The main account follows the same ECS "Y" rule as forms 1, 4 and 6.
                    strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber,ECS)" & _
                       "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber,@ECS)"
                    cmd = New MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                    cmd.Parameters.AddWithValue("@IFSCCode", frmITR7.txtIFSC.Text)
                    cmd.Parameters.AddWithValue("@BankName", frmITR7.txtBankName.Text)
                    cmd.Parameters.AddWithValue("@AccountNumber", frmITR7.txtBankAcNumber.Text)
                    cmd.Parameters.AddWithValue("@ECS", "Y")
                    cmd.ExecuteNonQuery()

                    ' The grid rows are written last, without an ECS value, as in every other
                    ' branch.
                    For i As Short = 0 To frmITR7.sprSchBA_Sheet1.NonEmptyRowCount - 1
                        If frmITR7.sprSchBA_Sheet1.Cells(i, 0).Text <> "" Then
                            strsql = "Insert into Bank (AssesseeNo,BankName,IFSCCode,AccountNumber)" & _
                                                      "values(@AssesseeNo,@BankName,@IFSCCode,@AccountNumber)"
                            cmd = New MySqlCommand(strsql, cnTPITMysql)
                            cmd.Parameters.AddWithValue("@AssesseeNo", Val(strAssesseeNo))
                            cmd.Parameters.AddWithValue("@IFSCCode", frmITR7.sprSchBA_Sheet1.Cells(i, 0).Text)
                            cmd.Parameters.AddWithValue("@BankName", frmITR7.sprSchBA_Sheet1.Cells(i, 1).Text)
                            cmd.Parameters.AddWithValue("@AccountNumber", frmITR7.sprSchBA_Sheet1.Cells(i, 2).Text)
                            cmd.ExecuteNonQuery()
                        End If
                    Next
                End If
        End Select
        ' Val gives a Double, and Math.Round makes it a whole number before the implicit
        ' conversion to Long. Example: "42" gives 42.0 and then 42. A positive key found by the
        ' PAN lookup is returned unchanged; otherwise the key read from @@Identity after the
        ' insert is returned.
        Return Math.Round(Val(strAssesseeNo))
    End Function

End Class
