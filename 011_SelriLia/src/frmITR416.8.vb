' Fills a tax return entry form from stored data. It copies the first row of dtAssesseeInfo into
' identity, verification, address, contact and representative controls, and takes option values
' from dtOption. It then loads bank accounts from the Bank and SchBBank tables into text boxes and
' the sprSchBA grid, and calls a fixed sequence of schedule fill routines. Both form-level tables
' must be loaded before this runs, and the method shares strsql, dt1 and Connect.GetTable with the
' rest of the class. A runtime error jumps to a handler that reports and logs it and leaves the
' method, so steps after the failing one do not run.
Imports System.Windows.Forms.Form
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class frmITR416

    Inherits System.Windows.Forms.Form

    Private Sub FillFromDataBase()
        ' Controls already filled keep their values when an error occurs, and nothing is rolled
        ' back.
        On Error GoTo L1
        '----------------Sch P-----------
        If dtAssesseeInfo.Rows.Count > 0 Then
            ' Only row 0 is read, so any further assessee rows are ignored.
            txtFirstName.Text = dtAssesseeInfo.Rows(0)("FirstName").ToString()
            txtMiddleName.Text = dtAssesseeInfo.Rows(0)("MiddleName").ToString()
            txtLastName.Text = dtAssesseeInfo.Rows(0)("LastName").ToString()
            cboStatus.Text = dtAssesseeInfo.Rows(0)("Status").ToString()
            txtPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString()
            mskDOB.Text = dtAssesseeInfo.Rows(0)("DOB").ToString()

            ' For an HUF, the verification PAN, name and father's name come from the Auth columns,
            ' and the sex field is left untouched.
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("AuthPAN").ToString()
                txtFullName.Text = dtAssesseeInfo.Rows(0)("AuthName").ToString()
                txtFatherName.Text = dtAssesseeInfo.Rows(0)("AuthFName").ToString()
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            Else


                cboSex.Text = dtAssesseeInfo.Rows(0)("Sex").ToString()


                ' RepFlag is compared with the text "True", so an empty or any other value uses
                ' the assessee's own name, father's name and PAN for verification.
                If dtAssesseeInfo.Rows(0)("RepFlag").ToString() = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0)("RepName").ToString()
                    txtFatherName.Text = dtAssesseeInfo.Rows(0)("RepfatherName").ToString()
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("RepPAN").ToString()
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0)("AssesseeName").ToString()
                    txtFatherName.Text = dtAssesseeInfo.Rows(0)("FatherName").ToString()
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString()
                End If

                ' This place value is provisional, because the address block below overwrites
                ' txtFormPlace with the town of whichever address it picks.
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("PATown").ToString()
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")

                cboSex.Text = dtAssesseeInfo.Rows(0)("Sex").ToString()

            End If
            If dtOption.Rows.Count > 0 Then
                ' Each key is looked up with a DataTable filter, and a missing key leaves its text
                ' box unchanged.
                If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                    txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString
                End If

                If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                    txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString
                End If

                If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                    txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0).Item("KeyValue").ToString
                    ' The ERI checkbox is only ever set to checked here, never cleared, and only
                    ' when a non-blank intermediary name exists.
                    If txtIntemediaryName.Text.Trim <> "" Then
                        chkERI.Checked = True
                    End If
                End If

                If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                    txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0).Item("KeyValue").ToString
                End If
            End If
            ' An empty or "False" ResAddressFlag selects the PA-prefixed columns, and any other
            ' value, such as "True", selects the RA-prefixed ones.
            If dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString() = "" Or dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString() = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("PAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("PAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("PARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("PAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0)("PATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0)("PAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0)("PAState").ToString()
                txtSTDCode.Text = dtAssesseeInfo.Rows(0)("PASTDCode").ToString()
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0)("PAPhone").ToString()
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("PATown").ToString()

            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("RAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("RAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("RARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("RAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0)("RATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0)("RAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0)("RAState").ToString()
                txtSTDCode.Text = dtAssesseeInfo.Rows(0)("RASTDCode").ToString()
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0)("RAPhone").ToString()
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("RATown").ToString()
            End If

            ' The stored code "GOVT." is shown as "Government", and an empty category becomes "NA"
            ' just below.
            If dtAssesseeInfo.Rows(0)("EmpCat").ToString() = "GOVT." Then
                cboEmployerCategory.Text = "Government"
            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0)("EmpCat").ToString()
            End If
            If cboEmployerCategory.Text = "" Then
                cboEmployerCategory.Text = "NA"
            End If
            ' A blank or whitespace-only country name falls back to "India".
            If Trim(dtAssesseeInfo.Rows(0)("CountryName").ToString()) <> "" Then
                cboCountry.Text = dtAssesseeInfo.Rows(0)("CountryName").ToString()
            Else
                cboCountry.Text = "India"
            End If
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0)("PAMobileNo").ToString()
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0)("RAMobile").ToString()
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0)("eFileMail").ToString())
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0)("eMail2").ToString())
            txtAadharNo.Text = dtAssesseeInfo.Rows(0)("AadharNo").ToString()
            ' The Aadhaar flag follows the number: any non-empty text gives "Y" and empty text
            ' gives "N".
            If txtAadharNo.Text <> "" Then
                cboAadhar.Text = "Y"
            ElseIf txtAadharNo.Text = "" Then
                cboAadhar.Text = "N"
            End If
            txtPassport.Text = dtAssesseeInfo.Rows(0)("PassportNo").ToString()
            cboResStatus.Text = dtAssesseeInfo.Rows(0)("ResidentialStatus").ToString()
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0)("Ward").ToString()

            ' The representative radio buttons use the same "True" test as the verification block,
            ' and the representative fields are filled only when it passes.
            If dtAssesseeInfo.Rows(0)("RepFlag").ToString() = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0)("RepName").ToString()
                txtReprAddress.Text = dtAssesseeInfo.Rows(0)("RepAdd").ToString()
                mskReprPAN.Text = dtAssesseeInfo.Rows(0)("RepPAN").ToString()
            Else
                rdoNo.Checked = True
            End If
        End If

        ' Both counters start at 0. i is still 0 when the single-row branch reads dt.Rows(i), and
        ' j is the next free grid row, shared by both bank loops.
        Dim i As Short
        Dim j As Short

        Dim dt As New DataTable

        ' The query is built by concatenating the numeric assessee number.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt = Connect.GetTable(strsql)

        ' With exactly one Bank row, it goes to the main bank fields whatever its ECS value, and
        ' the count is set to 1.
        If dt.Rows.Count = 1 Then
            txtBankName.Text = IIf(IsDBNull(dt.Rows(i)("BankName")) = True, "", dt.Rows(i)("BankName"))
            txtBankAcNumber.Text = IIf(IsDBNull(dt.Rows(i)("AccountNumber")) = True, "", dt.Rows(i)("AccountNumber"))
            txtIFSC.Text = Trim(IIf(IsDBNull(dt.Rows(i)("IFSCCode")) = True, "", dt.Rows(i)("IFSCCode")))
            cboAccType.Text = IIf(IsDBNull(dt.Rows(i)("AccountType")) = True, "", dt.Rows(i)("AccountType"))
            txtNoofBankAcc.Text = 1

        Else

            ' Example: three rows with ECS Y, N, N put row 0 in the text boxes and rows 1 and 2 in
            ' grid rows 0 and 1, adding 3 to the count. If several rows have ECS "Y", the last one
            ' wins the text boxes.
            For i = 0 To dt.Rows.Count - 1
                If IIf(IsDBNull(dt.Rows(i)("ECS")) = True, "", dt.Rows(i)("ECS")) = "Y" Then
                    txtBankName.Text = IIf(IsDBNull(dt.Rows(i)("BankName")) = True, "", dt.Rows(i)("BankName"))
                    txtBankAcNumber.Text = IIf(IsDBNull(dt.Rows(i)("AccountNumber")) = True, "", dt.Rows(i)("AccountNumber"))
                    txtIFSC.Text = Trim(IIf(IsDBNull(dt.Rows(i)("IFSCCode")) = True, "", dt.Rows(i)("IFSCCode")))
                    cboAccType.Text = IIf(IsDBNull(dt.Rows(i)("AccountType")) = True, "", dt.Rows(i)("AccountType"))
                    ' The count adds to whatever txtNoofBankAcc already holds, because Val of
                    ' empty text is 0.
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                Else
                    ' The grid grows once j reaches its last row, which keeps a spare row below
                    ' the one being written. Example: with RowCount 1 and j 0, the test 0 >= 0
                    ' raises RowCount to 2.
                    If j >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                    sprSchBA_Sheet1.Cells(j, 0).Text = Trim(IIf(IsDBNull(dt.Rows(i)("IFSCCode")) = True, "", dt.Rows(i)("IFSCCode")))
                    sprSchBA_Sheet1.Cells(j, 1).Text = IIf(IsDBNull(dt.Rows(i)("BankName")) = True, "", dt.Rows(i)("BankName"))
                    sprSchBA_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(dt.Rows(i)("AccountNumber")) = True, "", dt.Rows(i)("AccountNumber"))
                    sprSchBA_Sheet1.Cells(j, 3).Text = IIf(IsDBNull(dt.Rows(i)("AccountType")) = True, "", dt.Rows(i)("AccountType"))
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                    j = j + 1
                End If
            Next
        End If

        ' SchBBank rows are appended after the Bank rows, continuing from the same j, and also
        ' raise the account count.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)


        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If j >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                sprSchBA_Sheet1.Cells(j, 0).Value = IIf(IsDBNull(dt1.Rows(intM)("IFSC").ToString) = True, "", dt1.Rows(intM)("IFSC").ToString)
                sprSchBA_Sheet1.Cells(j, 1).Value = IIf(IsDBNull(dt1.Rows(intM)("BankName").ToString) = True, "", dt1.Rows(intM)("BankName").ToString)
                sprSchBA_Sheet1.Cells(j, 2).Value = IIf(IsDBNull(dt1.Rows(intM)("AccountNumber").ToString) = True, "", dt1.Rows(intM)("AccountNumber").ToString)
                ' In these rows column 3 holds BalanceAmount, whereas rows from the Bank table put
                ' the account type there.
                sprSchBA_Sheet1.Cells(j, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("BalanceAmount").ToString) = True, "", dt1.Rows(intM)("BalanceAmount").ToString)
                txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                j = j + 1
            Next intM
        End If

        ' The schedule routines run in this fixed order, so any routine that reads sheets filled
        ' earlier must stay after them.
        Call FillScheduleSalary_HP()

        Call FillScheduleBS()
        Call FillSchedulePL()
        Call FillScheduleCYLA_BFLA_CFL_UD()
        Call FillScheduleBP()
        ' BPSetOff receives whatever sits at row 64, column 5 of the BP sheet once FillScheduleBP
        ' has run, so it must follow that call.
        Call BPSetOff((sprSchBP_Sheet1.Cells(64, 5).Value))
        Call FillScheduleCG()


        Call FillScheduleOS()
        Call FillScheduleSPI_IP()
        Call FillDepreciation()
        Call FillDeductionDetails()

        Call FillDonations()
        Call FillOtherSchedule()
        Call FillScheduleTDS()
        Call FillAuditorDetails_OI_QD()
        Call FillInterestDetails()
        Call FillAMTCFromComputation16()
        Call FillTaxDetails()
        Call CalExemptIncome()
' L0 is the single exit point, reached both by normal completion and by the error handler's
' Resume.
L0:
        Exit Sub

L1:
        ' The error is reported first and then logged with this method's label. Resume L0 clears
        ' the error state and leaves the method.
        ClsError.ReportErrors()
        Call ClsError.LogError("ITeR - FillFromDataBase")
        Resume L0

    End Sub
End Class
