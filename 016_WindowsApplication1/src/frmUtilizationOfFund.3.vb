' Fills the trust return form from stored data. LoadData runs one query after another against
' tables keyed by intAssesseeNo and strAY, and copies each result into text boxes, combo boxes,
' radio buttons and spread sheets. Single-row tables go to fixed controls or fixed sheet cells,
' and multi-row tables are written row by row into sheets that grow when the data outruns them.
' The year string decides which tables and layouts are read, using ordinary string comparison.
' Values loaded early are reused at the end: dblTrustBP reduces the business income held in
' dtTaxDetails, and the ScheduleVC cells feed the exemption amounts, so those sections must stay
' ahead of the final calculations.
Partial Public Class frmUtilizationOfFund
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads every saved section for the current assessee and year and shows it, writing nothing
    ''' back. No control or sheet is cleared first, so a section with no matching rows leaves its
    ''' controls as they were. Before calling, intAssesseeNo and strAY must be set and dtTaxDetails
    ''' must hold at least one row, because the last step reads its first row without a check.
    ''' </summary>
    Private Sub LoadData()
        ' The same dt serves every section in turn. Each section replaces it with the table
        ' GetTable returns for that section's query, so each block reads only its own rows.
        Dim dt As DataTable

        ' Both keys are built into the SQL text as quoted strings, and every later query uses the
        ' same AssesseeNo and AY filter. Only the first row of this table is read.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        ' With no matching row, the header controls, the radio-button pairs, dblTrustBP and the
        ' sprDtl sheet keep their earlier contents.
        If dt.Rows.Count > 0 Then
            ' A DBNull column becomes an empty string through ToString, so a missing value empties
            ' the control instead of raising an error.
            cboReturnFurnished.Text = dt.Rows(0).Item("ReturnFurnished").ToString
            cboSecExemptionClaimed.Text = dt.Rows(0).Item("Us10ExemptDesc1").ToString
            txtAmtApplied.Text = dt.Rows(0).Item("AmtApplied").ToString
            txtAmtApplied111A.Text = dt.Rows(0).Item("AmtApplied111A").ToString
            txtAmtAppliedRepayment.Text = dt.Rows(0).Item("AmtAppliedRepayment").ToString
            txtAmtDeemedToBeApplied.Text = dt.Rows(0).Item("AmtDeemedtoBeApplied").ToString
            txtAmtAccumulated112.Text = dt.Rows(0).Item("AmtAccumulated112").ToString
            txtAmtExemption11C.Text = dt.Rows(0).Item("AmtExemption11C").ToString
            ' Totals such as Total and Us10ExemptAmtTotal are shown as stored; this method does
            ' not recompute them.
            txtTotal.Text = dt.Rows(0).Item("Total").ToString
            txtUs10ExemptAmtTotal.Text = dt.Rows(0).Item("Us10ExemptAmtTotal").ToString
            txtAmtAccumulatedAmtTotal.Text = dt.Rows(0).Item("AmtAccumulatedAmtTotal").ToString
            txtIncomeClaimed.Text = dt.Rows(0).Item("IncomeClaimed").ToString
            txtIncomeChargeable11B.Text = dt.Rows(0).Item("IncomeChargeable11B").ToString
            txtIncomeChargeable113.Text = dt.Rows(0).Item("IncomeChargeable113").ToString
            txtIncomeExemptionUs11.Text = dt.Rows(0).Item("IncomeExemptionUs11").ToString
            txtOtherIncomeExemptionUs11.Text = dt.Rows(0).Item("OtherIncomeExemptionUs11").ToString
            txtIncomeChargeableUs12.Text = dt.Rows(0).Item("IncomeChargeableUs12").ToString
            ' Val turns the stored text into a Double, and assigning that to Text turns it back
            ' into a string. A blank or non-numeric value therefore shows as "0", and "12.50"
            ' shows as "12.5".
            txtExempt13A.Text = Val(dt.Rows(0).Item("Exempt13A").ToString)
            txtExempt13B.Text = Val(dt.Rows(0).Item("Exempt13B").ToString)
            ' The source column really is named cboYesNo.
            cboYesno.Text = dt.Rows(0).Item("cboYesNo").ToString
            txtApprovalNo.Text = dt.Rows(0).Item("ApprovalNumber").ToString
            mskApprovalDate.Text = dt.Rows(0).Item("ApprovalDate").ToString

            ' Any value other than "Yes", including an empty one, selects the No button. So
            ' whenever a row exists, one button of each pair ends up checked.
            If dt.Rows(0).Item("IsBooksMaintained").ToString = "Yes" Then
                rdbIsBooksMaintainedYes.Checked = True
            Else
                rdbIsBooksMaintainedNo.Checked = True
            End If

            If dt.Rows(0).Item("IsRecordExcess").ToString = "Yes" Then
                rdbIsRecordExcessYes.Checked = True
            Else
                rdbIsRecordExcessNo.Checked = True
            End If


            If dt.Rows(0).Item("IsAudited").ToString = "Yes" Then
                rdbIsAuditedYes.Checked = True
            Else
                rdbIsAuditedNo.Checked = True
            End If

            If dt.Rows(0).Item("IsReportSubmitted").ToString = "Yes" Then
                rdbIsReportSubmittedYes.Checked = True
            Else
                rdbIsReportSubmittedNo.Checked = True
            End If

            mskAuditDate.Text = dt.Rows(0).Item("AuditDate").ToString

            ' The flag is compared with the text "True", which is what a Boolean column gives
            ' through ToString. An empty value or "False" clears the box.
            If (dt.Rows(0).Item("AutoPupulateIncomeHeldUnderTrust").ToString = "True") Then
                chkAutoPupulateIncomeHeldUnderTrust.Checked = True
            Else
                chkAutoPupulateIncomeHeldUnderTrust.Checked = False
            End If
            ' The three fund amounts go through Val, so blank values appear as "0".
            txtIncomeHeldUnderTrust.Text = Val(dt.Rows(0).Item("IncomeHeldUnderTrust").ToString)
            txtNonCorpusFund.Text = Val(dt.Rows(0).Item("NonCorpusFund").ToString)
            txtCorpusFund.Text = Val(dt.Rows(0).Item("CorpusFund").ToString)
            ' dblTrustBP is kept as a number, not shown. The business-income step at the end of
            ' the method subtracts it, and it keeps its previous value when this table has no row.
            dblTrustBP = Val(dt.Rows(0).Item("TrustBP").ToString)
            ' The combo boxes and percentage boxes from here on take the stored text unchanged,
            ' with no Val conversion.
            cboCharitable.Text = dt.Rows(0).Item("IsCharitable").ToString

            cboCommercialUs215.Text = dt.Rows(0).Item("IsCommercialUs215").ToString
            txtPercntNatOfTrade.Text = dt.Rows(0).Item("IsCommercialUs215Per").ToString
            txtPercntAnyTrade.Text = dt.Rows(0).Item("IsAggregatePer").ToString
            cboAggregate.Text = dt.Rows(0).Item("IsAggregate").ToString
            cboClaimUs10.Text = dt.Rows(0).Item("IsClaimUs10").ToString


            ' The sprDtl sheet is a fixed list: column 2 of rows 0 to 31 each takes one column of
            ' this row, in the order shown. Inserting a row into the sheet design would mean
            ' renumbering every later line of this block.
            sprDtl_Sheet1.Cells(0, 2).Text = dt.Rows(0).Item("IsRegisterUs12A").ToString
            sprDtl_Sheet1.Cells(1, 2).Text = dt.Rows(0).Item("RegNoUs12A").ToString
            sprDtl_Sheet1.Cells(2, 2).Text = dt.Rows(0).Item("RegAuthority12A").ToString
            sprDtl_Sheet1.Cells(3, 2).Text = dt.Rows(0).Item("RegDateUs12A").ToString
            sprDtl_Sheet1.Cells(4, 2).Text = dt.Rows(0).Item("Activity").ToString
            sprDtl_Sheet1.Cells(5, 2).Text = dt.Rows(0).Item("IsApprovalUs35").ToString
            sprDtl_Sheet1.Cells(6, 2).Text = dt.Rows(0).Item("ApprRegNoUS35").ToString
            sprDtl_Sheet1.Cells(7, 2).Text = dt.Rows(0).Item("ApprDateUS35").ToString
            sprDtl_Sheet1.Cells(8, 2).Text = dt.Rows(0).Item("AuthorityUS35").ToString
            sprDtl_Sheet1.Cells(9, 2).Text = dt.Rows(0).Item("ResearchUS35").ToString
            sprDtl_Sheet1.Cells(10, 2).Text = dt.Rows(0).Item("bussActivityUS35").ToString
            sprDtl_Sheet1.Cells(11, 2).Text = dt.Rows(0).Item("IsApprovalUs80G").ToString
            sprDtl_Sheet1.Cells(12, 2).Text = dt.Rows(0).Item("ApprNoUS80G").ToString
            sprDtl_Sheet1.Cells(13, 2).Text = dt.Rows(0).Item("DateUs80G").ToString
            sprDtl_Sheet1.Cells(14, 2).Text = dt.Rows(0).Item("IsChange").ToString
            sprDtl_Sheet1.Cells(15, 2).Text = dt.Rows(0).Item("IsChangeDate").ToString
            sprDtl_Sheet1.Cells(16, 2).Text = dt.Rows(0).Item("FreshReg").ToString
            sprDtl_Sheet1.Cells(17, 2).Text = dt.Rows(0).Item("FreshReg12A").ToString
            sprDtl_Sheet1.Cells(18, 2).Text = dt.Rows(0).Item("FreshRegDate").ToString
            sprDtl_Sheet1.Cells(19, 2).Text = dt.Rows(0).Item("IsPoliticalUs13A").ToString
            sprDtl_Sheet1.Cells(20, 2).Text = dt.Rows(0).Item("IsRegNo13A").ToString
            sprDtl_Sheet1.Cells(21, 2).Text = dt.Rows(0).Item("PolRegNoUs13A").ToString
            sprDtl_Sheet1.Cells(22, 2).Text = dt.Rows(0).Item("ElectoralTrust").ToString
            sprDtl_Sheet1.Cells(23, 2).Text = dt.Rows(0).Item("ApprovalNo").ToString
            sprDtl_Sheet1.Cells(24, 2).Text = dt.Rows(0).Item("DateOfApproval").ToString
            sprDtl_Sheet1.Cells(25, 2).Text = dt.Rows(0).Item("FCRA").ToString
            sprDtl_Sheet1.Cells(26, 2).Text = dt.Rows(0).Item("RegistrationNo").ToString
            sprDtl_Sheet1.Cells(27, 2).Text = dt.Rows(0).Item("DateOfRege").ToString
            sprDtl_Sheet1.Cells(28, 2).Text = dt.Rows(0).Item("TotalAmt").ToString
            sprDtl_Sheet1.Cells(29, 2).Text = dt.Rows(0).Item("purpose").ToString
            sprDtl_Sheet1.Cells(30, 2).Text = dt.Rows(0).Item("LiabletoTaxUS164").ToString
            sprDtl_Sheet1.Cells(31, 2).Text = dt.Rows(0).Item("FirstReturn").ToString

        End If

        ' Each AOPIncDtlUS10 row becomes one sheet row. The description goes to column 0, and the
        ' amount goes to column 1 as a numeric Value so the sheet can work with it as a number.
        StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For intA As Integer = 0 To dt.Rows.Count - 1
                ' The sheet gains one row whenever the data has more rows than the sheet. With 5
                ' records and 3 sheet rows, indexes 3 and 4 each add a row, so the sheet ends with
                ' 5 rows.
                If intA >= sprIncUS10_Sheet1.Rows.Count Then sprIncUS10_Sheet1.RowCount += 1
                sprIncUS10_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("Description").ToString
                sprIncUS10_Sheet1.Cells(intA, 1).Value = Val(dt.Rows(intA).Item("Amt").ToString)
            Next
        End If
        ' The change handler is called directly, with no sender or event arguments. It runs after
        ' the rows are in place, and also when none were found, so whatever it derives from this
        ' sheet reflects what was just loaded.
        sprIncUS10_Change(Nothing, Nothing)


        dt = New DataTable
        ' blnAOPPupulatedFlg records whether the current record matched an existing sheet row. It
        ' is reset for each record.
        Dim blnAOPPupulatedFlg As Boolean
        StrSql = "Select * from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        ' Each accumulation record either updates the sheet row for its year or, if there is none,
        ' is appended as a new row. Rows already present in the sheet keep their place and order.
        For intA As Integer = 0 To dt.Rows.Count - 1
            blnAOPPupulatedFlg = False
            ' Only rows that hold data are searched, as counted by NonEmptyRowCount. Rows added by
            ' this loop are included in later passes, since the count is read again for each
            ' record.
            For intr As Int16 = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
                ' A four-character year is expanded into a span before it is compared with column
                ' 0. For example, "2015" becomes "2015-" & (Val("15") + 1), which is "2015-16"; a
                ' value of any other length is used as stored. Both sides are trimmed, and the
                ' expression is rebuilt for every sheet row tried.
                If Trim(sprAccumulated_Sheet1.Cells(intr, 0).Text) = Trim(IIf(dt.Rows(intA).Item("YearOfAccumulation").ToString.Length = 4, dt.Rows(intA).Item("YearOfAccumulation").ToString & "-" & Val(Microsoft.VisualBasic.Right(dt.Rows(intA).Item("YearOfAccumulation").ToString, 2).ToString) + 1, dt.Rows(intA).Item("YearOfAccumulation").ToString)) Then
                    ' Columns 1 to 7 receive the amount and purpose values exactly as stored text;
                    ' nothing is converted here.
                    sprAccumulated_Sheet1.Cells(intr, 1).Text = dt.Rows(intA).Item("AmountAccumulated").ToString
                    sprAccumulated_Sheet1.Cells(intr, 2).Text = dt.Rows(intA).Item("PurposeOfAccumulation").ToString
                    sprAccumulated_Sheet1.Cells(intr, 3).Text = dt.Rows(intA).Item("AmtCharitableUptoBegOfPrevYr").ToString
                    sprAccumulated_Sheet1.Cells(intr, 4).Text = dt.Rows(intA).Item("AmtDepositedUS115").ToString
                    sprAccumulated_Sheet1.Cells(intr, 5).Text = dt.Rows(intA).Item("AmtCharitableDuringPrevYr").ToString
                    sprAccumulated_Sheet1.Cells(intr, 6).Text = dt.Rows(intA).Item("BalanceAmtAvailable").ToString
                    sprAccumulated_Sheet1.Cells(intr, 7).Text = dt.Rows(intA).Item("AmtDeemedtAOPoBeIncome").ToString
                    blnAOPPupulatedFlg = True
                    ' Leaving at the first match keeps one record from filling two rows that carry
                    ' the same year.
                    Exit For
                End If
            Next
            If blnAOPPupulatedFlg = False Then
                ' When no row carries this year, a new row is added at the bottom. Column 0 gets
                ' the same expanded year text used for matching, so a later record with that year
                ' would find this row.
                sprAccumulated_Sheet1.RowCount += 1
                ' intNoOfRow is an Int16, so the row index must stay within 32767 for the
                ' conversion to succeed.
                Dim intNoOfRow As Int16 = sprAccumulated_Sheet1.RowCount - 1
                sprAccumulated_Sheet1.Cells(intNoOfRow, 0).Text = IIf(dt.Rows(intA).Item("YearOfAccumulation").ToString.Length = 4, dt.Rows(intA).Item("YearOfAccumulation").ToString & "-" & Val(Microsoft.VisualBasic.Right(dt.Rows(intA).Item("YearOfAccumulation").ToString, 2).ToString) + 1, dt.Rows(intA).Item("YearOfAccumulation").ToString)
                sprAccumulated_Sheet1.Cells(intNoOfRow, 1).Text = dt.Rows(intA).Item("AmountAccumulated").ToString
                sprAccumulated_Sheet1.Cells(intNoOfRow, 2).Text = dt.Rows(intA).Item("PurposeOfAccumulation").ToString
                sprAccumulated_Sheet1.Cells(intNoOfRow, 3).Text = dt.Rows(intA).Item("AmtCharitableUptoBegOfPrevYr").ToString
                sprAccumulated_Sheet1.Cells(intNoOfRow, 4).Text = dt.Rows(intA).Item("AmtDepositedUS115").ToString
                sprAccumulated_Sheet1.Cells(intNoOfRow, 5).Text = dt.Rows(intA).Item("AmtCharitableDuringPrevYr").ToString
                sprAccumulated_Sheet1.Cells(intNoOfRow, 6).Text = dt.Rows(intA).Item("BalanceAmtAvailable").ToString
                sprAccumulated_Sheet1.Cells(intNoOfRow, 7).Text = dt.Rows(intA).Item("AmtDeemedtAOPoBeIncome").ToString
            End If
        Next


        dt = New DataTable
        ' Each Part A investment record fills columns 0 to 4 of the next row, with dates and
        ' amounts as stored text. When no rows come back, the loop body does not run.
        StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        For intA As Integer = 0 To dt.Rows.Count - 1
            ' Rows are written from index 0 upward over whatever the sheet already holds. Sheet
            ' rows beyond the number of records loaded are left untouched.
            If intA >= sprPartA_Sheet1.Rows.Count Then sprPartA_Sheet1.RowCount += 1
            sprPartA_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("Description").ToString
            sprPartA_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("InvestmentDate").ToString
            sprPartA_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("MaturityDate").ToString
            sprPartA_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("InvestmentAMT").ToString
            sprPartA_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("MaturityAMT").ToString
        Next

        dt = New DataTable
        ' Each Part B record fills 15 columns: name parts, four address lines, state, pin, a
        ' company flag, share details, income and an exceed flag. The Rows.Count check around the
        ' loop changes nothing, because a For loop from 0 to -1 does not run.
        StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For intA As Integer = 0 To dt.Rows.Count - 1
                If intA >= sprPartB_Sheet1.Rows.Count Then sprPartB_Sheet1.RowCount += 1
                sprPartB_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("FName").ToString
                sprPartB_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("MName").ToString
                sprPartB_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("LName").ToString
                sprPartB_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("Address1").ToString
                sprPartB_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("Address2").ToString
                sprPartB_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("Address3").ToString
                sprPartB_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("Address4").ToString
                sprPartB_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("StateName").ToString
                sprPartB_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("Pin").ToString
                sprPartB_Sheet1.Cells(intA, 9).Text = dt.Rows(intA).Item("IsCompany").ToString
                sprPartB_Sheet1.Cells(intA, 10).Text = dt.Rows(intA).Item("NoOfShare").ToString
                sprPartB_Sheet1.Cells(intA, 11).Text = dt.Rows(intA).Item("ClassOfShare").ToString
                sprPartB_Sheet1.Cells(intA, 12).Text = dt.Rows(intA).Item("NominalValueOfInvestment").ToString
                sprPartB_Sheet1.Cells(intA, 13).Text = dt.Rows(intA).Item("IncomeFromInvestment").ToString
                sprPartB_Sheet1.Cells(intA, 14).Text = dt.Rows(intA).Item("IsAmountExceed").ToString
            Next
        End If

        dt = New DataTable
        ' Part C uses a different column order from Part B: ClassOfShare comes before the share
        ' count, and there are no income or exceed columns.
        StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        For intA As Integer = 0 To dt.Rows.Count - 1
            If intA >= sprPartC_Sheet1.Rows.Count Then sprPartC_Sheet1.RowCount += 1
            sprPartC_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("FName").ToString
            sprPartC_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("MName").ToString
            sprPartC_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("LName").ToString
            sprPartC_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("Address1").ToString
            sprPartC_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("Address2").ToString
            sprPartC_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("Address3").ToString
            sprPartC_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("Address4").ToString
            sprPartC_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("StateName").ToString
            sprPartC_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("Pin").ToString
            sprPartC_Sheet1.Cells(intA, 9).Text = dt.Rows(intA).Item("IsCompany").ToString
            sprPartC_Sheet1.Cells(intA, 10).Text = dt.Rows(intA).Item("ClassOfShare").ToString
            ' Writing a Double into Value keeps these two cells numeric, while the Text cells hold
            ' the stored string as is.
            sprPartC_Sheet1.Cells(intA, 11).Value = Val(dt.Rows(intA).Item("NoOfShare").ToString)
            sprPartC_Sheet1.Cells(intA, 12).Value = Val(dt.Rows(intA).Item("NominalValueOfInvestment").ToString)
        Next


        dt = New DataTable
        ' For voluntary contributions, columns 9 and 10 receive Val results through Text, so
        ' blanks show as "0", while columns 11 and 12 receive numeric Values.
        StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For intA As Integer = 0 To dt.Rows.Count - 1
                If intA >= sprPartD_Sheet1.Rows.Count Then sprPartD_Sheet1.RowCount += 1
                sprPartD_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("FName").ToString
                sprPartD_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("MName").ToString
                sprPartD_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("LName").ToString
                sprPartD_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("Address1").ToString
                sprPartD_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("Address2").ToString
                sprPartD_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("Address3").ToString
                sprPartD_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("Address4").ToString
                ' This table names its state column State rather than StateName.
                sprPartD_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("State").ToString
                sprPartD_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("Pin").ToString
                sprPartD_Sheet1.Cells(intA, 9).Text = Val(dt.Rows(intA).Item("ValueOfContribution").ToString)
                sprPartD_Sheet1.Cells(intA, 10).Text = Val(dt.Rows(intA).Item("Amount115").ToString)
                sprPartD_Sheet1.Cells(intA, 11).Value = Val(dt.Rows(intA).Item("Amount113").ToString)
                sprPartD_Sheet1.Cells(intA, 12).Value = Val(dt.Rows(intA).Item("ValueOfObjective").ToString)
            Next
        End If

        dt = New DataTable
        ' Each row supplies a section, a university name and an aggregate receipt for columns 0 to
        ' 2, in that order.
        StrSql = "Select * from AOPTrustOtherDetails2 where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        For intA As Integer = 0 To dt.Rows.Count - 1
            If intA >= sprOtherDetails2_Sheet1.Rows.Count Then sprOtherDetails2_Sheet1.RowCount += 1
            sprOtherDetails2_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("Section").ToString
            sprOtherDetails2_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("UniversityName").ToString
            sprOtherDetails2_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("AggrAnnualReceipt").ToString
        Next

        ' StrSql is set before dt is recreated. The order makes no difference, since GetTable
        ' supplies the table that is read.
        StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        For intA As Integer = 0 To dt.Rows.Count - 1
            If intA >= sprOtherDetails1_Sheet1.Rows.Count Then sprOtherDetails1_Sheet1.RowCount += 1
            sprOtherDetails1_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("ApprovalDate").ToString
            ' RegistrationNo goes into Value as a string, not as a number.
            sprOtherDetails1_Sheet1.Cells(intA, 1).Value = dt.Rows(intA).Item("RegistrationNo").ToString
        Next

        dt = New DataTable
        ' ScheduleK stores four lists in one table, told apart by Flag. Flags '1' to '4' go to the
        ' PointA, PointB, PointC and PointD sheets, which all share the same 11-column layout from
        ' FName to AadharNo.
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'" & " and Flag='1'"
        dt = GetTable(StrSql)
        For intA As Integer = 0 To dt.Rows.Count - 1
            If intA >= sprSchK_PointA_Sheet1.Rows.Count Then sprSchK_PointA_Sheet1.RowCount += 1
            sprSchK_PointA_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("FName").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("MName").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("LName").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("Address1").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("Address2").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("Address3").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("Address4").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("StateName").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("Pin").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 9).Text = dt.Rows(intA).Item("PAN").ToString
            sprSchK_PointA_Sheet1.Cells(intA, 10).Text = dt.Rows(intA).Item("AadharNo").ToString
        Next

        dt = New DataTable
        ' Flag '2' rows fill the PointB sheet with exactly the same column mapping as PointA.
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'" & " and Flag='2'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For intA As Integer = 0 To dt.Rows.Count - 1
                If intA >= sprSchK_PointB_Sheet1.Rows.Count Then sprSchK_PointB_Sheet1.RowCount += 1
                sprSchK_PointB_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("FName").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("MName").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("LName").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("Address1").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("Address2").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("Address3").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("Address4").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("StateName").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("Pin").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 9).Text = dt.Rows(intA).Item("PAN").ToString
                sprSchK_PointB_Sheet1.Cells(intA, 10).Text = dt.Rows(intA).Item("AadharNo").ToString
            Next
        End If

        dt = New DataTable
        ' Flag '3' rows go to the PointC sheet.
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'" & " and Flag='3'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For intA As Integer = 0 To dt.Rows.Count - 1
                If intA >= sprSchK_PointC_Sheet1.Rows.Count Then sprSchK_PointC_Sheet1.RowCount += 1
                sprSchK_PointC_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("FName").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("MName").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("LName").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("Address1").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("Address2").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("Address3").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("Address4").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("StateName").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("Pin").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 9).Text = dt.Rows(intA).Item("PAN").ToString
                sprSchK_PointC_Sheet1.Cells(intA, 10).Text = dt.Rows(intA).Item("AadharNo").ToString
            Next
        End If

        dt = New DataTable
        ' Flag '4' rows go to the PointD sheet.
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'" & " and Flag='4'"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            For intA As Integer = 0 To dt.Rows.Count - 1
                If intA >= sprSchK_PointD_Sheet1.Rows.Count Then sprSchK_PointD_Sheet1.RowCount += 1
                sprSchK_PointD_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("FName").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("MName").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("LName").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("Address1").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("Address2").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("Address3").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("Address4").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("StateName").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("Pin").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 9).Text = dt.Rows(intA).Item("PAN").ToString
                sprSchK_PointD_Sheet1.Cells(intA, 10).Text = dt.Rows(intA).Item("AadharNo").ToString
            Next
        End If

        dt = New DataTable
        ' Each project record fills 12 columns, from the project name to its address, as stored
        ' text.
        StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        For intA As Integer = 0 To dt.Rows.Count - 1
            If intA >= sprProjectDetails_Sheet1.Rows.Count Then sprProjectDetails_Sheet1.RowCount += 1
            sprProjectDetails_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("ProjectName").ToString
            sprProjectDetails_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("NatureOfActivity").ToString
            sprProjectDetails_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("Classification").ToString
            sprProjectDetails_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("ApprovalNo").ToString
            sprProjectDetails_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("ApprovingAuthority").ToString
            sprProjectDetails_Sheet1.Cells(intA, 5).Text = dt.Rows(intA).Item("SecExemption").ToString
            sprProjectDetails_Sheet1.Cells(intA, 6).Text = dt.Rows(intA).Item("SecExemOth").ToString
            sprProjectDetails_Sheet1.Cells(intA, 7).Text = dt.Rows(intA).Item("AggAnnuAmt").ToString
            sprProjectDetails_Sheet1.Cells(intA, 8).Text = dt.Rows(intA).Item("RegDate").ToString
            sprProjectDetails_Sheet1.Cells(intA, 9).Text = dt.Rows(intA).Item("RegSec").ToString
            sprProjectDetails_Sheet1.Cells(intA, 10).Text = dt.Rows(intA).Item("RegsecOth").ToString
            sprProjectDetails_Sheet1.Cells(intA, 11).Text = dt.Rows(intA).Item("ProjectAddress").ToString
        Next

        ' The year is compared as text. This orders years correctly as long as each has the form
        ' "YYYY-YY"; for example, "2020-21" >= "2019-20" because "202" sorts after "201". Earlier
        ' years skip both registration tables.
        If strAY >= "2019-20" Then
            dt = New DataTable
            ' Each AOPTrustUnderITADtls row fills columns 0 to 4 of the next sheet row, and the
            ' sheet grows as needed.
            StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            For intA As Integer = 0 To dt.Rows.Count - 1
                If intA >= sprRegApprUnderITADtls_Sheet1.Rows.Count Then sprRegApprUnderITADtls_Sheet1.RowCount += 1
                sprRegApprUnderITADtls_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("AOPSec").ToString
                sprRegApprUnderITADtls_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("AOPOthSec").ToString
                sprRegApprUnderITADtls_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("AOPDate").ToString
                sprRegApprUnderITADtls_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("AOPApproveNo").ToString
                sprRegApprUnderITADtls_Sheet1.Cells(intA, 4).Text = dt.Rows(intA).Item("AOPAppAuth").ToString
            Next

            dt = New DataTable
            ' Each AOPTrustUnderOthITADtls row fills four columns of its own sheet, in the same
            ' way.
            StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
            dt = GetTable(StrSql)
            For intA As Integer = 0 To dt.Rows.Count - 1
                If intA >= sprRegApprUnderOthITADtls_Sheet1.Rows.Count Then sprRegApprUnderOthITADtls_Sheet1.RowCount += 1
                sprRegApprUnderOthITADtls_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("AOPTrustUndLaw").ToString
                sprRegApprUnderOthITADtls_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("AOPTrustDate").ToString
                sprRegApprUnderOthITADtls_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("AOPTrustReg").ToString
                sprRegApprUnderOthITADtls_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("AOPTrustAuth").ToString
            Next
        End If

        dt = New DataTable
        StrSql = "Select * from ScheduleLA where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        ' ScheduleLA contributes a single row, written into column 1 of sheet rows 0 to 5.
        If dt.Rows.Count > 0 Then
            sprSchLA_Sheet1.Cells(0, 1).Text = dt.Rows(0).Item("BooksMaintained").ToString
            sprSchLA_Sheet1.Cells(1, 1).Text = dt.Rows(0).Item("VoluntaryContribution").ToString
            sprSchLA_Sheet1.Cells(2, 1).Text = dt.Rows(0).Item("AccountAudited").ToString
            sprSchLA_Sheet1.Cells(3, 1).Text = dt.Rows(0).Item("DateOfAudit").ToString
            sprSchLA_Sheet1.Cells(4, 1).Text = dt.Rows(0).Item("29CSubmitted").ToString
            sprSchLA_Sheet1.Cells(5, 1).Text = dt.Rows(0).Item("DateOfSubmission").ToString
        End If

        dt = New DataTable
        StrSql = "Select * from ScheduleET where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        ' ScheduleET goes into column 2 of rows 0 to 5 and rows 7 to 13. Row 6 gets nothing from
        ' this table.
        If dt.Rows.Count > 0 Then
            sprET_Sheet1.Cells(0, 2).Text = dt.Rows(0).Item("BooksMaintained").ToString
            sprET_Sheet1.Cells(1, 2).Text = dt.Rows(0).Item("RecordOfViluntary").ToString
            sprET_Sheet1.Cells(2, 2).Text = dt.Rows(0).Item("RecordOfPerson").ToString
            sprET_Sheet1.Cells(3, 2).Text = dt.Rows(0).Item("AccountAudited").ToString
            sprET_Sheet1.Cells(4, 2).Text = dt.Rows(0).Item("DateOfAudit").ToString
            sprET_Sheet1.Cells(5, 2).Text = dt.Rows(0).Item("rule17CA").ToString
            sprET_Sheet1.Cells(7, 2).Text = dt.Rows(0).Item("OpeningBal").ToString
            sprET_Sheet1.Cells(8, 2).Text = dt.Rows(0).Item("VoluntaryContribution").ToString
            sprET_Sheet1.Cells(9, 2).Text = dt.Rows(0).Item("TotalVoluntary").ToString
            sprET_Sheet1.Cells(10, 2).Text = dt.Rows(0).Item("AmtDistributed").ToString
            sprET_Sheet1.Cells(11, 2).Text = dt.Rows(0).Item("AmtSpent").ToString
            sprET_Sheet1.Cells(12, 2).Text = dt.Rows(0).Item("TotalAmt").ToString
            sprET_Sheet1.Cells(13, 2).Text = dt.Rows(0).Item("ClosingBal").ToString
        End If


        dt = New DataTable
        StrSql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        ' Only the first ScheduleVC row is used, and its values go into column 4 as numbers; rows
        ' 0, 2, 9 and 14 are not filled. Cells (1,4), (10,4) and (13,4) are read back at the end
        ' of the method to compute the exemption amounts.
        If dt.Rows.Count > 0 Then
            sprVC_Sheet1.Cells(1, 4).Value = Val(dt.Rows(0).Item("Local_corpus").ToString)
            sprVC_Sheet1.Cells(3, 4).Value = Val(dt.Rows(0).Item("GrantsReceivedFormGovt").ToString)
            sprVC_Sheet1.Cells(4, 4).Value = Val(dt.Rows(0).Item("GrantsReceivedFromCompanie").ToString)
            sprVC_Sheet1.Cells(5, 4).Value = Val(dt.Rows(0).Item("OtherSpecificGrants").ToString)
            sprVC_Sheet1.Cells(6, 4).Value = Val(dt.Rows(0).Item("Local_other").ToString)
            sprVC_Sheet1.Cells(7, 4).Value = Val(dt.Rows(0).Item("TotLocalother").ToString)
            sprVC_Sheet1.Cells(8, 4).Value = Val(dt.Rows(0).Item("Local_Voluntary").ToString)
            sprVC_Sheet1.Cells(10, 4).Value = Val(dt.Rows(0).Item("Foreign_corpus").ToString)
            sprVC_Sheet1.Cells(11, 4).Value = Val(dt.Rows(0).Item("Foreign_other").ToString)
            sprVC_Sheet1.Cells(12, 4).Value = Val(dt.Rows(0).Item("Foreign_Foreign").ToString)
            sprVC_Sheet1.Cells(13, 4).Value = Val(dt.Rows(0).Item("TotalContribution").ToString)
            sprVC_Sheet1.Cells(15, 4).Value = Val(dt.Rows(0).Item("Aggregate").ToString)
            sprVC_Sheet1.Cells(16, 4).Value = Val(dt.Rows(0).Item("donation5per").ToString)
            sprVC_Sheet1.Cells(17, 4).Value = Val(dt.Rows(0).Item("Donation115BBC").ToString)
        End If


        StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' The income fields are shown as stored text; only the total goes through Val.
            txtSchAIRec.Text = dt.Rows(0).Item("RecptMainObjAI").ToString
            txtSchAIIncidental.Text = dt.Rows(0).Item("RecptsIncidentalObjAI").ToString
            txtSchAIRent.Text = dt.Rows(0).Item("RentAI").ToString
            txtSchAIComm.Text = dt.Rows(0).Item("CommissionAI").ToString
            txtSchAIDivident.Text = dt.Rows(0).Item("DividendIncomeAI").ToString
            txtSchAIInterest.Text = dt.Rows(0).Item("InterestIncomeAI").ToString
            txtSchAIAgri.Text = dt.Rows(0).Item("AgricultureIncomeAI").ToString
            txtSchAIOtherInc.Text = dt.Rows(0).Item("TotalofOtherIncomesAI").ToString
            txtSchAITot.Text = Val(dt.Rows(0).Item("TotalAIIncomeAI").ToString)
            ' The previous-year aggregate income box copies the converted total, so both boxes
            ' show "0" when the stored total is blank.
            txtPreYrAggrIncome.Text = Val(txtSchAITot.Text)
            ' The year text picks one of three layouts. Case Is >= "2020-21" covers that year and
            ' later, "2019-20" covers that year alone, and Case Else covers every earlier year
            ' written in the "YYYY-YY" form.
            Select Case strAY
                Case Is >= "2020-21"
                    ' Several boxes read columns whose names differ from their own, such as
                    ' DonationER2 feeding txtSchAINetConsdrnTrnsfrCapAsst. The pairing is by
                    ' column name, so when changing one, check the column rather than the box
                    ' name.
                    txtSchAINetConsdrnTrnsfrCapAsst.Text = Val(dt.Rows(0).Item("DonationER2").ToString)
                    txtAmtExemption11D2017.Text = Val(dt.Rows(0).Item("ShlrshipER2").ToString)
                    txtVoluntryCorpus.Text = Val(dt.Rows(0).Item("DonationER").ToString)
                    txtVolContribution.Text = Val(dt.Rows(0).Item("ForegTrvExpER2").ToString)
                    txtAmtDsllwblUs111RWS40AIA.Text = Val(dt.Rows(0).Item("CommissionER2").ToString)
                    txtIncChargeableUs11_1.Text = Val(dt.Rows(0).Item("RoyaltyER2").ToString)

                    ' Column 1 of sprER19 takes the expense values at fixed rows. In this layout
                    ' OthThanCorpusER sits at row 18 and CorpusER at row 31. Rows 0, 16, 17, 28
                    ' and 33 to 35 get nothing from this table.
                    sprER19_Sheet1.Cells(1, 1).Value = Val(dt.Rows(0).Item("RentER").ToString)
                    sprER19_Sheet1.Cells(2, 1).Value = Val(dt.Rows(0).Item("RepairER").ToString)
                    sprER19_Sheet1.Cells(3, 1).Value = Val(dt.Rows(0).Item("CompensationER").ToString)
                    sprER19_Sheet1.Cells(4, 1).Value = Val(dt.Rows(0).Item("InsuranceER").ToString)
                    sprER19_Sheet1.Cells(5, 1).Value = Val(dt.Rows(0).Item("WorkStafWelfareExpER").ToString)
                    sprER19_Sheet1.Cells(6, 1).Value = Val(dt.Rows(0).Item("EntertainHospitER").ToString)
                    sprER19_Sheet1.Cells(7, 1).Value = Val(dt.Rows(0).Item("AdvertisementER").ToString)
                    sprER19_Sheet1.Cells(8, 1).Value = Val(dt.Rows(0).Item("CommissionER").ToString)
                    sprER19_Sheet1.Cells(9, 1).Value = Val(dt.Rows(0).Item("RoyaltyER").ToString)
                    sprER19_Sheet1.Cells(10, 1).Value = Val(dt.Rows(0).Item("PrfnlCsulncyFeeER").ToString)
                    sprER19_Sheet1.Cells(11, 1).Value = Val(dt.Rows(0).Item("CovncTrvlExpER").ToString)
                    sprER19_Sheet1.Cells(12, 1).Value = Val(dt.Rows(0).Item("ForegTrvExpER").ToString)
                    sprER19_Sheet1.Cells(13, 1).Value = Val(dt.Rows(0).Item("ShlrshipER").ToString)
                    sprER19_Sheet1.Cells(14, 1).Value = Val(dt.Rows(0).Item("GiftER").ToString)
                    sprER19_Sheet1.Cells(15, 1).Value = Val(dt.Rows(0).Item("DepAmoztionER").ToString)
                    sprER19_Sheet1.Cells(18, 1).Value = Val(dt.Rows(0).Item("OthThanCorpusER").ToString)
                    sprER19_Sheet1.Cells(19, 1).Value = Val(dt.Rows(0).Item("RatesTaxPaidPayGovtER").ToString)
                    sprER19_Sheet1.Cells(20, 1).Value = Val(dt.Rows(0).Item("AuditFeeER").ToString)
                    sprER19_Sheet1.Cells(21, 1).Value = Val(dt.Rows(0).Item("TotothRevExpER").ToString)
                    sprER19_Sheet1.Cells(22, 1).Value = Val(dt.Rows(0).Item("ExpTotalER").ToString)
                    sprER19_Sheet1.Cells(23, 1).Value = Val(dt.Rows(0).Item("BadDebtsER").ToString)
                    sprER19_Sheet1.Cells(24, 1).Value = Val(dt.Rows(0).Item("ProvisionER").ToString)
                    sprER19_Sheet1.Cells(25, 1).Value = Val(dt.Rows(0).Item("InterestER").ToString)
                    sprER19_Sheet1.Cells(26, 1).Value = Val(dt.Rows(0).Item("ProvisionER2").ToString)
                    sprER19_Sheet1.Cells(27, 1).Value = Val(dt.Rows(0).Item("InterestER2").ToString)
                    sprER19_Sheet1.Cells(29, 1).Value = Val(dt.Rows(0).Item("RentER2").ToString)
                    sprER19_Sheet1.Cells(30, 1).Value = Val(dt.Rows(0).Item("RepairER2").ToString)
                    sprER19_Sheet1.Cells(31, 1).Value = Val(dt.Rows(0).Item("CorpusER").ToString)
                    sprER19_Sheet1.Cells(32, 1).Value = Val(dt.Rows(0).Item("CompensationER2").ToString)
                    ' Rows 33 to 35 are skipped; the second-set values resume at row 36.
                    sprER19_Sheet1.Cells(36, 1).Value = Val(dt.Rows(0).Item("InsuranceER2").ToString)
                    sprER19_Sheet1.Cells(37, 1).Value = Val(dt.Rows(0).Item("WorkStafWelfareExpER2").ToString)
                    sprER19_Sheet1.Cells(38, 1).Value = Val(dt.Rows(0).Item("EntertainHospitER2").ToString)
                    sprER19_Sheet1.Cells(39, 1).Value = Val(dt.Rows(0).Item("AdvertisementER2").ToString)
                    sprER19_Sheet1.Cells(40, 1).Value = Val(dt.Rows(0).Item("AuditFeeER2").ToString)

                    ' The capital-expenditure values go through Val into the year-19 text boxes.
                    ' As with the fields above, box names and column names do not line up; for
                    ' example, AddCapWorkEC2 feeds txtECExetnus111A.
                    txtSchECCapitalWork19.Text = Val(dt.Rows(0).Item("AddCapWorkEC").ToString)
                    txtECAcqtFixAsst.Text = Val(dt.Rows(0).Item("AcqtFixAsstEC").ToString)
                    txtECExetnus111A.Text = Val(dt.Rows(0).Item("AddCapWorkEC2").ToString)
                    txtECOtherCapitalExp.Text = Val(dt.Rows(0).Item("NetTrasferCapAsstEC").ToString)
                    txtECTotofOthCapExp.Text = Val(dt.Rows(0).Item("TotofAddCapAcqEC").ToString)
                    txtECIncDerFrmPrprty.Text = Val(dt.Rows(0).Item("Exetnus111AEC").ToString)
                    txtECIncDeemdPrcdngYr.Text = Val(dt.Rows(0).Item("NetTranfCapAssExeus111AEC").ToString)
                    txtECEarlierYrIncUpto15Per.Text = Val(dt.Rows(0).Item("TotofOthCapExpEC").ToString)
                    txtECBorrowedFund.Text = Val(dt.Rows(0).Item("TotofCapExpEC").ToString)
                    txtECTotOthInc.Text = Val(dt.Rows(0).Item("NetTranfCapAssExeus111AEC2").ToString)

                ' This branch fills the same text boxes as the later-year branch, but the sprER19
                ' rows differ. CorpusER moves up to row 19, ahead of OthThanCorpusER at row 20.
                ' The rows from RatesTaxPaidPayGovtER to RepairER2 sit two lower, and
                ' CompensationER2 through AuditFeeER2 sit one lower, so a row change in one branch
                ' does not carry over to the other.
                Case "2019-20"
                    txtSchAINetConsdrnTrnsfrCapAsst.Text = Val(dt.Rows(0).Item("DonationER2").ToString)
                    txtAmtExemption11D2017.Text = Val(dt.Rows(0).Item("ShlrshipER2").ToString)
                    txtVoluntryCorpus.Text = Val(dt.Rows(0).Item("DonationER").ToString)
                    txtVolContribution.Text = Val(dt.Rows(0).Item("ForegTrvExpER2").ToString)
                    txtAmtDsllwblUs111RWS40AIA.Text = Val(dt.Rows(0).Item("CommissionER2").ToString)
                    txtIncChargeableUs11_1.Text = Val(dt.Rows(0).Item("RoyaltyER2").ToString)

                    sprER19_Sheet1.Cells(1, 1).Value = Val(dt.Rows(0).Item("RentER").ToString)
                    sprER19_Sheet1.Cells(2, 1).Value = Val(dt.Rows(0).Item("RepairER").ToString)
                    sprER19_Sheet1.Cells(3, 1).Value = Val(dt.Rows(0).Item("CompensationER").ToString)
                    sprER19_Sheet1.Cells(4, 1).Value = Val(dt.Rows(0).Item("InsuranceER").ToString)
                    sprER19_Sheet1.Cells(5, 1).Value = Val(dt.Rows(0).Item("WorkStafWelfareExpER").ToString)
                    sprER19_Sheet1.Cells(6, 1).Value = Val(dt.Rows(0).Item("EntertainHospitER").ToString)
                    sprER19_Sheet1.Cells(7, 1).Value = Val(dt.Rows(0).Item("AdvertisementER").ToString)
                    sprER19_Sheet1.Cells(8, 1).Value = Val(dt.Rows(0).Item("CommissionER").ToString)
                    sprER19_Sheet1.Cells(9, 1).Value = Val(dt.Rows(0).Item("RoyaltyER").ToString)
                    sprER19_Sheet1.Cells(10, 1).Value = Val(dt.Rows(0).Item("PrfnlCsulncyFeeER").ToString)
                    sprER19_Sheet1.Cells(11, 1).Value = Val(dt.Rows(0).Item("CovncTrvlExpER").ToString)
                    sprER19_Sheet1.Cells(12, 1).Value = Val(dt.Rows(0).Item("ForegTrvExpER").ToString)
                    sprER19_Sheet1.Cells(13, 1).Value = Val(dt.Rows(0).Item("ShlrshipER").ToString)
                    sprER19_Sheet1.Cells(14, 1).Value = Val(dt.Rows(0).Item("GiftER").ToString)
                    sprER19_Sheet1.Cells(15, 1).Value = Val(dt.Rows(0).Item("DepAmoztionER").ToString)
                    ' In this layout CorpusER comes just before OthThanCorpusER.
                    sprER19_Sheet1.Cells(19, 1).Value = Val(dt.Rows(0).Item("CorpusER").ToString)
                    sprER19_Sheet1.Cells(20, 1).Value = Val(dt.Rows(0).Item("OthThanCorpusER").ToString)
                    sprER19_Sheet1.Cells(21, 1).Value = Val(dt.Rows(0).Item("RatesTaxPaidPayGovtER").ToString)
                    sprER19_Sheet1.Cells(22, 1).Value = Val(dt.Rows(0).Item("AuditFeeER").ToString)
                    sprER19_Sheet1.Cells(23, 1).Value = Val(dt.Rows(0).Item("TotothRevExpER").ToString)
                    sprER19_Sheet1.Cells(24, 1).Value = Val(dt.Rows(0).Item("ExpTotalER").ToString)
                    sprER19_Sheet1.Cells(25, 1).Value = Val(dt.Rows(0).Item("BadDebtsER").ToString)
                    sprER19_Sheet1.Cells(26, 1).Value = Val(dt.Rows(0).Item("ProvisionER").ToString)
                    sprER19_Sheet1.Cells(27, 1).Value = Val(dt.Rows(0).Item("InterestER").ToString)
                    sprER19_Sheet1.Cells(28, 1).Value = Val(dt.Rows(0).Item("ProvisionER2").ToString)
                    sprER19_Sheet1.Cells(29, 1).Value = Val(dt.Rows(0).Item("InterestER2").ToString)
                    sprER19_Sheet1.Cells(31, 1).Value = Val(dt.Rows(0).Item("RentER2").ToString)
                    sprER19_Sheet1.Cells(32, 1).Value = Val(dt.Rows(0).Item("RepairER2").ToString)
                    sprER19_Sheet1.Cells(33, 1).Value = Val(dt.Rows(0).Item("CompensationER2").ToString)
                    sprER19_Sheet1.Cells(37, 1).Value = Val(dt.Rows(0).Item("InsuranceER2").ToString)
                    sprER19_Sheet1.Cells(38, 1).Value = Val(dt.Rows(0).Item("WorkStafWelfareExpER2").ToString)
                    sprER19_Sheet1.Cells(39, 1).Value = Val(dt.Rows(0).Item("EntertainHospitER2").ToString)
                    sprER19_Sheet1.Cells(40, 1).Value = Val(dt.Rows(0).Item("AdvertisementER2").ToString)
                    sprER19_Sheet1.Cells(41, 1).Value = Val(dt.Rows(0).Item("AuditFeeER2").ToString)

                    txtSchECCapitalWork19.Text = Val(dt.Rows(0).Item("AddCapWorkEC").ToString)
                    txtECAcqtFixAsst.Text = Val(dt.Rows(0).Item("AcqtFixAsstEC").ToString)
                    txtECExetnus111A.Text = Val(dt.Rows(0).Item("AddCapWorkEC2").ToString)
                    txtECOtherCapitalExp.Text = Val(dt.Rows(0).Item("NetTrasferCapAsstEC").ToString)
                    txtECTotofOthCapExp.Text = Val(dt.Rows(0).Item("TotofAddCapAcqEC").ToString)
                    txtECIncDerFrmPrprty.Text = Val(dt.Rows(0).Item("Exetnus111AEC").ToString)
                    txtECIncDeemdPrcdngYr.Text = Val(dt.Rows(0).Item("NetTranfCapAssExeus111AEC").ToString)
                    txtECEarlierYrIncUpto15Per.Text = Val(dt.Rows(0).Item("TotofOthCapExpEC").ToString)
                    txtECBorrowedFund.Text = Val(dt.Rows(0).Item("TotofCapExpEC").ToString)
                    txtECTotOthInc.Text = Val(dt.Rows(0).Item("NetTranfCapAssExeus111AEC2").ToString)

                Case Else
                    ' Years before "2019-20" use the older sprER sheet. Column 1 takes the first
                    ' set of expense values in rows 0 to 25, with row 14 left empty in that
                    ' column; the values go in as stored text, without Val.
                    sprER_Sheet1.Cells(0, 1).Text = dt.Rows(0).Item("RentER").ToString
                    sprER_Sheet1.Cells(1, 1).Text = dt.Rows(0).Item("RepairER").ToString
                    sprER_Sheet1.Cells(2, 1).Text = dt.Rows(0).Item("CompensationER").ToString
                    sprER_Sheet1.Cells(3, 1).Text = dt.Rows(0).Item("InsuranceER").ToString
                    sprER_Sheet1.Cells(4, 1).Text = dt.Rows(0).Item("WorkStafWelfareExpER").ToString
                    sprER_Sheet1.Cells(5, 1).Text = dt.Rows(0).Item("EntertainHospitER").ToString
                    sprER_Sheet1.Cells(6, 1).Text = dt.Rows(0).Item("AdvertisementER").ToString
                    sprER_Sheet1.Cells(7, 1).Text = dt.Rows(0).Item("CommissionER").ToString
                    sprER_Sheet1.Cells(8, 1).Text = dt.Rows(0).Item("RoyaltyER").ToString
                    sprER_Sheet1.Cells(9, 1).Text = dt.Rows(0).Item("PrfnlCsulncyFeeER").ToString
                    sprER_Sheet1.Cells(10, 1).Text = dt.Rows(0).Item("CovncTrvlExpER").ToString
                    sprER_Sheet1.Cells(11, 1).Text = dt.Rows(0).Item("ForegTrvExpER").ToString
                    sprER_Sheet1.Cells(12, 1).Text = dt.Rows(0).Item("ShlrshipER").ToString
                    sprER_Sheet1.Cells(13, 1).Text = dt.Rows(0).Item("GiftER").ToString
                    sprER_Sheet1.Cells(15, 1).Text = dt.Rows(0).Item("CorpusER").ToString
                    sprER_Sheet1.Cells(16, 1).Text = dt.Rows(0).Item("OthThanCorpusER").ToString
                    sprER_Sheet1.Cells(17, 1).Text = dt.Rows(0).Item("RatesTaxPaidPayGovtER").ToString
                    sprER_Sheet1.Cells(18, 1).Text = dt.Rows(0).Item("AuditFeeER").ToString
                    sprER_Sheet1.Cells(19, 1).Text = dt.Rows(0).Item("TotothRevExpER").ToString
                    sprER_Sheet1.Cells(20, 1).Text = dt.Rows(0).Item("ExpTotalER").ToString
                    sprER_Sheet1.Cells(21, 1).Text = dt.Rows(0).Item("BadDebtsER").ToString
                    sprER_Sheet1.Cells(22, 1).Text = dt.Rows(0).Item("ProvisionER").ToString
                    sprER_Sheet1.Cells(23, 1).Text = dt.Rows(0).Item("InterestER").ToString
                    sprER_Sheet1.Cells(24, 1).Text = dt.Rows(0).Item("DepAmoztionER").ToString
                    sprER_Sheet1.Cells(25, 1).Text = dt.Rows(0).Item("TotRevExpER").ToString
                    ' Inside this branch the year is already below "2019-20", so the test passes
                    ' only for "2018-19". That year also fills column 2 with the second set, and
                    ' row 14 of that column comes from DonationER2.
                    If strAY >= "2018-19" Then
                        sprER_Sheet1.Cells(0, 2).Text = dt.Rows(0).Item("RentER2").ToString
                        sprER_Sheet1.Cells(1, 2).Text = dt.Rows(0).Item("RepairER2").ToString
                        sprER_Sheet1.Cells(2, 2).Text = dt.Rows(0).Item("CompensationER2").ToString
                        sprER_Sheet1.Cells(3, 2).Text = dt.Rows(0).Item("InsuranceER2").ToString
                        sprER_Sheet1.Cells(4, 2).Text = dt.Rows(0).Item("WorkStafWelfareExpER2").ToString
                        sprER_Sheet1.Cells(5, 2).Text = dt.Rows(0).Item("EntertainHospitER2").ToString
                        sprER_Sheet1.Cells(6, 2).Text = dt.Rows(0).Item("AdvertisementER2").ToString
                        sprER_Sheet1.Cells(7, 2).Text = dt.Rows(0).Item("CommissionER2").ToString
                        sprER_Sheet1.Cells(8, 2).Text = dt.Rows(0).Item("RoyaltyER2").ToString
                        sprER_Sheet1.Cells(9, 2).Text = dt.Rows(0).Item("PrfnlCsulncyFeeER2").ToString
                        sprER_Sheet1.Cells(10, 2).Text = dt.Rows(0).Item("CovncTrvlExpER2").ToString
                        sprER_Sheet1.Cells(11, 2).Text = dt.Rows(0).Item("ForegTrvExpER2").ToString
                        sprER_Sheet1.Cells(12, 2).Text = dt.Rows(0).Item("ShlrshipER2").ToString
                        sprER_Sheet1.Cells(13, 2).Text = dt.Rows(0).Item("GiftER2").ToString
                        sprER_Sheet1.Cells(14, 2).Text = dt.Rows(0).Item("DonationER2").ToString
                        sprER_Sheet1.Cells(15, 2).Text = dt.Rows(0).Item("CorpusER2").ToString
                        sprER_Sheet1.Cells(16, 2).Text = dt.Rows(0).Item("OthThanCorpusER2").ToString
                        sprER_Sheet1.Cells(17, 2).Text = dt.Rows(0).Item("RatesTaxPaidPayGovtER2").ToString
                        sprER_Sheet1.Cells(18, 2).Text = dt.Rows(0).Item("AuditFeeER2").ToString
                        sprER_Sheet1.Cells(19, 2).Text = dt.Rows(0).Item("TotothRevExpER2").ToString
                        sprER_Sheet1.Cells(20, 2).Text = dt.Rows(0).Item("ExpTotalER2").ToString
                        sprER_Sheet1.Cells(21, 2).Text = dt.Rows(0).Item("BadDebtsER2").ToString
                        sprER_Sheet1.Cells(22, 2).Text = dt.Rows(0).Item("ProvisionER2").ToString
                        sprER_Sheet1.Cells(23, 2).Text = dt.Rows(0).Item("InterestER2").ToString
                        sprER_Sheet1.Cells(24, 2).Text = dt.Rows(0).Item("DepAmoztionER2").ToString
                        sprER_Sheet1.Cells(25, 2).Text = dt.Rows(0).Item("TotRevExpER2").ToString
                    End If
                    ' The older capital-expenditure boxes take stored text without Val, so blank
                    ' values stay blank here, unlike the later-year boxes.
                    txtSchECCapitalWork.Text = dt.Rows(0).Item("AddCapWorkEC").ToString
                    txtSchECCapAsset.Text = dt.Rows(0).Item("AcqtFixAsstEC").ToString
                    txtCapTotal.Text = dt.Rows(0).Item("TotofAddCapAcqEC").ToString
                    txtNetTrasferCapAsst.Text = dt.Rows(0).Item("NetTrasferCapAsstEC").ToString
                    txtSchECExempt.Text = dt.Rows(0).Item("Exetnus111AEC").ToString
                    txtSchECConsi.Text = dt.Rows(0).Item("NetTranfCapAssExeus111AEC").ToString
                    txtSchECDesc.Text = dt.Rows(0).Item("TotofOthCapExpEC").ToString
                    txtSchECTotal.Text = dt.Rows(0).Item("TotofCapExpEC").ToString
                    ' For "2018-19" the second set of boxes is filled too. There is no second-set
                    ' box for TotofOthCapExpEC.
                    If strAY >= "2018-19" Then
                        txtSchECCapitalWork2.Text = dt.Rows(0).Item("AddCapWorkEC2").ToString
                        txtSchECCapAsset2.Text = dt.Rows(0).Item("AcqtFixAsstEC2").ToString
                        txtCapTotal2.Text = dt.Rows(0).Item("TotofAddCapAcqEC2").ToString
                        txtNetTrasferCapAsst2.Text = dt.Rows(0).Item("NetTrasferCapAsstEC2").ToString
                        txtSchECExempt2.Text = dt.Rows(0).Item("Exetnus111AEC2").ToString
                        txtSchECConsi2.Text = dt.Rows(0).Item("NetTranfCapAssExeus111AEC2").ToString
                        txtSchECTotal2.Text = dt.Rows(0).Item("TotofCapExpEC2").ToString
                    End If
            End Select

            ' The 115TD figures load for every year whenever a Schedule AI row exists. The stored
            ' text goes into Value in rows 0 to 10 of column 1.
            spr115TD_Sheet1.Cells(0, 1).Value = dt.Rows(0).Item("FMVTotTrustInstTD").ToString
            spr115TD_Sheet1.Cells(1, 1).Value = dt.Rows(0).Item("LessTotLiaTrustInstTD").ToString
            spr115TD_Sheet1.Cells(2, 1).Value = dt.Rows(0).Item("NetValAsstTD").ToString
            spr115TD_Sheet1.Cells(3, 1).Value = dt.Rows(0).Item("FMVAsstAcqrdRfrdSec101TD").ToString
            spr115TD_Sheet1.Cells(4, 1).Value = dt.Rows(0).Item("FMVAsstAcqPeriodFromDateCrtnTD").ToString
            spr115TD_Sheet1.Cells(5, 1).Value = dt.Rows(0).Item("FMVAsstTrnfsrdSec115TD2TD").ToString
            spr115TD_Sheet1.Cells(6, 1).Value = dt.Rows(0).Item("FMVTotalTD").ToString
            spr115TD_Sheet1.Cells(7, 1).Value = dt.Rows(0).Item("LiabilityRespectofAsset4AboveTD").ToString
            spr115TD_Sheet1.Cells(8, 1).Value = dt.Rows(0).Item("AccretedIncomeSection115TD").ToString
            spr115TD_Sheet1.Cells(9, 1).Value = dt.Rows(0).Item("AddIncPay115TDMarginalRateTD").ToString
            spr115TD_Sheet1.Cells(10, 1).Value = dt.Rows(0).Item("InterestPayable115TETD").ToString

        End If

        ' Each bank deposit record fills five columns: bank branch, BSR code, challan serial, date
        ' and amount.
        StrSql = "Select * from AOPTrust115TDBank where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        For intA As Int16 = 0 To dt.Rows.Count - 1
            ' The growth test compares against RowCount - 1, so an empty row is kept at the
            ' bottom. With 3 sheet rows and 3 records, index 2 adds a fourth row, which stays
            ' empty.
            If intA >= spr115TDDetails_Sheet1.RowCount - 1 Then spr115TDDetails_Sheet1.RowCount += 1
            spr115TDDetails_Sheet1.Cells(intA, 0).Text = dt.Rows(intA).Item("NameBankBranch").ToString
            spr115TDDetails_Sheet1.Cells(intA, 1).Text = dt.Rows(intA).Item("BSRCode").ToString
            spr115TDDetails_Sheet1.Cells(intA, 2).Text = dt.Rows(intA).Item("SrlNoOfChaln").ToString
            spr115TDDetails_Sheet1.Cells(intA, 3).Text = dt.Rows(intA).Item("DateDep").ToString
            ' The amount is stored in Value as text, not as a number.
            spr115TDDetails_Sheet1.Cells(intA, 4).Value = dt.Rows(intA).Item("Amount115TD").ToString
        Next

        ' The single Schedule IE row fills two groups of three totals, a yes/no choice and four
        ' income heads, all as stored text.
        StrSql = "select * from AOPTrustScheduleIE where AssesseeNo='" & intAssesseeNo.ToString & "'" & " and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            txtTotRcptVoluntaryContr.Text = dt.Rows(0).Item("IE1_TotRcptVoluntaryContr").ToString
            txtAppIncTwrdsObjInstn.Text = dt.Rows(0).Item("IE1_AppIncTwrdsObjInstn").ToString
            txtAccmltnOfInc.Text = dt.Rows(0).Item("IE1_AccmltnOfInc").ToString

            txtIE2TotRcptVoluntaryContr.Text = dt.Rows(0).Item("IE2_TotRcptVoluntaryContr").ToString
            txtIE2AppIncTwrdsObjInstn.Text = dt.Rows(0).Item("IE2_AppIncTwrdsObjInstn").ToString
            txtIE2AccmltnOfInc.Text = dt.Rows(0).Item("IE2_AccmltnOfInc").ToString

            ' The taxable-income answer is placed in the combo box as stored text.
            cboIE2AnyIncomeTaxable.Text = dt.Rows(0).Item("IE2_AnyIncomeTaxable").ToString

            txtIE2IncomeFromHP.Text = dt.Rows(0).Item("IE2_IncomeFromHP").ToString
            txtIE2IncomeFromBP.Text = dt.Rows(0).Item("IE2_IncomeFromBP").ToString
            txtIE2IncomeFromCG.Text = dt.Rows(0).Item("IE2_IncomeFromCG").ToString
            txtIE2IncomeFromOS.Text = dt.Rows(0).Item("IE2_IncomeFromOS").ToString

        End If

        dt = New DataTable
        ' The IE3 and IE4 sheets grow by comparing with RowCount directly, so unlike the bank
        ' sheet they keep no spare empty row.
        StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            If i >= sprSchduleIE3_Sheet1.RowCount Then sprSchduleIE3_Sheet1.RowCount += 1
            sprSchduleIE3_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ObjectiveOfInstitution").ToString
            sprSchduleIE3_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("FlatDoorBlockNumber").ToString
            sprSchduleIE3_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("PremisesBuildingName").ToString
            sprSchduleIE3_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("RoadStreetPostOffice").ToString
            sprSchduleIE3_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("AreaLocality").ToString
            sprSchduleIE3_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TownCityDistrict").ToString
            sprSchduleIE3_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("StateCodeIE").ToString
            sprSchduleIE3_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("PinCode").ToString
            ' The receipt, grant, applied and balance amounts go into Value as strings.
            sprSchduleIE3_Sheet1.Cells(i, 8).Value = dt.Rows(i).Item("TotRcptVoluntaryContr").ToString
            sprSchduleIE3_Sheet1.Cells(i, 9).Value = dt.Rows(i).Item("GovtGrants").ToString
            sprSchduleIE3_Sheet1.Cells(i, 10).Value = dt.Rows(i).Item("AmountAppliedObj").ToString
            sprSchduleIE3_Sheet1.Cells(i, 11).Value = dt.Rows(i).Item("BalanceAccumulated").ToString
        Next

        dt = New DataTable
        ' IE4 has one receipt column, GrossAnnualReceipts, where IE3 has two, so its amount
        ' columns start at 8 and end at 10.
        StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = GetTable(StrSql)
        For i As Integer = 0 To dt.Rows.Count - 1
            If i >= sprSchduleIE4_Sheet1.RowCount Then sprSchduleIE4_Sheet1.RowCount += 1
            sprSchduleIE4_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ObjectiveOfInstitution").ToString
            sprSchduleIE4_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("FlatDoorBlockNumber").ToString
            sprSchduleIE4_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("PremisesBuildingName").ToString
            sprSchduleIE4_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("RoadStreetPostOffice").ToString
            sprSchduleIE4_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("AreaLocality").ToString
            sprSchduleIE4_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("TownCityDistrict").ToString
            sprSchduleIE4_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("StateCodeIE").ToString
            sprSchduleIE4_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("PinCode").ToString
            sprSchduleIE4_Sheet1.Cells(i, 8).Value = dt.Rows(i).Item("GrossAnnualReceipts").ToString
            sprSchduleIE4_Sheet1.Cells(i, 9).Value = dt.Rows(i).Item("AmountAppliedObj").ToString
            sprSchduleIE4_Sheet1.Cells(i, 10).Value = dt.Rows(i).Item("BalanceAccumulated").ToString
        Next
        ' Releases the last table read; dt is not used after this point.
        dt.Dispose()

        ' dtTaxDetails.Rows(0) is read without a row check. When the stored business income is
        ' positive, the box shows it less dblTrustBP, floored at zero and rounded: 150000 - 40000
        ' gives 110000, while 30000 - 40000 gives 0. Zero or negative income leaves the box as it
        ' was. Math.Round rounds halves to even, so 2.5 becomes 2.
        If Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) > 0 Then txtBusinessTrustIncome.Text = Math.Round(IIf(Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) - dblTrustBP > 0, Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString) - dblTrustBP, 0))
        ' For 2017-18 and 2018-19, the amount is the total contribution in cell (13,4) minus the
        ' corpus cells (1,4) and (10,4): 500000 - 100000 - 50000 = 350000. The Schedule AI block
        ' sets this box only for 2019-20 and later, so nothing loaded earlier is overwritten for
        ' these years.
        If strAY = "2017-18" Or strAY = "2018-19" Then
            txtAmtExemption11D2017.Text = Val(sprVC_Sheet1.Cells(13, 4).Value) - Val(sprVC_Sheet1.Cells(1, 4).Value) - Val(sprVC_Sheet1.Cells(10, 4).Value)
        ElseIf strAY <= "2016-17" Then
            ' For 2016-17 and earlier, this box gets the sum of the two corpus cells, for example
            ' 100000 + 50000 = 150000. Years from 2019-20 onward take neither branch.
            txtAmtExemption11D.Text = Val(sprVC_Sheet1.Cells(1, 4).Value) + Val(sprVC_Sheet1.Cells(10, 4).Value)
        End If

    End Sub

End Class
