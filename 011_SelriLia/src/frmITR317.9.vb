' Loads a saved assessee's record into this return form: personal, address, contact and
' representative fields from the first row of dtAssesseeInfo, and preparer and intermediary values
' from the dtOption key/value rows. It then fills the bank controls and the bank grid from the
' Bank and SchBBank tables, and calls the schedule fillers in a fixed order. Any runtime error
' jumps to the handler, which reports and logs it and then leaves the method, so the steps after
' the failing one do not run.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    Private Sub FillFromDataBase()

        On Error GoTo ErrHandler


        ' With no assessee row, every personal field is left as it is, but bank details and all
        ' schedules are still loaded.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0).Item("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0).Item("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString
            cboStatus.Text = dtAssesseeInfo.Rows(0).Item("Status").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            ' An HUF return takes its verification name, PAN and father's name from the Auth
            ' columns and sets no sex. The place of signing is still filled by the address block
            ' further down.
            If cboStatus.Text = "HUF" Then

                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
                txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
                ' The verification date is always today's date in dd/MM/yyyy form, never a stored
                ' value.
                mskFormDate.Text = CStr(Format(DateTime.Now.Date, "dd/MM/yyyy"))

            Else

                cboSex.Text = dtAssesseeInfo.Rows(0).Item("Sex").ToString

                ' The flag is compared as text, so a Boolean True column reads as "True", while
                ' DBNull reads as "" and takes the assessee's own name, father's name and PAN.
                If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then

                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("RepfatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("FatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString
                End If
                ' This place is overwritten by the address block below, so the town of the address
                ' actually shown wins.
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                mskFormDate.Text = CStr(Format(DateTime.Now.Date, "dd/MM/yyyy"))
                cboSex.Text = dtAssesseeInfo.Rows(0).Item("Sex").ToString
            End If
            If dtOption.Rows.Count > 0 Then
                ' dtOption holds one row per setting, keyed by KeyName. Each key is looked up on
                ' its own and only the first match is used, so a missing key leaves its textbox
                ' unchanged.
                If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                    txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString
                End If
                If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                    txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString
                End If
                If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                    txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0).Item("KeyValue").ToString
                    ' The ERI box is only ever checked here, never cleared. A blank intermediary
                    ' name leaves it in whatever state it already had.
                    If txtIntemediaryName.Text.Trim <> "" Then
                        chkERI.Checked = True
                    End If
                End If
                If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                    txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0).Item("KeyValue").ToString
                End If
            End If
            '''''New Resi adress
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                ' A blank or "False" ResAddressFlag, which includes DBNull since it reads as "",
                ' selects the PA address columns. Any other value selects the RA columns.
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("RAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("RAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("RARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("RAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("RAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("RAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("RASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("RAPhone").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("RATown").ToString
            End If
            ' The stored code "GOVT." is shown as "Government". Any other category is shown as
            ' stored, and an empty one becomes "NA" just below.
            If dtAssesseeInfo.Rows(0).Item("EmpCat").ToString = "GOVT." Then
                cboEmployerCategory.Text = "Government"
            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0).Item("EmpCat").ToString
            End If
            If cboEmployerCategory.Text = "" Then
                cboEmployerCategory.Text = "NA"
            End If
            ' A country that is blank after trimming defaults to India.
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
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0).Item("Ward").ToString
            txtAadharId.Text = dtAssesseeInfo.Rows(0).Item("AadharEnrollId").ToString
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString

            ' This radio pair follows the same RepFlag text test used above for the verification
            ' name.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString

            Else
                rdoNo.Checked = True
            End If

        End If


        '''' LoadBanks Details for Form
        Dim dt As New DataTable
        ' i is zero when declared, so in the single-row case below Rows(i) reads the first and
        ' only row.
        Dim i As Short

        ' intRow is the next free row of the bank grid. It is shared by both loops below, so
        ' SchBBank rows are appended after the Bank rows rather than overwriting them.
        Dim intRow As Short

        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt = Connect.GetTable(strsql)
        ' A single bank row fills the main bank fields whatever its ECS value. With several rows,
        ' ECS "Y" decides where each one goes.
        If dt.Rows.Count = 1 Then
            cboBankFlag.Text = "Yes"

            txtBankName.Text = dt.Rows(i).Item("BankName").ToString
            txtBankAcNumber.Text = dt.Rows(i).Item("AccountNumber").ToString
            txtIFSC.Text = dt.Rows(i).Item("IFSCCode").ToString
            txtCashDeposited.Text = dt.Rows(i).Item("CashDeposited").ToString

        Else
            ' This branch also runs when the table has no rows. The loop then does nothing and
            ' only the flag is set.
            cboBankFlag.Text = "Yes"
            For i = 0 To dt.Rows.Count - 1
                ' Each ECS "Y" row overwrites the main bank fields, so the last such row is the
                ' one shown. All other rows are listed in the grid.
                If dt.Rows(i).Item("ECS").ToString = "Y" Then
                    txtBankName.Text = dt.Rows(i).Item("BankName").ToString
                    txtBankAcNumber.Text = dt.Rows(i).Item("AccountNumber").ToString
                    txtIFSC.Text = dt.Rows(i).Item("IFSCCode").ToString
                    txtCashDeposited.Text = dt.Rows(i).Item("CashDeposited").ToString
                Else
                    ' The grid grows by one row whenever the write position reaches its last row,
                    ' which keeps a spare row free. For example, with RowCount 3 and intRow 2, the
                    ' condition 2 >= 2 is true and RowCount becomes 4 before row 2 is written.
                    If intRow >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                    sprSchBA_Sheet1.Cells(intRow, 0).Text = Trim(dt.Rows(i).Item("IFSCCode").ToString)
                    sprSchBA_Sheet1.Cells(intRow, 1).Text = dt.Rows(i).Item("BankName").ToString
                    sprSchBA_Sheet1.Cells(intRow, 2).Text = dt.Rows(i).Item("AccountNumber").ToString
                    sprSchBA_Sheet1.Cells(intRow, 3).Text = dt.Rows(i).Item("CashDeposited").ToString
                    intRow = intRow + 1
                End If
            Next i
        End If


        '''' Load  LoadBanks Details for Balance Sheet
        ''Load Bank Details of Assessee
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        ' The balance-sheet bank rows use the IFSC column where the Bank table uses IFSCCode. They
        ' are written through Value instead of Text.
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If intRow >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                sprSchBA_Sheet1.Cells(intRow, 0).Value = dt1.Rows(intM).Item("IFSC").ToString
                sprSchBA_Sheet1.Cells(intRow, 1).Value = dt1.Rows(intM).Item("BankName").ToString
                sprSchBA_Sheet1.Cells(intRow, 2).Value = dt1.Rows(intM).Item("AccountNumber").ToString
                sprSchBA_Sheet1.Cells(intRow, 3).Value = dt1.Rows(intM).Item("CashDeposited").ToString
                intRow = intRow + 1
            Next
        End If
        FillScheduleSalary_HP()
        FillScheduleBS()
        FillSchedulePL()
        FillScheduleCYLA_BFLA_CFL_UD()
        FillScheduleBP()
        ' This reads row 67, column 5 of the business-profession sheet after FillScheduleBP has
        ' run. Moving it earlier would read the cell before that schedule is filled.
        BPSetOff(CDbl(sprSchBP_Sheet1.Cells(67, 5).Value))
        FillScheduleCG()
        FillScheduleOS()
        FillScheduleSPI_IP()
        FillDepreciation()
        FillDeductionDetails()
        FillDonations()
        FillOtherSchedule()
        FillScheduleTDS()
        FillAuditorDetails_OI_QD()
        FillAMTCFromComputation16()

        ' Tax details and exempt income are filled last, after every schedule above has run.
        FillTaxDetails()
        FillExemptIncome()

ExitHandler:
        Exit Sub
ErrHandler:
        ' The error is reported first and then logged with this method's name. Resume then leaves
        ' through ExitHandler, so nothing after the failing step runs.
        Call ClsError.ReportErrors()
        Call ClsError.LogError("ITeR - FillFromDataBase")
        Resume ExitHandler

    End Sub


End Class
