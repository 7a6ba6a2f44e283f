' Loads one assessee's saved data into this form's text boxes, combo boxes and FarPoint Spread
' sheets, and handles the Previous/Next tab buttons. FillFromDataBase reads the form-level
' dtAssesseeInfo and dtOption tables and queries Connect.GetTable with intAssesseeNo (and strAY
' for year-bound tables), so those values must be set before it runs. It fills the header fields,
' then the bank, member, managing-company and unlisted-share sheets in that order. It then hands
' off to a fixed sequence of Fill routines for the remaining schedules. PANStatus turns stored
' status descriptions into the code strings written into the member sheet.
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports NorraVio.ClsConvertToPDF
Imports System.Data.SqlClient
Imports System.Xml.XPath

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grows the bank sheet by one row each time the grid reports a forward advance, so the user
    ''' can keep entering accounts past the last row.
    ''' </summary>
    Private Sub sprSchBA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext Then
            With sprSchBA_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Stops at the first tab rather than wrapping backwards.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        Else
            ' Only reached on the last tab, where the expression is always 0: with 5 tabs, index 4
            ' gives 4 - (5 - 1) = 0, so Next wraps to the first tab.
            TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1))
        End If
    End Sub

    ''' <summary>
    ''' Only the first row of dtAssesseeInfo is read, and only when at least one row exists. The
    ''' option, bank, member and share sections run regardless, each guarded by its own row count.
    ''' </summary>
    Private Sub FillFromDataBase()
        Dim row As Short

        txtAY.Text = strAY

        If dtAssesseeInfo.Rows.Count > 0 Then

            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            'FILL PART-A GENERAL INFORMATION
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

            txtOrgName.Text = dtAssesseeInfo.Rows(0).Item("LastName").ToString

            ' Collapses stored statuses into a status/sub-status pair for the two combos. A status
            ' not listed here leaves both combos as they were. "Local Authority" sets only the
            ' status and leaves the sub-status untouched.
            Select Case dtAssesseeInfo.Rows(0).Item("Status").ToString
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
                    ' A blank PANSubStatus falls back to a default text, otherwise the stored
                    ' sub-status is used as is.
                    cboSubStatus.Text = IIf(dtAssesseeInfo.Rows(0).Item("PANSubStatus").ToString = "", "Other Cooperative Bank", dtAssesseeInfo.Rows(0).Item("PANSubStatus").ToString)
                Case "Artificial Juridical Person"
                    cboStatus.Text = "Artificial juridical person"
                    cboSubStatus.Text = IIf(dtAssesseeInfo.Rows(0).Item("PANSubStatus").ToString = "", "Other AJP", dtAssesseeInfo.Rows(0).Item("PANSubStatus").ToString)
                Case "Local Authority"
                    cboStatus.Text = "Local authority"
                Case "AOP"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Any Other AOP/BOI"
                Case "BOI"
                    cboStatus.Text = "AOP/BOI"
                    cboSubStatus.Text = "Any Other AOP/BOI"
                Case "AOP(Trust)"
                    cboStatus.Text = "AOP/BOI"
                    ' The stored sub-status is copied even when blank, unlike the co-operative
                    ' bank and juridical person cases, which have defaults.
                    cboSubStatus.Text = dtAssesseeInfo.Rows(0).Item("PANSubStatus").ToString
            End Select

            txtPAN.Text = dtAssesseeInfo.Rows(0).Item("PAN").ToString

            mskDOB.Text = dtAssesseeInfo.Rows(0).Item("DOB").ToString
            mskDateofBusCommencement.Text = dtAssesseeInfo.Rows(0).Item("DOC").ToString

            ' A blank flag or the exact text "False" selects the PA* address columns. Any other
            ' value, such as "True", selects the RA* columns.
            If dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "" Or dtAssesseeInfo.Rows(0).Item("ResAddressFlag").ToString = "False" Then
                txtAddress1.Text = dtAssesseeInfo.Rows(0).Item("PAFlat").ToString
                txtAddress2.Text = dtAssesseeInfo.Rows(0).Item("PAPremises").ToString
                txtAddress3.Text = dtAssesseeInfo.Rows(0).Item("PARoad").ToString
                txtAddress4.Text = dtAssesseeInfo.Rows(0).Item("PAArea").ToString
                txtCity.Text = dtAssesseeInfo.Rows(0).Item("PATown").ToString
                txtPIN.Text = dtAssesseeInfo.Rows(0).Item("PAPin").ToString
                cboState.Text = dtAssesseeInfo.Rows(0).Item("PAState").ToString
                txtSTDCode.Text = dtAssesseeInfo.Rows(0).Item("PASTDCode").ToString
                txtPhoneNo.Text = dtAssesseeInfo.Rows(0).Item("PAPhone").ToString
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
            End If

            ' The LLPIN box is filled from the TrustReg column, and the country is always set to
            ' India whatever the stored address says.
            txtLLPIN.Text = dtAssesseeInfo.Rows(0).Item("TrustReg").ToString
            cboCountry.Text = "India"
            txtZipCode.Text = dtAssesseeInfo.Rows(0).Item("ZipCode").ToString
            txtMobileNo1.Text = dtAssesseeInfo.Rows(0).Item("PAMobileNo").ToString
            txtMobileNo2.Text = dtAssesseeInfo.Rows(0).Item("RAMobile").ToString
            txtEmail1.Text = Trim(dtAssesseeInfo.Rows(0).Item("eFileMail").ToString)
            txtEmail2.Text = Trim(dtAssesseeInfo.Rows(0).Item("eMail2").ToString)
            cboResStatus.Text = dtAssesseeInfo.Rows(0).Item("ResidentialStatus").ToString

            ' Only the exact text "True" marks a representative assessee. Otherwise the
            ' representative name, address and PAN boxes are not cleared and keep whatever they
            ' held.
            If dtAssesseeInfo.Rows(0).Item("RepFlag").ToString = "True" Then
                cboAsseseeRepFlg.Text = "Yes"
                txtReprName.Text = dtAssesseeInfo.Rows(0).Item("RepName").ToString
                txtReprAddress.Text = dtAssesseeInfo.Rows(0).Item("RepAdd").ToString
                mskReprPAN.Text = dtAssesseeInfo.Rows(0).Item("RepPAN").ToString
            Else
                cboAsseseeRepFlg.Text = "No"
            End If

            txtFullName.Text = dtAssesseeInfo.Rows(0).Item("AuthName").ToString
            txtFatherName.Text = dtAssesseeInfo.Rows(0).Item("AuthFName").ToString
            txtVerificationPAN.Text = dtAssesseeInfo.Rows(0).Item("AuthPAN").ToString
            ' The form date is always today's date in dd/MM/yyyy, never a stored value.
            mskFormDate.Text = Format(Date.Now.Date, "dd/MM/yyyy")
            cboCapacity.Text = dtAssesseeInfo.Rows(0).Item("AuthCap").ToString

        End If

        If dtOption.Rows.Count > 0 Then
            ' DataTable.Select matches on KeyName. The first match supplies the value, and a
            ' missing key leaves the box unchanged.
            If dtOption.Select("KeyName = 'TRPID'").Length > 0 Then
                txtTRPIDNo.Text = dtOption.Select("KeyName = 'TRPID'")(0).Item("KeyValue").ToString
            End If

            If dtOption.Select("KeyName = 'TRPName'").Length > 0 Then
                txtTRPName.Text = dtOption.Select("KeyName = 'TRPName'")(0).Item("KeyValue").ToString
            End If
        End If

        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        'FILL SCHEDULE BANK DETAILS
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

        Dim BARow As Short, ForeignCurrRow As Short
        ' i is a form-level counter shared with the loops below.
        i = 0
        ' Bank accounts are selected by assessee only, not by year, so every year sees the same
        ' account list.
        strsql = "select * from Bank where AssesseeNo=" & intAssesseeNo.ToString & ""
        Dim dtBank As DataTable
        dtBank = Connect.GetTable(strsql)

        For i = 0 To dtBank.Rows.Count - 1
            ' A SWIFT code longer than 2 characters routes the account to the foreign sheet. Blank
            ' or 1–2 character codes go to the domestic sheet, keyed by IFSC.
            If Len(dtBank.Rows(i).Item("SWIFTCode").ToString) > 2 Then
                ' The sheet grows once the write index reaches the last row, so one blank row
                ' always stays at the end. With RowCount 1, writing row 0 grows it to 2, leaving
                ' row 1 empty.
                If ForeignCurrRow >= sprBankForeign_Sheet1.RowCount - 1 Then
                    sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1
                End If
                sprBankForeign_Sheet1.Cells(ForeignCurrRow, 0).Text = Trim(dtBank.Rows(i).Item("SWIFTCode").ToString)
                sprBankForeign_Sheet1.Cells(ForeignCurrRow, 1).Text = dtBank.Rows(i).Item("BankName").ToString
                sprBankForeign_Sheet1.Cells(ForeignCurrRow, 2).Text = dtBank.Rows(i).Item("AccountNumber").ToString
                sprBankForeign_Sheet1.Cells(ForeignCurrRow, 3).Text = dtBank.Rows(i).Item("CountryName").ToString
                ForeignCurrRow += 1
            Else
                If BARow >= sprSchBA_Sheet1.RowCount - 1 Then
                    sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                End If
                sprSchBA_Sheet1.Cells(BARow, 0).Text = Trim(dtBank.Rows(i).Item("IFSCCode").ToString)
                sprSchBA_Sheet1.Cells(BARow, 1).Text = dtBank.Rows(i).Item("BankName").ToString
                sprSchBA_Sheet1.Cells(BARow, 2).Text = dtBank.Rows(i).Item("AccountNumber").ToString

                ' The count includes foreign accounts. With exactly one bank row the ECS column is
                ' forced to "Yes". With more rows only an ECS value of exactly "Y" gives "Yes".
                If dtBank.Rows.Count = 1 Then
                    sprSchBA_Sheet1.Cells(BARow, 3).Text = "Yes"
                Else

                    If dtBank.Rows(i).Item("ECS").ToString = "Y" Then
                        sprSchBA_Sheet1.Cells(BARow, 3).Text = "Yes"
                    Else
                        sprSchBA_Sheet1.Cells(BARow, 3).Text = "No"
                    End If

                End If

                BARow += 1
            End If
        Next

        ' SchBBank accounts are appended after the domestic Bank rows, continuing from BARow. They
        ' leave the ECS column blank and set Value rather than Text.
        strsql = "select *  from SchBBank where AssesseeNo=" & intAssesseeNo.ToString & ""
        dtBank.Clear()
        dtBank = New DataTable
        dtBank = Connect.GetTable(strsql)

        For i = 0 To dtBank.Rows.Count - 1
            If BARow >= sprSchBA_Sheet1.RowCount - 1 Then
                sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
            End If

            sprSchBA_Sheet1.Cells(BARow, 0).Value = Trim(dtBank.Rows(i).Item("IFSC").ToString)
            sprSchBA_Sheet1.Cells(BARow, 1).Value = dtBank.Rows(i).Item("BankName").ToString
            sprSchBA_Sheet1.Cells(BARow, 2).Value = dtBank.Rows(i).Item("AccountNumber").ToString

            BARow += 1
        Next

        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        'FILL INFORMATION OF PARTNERS / HUF
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

        strsql = "SELECT * FROM BussPartner WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dtBank.Clear()
        dtBank = New DataTable
        dtBank = Connect.GetTable(strsql)

        ' Two separate write cursors: RowPosition for the member sheet and ComRowPosition for the
        ' managing-company sheet.
        Dim ComRowPosition As Short, RowPosition As Short
        ComRowPosition = 0 : RowPosition = 0
        If dtBank.Rows.Count > 0 Then
            For i = 0 To dtBank.Rows.Count - 1
                ' Unlike the bank sheets, this grows only when the cursor reaches RowCount, so no
                ' spare blank row is kept.
                If RowPosition >= sprMemberInfo_Sheet1.RowCount Then sprMemberInfo_Sheet1.RowCount += 1

                sprMemberInfo_Sheet1.Cells(RowPosition, 0).Text = dtBank.Rows(i).Item("PartnerName").ToString
                sprMemberInfo_Sheet1.Cells(RowPosition, 1).Text = dtBank.Rows(i).Item("PartnerAddress").ToString
                sprMemberInfo_Sheet1.Cells(RowPosition, 2).Text = dtBank.Rows(i).Item("PartnerCity").ToString
                sprMemberInfo_Sheet1.Cells(RowPosition, 3).Text = dtBank.Rows(i).Item("PartnerState").ToString
                sprMemberInfo_Sheet1.Cells(RowPosition, 4).Text = dtBank.Rows(i).Item("PartnerPIN").ToString
                ' The stored ratio is a fraction shown as a percentage: 0.25 becomes 25. A
                ' non-numeric value gives 0 through Val.
                sprMemberInfo_Sheet1.Cells(RowPosition, 5).Text = Val(dtBank.Rows(i).Item("ProfitRatio").ToString) * 100
                sprMemberInfo_Sheet1.Cells(RowPosition, 6).Text = dtBank.Rows(i).Item("PartnerPAN").ToString
                sprMemberInfo_Sheet1.Cells(RowPosition, 7).Text = dtBank.Rows(i).Item("LLPINO").ToString
                ' Status descriptions are converted to code strings; an unmapped status leaves the
                ' cell with Nothing.
                sprMemberInfo_Sheet1.Cells(RowPosition, 8).Text = PANStatus(dtBank.Rows(i).Item("PartnerPANstatus").ToString)
                sprMemberInfo_Sheet1.Cells(RowPosition, 9).Text = dtBank.Rows(i).Item("CapitalIntRate").ToString

                ' RowPosition and i both start at 0 and rise by one on every pass, so this reads
                ' the same row as i. A zero or blank SalaryPaid falls back to PartnerSal.
                If Val(dtBank.Rows(RowPosition).Item("SalaryPaid").ToString) > 0 Then
                    sprMemberInfo_Sheet1.Cells(RowPosition, 10).Text = dtBank.Rows(i).Item("SalaryPaid").ToString
                Else
                    sprMemberInfo_Sheet1.Cells(RowPosition, 10).Text = dtBank.Rows(i).Item("PartnerSal").ToString
                End If

                sprMemberInfo_Sheet1.Cells(RowPosition, 11).Text = dtBank.Rows(i).Item("AadharNo").ToString
                sprMemberInfo_Sheet1.Cells(RowPosition, 12).Text = dtBank.Rows(i).Item("CountryName").ToString
                sprMemberInfo_Sheet1.Cells(RowPosition, 13).Text = dtBank.Rows(i).Item("ZipCode").ToString
                RowPosition += 1

                ' A partner with a non-blank Admitted value is also listed on the managing-company
                ' sheet, with the same percentage scaling.
                If Trim(dtBank.Rows(i).Item("Admitted").ToString) <> "" Then

                    If ComRowPosition >= sprManagingCompany_Sheet1.RowCount Then sprManagingCompany_Sheet1.RowCount += 1

                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 0).Text = dtBank.Rows(i).Item("PartnerName").ToString
                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 1).Text = dtBank.Rows(i).Item("Admitted").ToString
                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 2).Text = dtBank.Rows(i).Item("DateofAdmission").ToString
                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 3).Text = Val(dtBank.Rows(i).Item("ProfitRatio").ToString) * 100
                    ComRowPosition += 1
                End If
            Next
        End If
        ' The sheet's change handler is invoked directly with Nothing for both arguments after the
        ' bulk fill.
        Call sprMemberInfo_Change(Nothing, Nothing)

        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        'FILL PART-B-TI AOP SPECIFICATION - MEMBER DETAILS & SHARE OF MEMBERS IN AOP INCOME AND OUTCOME
        '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        strsql = "Select * from AOPBOIConfig where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        ' Only the first AOPBOIConfig row for the assessee and year is used.
        dtBank.Clear()
        dtBank = New DataTable
        dtBank = Connect.GetTable(strsql)

        If dtBank.Rows.Count > 0 Then
            cboForeignCompany.Text = dtBank.Rows(0).Item("IsAnyMemberForeignCompany").ToString
            mskShareAOP.Text = dtBank.Rows(0).Item("PercentageOfMember").ToString
        End If

        strsql = "Select * from AOPIncomeAllocation where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dtBank.Clear()
        dtBank = New DataTable
        dtBank = Connect.GetTable(strsql)

        If dtBank.Rows.Count > 0 Then
            ' Both cursors restart at 0, so allocation rows overwrite the partner rows written
            ' above on the same two sheets. Member-sheet columns 7, 9 and 11–13 are not written
            ' here and keep the partner values.
            RowPosition = 0 : ComRowPosition = 0
            For i = 0 To dtBank.Rows.Count - 1
                ' The size check runs before the filter. A skipped record does not advance the
                ' cursor, so the next record reuses the row.
                If RowPosition >= sprMemberInfo_Sheet1.RowCount Then sprMemberInfo_Sheet1.RowCount += 1
                ' Records with IsCompany "Retired" or a blank member name are left off the member
                ' sheet.
                If dtBank.Rows(i).Item("IsCompany").ToString <> "Retired" And dtBank.Rows(i).Item("MemberName").ToString <> "" Then
                    sprMemberInfo_Sheet1.Cells(RowPosition, 0).Text = dtBank.Rows(i).Item("MemberName").ToString
                    sprMemberInfo_Sheet1.Cells(RowPosition, 1).Text = dtBank.Rows(i).Item("PartnerAddress").ToString
                    sprMemberInfo_Sheet1.Cells(RowPosition, 2).Text = dtBank.Rows(i).Item("PartnerCity").ToString
                    sprMemberInfo_Sheet1.Cells(RowPosition, 3).Text = dtBank.Rows(i).Item("PartnerState").ToString
                    sprMemberInfo_Sheet1.Cells(RowPosition, 4).Text = dtBank.Rows(i).Item("PartnerPIN").ToString
                    ' The ratio is copied as stored here, while the managing-company sheet below
                    ' multiplies it by 100.
                    sprMemberInfo_Sheet1.Cells(RowPosition, 5).Text = dtBank.Rows(i).Item("ProfitRatio").ToString
                    sprMemberInfo_Sheet1.Cells(RowPosition, 6).Text = dtBank.Rows(i).Item("PartnerPAN").ToString
                    sprMemberInfo_Sheet1.Cells(RowPosition, 8).Text = dtBank.Rows(i).Item("MemberStatus").ToString
                    sprMemberInfo_Sheet1.Cells(RowPosition, 10).Text = dtBank.Rows(i).Item("Remuneration").ToString
                    RowPosition += 1
                End If

                ' Any non-blank IsCompany, including "Retired", puts the record on the
                ' managing-company sheet, so retired members still appear there.
                If Trim(dtBank.Rows(i).Item("IsCompany").ToString) <> "" Then
                    If ComRowPosition >= sprManagingCompany_Sheet1.RowCount Then sprManagingCompany_Sheet1.RowCount += 1

                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 0).Text = dtBank.Rows(i).Item("MemberName").ToString
                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 1).Text = dtBank.Rows(i).Item("IsCompany").ToString
                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 2).Text = dtBank.Rows(i).Item("DateofAdmission").ToString
                    sprManagingCompany_Sheet1.Cells(ComRowPosition, 3).Text = Val(dtBank.Rows(i).Item("ProfitRatio").ToString) * 100
                    ComRowPosition += 1
                End If
            Next
            ' The change handler is rerun only when allocation rows were loaded.
            Call sprMemberInfo_Change(Nothing, Nothing)
        End If

        '***~~~~~~~UNLISTED SECURITIES~~~~~~~***'
        strsql = "select * from Ass_UnlistedShares where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowID"
        dtBank.Clear()
        dtBank = Connect.GetTable(strsql)
        ' With no rows, row becomes -1 and the loop body never runs.
        row = dtBank.Rows.Count - 1

        For RowPosition = 0 To row
            ' Keeps one blank row after the last filled row, as on the bank sheets.
            If RowPosition >= sprUnlisted_Sheet1.RowCount - 1 Then sprUnlisted_Sheet1.RowCount += 1

            sprUnlisted_Sheet1.Cells(RowPosition, 0).Text = dtBank.Rows(RowPosition).Item("ComName").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 1).Text = dtBank.Rows(RowPosition).Item("ComType").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 2).Text = dtBank.Rows(RowPosition).Item("ComPAN").ToString


            ' The numeric and date columns receive the column text through Value. How the grid
            ' treats that string depends on each cell's type.
            sprUnlisted_Sheet1.Cells(RowPosition, 3).Value = dtBank.Rows(RowPosition).Item("OP_Shares").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 4).Value = dtBank.Rows(RowPosition).Item("OP_CostAqu").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 5).Value = dtBank.Rows(RowPosition).Item("Acq_Shares").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 6).Value = dtBank.Rows(RowPosition).Item("Acq_Date").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 7).Value = dtBank.Rows(RowPosition).Item("Acq_FVPS").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 8).Value = dtBank.Rows(RowPosition).Item("Acq_IssuePriceShare").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 9).Value = dtBank.Rows(RowPosition).Item("Acq_PurchasePrice").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 10).Value = dtBank.Rows(RowPosition).Item("ST_Shares").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 11).Value = dtBank.Rows(RowPosition).Item("ST_SalesPrice").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 12).Value = dtBank.Rows(RowPosition).Item("CB_Shares").ToString
            sprUnlisted_Sheet1.Cells(RowPosition, 13).Value = dtBank.Rows(RowPosition).Item("CB_Acquisition").ToString
        Next

        ' These routines run only after the header fields and the bank, member and unlisted-share
        ' sheets are filled, and always in this order.
        Call FillAuditor_OI_Details()
        Call FillBalanceSheet()
        Call FillSchedulePL()
        Call FillDepreciation()
        Call FillScheduleCYLA_BFLA_CFL_UD()
        Call FillScheduleHP()
        Call FillScheduleBP()
        Call FillScheduleCG()
        Call FillScheduleOS()
        Call FillDonations()
        Call FillSchedule80Details()
        Call FillInterestDetails()
        Call FillTaxDetails()
        Call FillAMTCITR5FromComputation()
        Call FillScheduleTDS()
        Call FillScheduleQD()
        Call FillOtherSchedule()
        Call FillExemptIncome()


    End Sub


    ''' <summary>
    ''' Maps a stored status description to a status code string. Several descriptions share a code:
    ''' "AOP" and "BOI" both give "AOP_BOI". Any other input, including an empty string, matches no
    ''' case and returns Nothing, the default value of a String function result.
    ''' </summary>
    Private Function PANStatus(strPANStatus As String) As String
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
