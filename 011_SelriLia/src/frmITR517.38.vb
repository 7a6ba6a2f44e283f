' Loads a saved assessee's return data into this multi-tab form and lets the user move between its
' tabs. FillFromDataBase reads the shared assessee and option tables, then several database tables
' keyed by intAssesseeNo and strAY. It writes the header fields, the bank grid and the member
' grids, then hands off to a chain of per-schedule fill routines. The bank loop and the SchBBank
' loop share the row counter j, so the second set of accounts lands below the first in the same
' grid. PANStatus converts a stored partner status into the code written to the member grid.
Imports FarPoint.Win.Spread

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the grid signals a forward advance, one blank row is appended so entry can continue
    ''' below the last row; a backward advance changes nothing.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext Then
            Me.sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Moves one tab back; on the first tab nothing happens, so unlike btnNext it does not wrap
    ''' round.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click

        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If

    End Sub

    ''' <summary>
    ''' Steps to the next tab; on the last tab the else branch wraps round to the first, e.g. with 5
    ''' tabs at index 4 it selects 4 - (5 - 1) = 0.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        Else
            TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1))
        End If
    End Sub


    ''' <summary>
    ''' Fills the form from stored data in a fixed order: header and verification fields from the
    ''' first row of dtAssesseeInfo, intermediary details from dtOption, bank accounts, partners,
    ''' AOP settings and allocation, and finally the schedule routines. The header blocks skip their
    ''' work when their table is empty, leaving those controls as they were.
    ''' </summary>
    Private Sub FillFromDataBase()

        ' Next free row of the sprSchBA grid; as a Short it starts at 0 and is shared by both bank
        ' loops below, so SchBBank rows follow the non-ECS bank rows.
        Dim j As Short

        txtAY.Text = strAY

        ' Only the first assessee row is read; with no rows, every header and verification control
        ' keeps its current value.
        If dtAssesseeInfo.Rows.Count > 0 Then
            txtOrgName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString()
            ' Several stored statuses collapse to one pair of combo values, e.g. Firm,
            ' Professional Firm and Unregistered Firm all become Firm / Partnership Firm.
            ' Artificial Juridical Person and Local Authority set only cboStatus, and a status not
            ' listed leaves both combos untouched.
            Select Case dtAssesseeInfo.Rows(0).Item("Status").ToString()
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
                    cboStatus.Text = "Any other AOP/BOI"
                    cboSubStatus.Text = "Cooperative Society"
                Case "Society Regd under Societies Regd Act"
                    cboStatus.Text = "Any other AOP/BOI"
                    cboSubStatus.Text = "Society Registered under Societies Registration act-1860 or any other law corresponding to that Act"
                Case "Co-operative Bank"
                    cboStatus.Text = "Any other AOP/BOI"
                    cboSubStatus.Text = "Cooperative Bank"
                Case "Artificial Juridical Person"
                    cboStatus.Text = "Artificial juridical person"
                Case "Local Authority"
                    cboStatus.Text = "Local authority"
                Case "AOP"
                    cboStatus.Text = "Any other AOP/BOI"
                    cboSubStatus.Text = "Any Other AOP/BOI"
                Case "BOI"
                    cboStatus.Text = "Any other AOP/BOI"
                    cboSubStatus.Text = "Any Other AOP/BOI"
                Case "AOP(Trust)"
                    cboStatus.Text = "Any other AOP/BOI"
                    cboSubStatus.Text = "Any other Trust/Institution (same as PDT)"
                Case "Private Discretionary Trust"
                    cboStatus.Text = "Any other AOP/BOI"
                    cboSubStatus.Text = "Private Discretionary Trust"
            End Select

            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString()
            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString()

            ' An empty or False flag selects the PA columns; any other value, such as True,
            ' selects the RA columns for the address, PIN, state, STD code and phone.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString() = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString()
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString()
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString()
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString()
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString()
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString()
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString()
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString()
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString()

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

            End If
            txtLLPIN.Text = dtAssesseeInfo.Rows(0).Item("TrustReg").ToString()
            ' Country is always set to India, while the zip code is still copied from the record.
            cboCountry.Text = "India"
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString()
            ' Both mobile numbers are taken regardless of the address flag: the first from the PA
            ' column, the second from the RA column.
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString()
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString()
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString())
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString())
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString()

            txtAssDesignation.Text = dtAssesseeInfo.Rows(0).Item("Ward").ToString()

            ' Only the exact text True counts as having a representative; anything else, including
            ' an empty value, picks No and disables the three representative fields. The Yes
            ' branch does not re-enable them.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString() = "True" Then
                rdoYes.Checked = True
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString()
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString()
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString()
            Else
                rdoNo.Checked = True

                txtReprName.Enabled = False
                txtReprAddress.Enabled = False
                mskReprPAN.Enabled = False
            End If
            txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString()
            txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString()
            txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString()
            ' The form date is today's date in dd/MM/yyyy rather than a stored value, and the
            ' place below is always the PA town even when the RA address was shown.
            mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            txtCapacity.Text = dtAssesseeInfo.Rows(0).Item("AuthCap").ToString()
            txtFormPlace.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString()

        End If

        If dtOption.Rows.Count > 0 Then
            ' dtOption holds key/value rows; the first row whose KeyName matches supplies the
            ' value, and a missing key leaves the text box unchanged.
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString()
            End If
            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString()
            End If

        End If
        Dim i As Integer
        'Bank
        i = 0
        Dim dt As New DataTable

        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dt = Connect.GetTable(strsql)
        ' With exactly one bank row, that row fills the main bank fields whatever its ECS value.
        If dt.Rows.Count = 1 Then
            cboBankFlag.Text = ("Yes")
            txtBankName.Text = dt.Rows(i).Item("BankName").ToString()
            txtBankAcNumber.Text = dt.Rows(i).Item("AccountNumber").ToString
            txtIFSC.Text = Trim(dt.Rows(i).Item("IFSCCode").ToString)
            txtCashdeposited.Text = dt.Rows(i).Item("CashDeposited").ToString
        Else
            ' With zero or several rows the flag is still set to Yes. Each row marked ECS Y
            ' overwrites the main fields, so the last such row wins; all other rows go into the
            ' grid.
            cboBankFlag.Text = ("Yes")
            For i = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("ECS").ToString = "Y" Then
                    txtBankName.Text = dt.Rows(i).Item("BankName").ToString
                    txtBankAcNumber.Text = dt.Rows(i).Item("AccountNumber").ToString
                    txtIFSC.Text = Trim(dt.Rows(i).Item("IFSCCode").ToString)
                    txtCashdeposited.Text = dt.Rows(i).Item("CashDeposited").ToString
                Else

                    ' Grows the grid so a spare row always remains after the one being written,
                    ' e.g. with RowCount 1 and j 0 the grid grows to 2 before row 0 is filled.
                    If j >= sprSchBA_Sheet1.RowCount - 1 Then
                        sprSchBA_Sheet1.RowCount += 1
                    End If

                    ' Columns are IFSC, bank name, account number and cash deposited, the same
                    ' layout the SchBBank loop uses.
                    sprSchBA_Sheet1.Cells(j, 0).Text = Trim(dt.Rows(i).Item("IFSCCode").ToString)
                    sprSchBA_Sheet1.Cells(j, 1).Text = dt.Rows(i).Item("BankName").ToString
                    sprSchBA_Sheet1.Cells(j, 2).Text = dt.Rows(i).Item("AccountNumber").ToString
                    sprSchBA_Sheet1.Cells(j, 3).Text = dt.Rows(i).Item("CashDeposited").ToString

                    j = j + 1

                End If


            Next i
        End If


        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""

        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1


                ' Continues from the j left by the bank loop with the same growth rule, so these
                ' accounts are appended after the non-ECS rows; values are set through Value here
                ' rather than Text.
                If j >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount += 1
                End If

                sprSchBA_Sheet1.Cells(j, 0).Value = Trim(dt1.Rows(intM).Item("IFSC").ToString)
                sprSchBA_Sheet1.Cells(j, 1).Value = dt1.Rows(intM).Item("BankName").ToString
                sprSchBA_Sheet1.Cells(j, 2).Value = dt1.Rows(intM).Item("AccountNumber").ToString
                sprSchBA_Sheet1.Cells(j, 3).Value = dt1.Rows(intM).Item("CashDeposited").ToString

                j = j + 1


            Next intM


        End If

        'Business Partnership
        Dim dtsprPartner As New DataTable
        ' Partners are filtered by both assessee number and assessment year, while the bank
        ' queries above use the assessee number only.
        strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtsprPartner = Connect.GetTable(strsql)
        Dim pidx As Short = 0
        If dtsprPartner.Rows.Count > 0 Then
            For intM As Integer = 0 To dtsprPartner.Rows.Count - 1
                ' Unlike the bank grid, this grid grows only to the exact number of partners and
                ' keeps no spare row.
                If intM >= sprMemberInfo_Sheet1.RowCount Then
                    sprMemberInfo_Sheet1.RowCount += 1
                End If
                sprMemberInfo_Sheet1.Cells(intM, 0).Text = dtsprPartner.Rows(intM).Item("PartnerName").ToString
                sprMemberInfo_Sheet1.Cells(intM, 1).Text = dtsprPartner.Rows(intM).Item("PartnerAddress").ToString
                sprMemberInfo_Sheet1.Cells(intM, 2).Text = dtsprPartner.Rows(intM).Item("PartnerCity").ToString
                sprMemberInfo_Sheet1.Cells(intM, 3).Text = dtsprPartner.Rows(intM).Item("PartnerState").ToString
                sprMemberInfo_Sheet1.Cells(intM, 4).Text = dtsprPartner.Rows(intM).Item("PartnerPIN").ToString
                ' The stored ratio is a fraction shown as a percentage, e.g. 0.25 becomes 25; Val
                ' turns a non-numeric or empty value into 0.
                sprMemberInfo_Sheet1.Cells(intM, 5).Text = Val(dtsprPartner.Rows(intM).Item("ProfitRatio").ToString) * 100
                sprMemberInfo_Sheet1.Cells(intM, 6).Text = dtsprPartner.Rows(intM).Item("PartnerPAN").ToString
                sprMemberInfo_Sheet1.Cells(intM, 7).Text = dtsprPartner.Rows(intM).Item("LLPINO").ToString
                ' The raw status is translated through PANStatus; an unmatched status yields
                ' Nothing.
                sprMemberInfo_Sheet1.Cells(intM, 8).Text = PANStatus(dtsprPartner.Rows(intM).Item("PartnerPANstatus").ToString)
                sprMemberInfo_Sheet1.Cells(intM, 9).Text = dtsprPartner.Rows(intM).Item("CapitalIntRate").ToString

                ' SalaryPaid is used when positive; otherwise PartnerSal is shown, so a zero or
                ' blank SalaryPaid falls back to it.
                If Val(dtsprPartner.Rows(intM).Item("SalaryPaid").ToString) > 0 Then
                    sprMemberInfo_Sheet1.Cells(intM, 10).Text = dtsprPartner.Rows(intM).Item("SalaryPaid").ToString
                Else
                    sprMemberInfo_Sheet1.Cells(intM, 10).Text = dtsprPartner.Rows(intM).Item("PartnerSal").ToString

                End If

                sprMemberInfo_Sheet1.Cells(intM, 11).Text = dtsprPartner.Rows(intM).Item("AadharNo").ToString
                sprMemberInfo_Sheet1.Cells(intM, 12).Text = dtsprPartner.Rows(intM).Item("CountryName").ToString
                sprMemberInfo_Sheet1.Cells(intM, 13).Text = dtsprPartner.Rows(intM).Item("ZipCode").ToString

            Next intM
        End If

        If dtsprPartner.Rows.Count > 0 Then
            pidx = 0
            For intM As Integer = 0 To dtsprPartner.Rows.Count - 1
                ' Only partners with a non-blank Admitted value are listed, and pidx packs them
                ' into consecutive rows, e.g. if only the second and fourth partners qualify they
                ' land in rows 0 and 1.
                If Trim(dtsprPartner.Rows(intM).Item("Admitted").ToString) <> "" Then
                    If pidx >= sprManagingCompany_Sheet1.RowCount Then
                        sprManagingCompany_Sheet1.RowCount += 1
                    End If
                    sprManagingCompany_Sheet1.Cells(pidx, 0).Text = IIf(IsDBNull(dtsprPartner.Rows(intM).Item("PartnerName")), "", dtsprPartner.Rows(intM).Item("PartnerName").ToString)
                    sprManagingCompany_Sheet1.Cells(pidx, 1).Text = IIf(IsDBNull(dtsprPartner.Rows(intM).Item("Admitted")), "", dtsprPartner.Rows(intM).Item("Admitted").ToString)
                    sprManagingCompany_Sheet1.Cells(pidx, 2).Text = IIf(IsDBNull(dtsprPartner.Rows(intM).Item("DateofAdmission")), "", dtsprPartner.Rows(intM).Item("DateofAdmission").ToString)
                    ' A null ratio becomes 0; otherwise the fraction is scaled by 100 as in the
                    ' member grid.
                    sprManagingCompany_Sheet1.Cells(pidx, 3).Text = IIf(IsDBNull(dtsprPartner.Rows(intM).Item("ProfitRatio")), 0, Val(dtsprPartner.Rows(intM).Item("ProfitRatio"))) * 100

                    pidx = pidx + 1
                End If


            Next intM
        End If
        ' Runs the member grid's change handler directly, without sender or event data, once the
        ' partner rows are in place.
        sprMemberInfo_Change(Nothing, Nothing)


        Dim dtas As DataTable
        ' Only the first configuration row for this assessee and year is used.
        strsql = "Select * from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dtas = Connect.GetTable(strsql)
        If dtas.Rows.Count > 0 Then
            cboForeignCompany.Text = dtas.Rows(0).Item("IsAnyMemberForeignCompany").ToString
            mskShareAOP.Text = dtas.Rows(0).Item("PercentageOfMember").ToString
        End If

        'AOP INcome Allocation  Start
        Dim dtAS1 As New DataTable
        strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dtAS1 = Connect.GetTable(strsql)

        If dtAS1.Rows.Count > 0 Then


            ' AOP allocation rows are written from row 0 again, so when partner rows were also
            ' loaded they are overwritten in columns 0 to 6, 8 and 10 while columns 7, 9 and 11 to
            ' 13 keep the partner values. ProfitRatio is copied as stored, without the factor of
            ' 100 used above.
            For intM As Integer = 0 To dtAS1.Rows.Count - 1
                If intM >= sprMemberInfo_Sheet1.RowCount Then
                    sprMemberInfo_Sheet1.RowCount += 1
                End If

                sprMemberInfo_Sheet1.Cells(intM, 0).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("MemberName")), "", dtAS1.Rows(intM).Item("MemberName"))
                sprMemberInfo_Sheet1.Cells(intM, 1).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("PartnerAddress")), "", dtAS1.Rows(intM).Item("PartnerAddress"))
                sprMemberInfo_Sheet1.Cells(intM, 2).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("PartnerCity")), "", dtAS1.Rows(intM).Item("PartnerCity"))
                sprMemberInfo_Sheet1.Cells(intM, 3).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("PartnerState")), "", dtAS1.Rows(intM).Item("PartnerState"))
                sprMemberInfo_Sheet1.Cells(intM, 4).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("PartnerPIN")), "", dtAS1.Rows(intM).Item("PartnerPIN"))
                sprMemberInfo_Sheet1.Cells(intM, 5).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("ProfitRatio")), "", dtAS1.Rows(intM).Item("ProfitRatio"))
                sprMemberInfo_Sheet1.Cells(intM, 6).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("PartnerPAN")), "", dtAS1.Rows(intM).Item("PartnerPAN"))
                sprMemberInfo_Sheet1.Cells(intM, 8).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("MemberStatus")), "", dtAS1.Rows(intM).Item("MemberStatus"))
                sprMemberInfo_Sheet1.Cells(intM, 10).Text = IIf(IsDBNull(dtAS1.Rows(intM).Item("Remuneration")), "", dtAS1.Rows(intM).Item("Remuneration"))
            Next
            ' The change handler runs a second time so the grid reflects the allocation rows.
            sprMemberInfo_Change(Nothing, Nothing)
        End If


        'AOP INcome Allocation  End
        FillAuditorDetails()
        FillBalanceSheet()
        FillPLAccount()
        FillDepreciation()
        FillScheduleOI()
        FillScheduleCYLA_BFLA_CFL_UD()

        FillScheduleHP()
        FillScheduleBP()
        FillScheduleCG()
        FillScheduleOS()
        FillScheduleDeductions()

        FillDonations()
        FillSchedule80Details()
        FillInterestDetails()
        FillTaxDetails()
        FillAMTCITR5FromComputation()

        FillScheduleTDS()
        FillScheduleQD()
        FillOtherSchedule()
        FillExemptIncome()

    End Sub

    ''' <summary>
    ''' Maps a stored status name to the code shown in the member grid's status column. Names must
    ''' match exactly; AOP and BOI share AOP_BOI, and any other name leaves the result unassigned,
    ''' so the function returns Nothing.
    ''' </summary>
    Private Function PANStatus(ByVal strPANStatus As String) As String

        Select Case strPANStatus
            Case "Individual"
                PANStatus = "INDIVIDUAL"
            Case "HUF"
                PANStatus = "HUF"
            Case "Firm"
                PANStatus = "FIRM"
            Case "Limited Liability Firm"
                PANStatus = "LLP"
            Case "Private Company"
                PANStatus = "DOMESTIC_COMPANY"
            Case "Foreign Company"
                PANStatus = "FOREIGN_COMPANY"
            Case "Co-operative Society"
                PANStatus = "CO_OPERATIVE_SOCIETY"
            Case "Local Authority"
                PANStatus = "LOCAL_AUTHORITY"
            Case "AOP(Trust)"
                PANStatus = "TRUST"
            Case "BOI"
                PANStatus = "AOP_BOI"
            Case "AOP"
                PANStatus = "AOP_BOI"
            Case "Artificial Juridical Person"
                PANStatus = "ANY_OTHER_AJP"

        End Select

    End Function


End Class
