' Fills the ITR4 form's identity, verification, address, contact and bank controls from the first
' row of dtAssesseeInfo and from the ITOptions, Bank and SchBBank tables, then calls a fixed
' sequence of schedule-filling routines. FillFromDataBase reads rows through GetTable and writes
' straight into controls, so it returns nothing. The dt1 field is reused: it first holds the
' option key/value rows and later the SchBBank rows. Bank rows are split between the main bank
' fields and the sprSchBA_Sheet1 grid, and txtNoofBankAcc keeps a running count of them.
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scratch table for FillFromDataBase. Each query assigns it a new table, so after the method
    ''' ends it holds only the SchBBank result.
    ''' </summary>
    Dim dt1 As DataTable


    ''' <summary>
    ''' Copies values into controls in a fixed order. Later writes win, so a control assigned twice
    ''' ends with the value from the later block.
    ''' </summary>
    Private Sub FillFromDataBase()
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            ' HUF entries take the signing name, father name and PAN from the Auth-prefixed
            ' columns. The txtFormPlace value set here is overwritten further down, where the
            ' address block sets it from the chosen town column.
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            Else
                cboSex.Text = dtAssesseeInfo.Rows(0).Item("Sex").ToString
                ' The flag is compared with the string "True". Any other value, including an empty
                ' one, selects the assessee's own name, father name and PAN for verification.
                If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepfatherName").ToString()
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString()
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString()
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString()
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString()
                End If
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
                cboSex.Text = dtAssesseeInfo.Rows(0).Item("Sex").ToString()
            End If
            TPITRMod1.strsql = "Select * From ITOptions"
            dt1 = New DataTable
            dt1 = GetTable(strsql)
            ' Only the four recognised keys are copied and all other keys are ignored. If a key
            ' appears more than once, the last row wins.
            For intM = 0 To dt1.Rows.Count - 1
                If dt1.Rows(intM)("KeyName") = "TRPID" Then
                    txtTRPIDNo.Text = dt1.Rows(intM)("KeyValue").ToString()
                ElseIf dt1.Rows(intM).Item("KeyName") = "TRPName" Then
                    txtTRPName.Text = dt1.Rows(intM).Item("KeyValue").ToString()
                ElseIf dt1.Rows(intM).Item("KeyName") = "ERIName" Then
                    txtIntemediaryName.Text = dt1.Rows(intM).Item("KeyValue").ToString()
                ElseIf dt1.Rows(intM).Item("KeyName") = "ERICity" Then
                    txtIntermediaryCity.Text = dt1.Rows(intM).Item("KeyValue").ToString()
                End If
            Next
        End If
        ' An empty or "False" ResAddressFlag selects the PA-prefixed columns, and any other value
        ' selects the RA-prefixed columns. Both branches also set txtFormPlace from the matching
        ' town.
        If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
            txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString()
            txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString()
            txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString()
            txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString()
            txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString()
            txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString()
            cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString()
            txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString()
            txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString()
            txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString()
        Else
            txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString()
            txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString()
            txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString()
            txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString()
            txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString()
            txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString()
            cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString()
            txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString()
            txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("RAPhone").ToString()
            txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString()
        End If
        ' The stored "GOVT." value is shown as "Government" and other values pass through
        ' unchanged. An empty result becomes "NA" just below.
        If dtAssesseeInfo.Rows(0).Item("EmpCat").ToString = "GOVT." Then
            cboEmployerCategory.Text = "Government"
        Else
            cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString
        End If
        If cboEmployerCategory.Text = "" Then
            cboEmployerCategory.Text = "NA"
        End If
        ' A blank or whitespace-only country name falls back to "India".
        If Trim(dtAssesseeInfo.Rows(0).Item("CountryName").ToString) <> "" Then
            cboCountry.Text = dtAssesseeInfo.Rows(0).Item("CountryName").ToString
        Else
            cboCountry.Text = "India"
        End If
        txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
        txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
        txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString)
        txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString)

        txtAadharNo.Text = dtAssesseeInfo.Rows(0).Item("AadharNo").ToString
        ' cboAadhar is derived from whether a number is stored: "Y" for any non-empty text and "N"
        ' otherwise.
        If txtAadharNo.Text <> "" Then
            cboAadhar.Text = "Y"
        ElseIf txtAadharNo.Text = "" Then
            cboAadhar.Text = "N"
        End If

        txtPassport.Text = dtAssesseeInfo.Rows(0).Item("PassportNo").ToString
        cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
        txtAssDesignation.Text = dtAssesseeInfo.Rows(0).Item("Ward").ToString
        ' This repeats the RepFlag test for the radio buttons. The representative text fields are
        ' left untouched when the flag is not "True".
        If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
            rdoYes.Checked = True
            txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString()
            txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString()
            mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString()
        Else
            rdoNo.Checked = True
        End If
        Dim row As Short
        Dim col As Short
        ' row indexes dtBank, while col is the next free row in sprSchBA_Sheet1. col carries on
        ' into the SchBBank loop, so those rows land after the bank rows.
        row = 0 : col = 0
        Dim dtBank As DataTable
        dtBank = New DataTable
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = GetTable(strsql)
        ' A single bank row always fills the main bank fields and sets the count to 1, whatever
        ' its ECS value.
        If dtBank.Rows.Count = 1 Then
            txtBankName.Text = IIf(IsDBNull(dtBank.Rows(row)("BankName")) = True, "", dtBank.Rows(row)("BankName"))
            txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(row)("AccountNumber")) = True, "", dtBank.Rows(row)("AccountNumber"))
            txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(row)("IFSCCode")) = True, "", dtBank.Rows(row)("IFSCCode")))
            cboAccType.Text = IIf(IsDBNull(dtBank.Rows(row)("AccountType")) = True, "", dtBank.Rows(row)("AccountType"))
            txtNoofBankAcc.Text = 1
        Else
            ' With zero or several rows, each ECS "Y" row overwrites the main fields, so the last
            ' one wins, and every other row goes to the grid. Example: with three rows and only
            ' the second marked "Y", rows one and three go to grid rows 0 and 1, and the count
            ' rises by 3.
            For row = 0 To dtBank.Rows.Count - 1
                If IIf(IsDBNull(dtBank.Rows(row)("ECS")) = True, "", dtBank.Rows(row)("ECS")) = "Y" Then
                    txtBankName.Text = IIf(IsDBNull(dtBank.Rows(row)("BankName")) = True, "", dtBank.Rows(row)("BankName"))
                    txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(row)("AccountNumber")) = True, "", dtBank.Rows(row)("AccountNumber"))
                    txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(row)("IFSCCode")) = True, "", dtBank.Rows(row)("IFSCCode")))
                    cboAccType.Text = IIf(IsDBNull(dtBank.Rows(row)("AccountType")) = True, "", dtBank.Rows(row)("AccountType"))
                    ' The count adds to whatever txtNoofBankAcc already holds, read through Val,
                    ' rather than starting from zero.
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                Else
                    ' The grid grows whenever the target row is its last row, which keeps one
                    ' spare row below the data. For example, with RowCount 2 and col 1, RowCount
                    ' becomes 3.
                    If col >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount += 1
                    End If
                    sprSchBA_Sheet1.Cells(col, 0).Text = Trim(IIf(IsDBNull(dtBank.Rows(row)("IFSCCode")) = True, "", dtBank.Rows(row)("IFSCCode")))
                    sprSchBA_Sheet1.Cells(col, 1).Text = IIf(IsDBNull(dtBank.Rows(row)("BankName")) = True, "", dtBank.Rows(row)("BankName"))
                    sprSchBA_Sheet1.Cells(col, 2).Text = IIf(IsDBNull(dtBank.Rows(row)("AccountNumber")) = True, "", dtBank.Rows(row)("AccountNumber"))
                    sprSchBA_Sheet1.Cells(col, 3).Text = IIf(IsDBNull(dtBank.Rows(row)("AccountType")) = True, "", dtBank.Rows(row)("AccountType"))
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                    col += 1
                End If
            Next
        End If


        ' SchBBank rows are appended after the grid rows filled above. They write the balance into
        ' column 3, where bank rows wrote the account type, and each one adds one to the account
        ' count.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If col >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount += 1
                End If
                sprSchBA_Sheet1.Cells(col, 0).Value = IIf(IsDBNull(dt1.Rows(intM)("IFSC").ToString), "", dt1.Rows(intM)("IFSC").ToString)
                sprSchBA_Sheet1.Cells(col, 1).Value = IIf(IsDBNull(dt1.Rows(intM)("BankName").ToString), "", dt1.Rows(intM)("BankName").ToString)
                sprSchBA_Sheet1.Cells(col, 2).Value = IIf(IsDBNull(dt1.Rows(intM)("AccountNumber").ToString), "", dt1.Rows(intM)("AccountNumber").ToString)
                sprSchBA_Sheet1.Cells(col, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("BalanceAmount").ToString), "", dt1.Rows(intM)("BalanceAmount").ToString)
                txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                col += 1
            Next
        End If
        ' The schedule routines run in this order, after the header, address and bank fields are
        ' set.
        FillScheduleSalary_HP()
        FillScheduleBS()
        FillSchedulePL()
        FillScheduleCYLA_BFLA_CFL_UD()
        FillScheduleBP()
        ' BPSetOff receives the value at row 62, column 5 of the BP sheet as FillScheduleBP left
        ' it, so this call must stay after FillScheduleBP.
        BPSetOff(sprSchBP_Sheet1.Cells(62, 5).Value)
        FillScheduleCG()
        FillScheduleOS()
        FillScheduleSPI_IP()
        FillDepreciation()
        FillDeductionDetails()
        FillDonations()
        FillOtherSchedule()
        FillScheduleTDS()
        FillAuditorDetails_OI_QD()
        FillInterestDetails()
        FillTaxDetails()
        FillAMTCITR4FromComputation()
        CalExemptIncome()


    End Sub

End Class
