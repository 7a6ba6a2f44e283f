' Loads a saved assessee's details into the ITR2 form's controls. The first row of dtAssesseeInfo
' fills the identity, verification, address, contact and representative fields, and dtOption
' supplies key/value settings for the TRP and intermediary boxes. Bank rows for intAssesseeNo are
' then read from the Bank and SchBBank tables: one account goes to the single-account fields, the
' rest go to the sprSchBA grid, and txtNoofBankAcc counts every row read. A fixed sequence of Fill
' and Calculate routines then fills the remaining schedules.
Option Explicit On

Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Relies on dtAssesseeInfo, dtOption, strAY and intAssesseeNo being set before it is called,
    ''' and writes straight into the controls without clearing them first.
    ''' </summary>
    Private Sub FillFromDataBase()

        ' With no assessee row, the personal, address and representative controls keep whatever
        ' they already held, but the option, bank and schedule steps below still run.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtFirstName.Text = dtAssesseeInfo.Rows(0)("FirstName").ToString
            txtMiddleName.Text = dtAssesseeInfo.Rows(0)("MiddleName").ToString
            txtLastName.Text = dtAssesseeInfo.Rows(0)("LastName").ToString
            txtAY.Text = strAY
            cboStatus.Text = dtAssesseeInfo.Rows(0)("Status").ToString
            txtPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString
            mskDOB.Text = dtAssesseeInfo.Rows(0)("DOB").ToString
            ' For an HUF the verification name, father's name and PAN come from the Auth columns,
            ' and cboSex is not set.
            If cboStatus.Text = "HUF" Then
                txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("AuthPAN").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("PATown").ToString
                txtFullName.Text = dtAssesseeInfo.Rows(0)("AuthName").ToString
                txtFatherName.Text = dtAssesseeInfo.Rows(0)("AuthFName").ToString
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            Else
                ' The flag is compared as text, so only a value rendering as "True" picks the
                ' representative; a DBNull renders as "" and falls through to the assessee's own
                ' name and PAN.
                If dtAssesseeInfo.Rows(0)("RepFlag").ToString = "True" Then
                    txtFullName.Text = dtAssesseeInfo.Rows(0)("RepName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0)("RepfatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("RepPAN").ToString
                Else
                    txtFullName.Text = dtAssesseeInfo.Rows(0)("AssesseeName").ToString
                    txtFatherName.Text = dtAssesseeInfo.Rows(0)("FatherName").ToString
                    txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString
                End If
                mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
                cboSex.Text = dtAssesseeInfo.Rows(0)("Sex").ToString
            End If

            ' An empty or "False" flag selects the PA address columns, and any other value selects
            ' RA. Because txtFormPlace is rewritten here, this choice also replaces the PATown
            ' value set for an HUF above.
            If dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0)("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0)("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0)("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0)("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0)("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0)("PAPhone").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("PATown").ToString
            Else
                txtAddress1.Text = dtAssesseeInfo.Rows(0)("RAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0)("RAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0)("RARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0)("RAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0)("RATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0)("RAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0)("RAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0)("RASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0)("RAPhone").ToString
                txtFormPlace.Text = dtAssesseeInfo.Rows(0)("RATown").ToString
            End If
            ' "GOVT." is stored in the table but shown as "Government" in the combo, and any other
            ' category is copied unchanged.
            If dtAssesseeInfo.Rows(0)("EmpCat").ToString = "GOVT." Then
                cboEmployerCategory.Text = "Government"
            Else
                cboEmployerCategory.Text = dtAssesseeInfo.Rows(0)("EmpCat").ToString
            End If

            ' An empty category, from a blank column or a DBNull, is shown as "NA".
            If cboEmployerCategory.Text = "" Then cboEmployerCategory.Text = "NA"
            ' A blank or whitespace-only country defaults the combo to "India".
            If Trim(dtAssesseeInfo.Rows(0)("CountryName").ToString) <> "" Then
                cboCountry.Text = dtAssesseeInfo.Rows(0)("CountryName").ToString
            Else
                cboCountry.Text = "India"
            End If
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0)("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0)("RAMobile").ToString
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0)("eFileMail").ToString)
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0)("eMail2").ToString)
            cboResStatus.Text = dtAssesseeInfo.Rows(0)("ResidentialStatus").ToString
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0)("Ward").ToString
            txtAadharNo.Text = (dtAssesseeInfo.Rows(0)("AadharNo").ToString)
            txtPassport.Text = (dtAssesseeInfo.Rows(0)("PassportNo").ToString)

            ' The stored password is kept in strefilingPwd rather than shown in any control.
            strefilingPwd = dtAssesseeInfo.Rows(0)("eFilePwd").ToString

            ' Only the "No" branch changes the Enabled state, so in the "True" case the
            ' representative fields keep their current Enabled setting.
            If dtAssesseeInfo.Rows(0)("RepFlag").ToString = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0)("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0)("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0)("RepPAN").ToString

            Else
                rdoNo.Checked = True
                txtReprName.Enabled = False
                txtReprAddress.Enabled = False
                mskReprPAN.Enabled = False
            End If
        End If

        If dtOption.Rows.Count > 0 Then
            ' Each key is looked up with Select, and only the first matching row's KeyValue is
            ' used. A missing key leaves its text box unchanged.
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0)("KeyValue").ToString
            End If

            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0)("KeyValue").ToString
            End If

            If dtOption.Select("KeyName = 'ERIName'").Length > 0 Then
                txtIntemediaryName.Text = dtOption.Select("KeyName = 'ERIName'")(0)("KeyValue").ToString
                ' The ERI checkbox is ticked only when the stored name is non-blank, and it is
                ' never unticked here.
                If Trim(txtIntemediaryName.Text) <> "" Then chkERI.Checked = True
            End If

            If dtOption.Select("KeyName = 'ERICity'").Length > 0 Then
                txtIntermediaryCity.Text = dtOption.Select("KeyName = 'ERICity'")(0)("KeyValue").ToString
            End If

        End If
        Dim i1 As Int16 = 0
        Dim i2 As Int16 = 0
        Dim dt3 As New DataTable
        ' The account count starts at 0 and is raised once per Bank and SchBBank row below, so an
        ' assessee with no rows shows 0.
        txtNoofBankAcc.Text = 0

        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""

        dt3 = Connect.GetTable(strsql)
        ' A single Bank row always fills the main account fields, whatever its ECS value. With
        ' several rows, the ECS column decides where each one goes.
        If dt3.Rows.Count = 1 Then
            txtBankName.Text = IIf(IsDBNull(dt3.Rows(i1)("BankName")) = True, "", dt3.Rows(i1)("BankName"))
            txtBankAcNumber.Text = IIf(IsDBNull(dt3.Rows(i1)("AccountNumber")) = True, "", dt3.Rows(i1)("AccountNumber"))
            txtIFSC.Text = Trim(IIf(IsDBNull(dt3.Rows(i1)("IFSCCode")) = True, "", dt3.Rows(i1)("IFSCCode")))
            cboAccType.Text = IIf(IsDBNull(dt3.Rows(i1)("AccountType")) = True, "", dt3.Rows(i1)("AccountType"))
            txtNoofBankAcc.Text = CStr(1)
        Else
            For i1 = 0 To dt3.Rows.Count - 1
                ' Rows marked "Y" overwrite the main fields, so if several are marked, the last
                ' one wins. If none is marked, the main fields stay as they were and every row
                ' goes to the grid.
                If IIf(IsDBNull(dt3.Rows(i1)("ECS")) = True, "", dt3.Rows(i1)("ECS")) = "Y" Then

                    txtBankName.Text = IIf(IsDBNull(dt3.Rows(i1)("BankName")) = True, "", dt3.Rows(i1)("BankName"))
                    txtBankAcNumber.Text = IIf(IsDBNull(dt3.Rows(i1)("AccountNumber")) = True, "", dt3.Rows(i1)("AccountNumber"))
                    txtIFSC.Text = Trim(IIf(IsDBNull(dt3.Rows(i1)("IFSCCode")) = True, "", dt3.Rows(i1)("IFSCCode")))
                    cboAccType.Text = IIf(IsDBNull(dt3.Rows(i1)("AccountType")) = True, "", dt3.Rows(i1)("AccountType"))
                    txtNoofBankAcc.Text = CStr(Val(txtNoofBankAcc.Text) + 1)

                Else

                    ' The grid is kept one row longer than the rows written. With RowCount 1,
                    ' writing row 0 raises it to 2, and writing row 1 raises it to 3, so a blank
                    ' row always trails the data.
                    If i2 >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount += 1
                    End If

                    ' Here i2 counts only the rows placed in the grid, so ECS rows leave no gaps.
                    ' For example, three Bank rows with one marked "Y" fill grid rows 0 and 1 and
                    ' give a count of 3.
                    sprSchBA_Sheet1.Cells(i2, 0).Text = Trim(IIf(IsDBNull(dt3.Rows(i1)("IFSCCode")) = True, "", dt3.Rows(i1)("IFSCCode")))
                    sprSchBA_Sheet1.Cells(i2, 1).Text = IIf(IsDBNull(dt3.Rows(i1)("BankName")) = True, "", dt3.Rows(i1)("BankName"))
                    sprSchBA_Sheet1.Cells(i2, 2).Text = IIf(IsDBNull(dt3.Rows(i1)("AccountNumber")) = True, "", dt3.Rows(i1)("AccountNumber"))
                    sprSchBA_Sheet1.Cells(i2, 3).Text = IIf(IsDBNull(dt3.Rows(i1)("AccountType")) = True, "", dt3.Rows(i1)("AccountType"))

                    txtNoofBankAcc.Text = CStr(Val(txtNoofBankAcc.Text) + 1)

                    i2 = CShort(i2 + 1)
                End If

            Next
        End If

        ' Accounts from SchBBank are appended after the Bank rows, because i2 carries on from
        ' where the loop above stopped. Continuing the example, two such rows land in grid rows 2
        ' and 3, and the count becomes 5.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1

                If i2 >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount += 1
                End If

                sprSchBA_Sheet1.Cells(i2, 0).Value = IIf(IsDBNull(dt1.Rows(intM)("IFSC").ToString), "", dt1.Rows(intM)("IFSC").ToString)
                sprSchBA_Sheet1.Cells(i2, 1).Value = IIf(IsDBNull(dt1.Rows(intM)("BankName").ToString), "", dt1.Rows(intM)("BankName").ToString)
                sprSchBA_Sheet1.Cells(i2, 2).Value = IIf(IsDBNull(dt1.Rows(intM)("AccountNumber").ToString), "", dt1.Rows(intM)("AccountNumber").ToString)
                ' For these rows, column 3 receives BalanceAmount, while for Bank rows the same
                ' column holds AccountType.
                sprSchBA_Sheet1.Cells(i2, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("BalanceAmount").ToString), "", dt1.Rows(intM)("BalanceAmount").ToString)

                txtNoofBankAcc.Text = CStr(Val(txtNoofBankAcc.Text) + 1)

                i2 = CShort(i2 + 1)
            Next
        End If

        ' The schedules are filled in this fixed order after the bank data. CalculateTotalCG runs
        ' directly after FillScheduleCG, once that schedule has been filled.
        FillScheduleSalary()
        FillScheduleHP()
        FillScheduleCG()
        CalculateTotalCG()
        FillScheduleOS()
        FillInterestDetails()

        FillScheduleSI()
        FillScheduleCYLA()
        FillScheduleBFLA()
        FillScheduleCFL()
        FillDonations()
        FillScheduleSPI()
        CalExemptIncome()
        FillScheduleTDS()
        FillTaxDetails()
        FillDeductionDetails()
        FillOtherSchedule()
    End Sub

End Class
