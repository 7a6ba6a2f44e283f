' Fills the return form from stored data for one assessee and assessment year, identified by
' intAssesseeNo and strAY. FillFromDataBase copies the first row of dtAssesseeInfo into the
' header, address, representative and verification controls, and takes TRP values from dtOption.
' It then queries the Bank, SchBBank, BussPartner, AOPBOIConfig and AOPIncomeAllocation tables
' through GetTable to fill the bank and member grids. After that it calls a fixed series of
' schedule fill methods and ends with CalExemptIncome. Grid rows are added as needed, and member
' rows can be written twice: first from partners, then from AOP income allocation.
Imports System.Data.OleDb
Imports ZenbeVo
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.Odbc


Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method only reads stored data and writes it into controls. Where a source table yields
    ''' no rows, the matching controls are left as they were before the call.
    ''' </summary>
    Private Sub FillFromDataBase()
        txtAY.Text = strAY
        ' i indexes the rows of several tables in turn. j counts rows written to the bank grid and
        ' carries over from the Bank block into the SchBBank block, so those rows append below the
        ' Bank rows.
        Dim i As Integer
        Dim j As Short
        ' All header fields come from row 0 only. With no rows, the whole block is skipped and
        ' these controls keep their prior contents.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtOrgName.Text = (dtAssesseeInfo.Rows(0)("LastName").ToString)
            ' Maps the stored status onto the form's status and sub-status pair. Three firm kinds
            ' collapse to one, so "Unregistered Firm" gives Firm / Partnership Firm. Artificial
            ' juridical person and local authority set only the status and leave the sub-status
            ' untouched, and an unlisted status changes neither box.
            Select Case dtAssesseeInfo.Rows(0)("Status").ToString
                Case "Firm"
                    cboStatus.Text = "Firm"
                    cboSubStatus.Text = "Partnership Firm"
                Case "Professional Firm"
                    cboStatus.Text = "Firm"
                    cboSubStatus.Text = "Partnership Firm"
                Case "Unregistered Firm"
                    cboStatus.Text = "Firm"
                    cboSubStatus.Text = "Partnership Firm"
                Case "Limited Liability Firm"
                    cboStatus.Text = "Firm"
                    cboSubStatus.Text = "Limited Liability Partnership"
                Case "Co-operative Society"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Cooperative Society"
                Case "Society Regd under Societies Regd Act"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                Case "Co-operative Bank"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Cooperative Bank"
                Case "Artificial Juridical Person"
                    cboStatus.Text = "Artificial juridical person"
                Case "Local Authority"
                    cboStatus.Text = "Local authority"
                Case "AOP", "BOI"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Any Other AOP/BOI"
                Case "AOP(Trust)"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Any other Trust/Institution"
                Case "Private Discretionary Trust"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Private Discretionary Trust"
            End Select
            txtPAN.Text = dtAssesseeInfo.Rows(0)("PAN").ToString
            mskDOB.Text = dtAssesseeInfo.Rows(0)("DOB").ToString
            ' An empty or "False" flag selects the PA columns. Any other text, such as "True",
            ' selects the RA columns for the address, city, PIN, state, STD code and phone.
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
            End If
            txtLLPIN.Text = dtAssesseeInfo.Rows(0)("TrustReg").ToString
            cboCountry.Text = "India"
            ' Both mobile numbers are taken from their own columns regardless of which address set
            ' was chosen above.
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0)("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0)("RAMobile").ToString
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0)("eFileMail").ToString)
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0)("eMail2").ToString)
            cboResStatus.Text = dtAssesseeInfo.Rows(0)("ResidentialStatus").ToString
            txtAssDesignation.Text = dtAssesseeInfo.Rows(0)("Ward").ToString
            ' Only the exact text "True" marks a representative. Otherwise the representative
            ' fields are disabled. The True branch fills them but does not change their Enabled
            ' state.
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
            txtFullName.Text = dtAssesseeInfo.Rows(0)("AuthName").ToString
            txtFatherName.Text = dtAssesseeInfo.Rows(0)("AuthFName").ToString
            txtVerificationPAN.Text = dtAssesseeInfo.Rows(0)("AuthPAN").ToString
            ' The verification date is today's date in day/month/year form, not a stored value.
            ' The place is always the PA town, even when the RA address was shown.
            mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            txtCapacity.Text = dtAssesseeInfo.Rows(0)("AuthCap").ToString
            txtFormPlace.Text = dtAssesseeInfo.Rows(0)("PATown").ToString
        End If
        ' Each option is looked up by KeyName with a DataTable filter expression, and the first
        ' match is used. A missing key leaves its text box unchanged.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0)("KeyValue").ToString
            End If
            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0)("KeyValue").ToString
            End If
        End If
        ' ''//Bank Account Details
        i = 0
        j = 0
        Dim dtBank As New DataTable
        ' This query matches AssesseeNo as a bare number, while the AOP queries further down
        ' compare it as a quoted string.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank = GetTable(strsql)
        ' A single bank row goes straight to the main bank fields, with the count set to 1,
        ' whatever its ECS value.
        If dtBank.Rows.Count = 1 Then
            txtBankName.Text = IIf(IsDBNull(dtBank.Rows(i)("BankName")), "", dtBank.Rows(i)("BankName"))
            txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(i)("AccountNumber")), "", dtBank.Rows(i)("AccountNumber"))
            txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(i)("IFSCCode")), "", dtBank.Rows(i)("IFSCCode")))
            cboAccType.Text = IIf(IsDBNull(dtBank.Rows(i)("AccountType")), "", dtBank.Rows(i)("AccountType"))
            txtNoofBankAcc.Text = 1
        Else
            ' With several rows, each row marked ECS "Y" overwrites the main bank fields, so the
            ' last such row wins. Every other row goes to the next bank grid row. Both branches
            ' add one to the count, which starts from the box's current text (Val reads empty text
            ' as 0). Example: rows N, Y, N fill grid rows 0 and 1, set the main fields from the
            ' second row and add 3. With zero rows nothing changes.
            For i = 0 To dtBank.Rows.Count - 1
                If IIf(IsDBNull(dtBank.Rows(i)("ECS")), "", dtBank.Rows(i)("ECS")) = "Y" Then
                    txtBankName.Text = IIf(IsDBNull(dtBank.Rows(i)("BankName")), "", dtBank.Rows(i)("BankName"))
                    txtBankAcNumber.Text = IIf(IsDBNull(dtBank.Rows(i)("AccountNumber")), "", dtBank.Rows(i)("AccountNumber"))
                    txtIFSC.Text = Trim(IIf(IsDBNull(dtBank.Rows(i)("IFSCCode")), "", dtBank.Rows(i)("IFSCCode")))
                    cboAccType.Text = IIf(IsDBNull(dtBank.Rows(i)("AccountType")), "", dtBank.Rows(i)("AccountType"))
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                Else
                    ' Growing the grid when j reaches RowCount - 1 keeps one spare empty row below
                    ' the last filled one. With RowCount 3 and j 2, RowCount becomes 4, row 2 is
                    ' filled and row 3 stays empty.
                    If j >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                    End If
                    sprSchBA_Sheet1.Cells(j, 0).Text = Trim(IIf(IsDBNull(dtBank.Rows(i)("IFSCCode")), "", dtBank.Rows(i)("IFSCCode")))
                    sprSchBA_Sheet1.Cells(j, 1).Text = IIf(IsDBNull(dtBank.Rows(i)("BankName")), "", dtBank.Rows(i)("BankName"))
                    sprSchBA_Sheet1.Cells(j, 2).Text = IIf(IsDBNull(dtBank.Rows(i)("AccountNumber")), "", dtBank.Rows(i)("AccountNumber"))
                    sprSchBA_Sheet1.Cells(j, 3).Text = IIf(IsDBNull(dtBank.Rows(i)("AccountType")), "", dtBank.Rows(i)("AccountType"))
                    txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                    j = j + 1
                End If
            Next
        End If

        ' SchBBank rows continue at j below the Bank rows, use the same spare-row growth and also
        ' add to the account count. Column 3 receives BalanceAmount here, where Bank rows put
        ' AccountType.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If j >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                End If
                ' ToString turns a DBNull field into empty text, so these cells get empty strings
                ' for missing values.
                sprSchBA_Sheet1.Cells(j, 0).Value = IIf(IsDBNull(dt1.Rows(intM)("IFSC").ToString), "", dt1.Rows(intM)("IFSC").ToString)
                sprSchBA_Sheet1.Cells(j, 1).Value = IIf(IsDBNull(dt1.Rows(intM)("BankName").ToString), "", dt1.Rows(intM)("BankName").ToString)
                sprSchBA_Sheet1.Cells(j, 2).Value = IIf(IsDBNull(dt1.Rows(intM)("AccountNumber").ToString), "", dt1.Rows(intM)("AccountNumber").ToString)
                sprSchBA_Sheet1.Cells(j, 3).Value = IIf(IsDBNull(dt1.Rows(intM)("BalanceAmount").ToString), "", dt1.Rows(intM)("BalanceAmount").ToString)

                txtNoofBankAcc.Text = Val(txtNoofBankAcc.Text) + 1
                j = j + 1
            Next
        End If

        'BUSSINESS_PARTNER
        Dim dtBussinessPartner As New DataTable
        ' A single quote in strAY is doubled so it cannot end the SQL string literal early.
        strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString.Replace("'", "''") & "'"
        dtBussinessPartner = GetTable(strsql)
        Dim k As Short
        k = 0

        If dtBussinessPartner.Rows.Count > 0 Then
            For i = 0 To dtBussinessPartner.Rows.Count - 1
                ' The member grid grows only when i reaches RowCount, so unlike the bank grid it
                ' keeps no spare row.
                If i >= sprMemberInfo_Sheet1.RowCount Then
                    sprMemberInfo_Sheet1.RowCount = sprMemberInfo_Sheet1.RowCount + 1
                End If
                sprMemberInfo_Sheet1.Cells(i, 0).Text = dtBussinessPartner.Rows(i)("PartnerName").ToString
                sprMemberInfo_Sheet1.Cells(i, 1).Text = dtBussinessPartner.Rows(i)("PartnerAddress").ToString
                sprMemberInfo_Sheet1.Cells(i, 2).Text = dtBussinessPartner.Rows(i)("PartnerCity").ToString
                sprMemberInfo_Sheet1.Cells(i, 3).Text = dtBussinessPartner.Rows(i)("PartnerState").ToString
                sprMemberInfo_Sheet1.Cells(i, 4).Text = dtBussinessPartner.Rows(i)("PartnerPIN").ToString
                ' The stored ratio is scaled by 100 for display, so 0.25 shows as 25. Val reads
                ' empty or non-numeric text as 0, giving 0. Column 7 is not written by this loop.
                sprMemberInfo_Sheet1.Cells(i, 5).Text = Val(dtBussinessPartner.Rows(i)("ProfitRatio").ToString) * 100
                sprMemberInfo_Sheet1.Cells(i, 6).Text = dtBussinessPartner.Rows(i)("PartnerPAN").ToString
                sprMemberInfo_Sheet1.Cells(i, 8).Text = PANStatus(dtBussinessPartner.Rows(i)("PartnerPANstatus").ToString)
                sprMemberInfo_Sheet1.Cells(i, 9).Text = dtBussinessPartner.Rows(i)("CapitalIntRate").ToString
                ' A positive SalaryPaid is preferred. Zero, negative or empty falls back to
                ' PartnerSal.
                If Val(dtBussinessPartner.Rows(i)("SalaryPaid").ToString) > 0 Then
                    sprMemberInfo_Sheet1.Cells(i, 10).Text = dtBussinessPartner.Rows(i)("SalaryPaid").ToString
                Else
                    sprMemberInfo_Sheet1.Cells(i, 10).Text = dtBussinessPartner.Rows(i)("PartnerSal").ToString
                End If
            Next
        End If

        ' SprManagingCompany 

        If dtBussinessPartner.Rows.Count > 0 Then
            ' Only partners with non-blank Admitted text are copied, packed into consecutive rows
            ' by k, so k can lag behind i. Example: if only partners 0 and 2 are admitted, they
            ' land in rows 0 and 1. A null ratio shows as 0; any other ratio is scaled by 100.
            k = 0
            For i = 0 To dtBussinessPartner.Rows.Count - 1
                If Trim(dtBussinessPartner.Rows(i)("Admitted").ToString) <> "" Then
                    If k >= sprManagingCompany_Sheet1.RowCount Then
                        sprManagingCompany_Sheet1.RowCount = sprManagingCompany_Sheet1.RowCount + 1
                    End If
                    sprManagingCompany_Sheet1.Cells(k, 0).Text = IIf(IsDBNull(dtBussinessPartner.Rows(i)("PartnerName")), "", dtBussinessPartner.Rows(i)("PartnerName").ToString)
                    sprManagingCompany_Sheet1.Cells(k, 1).Text = IIf(IsDBNull(dtBussinessPartner.Rows(i)("Admitted")), "", dtBussinessPartner.Rows(i)("Admitted").ToString)
                    sprManagingCompany_Sheet1.Cells(k, 2).Text = IIf(IsDBNull(dtBussinessPartner.Rows(i)("DateofAdmission")), "", dtBussinessPartner.Rows(i)("DateofAdmission").ToString)
                    sprManagingCompany_Sheet1.Cells(k, 3).Text = IIf(IsDBNull(dtBussinessPartner.Rows(i)("ProfitRatio")), 0, Val(dtBussinessPartner.Rows(i)("ProfitRatio"))) * 100
                    k = k + 1
                End If
            Next
        End If

        ' The member change handler is called directly with Nothing for both sender and arguments,
        ' after the partner rows are in place.
        sprMemberInfo_Change(Nothing, Nothing)

        Dim dtAOPConfig As DataTable
        ' Here AssesseeNo is compared as a quoted string. Only row 0 sets the foreign company and
        ' member share fields.
        strsql = "Select * from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dtAOPConfig = GetTable(strsql)
        If dtAOPConfig.Rows.Count > 0 Then
            cboForeignCompany.Text = dtAOPConfig.Rows(0)("IsAnyMemberForeignCompany").ToString
            mskShareAOP.Text = dtAOPConfig.Rows(0)("PercentageOfMember").ToString
        End If
        Dim dtAOPIncome As New DataTable
        strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString.Replace("'", "''") & "'"
        dtAOPIncome = GetTable(strsql)

        ' AOP income rows are written from grid row 0, over any partner rows placed above. Columns
        ' 7 and 9 are not written, so a partner's capital interest rate in column 9 survives.
        ' ProfitRatio is shown as stored, without the scaling by 100 applied to partner rows.
        If dtAOPIncome.Rows.Count > 0 Then
            For i = 0 To dtAOPIncome.Rows.Count - 1
                If i >= sprMemberInfo_Sheet1.RowCount Then
                    sprMemberInfo_Sheet1.RowCount = sprMemberInfo_Sheet1.RowCount + 1
                End If
                sprMemberInfo_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("MemberName")), "", dtAOPIncome.Rows(i)("MemberName"))
                sprMemberInfo_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("PartnerAddress")), "", dtAOPIncome.Rows(i)("PartnerAddress"))
                sprMemberInfo_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("PartnerCity")), "", dtAOPIncome.Rows(i)("PartnerCity"))
                sprMemberInfo_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("PartnerState")), "", dtAOPIncome.Rows(i)("PartnerState"))
                sprMemberInfo_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("PartnerPIN")), "", dtAOPIncome.Rows(i)("PartnerPIN"))
                sprMemberInfo_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("ProfitRatio")), "", dtAOPIncome.Rows(i)("ProfitRatio"))
                sprMemberInfo_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("PartnerPAN")), "", dtAOPIncome.Rows(i)("PartnerPAN"))
                sprMemberInfo_Sheet1.Cells(i, 8).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("MemberStatus")), "", dtAOPIncome.Rows(i)("MemberStatus"))
                sprMemberInfo_Sheet1.Cells(i, 10).Text = IIf(IsDBNull(dtAOPIncome.Rows(i)("Remuneration")), "", dtAOPIncome.Rows(i)("Remuneration"))
            Next
            ' The handler runs a second time only when allocation rows were loaded.
            sprMemberInfo_Change(Nothing, Nothing)
        End If
#Region " Auditor "
        ' The schedule fills run in this fixed order, after the header, bank and member data are
        ' already on the form.
        FillAuditorDetails()
#End Region
#Region " Balance Sheet "
        FillBalanceSheet()
#End Region
#Region " PL Account "
        FillPLAccount()
#End Region
#Region " Schedule Depreciation "
        FillDepreciation()
#End Region
#Region " Schedule OI "
        FillScheduleOI()
#End Region
#Region " Schedule CYLA - BFLA - CFL - UD "
        FillScheduleCYLA_BFLA_CFL_UD()
#End Region
#Region " ScheduleHP "
        FillScheduleHP()
#End Region
#Region " Schedule BP "
        FillScheduleBP()
#End Region
#Region " Schedule CG "
        FillScheduleCG()
#End Region
#Region " Schedule OS "
        FillScheduleOS()
#End Region
#Region " Deductions - Chapter VI "
        FillScheduleDeductions()
#End Region
#Region " Deduction - Donations "
        FillDonations()
#End Region
#Region " Deduction - Section 80G Donations "
        FillSchedule80Details()
#End Region
#Region " Deduction - Interest Payment "
        FillInterestDetails()
#End Region
#Region " Tax Payment Detais "
        FillTaxDetails()
#End Region
#Region " Schedule AMT / CITR from Computation "
        FillAMTCITR5FromComputation()
#End Region
#Region " ScheduleTDS "
        FillScheduleTDS()
#End Region
#Region " ScheduleQD "
        FillScheduleQD()
#End Region
#Region " Other Schedule "
        FillOtherSchedule()
#End Region
        ' Runs last, after every schedule fill above has completed.
        CalExemptIncome()
    End Sub

End Class
