' Saves one assessee's trust return for one assessment year from this form's text boxes, combo
' boxes and grid sheets into 25 database tables, then shows tax-rate and consistency messages.
' SaveOrUpdate handles the tables one after another. For most of them it deletes the rows for the
' current intAssesseeNo and strAY, selects the now-empty set to get a DataTable with the right
' columns, fills new rows from the controls, and passes the table to Connect.UpdateDataSet along
' with its select text. AOPTrustScheduleAI and AOPTrustScheduleIE are handled differently: their
' existing row is edited in place, or a new row is added if none exists. intAssesseeNo and strAY
' key every row written, so both must hold the intended assessee and year before the method runs.
' The warnings and the success message come only after every table has been handled.
Partial Public Class frmUtilizationOfFund23
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs as one long pass with no early exit and no error handling of its own. If any database
    ''' call throws, the save stops there, and the calls for the sections above it have already been
    ''' made. Sections run in a fixed order, and the two upsert sections in the middle rely on the
    ''' mydata flag being set just before each one is used.
    ''' </summary>
    Private Sub SaveOrUpdate()
        ' Both variables are reused by every section. Each section reassigns the table from
        ' Connect.GetTable before building rows, so no rows carry over from one table to the next.
        Dim mydatarow As DataRow
        Dim mydatatable As DataTable

        ' Deleting first turns each save into a replace. The row built below takes the place of
        ' whatever was stored for this assessee and year, so repeated saves do not stack up
        ' copies.
        StrSql = "Delete from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        ' This select runs after the delete, so it should return no rows. It is used because
        ' GetTable gives back a DataTable that carries the table's columns, and NewRow needs those
        ' columns for the named assignments below. The same text is later passed to UpdateDataSet
        ' with the filled table.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = Connect.GetTable(StrSql)
        mydatarow = mydatatable.NewRow()
        ' The key columns are stored as text built from intAssesseeNo and strAY. Every section
        ' repeats this pair, so each new row matches the filter its section's delete and select
        ' used.
        mydatarow("AssesseeNo") = intAssesseeNo.ToString
        mydatarow("AY") = strAY.ToString
        ' Combo boxes and masked dates are stored as their displayed text. Amounts go through Val,
        ' which reads the leading number and stops at the first character it cannot use. Val("")
        ' gives 0, Val("2500") gives 2500, and Val("1,200") gives 1.
        mydatarow("ReturnFurnished") = cboReturnFurnished.Text
        mydatarow("Us10ExemptDesc1") = cboSecExemptionClaimed.Text
        mydatarow("AmtApplied") = Val(txtAmtApplied.Text())
        ' Us10ExemptAmt1 is filled from txt7Total. The tax-rate check at the end of this method
        ' tests that same box for a value above zero.
        mydatarow("Us10ExemptAmt1") = Val(txt7Total.Text)
        mydatarow("AmtDeemedtoBeApplied") = Val(txtAmtDeemedToBeApplied.Text)
        mydatarow("AmtAccumulated112") = Val(txtAmtAccumulated112.Text)
        mydatarow("AmtExemption11C") = Val(txtAmtExemption11C.Text)
        mydatarow("Us10ExemptAmtTotal") = Val(txtUs10ExemptAmtTotal.Text)
        mydatarow("AmtAccumulatedAmtTotal") = Val(txtAmtAccumulatedAmtTotal.Text)
        ' Column names and control names do not line up here. AmtApplied111A comes from
        ' txtIncChrgbleUS13A, and on the next lines AmtAccumulated11A comes from
        ' txtPreYrAggrIncome. These assignments are the only record of which box feeds which
        ' column, so keep both names in mind when changing either side.
        mydatarow("AmtApplied111A") = Val(txtIncChrgbleUS13A.Text)
        mydatarow("IncomeClaimed") = Val(txtIncomeClaimed.Text)
        mydatarow("IncomeChargeable11B") = Val(txtIncomeChargeable11B.Text)
        mydatarow("IncomeChargeable113") = Val(txtIncomeChargeable113.Text)
        mydatarow("IncomeExemptionUs11") = Val(txtIncomeExemptionUs11.Text)
        mydatarow("OtherIncomeExemptionUs11") = Val(txtt2VoluntaryContributions.Text)
        mydatarow("IncomeChargeableUs12") = Val(txtIncomeChargeableUs12.Text)
        mydatarow("IncomeChargableUs114") = Val(txtBusinessTrustIncome.Text)
        mydatarow("AmtAccumulated11A") = Val(txtPreYrAggrIncome.Text)
        mydatarow("Total") = Val(txtTotal.Text)
        mydatarow("TotalAddition") = Val(txtTotalAddition.Text)
        ' Column cboYesNo is named after its control rather than a return item. It stores the
        ' combo's displayed text as is.
        mydatarow("cboYesNo") = cboYesno.Text
        mydatarow("DateUs80G") = mskDate9A.Text
        mydatarow("ApprovalNumber") = txtApprovalNo.Text
        mydatarow("ApprovalDate") = mskApprovalDate.Text
        mydatarow("IsBooksMaintained") = cboIsBooksMaintainedYes.Text
        mydatarow("IsRecordExcess") = cboIsRecordExcessYes.Text
        mydatarow("IsAudited") = cboIsAuditedYes.Text
        mydatarow("IsReportSubmitted") = cboIsReportSubmittedYes.Text
        mydatarow("AuditDate") = mskAuditDate.Text
        mydatarow("IsCharitable") = cboCharitable.Text
        mydatarow("IsCommercialUs215") = cboCommercialUs215.Text
        ' These percentage fields are stored as raw text without Val. Whatever the box shows,
        ' including an empty string, goes into the column unchanged.
        mydatarow("IsCommercialUs215Per") = txtPercntNatOfTrade.Text
        mydatarow("IsAggregatePer") = txtPercntAnyTrade.Text
        mydatarow("IsAggregate") = cboAggregate.Text
        mydatarow("IsClaimUs10") = mskDate9A.Text
        mydatarow("IsChange") = cboChangeInActivitiesDuringYr.Text
        mydatarow("IsChangeDate") = mskDateOfChange.Text
        mydatarow("FreshReg") = cboFreshRegSec12A.Text
        mydatarow("FreshReg12A") = cboFreshRegGrantedUs12AA.Text
        mydatarow("FreshRegDate") = mskDateOfFreshReg.Text
        mydatarow("LiabletoTaxUS164") = cboMarginalRateUs164.Text
        mydatarow("FirstReturn") = cboFirstReturnFlag.Text
        mydatarow("Twentysecondprovision") = cbo22provisionFlag.Text
        ' TrustBP comes from the field dblTrustBP rather than from a control. It therefore holds
        ' whatever value was last assigned to that field before this method ran.
        mydatarow("TrustBP") = dblTrustBP
        mydatarow("IncomeHeldUnderTrust") = Val(txtIncomeHeldUnderTrust.Text)
        ' Corpus amounts from the two corpus boxes go to NonCorpusFund and CorpusFund.
        ' txtCorpusOtherThan80G feeds NonCorpusFund and txtCorpusDonationUS80G feeds CorpusFund,
        ' so the order of these two lines matters if either is edited.
        mydatarow("NonCorpusFund") = Val(txtCorpusOtherThan80G.Text)
        mydatarow("CorpusFund") = Val(txtCorpusDonationUS80G.Text)
        mydatarow("AmtExemption11D") = Val(txtCorpusNotExemption.Text)
        mydatarow("AmtAppliedRepayment") = Val(txtRepaymentOfLoan.Text)
        mydatarow("AggegateAnnualRcpt") = Val(txtAmtAppliedSpecifiedMode.Text)
        mydatarow("TotalAmt") = Val(txtIncExp3BUS80G.Text)
        mydatarow("purpose") = Val(txtIncExp1BUS80G.Text)
        ' Only this one row is added. After the delete above, AOPTrustDetails is left with a
        ' single record for this assessee and year.
        mydatatable.Rows.Add(mydatarow)
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Part B3 follows the same delete, select and single-row pattern as AOPTrustDetails, with
        ' one record per assessee and year.
        StrSql = "Delete from AOPTrustSchPartB3 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchPartB3 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        mydatarow = mydatatable.NewRow()
        mydatarow("AssesseeNo") = intAssesseeNo.ToString
        mydatarow("AY") = strAY.ToString
        mydatarow("PartB3Ia") = cboPartB3Ia.Text
        mydatarow("PartB3Ib") = cboPartB3Ib.Text
        mydatarow("PartB3Ic") = cboPartB3Ic.Text
        mydatarow("PartB3Id") = cboPartB3Id.Text
        mydatarow("PartB31") = Val(txtPartB31.Text)
        mydatarow("PartB32") = Val(txtPartB32.Text)
        mydatarow("PartB33i") = Val(txtPartB33i.Text)
        mydatarow("PartB33ii") = Val(txtPartB33ii.Text)
        mydatarow("PartB33iii") = Val(txtPartB33iii.Text)
        mydatarow("PartB33iv") = Val(txtPartB33iv.Text)
        mydatarow("PartB33v") = Val(txtPartB33v.Text)
        mydatarow("PartB33vi") = Val(txtPartB33vi.Text)
        mydatarow("PartB33vii") = Val(txtPartB33vii.Text)
        mydatarow("PartB33viii") = Val(txtPartB33viii.Text)
        mydatarow("PartB33ix") = Val(txtPartB33ix.Text)
        ' Totals such as totalPartB33x and totalPartB34vi are copied from their own boxes, not
        ' summed here. They are stored as displayed even if the individual items would add up to
        ' something else.
        mydatarow("totalPartB33x") = Val(txttotalPartB33x.Text)
        mydatarow("PartB34i") = Val(txtPartB34i.Text)
        mydatarow("PartB34ii") = Val(txtPartB34ii.Text)
        mydatarow("PartB34iii") = Val(txtPartB34iii.Text)
        mydatarow("PartB34iv") = Val(txtPartB34iv.Text)
        mydatarow("PartB34v") = Val(txtPartB34v.Text)
        mydatarow("totalPartB34vi") = Val(txttotalPartB34vi.Text)
        mydatarow("PartB35") = Val(txtPartB35.Text)
        mydatarow("SumPartB36") = Val(txtSumPartB36.Text)
        mydatatable.Rows.Add(mydatarow)
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' From here on, most sections save one record per filled row of a grid sheet rather than a
        ' single row of loose fields.
        StrSql = "Delete from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' mydata is not used until the Schedule AI and Schedule IE sections further down. There it
        ' records whether the row being filled is new and must be appended.
        Dim mydata As Boolean
        ' NonEmptyRowCount sets the loop bound. With three filled rows, myRow runs 0, 1 and 2.
        ' With none, the loop runs from 0 to -1, which is zero times, so the delete above leaves
        ' this table empty for the pair.
        For myRow As Integer = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            ' Description cells are read through .Text, keeping their displayed form. Amounts on
            ' the next line are read through .Value and Val, so a blank cell is stored as 0.
            mydatarow("Description") = sprIncUS10_Sheet1.Cells(myRow, 0).Text
            mydatarow("Amt") = Val(sprIncUS10_Sheet1.Cells(myRow, 1).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        StrSql = "Delete from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)

        ' This grid maps columns 0 to 5 and 7 to 15 by position. Column 6 is not read, so nothing
        ' it shows is stored. Reordering the sheet's columns changes which database column each
        ' value lands in.
        For myRow As Integer = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            ' The year and the purpose are text cells. All the other accumulation columns are
            ' numbers parsed with Val.
            mydatarow("YearOfAccumulation") = sprAccumulated_Sheet1.Cells(myRow, 0).Text
            mydatarow("AmountAccumulated") = Val(sprAccumulated_Sheet1.Cells(myRow, 1).Value)
            mydatarow("PurposeOfAccumulation") = sprAccumulated_Sheet1.Cells(myRow, 2).Text
            mydatarow("AmtCharitableUptoBegOfPrevYr") = Val(sprAccumulated_Sheet1.Cells(myRow, 3).Value)
            mydatarow("AmtDepositedUS115") = Val(sprAccumulated_Sheet1.Cells(myRow, 4).Value)
            mydatarow("EarlierAYTaxAmt") = Val(sprAccumulated_Sheet1.Cells(myRow, 5).Value)
            mydatarow("BalanceAvailApp") = Val(sprAccumulated_Sheet1.Cells(myRow, 7).Value)
            mydatarow("AmtCharitableDuringPrevYr") = Val(sprAccumulated_Sheet1.Cells(myRow, 8).Value)
            mydatarow("BalanceAmtAvailable") = Val(sprAccumulated_Sheet1.Cells(myRow, 9).Value)
            mydatarow("AmtDeemedtAOPoBeIncome") = Val(sprAccumulated_Sheet1.Cells(myRow, 10).Value)
            mydatarow("BalanceAmount") = Val(sprAccumulated_Sheet1.Cells(myRow, 11).Value)
            mydatarow("AmountInvested") = Val(sprAccumulated_Sheet1.Cells(myRow, 12).Value)
            mydatarow("AmountInvestedInOtherMode") = Val(sprAccumulated_Sheet1.Cells(myRow, 13).Value)
            mydatarow("AmountNotUtilized") = Val(sprAccumulated_Sheet1.Cells(myRow, 14).Value)
            mydatarow("AmountDeemedUs11") = Val(sprAccumulated_Sheet1.Cells(myRow, 15).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        StrSql = "Delete from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' The sprSchJB sheet feeds AOPTrustInvestmentSection11of5. Its investment and maturity
        ' dates are stored as the cells' displayed text, not as parsed dates.
        For myRow As Integer = 0 To sprSchJB_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("Description") = sprSchJB_Sheet1.Cells(myRow, 0).Text
            mydatarow("InvestmentDate") = sprSchJB_Sheet1.Cells(myRow, 1).Text
            mydatarow("MaturityDate") = sprSchJB_Sheet1.Cells(myRow, 2).Text
            mydatarow("amount") = Val(sprSchJB_Sheet1.Cells(myRow, 3).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        StrSql = "Delete from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' Each row of the sprPartB sheet becomes one AOPTrustInvestmentSection13of3 record. The
        ' name, address and company fields are text, and only NoOfShare and
        ' NominalValueOfInvestment go through Val(.Text).
        For myRow As Integer = 0 To sprPartB_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("FName") = sprPartB_Sheet1.Cells(myRow, 0).Text
            mydatarow("MName") = sprPartB_Sheet1.Cells(myRow, 1).Text
            mydatarow("LName") = sprPartB_Sheet1.Cells(myRow, 2).Text
            mydatarow("Address1") = sprPartB_Sheet1.Cells(myRow, 3).Text
            mydatarow("Address2") = sprPartB_Sheet1.Cells(myRow, 4).Text
            mydatarow("Address3") = sprPartB_Sheet1.Cells(myRow, 5).Text
            mydatarow("Address4") = sprPartB_Sheet1.Cells(myRow, 6).Text
            mydatarow("StateName") = sprPartB_Sheet1.Cells(myRow, 7).Text
            mydatarow("Pin") = sprPartB_Sheet1.Cells(myRow, 8).Text
            mydatarow("IsCompany") = sprPartB_Sheet1.Cells(myRow, 9).Text
            mydatarow("NoOfShare") = Val(sprPartB_Sheet1.Cells(myRow, 10).Text)
            mydatarow("ClassOfShare") = sprPartB_Sheet1.Cells(myRow, 11).Text
            mydatarow("NominalValueOfInvestment") = Val(sprPartB_Sheet1.Cells(myRow, 12).Text)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        StrSql = "Delete from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' The sprPartC sheet puts ClassOfShare before NoOfShare (columns 10 and 11). Here
        ' NoOfShare and NominalValueOfInvestment are stored as cell text. Only
        ' IncomeFromInvestment at column 13 is parsed with Val.
        For myRow As Integer = 0 To sprPartC_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("FName") = sprPartC_Sheet1.Cells(myRow, 0).Text
            mydatarow("MName") = sprPartC_Sheet1.Cells(myRow, 1).Text
            mydatarow("LName") = sprPartC_Sheet1.Cells(myRow, 2).Text
            mydatarow("Address1") = sprPartC_Sheet1.Cells(myRow, 3).Text
            mydatarow("Address2") = sprPartC_Sheet1.Cells(myRow, 4).Text
            mydatarow("Address3") = sprPartC_Sheet1.Cells(myRow, 5).Text
            mydatarow("Address4") = sprPartC_Sheet1.Cells(myRow, 6).Text
            mydatarow("StateName") = sprPartC_Sheet1.Cells(myRow, 7).Text
            mydatarow("Pin") = sprPartC_Sheet1.Cells(myRow, 8).Text
            mydatarow("IsCompany") = sprPartC_Sheet1.Cells(myRow, 9).Text
            mydatarow("ClassOfShare") = sprPartC_Sheet1.Cells(myRow, 10).Text
            mydatarow("NoOfShare") = sprPartC_Sheet1.Cells(myRow, 11).Text
            mydatarow("NominalValueOfInvestment") = sprPartC_Sheet1.Cells(myRow, 12).Text
            mydatarow("IncomeFromInvestment") = Val(sprPartC_Sheet1.Cells(myRow, 13).Text)
            ' IsAmountExceed at column 14 is the cell's displayed text, like the other yes/no
            ' style fields in this method.
            mydatarow("IsAmountExceed") = sprPartC_Sheet1.Cells(myRow, 14).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        StrSql = "Delete from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' Voluntary contribution rows use a column named State instead of the StateName used by
        ' the investment tables. The four amounts at columns 9 to 12 are parsed with Val.
        For myRow As Integer = 0 To sprPartD_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("FName") = sprPartD_Sheet1.Cells(myRow, 0).Text
            mydatarow("MName") = sprPartD_Sheet1.Cells(myRow, 1).Text
            mydatarow("LName") = sprPartD_Sheet1.Cells(myRow, 2).Text
            mydatarow("Address1") = sprPartD_Sheet1.Cells(myRow, 3).Text
            mydatarow("Address2") = sprPartD_Sheet1.Cells(myRow, 4).Text
            mydatarow("Address3") = sprPartD_Sheet1.Cells(myRow, 5).Text
            mydatarow("Address4") = sprPartD_Sheet1.Cells(myRow, 6).Text
            mydatarow("State") = sprPartD_Sheet1.Cells(myRow, 7).Text
            mydatarow("Pin") = sprPartD_Sheet1.Cells(myRow, 8).Text
            mydatarow("ValueOfContribution") = Val(sprPartD_Sheet1.Cells(myRow, 9).Value)
            mydatarow("Amount115") = Val(sprPartD_Sheet1.Cells(myRow, 10).Value)
            mydatarow("Amount113") = Val(sprPartD_Sheet1.Cells(myRow, 11).Value)
            mydatarow("ValueOfObjective") = Val(sprPartD_Sheet1.Cells(myRow, 12).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        StrSql = "Delete from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' Each filled row of this sheet gives an approval date stored as text and a registration
        ' number passed through Val.
        For myRow As Integer = 0 To sprOtherDetails1_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("ApprovalDate") = sprOtherDetails1_Sheet1.Cells(myRow, 0).Text
            mydatarow("RegistrationNo") = Val(sprOtherDetails1_Sheet1.Cells(myRow, 1).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Rows of sprSchKPartB_Sheet1 go into ScheduleJ_A1. CorpusDonation takes the cell's raw
        ' .Value without Val, so the column receives whatever type the cell holds. FinacialYr at
        ' column 6 is stored as text.
        StrSql = "Delete from ScheduleJ_A1 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleJ_A1 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprSchKPartB_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("CorpusDonation") = sprSchKPartB_Sheet1.Cells(myRow, 0).Value
            mydatarow("OpeningBlc") = Val(sprSchKPartB_Sheet1.Cells(myRow, 1).Value)
            mydatarow("ReceivedCorpus") = Val(sprSchKPartB_Sheet1.Cells(myRow, 2).Value)
            mydatarow("AppliedPY") = Val(sprSchKPartB_Sheet1.Cells(myRow, 3).Value)
            mydatarow("AmtDepositedBack") = Val(sprSchKPartB_Sheet1.Cells(myRow, 4).Value)
            mydatarow("TotalAmtDepositedBack") = Val(sprSchKPartB_Sheet1.Cells(myRow, 5).Value)
            mydatarow("FinacialYr") = sprSchKPartB_Sheet1.Cells(myRow, 6).Text
            mydatarow("ClosingBlc") = Val(sprSchKPartB_Sheet1.Cells(myRow, 7).Value)
            mydatarow("Investment_11_5") = Val(sprSchKPartB_Sheet1.Cells(myRow, 8).Value)
            mydatarow("AmtTaxed") = Val(sprSchKPartB_Sheet1.Cells(myRow, 9).Value)
            mydatarow("Investment_11_5_Other") = Val(sprSchKPartB_Sheet1.Cells(myRow, 10).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' ScheduleJ_A2 mirrors J_A1 with a shorter layout. Columns 0 to 3, 5 and 6 are numbers,
        ' and column 4, the financial year, is text.
        StrSql = "Delete from ScheduleJ_A2 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleJ_A2 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprSchjA2_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("OpeningBlc") = Val(sprSchjA2_Sheet1.Cells(myRow, 0).Value)
            mydatarow("LoanBorrow") = Val(sprSchjA2_Sheet1.Cells(myRow, 1).Value)
            mydatarow("AppliedPY") = Val(sprSchjA2_Sheet1.Cells(myRow, 2).Value)
            mydatarow("Repayment") = Val(sprSchjA2_Sheet1.Cells(myRow, 3).Value)
            mydatarow("FinacialYr") = sprSchjA2_Sheet1.Cells(myRow, 4).Text
            mydatarow("ClosingBlc") = Val(sprSchjA2_Sheet1.Cells(myRow, 5).Value)
            mydatarow("Investment_11_5") = Val(sprSchjA2_Sheet1.Cells(myRow, 6).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' ScheduleK collects rows from five sheets into one table and tells them apart by Flag
        ' values 1 to 5. The single delete clears all five groups at once, so they are replaced
        ' together and saved by one UpdateDataSet call.
        StrSql = "Delete from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' intCounter is declared once and shared by the four point loops. Each For resets it to 0,
        ' so no value carries between loops.
        Dim intCounter As Integer
        For intCounter = 0 To sprSchK_PointA_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            ' Flag 1 marks point A rows. This sheet orders its columns differently from the other
            ' points, with the address first and MName and LName at 9 and 10, so each point needs
            ' its own mapping.
            mydatarow("Flag") = 1
            mydatarow("FName") = sprSchK_PointA_Sheet1.Cells(intCounter, 0).Text
            mydatarow("Address1") = sprSchK_PointA_Sheet1.Cells(intCounter, 1).Text
            mydatarow("Address2") = sprSchK_PointA_Sheet1.Cells(intCounter, 2).Text
            mydatarow("StateName") = sprSchK_PointA_Sheet1.Cells(intCounter, 3).Text
            mydatarow("Pin") = sprSchK_PointA_Sheet1.Cells(intCounter, 4).Text
            mydatarow("Address3") = sprSchK_PointA_Sheet1.Cells(intCounter, 5).Text
            mydatarow("PAN") = sprSchK_PointA_Sheet1.Cells(intCounter, 6).Text
            mydatarow("AadharNo") = sprSchK_PointA_Sheet1.Cells(intCounter, 7).Text
            mydatarow("Address4") = sprSchK_PointA_Sheet1.Cells(intCounter, 8).Text
            mydatarow("MName") = sprSchK_PointA_Sheet1.Cells(intCounter, 9).Text
            mydatarow("LName") = sprSchK_PointA_Sheet1.Cells(intCounter, 10).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        For intCounter = 0 To sprSchK_PointB_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            ' Point B rows carry Flag 2 and have no Pin or PAN source. Those columns are left
            ' unset on Flag 2 records.
            mydatarow("Flag") = 2
            mydatarow("FName") = sprSchK_PointB_Sheet1.Cells(intCounter, 0).Text
            mydatarow("MName") = sprSchK_PointB_Sheet1.Cells(intCounter, 1).Text
            mydatarow("LName") = sprSchK_PointB_Sheet1.Cells(intCounter, 2).Text
            mydatarow("Address1") = sprSchK_PointB_Sheet1.Cells(intCounter, 3).Text
            mydatarow("Address2") = sprSchK_PointB_Sheet1.Cells(intCounter, 4).Text
            mydatarow("Address3") = sprSchK_PointB_Sheet1.Cells(intCounter, 5).Text
            mydatarow("Address4") = sprSchK_PointB_Sheet1.Cells(intCounter, 6).Text
            mydatarow("StateName") = sprSchK_PointB_Sheet1.Cells(intCounter, 7).Text
            mydatarow("AadharNo") = sprSchK_PointB_Sheet1.Cells(intCounter, 8).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        For intCounter = 0 To sprSchK_PointC_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            ' Point C rows (Flag 3) and point D rows (Flag 4) use the same eleven-column layout,
            ' so the two loops map columns identically.
            mydatarow("Flag") = 3
            mydatarow("FName") = sprSchK_PointC_Sheet1.Cells(intCounter, 0).Text
            mydatarow("MName") = sprSchK_PointC_Sheet1.Cells(intCounter, 1).Text
            mydatarow("LName") = sprSchK_PointC_Sheet1.Cells(intCounter, 2).Text
            mydatarow("Address1") = sprSchK_PointC_Sheet1.Cells(intCounter, 3).Text
            mydatarow("Address2") = sprSchK_PointC_Sheet1.Cells(intCounter, 4).Text
            mydatarow("Address3") = sprSchK_PointC_Sheet1.Cells(intCounter, 5).Text
            mydatarow("Address4") = sprSchK_PointC_Sheet1.Cells(intCounter, 6).Text
            mydatarow("StateName") = sprSchK_PointC_Sheet1.Cells(intCounter, 7).Text
            mydatarow("Pin") = sprSchK_PointC_Sheet1.Cells(intCounter, 8).Text
            mydatarow("PAN") = sprSchK_PointC_Sheet1.Cells(intCounter, 9).Text
            mydatarow("AadharNo") = sprSchK_PointC_Sheet1.Cells(intCounter, 10).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        For intCounter = 0 To sprSchK_PointD_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            ' Flag is given as the string "4" here and as integers for points A to C. The DataRow
            ' converts the value to the column's type on assignment, so all groups store their
            ' flag the same way.
            mydatarow("Flag") = "4"
            mydatarow("FName") = sprSchK_PointD_Sheet1.Cells(intCounter, 0).Text
            mydatarow("MName") = sprSchK_PointD_Sheet1.Cells(intCounter, 1).Text
            mydatarow("LName") = sprSchK_PointD_Sheet1.Cells(intCounter, 2).Text
            mydatarow("Address1") = sprSchK_PointD_Sheet1.Cells(intCounter, 3).Text
            mydatarow("Address2") = sprSchK_PointD_Sheet1.Cells(intCounter, 4).Text
            mydatarow("Address3") = sprSchK_PointD_Sheet1.Cells(intCounter, 5).Text
            mydatarow("Address4") = sprSchK_PointD_Sheet1.Cells(intCounter, 6).Text
            mydatarow("StateName") = sprSchK_PointD_Sheet1.Cells(intCounter, 7).Text
            mydatarow("Pin") = sprSchK_PointD_Sheet1.Cells(intCounter, 8).Text
            mydatarow("PAN") = sprSchK_PointD_Sheet1.Cells(intCounter, 9).Text
            mydatarow("AadharNo") = sprSchK_PointD_Sheet1.Cells(intCounter, 10).Text
            mydatatable.Rows.Add(mydatarow)
        Next

        ' Flag 5 rows are bounded by Rows.Count, not NonEmptyRowCount, so every row on the sheet
        ' is written whether filled or not. A five-row sheet with two filled rows gives five Flag
        ' 5 records, three with empty text. The Int16 counter also limits this loop to 32,767
        ' rows.
        For intRow As Int16 = 0 To sprSchLNamePY_Sheet1.Rows.Count - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("Flag") = "5"
            mydatarow("FName") = sprSchLNamePY_Sheet1.Cells(intRow, 0).Text
            mydatarow("MName") = sprSchLNamePY_Sheet1.Cells(intRow, 1).Text
            mydatarow("LName") = sprSchLNamePY_Sheet1.Cells(intRow, 2).Text
            mydatarow("Address1") = sprSchLNamePY_Sheet1.Cells(intRow, 3).Text
            mydatarow("Address2") = sprSchLNamePY_Sheet1.Cells(intRow, 4).Text
            mydatarow("Address3") = sprSchLNamePY_Sheet1.Cells(intRow, 5).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        ' All five ScheduleK groups built above are in this one table and go to UpdateDataSet in a
        ' single call.
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Each filled project row stores its name, nature of activity and classification as
        ' displayed text.
        StrSql = "Delete from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprProjectDetails_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("ProjectName") = sprProjectDetails_Sheet1.Cells(myRow, 0).Text
            mydatarow("NatureOfActivity") = sprProjectDetails_Sheet1.Cells(myRow, 1).Text
            mydatarow("Classification") = sprProjectDetails_Sheet1.Cells(myRow, 2).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Each filled registration row under the Act is stored as six text fields, with dates and
        ' approval numbers kept exactly as shown.
        StrSql = "Delete from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("AOPSec") = sprRegApprUnderITADtls_Sheet1.Cells(myRow, 0).Text
            mydatarow("AOPOthSec") = sprRegApprUnderITADtls_Sheet1.Cells(myRow, 1).Text
            mydatarow("AOPDate") = sprRegApprUnderITADtls_Sheet1.Cells(myRow, 2).Text
            mydatarow("AOPApproveNo") = sprRegApprUnderITADtls_Sheet1.Cells(myRow, 3).Text
            mydatarow("AOPAppAuth") = sprRegApprUnderITADtls_Sheet1.Cells(myRow, 4).Text
            mydatarow("AppnForRegAsPerNewProv") = sprRegApprUnderITADtls_Sheet1.Cells(myRow, 5).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Registrations under other laws use the same pattern as the section above: six text
        ' columns per filled row.
        StrSql = "Delete from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("AOPTrustUndLaw") = sprRegApprUnderOthITADtls_Sheet1.Cells(myRow, 0).Text
            mydatarow("AOPTrustDate") = sprRegApprUnderOthITADtls_Sheet1.Cells(myRow, 1).Text
            mydatarow("AOPTrustReg") = sprRegApprUnderOthITADtls_Sheet1.Cells(myRow, 2).Text
            mydatarow("AOPRegNo") = sprRegApprUnderOthITADtls_Sheet1.Cells(myRow, 3).Text
            mydatarow("AOPTrustAuth") = sprRegApprUnderOthITADtls_Sheet1.Cells(myRow, 4).Text
            mydatarow("AOPRegDate") = sprRegApprUnderOthITADtls_Sheet1.Cells(myRow, 5).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' ScheduleLA loops over RowCount, so every sheet row is stored, blank ones included.
        ' BooksMaintained is taken from column 1's Tag, not its Text, so the stored value is the
        ' key attached to the cell rather than what the user sees. Column 0 is not read.
        StrSql = "Delete from ScheduleLA  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleLA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprSchLA_Sheet1.RowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("BooksMaintained") = sprSchLA_Sheet1.Cells(myRow, 1).Tag
            mydatarow("VoluntaryContribution") = sprSchLA_Sheet1.Cells(myRow, 2).Text
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' ScheduleET is one record built from fixed cells in column 2. Rows 0 to 5 are stored as
        ' text and rows 7 to 13 as numbers; row 6 is skipped. Inserting or moving a sheet row
        ' would shift every later field onto the wrong column.
        StrSql = "Delete from ScheduleET  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleET where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        mydatarow = mydatatable.NewRow
        mydatarow("AssesseeNo") = intAssesseeNo.ToString
        mydatarow("AY") = strAY.ToString
        mydatarow("BooksMaintained") = sprET_Sheet1.Cells(0, 2).Text
        mydatarow("RecordOfViluntary") = sprET_Sheet1.Cells(1, 2).Text
        mydatarow("RecordOfPerson") = sprET_Sheet1.Cells(2, 2).Text
        mydatarow("AccountAudited") = sprET_Sheet1.Cells(3, 2).Text
        mydatarow("DateOfAudit") = sprET_Sheet1.Cells(4, 2).Text
        mydatarow("rule17CA") = sprET_Sheet1.Cells(5, 2).Text
        mydatarow("OpeningBal") = Val(sprET_Sheet1.Cells(7, 2).Value)
        mydatarow("VoluntaryContribution") = Val(sprET_Sheet1.Cells(8, 2).Value)
        mydatarow("TotalVoluntary") = Val(sprET_Sheet1.Cells(9, 2).Value)
        mydatarow("AmtDistributed") = Val(sprET_Sheet1.Cells(10, 2).Value)
        mydatarow("AmtSpent") = Val(sprET_Sheet1.Cells(11, 2).Value)
        mydatarow("TotalAmt") = Val(sprET_Sheet1.Cells(12, 2).Value)
        mydatarow("ClosingBal") = Val(sprET_Sheet1.Cells(13, 2).Value)
        mydatatable.Rows.Add(mydatarow)
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' ScheduleVC reads column 4 at fixed rows: 1 to 3, 5 to 10, 12 to 18 and 20 to 22. Rows 0,
        ' 4, 11 and 19 are not read. Row 17, the purpose, is the only text value.
        StrSql = "Delete from ScheduleVC  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        mydatarow = mydatatable.NewRow
        mydatarow("AssesseeNo") = intAssesseeNo.ToString
        mydatarow("AY") = strAY.ToString
        mydatarow("Local_corpus") = Val(sprVC_Sheet1.Cells(1, 4).Value)
        mydatarow("Local_corpus80G2b") = Val(sprVC_Sheet1.Cells(2, 4).Value)
        mydatarow("Local_corpusOth") = Val(sprVC_Sheet1.Cells(3, 4).Value)
        mydatarow("GrantsReceivedFormGovt") = Val(sprVC_Sheet1.Cells(5, 4).Value)
        mydatarow("GrantsReceivedFromCompanie") = Val(sprVC_Sheet1.Cells(6, 4).Value)
        mydatarow("OtherSpecificGrants") = Val(sprVC_Sheet1.Cells(7, 4).Value)
        mydatarow("Local_other") = Val(sprVC_Sheet1.Cells(8, 4).Value)
        mydatarow("TotLocalother") = Val(sprVC_Sheet1.Cells(9, 4).Value)
        mydatarow("Local_Voluntary") = Val(sprVC_Sheet1.Cells(10, 4).Value)
        mydatarow("TotForeign_corpus") = Val(sprVC_Sheet1.Cells(12, 4).Value)
        mydatarow("Foreign_corpus") = Val(sprVC_Sheet1.Cells(13, 4).Value)
        mydatarow("Foreign_corpusOth") = Val(sprVC_Sheet1.Cells(14, 4).Value)
        mydatarow("Foreign_other") = Val(sprVC_Sheet1.Cells(15, 4).Value)
        mydatarow("Foreign_Foreign") = Val(sprVC_Sheet1.Cells(16, 4).Value)
        mydatarow("PurposeOfContribution") = sprVC_Sheet1.Cells(17, 4).Text
        mydatarow("TotalContribution") = Val(sprVC_Sheet1.Cells(18, 4).Value)
        mydatarow("Aggregate") = Val(sprVC_Sheet1.Cells(20, 4).Value)
        mydatarow("donation5per") = Val(sprVC_Sheet1.Cells(21, 4).Value)
        mydatarow("Donation115BBC") = Val(sprVC_Sheet1.Cells(22, 4).Value)
        mydatatable.Rows.Add(mydatarow)
        Connect.UpdateDataSet(StrSql, mydatatable)


        ' Schedule AI has no delete. The existing row for this pair is edited in place, which
        ' keeps any columns of that row not assigned below.
        StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' If a row already exists, the first one is edited and mydata stays False. Otherwise a
        ' keyed new row is made and mydata is set True so it gets appended after filling.
        If mydatatable.Rows.Count > 0 Then
            mydatarow = mydatatable.Rows(0)
            mydata = False
        Else
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydata = True
        End If
        ' The first block of Schedule AI receipts comes from the loose text boxes. TotalAIIncomeAI
        ' is copied from txtSchAITot, not summed here.
        mydatarow("RecptMainObjAI") = Val(txtSchAIRec.Text)
        mydatarow("RecptsIncidentalObjAI") = Val(txtSchAIIncidental.Text)
        mydatarow("RentAI") = Val(txtSchAIRent.Text)
        mydatarow("CommissionAI") = Val(txtSchAIComm.Text)
        mydatarow("DividendIncomeAI") = Val(txtSchAIDivident.Text)
        mydatarow("InterestIncomeAI") = Val(txtSchAIInterest.Text)
        mydatarow("AgricultureIncomeAI") = Val(txtSchAIAgri.Text)
        mydatarow("TotalofOtherIncomesAI") = Val(txtSchAIOtherInc.Text)
        mydatarow("TotalAIIncomeAI") = Val(txtSchAITot.Text)

        mydatarow("DonationER2") = Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)
        mydatarow("RoyaltyER2") = Val(txtSchAIPassThroughIncome.Text)
        mydatarow("ShlrshipER2") = Val(txtAmtExemption11D2017.Text)
        mydatarow("DonationER") = Val(txtVolContribution.Text)
        mydatarow("ForegTrvExpER2") = Val(txtVoluntryCorpus.Text)
        mydatarow("CommissionER2") = Val(txtAmtDsllwblUs111RWS40AIA.Text)
        ' sprER20 is read as triples. For each sheet row, column 3 goes to the plain column,
        ' column 2 to its _C column and column 1 to its _R column. For example, row 3 fills
        ' AuditFeeER, AuditFeeER_C and AuditFeeER_R. Rows 0, 12, 13, 22 and 30 are not stored, but
        ' rows 12 and 22 are compared by the Schedule A checks at the end.
        mydatarow("OthThanCorpusER") = Val(sprER20_Sheet1.Cells(1, 3).Value)
        mydatarow("OthThanCorpusER_C") = Val(sprER20_Sheet1.Cells(1, 2).Value)
        mydatarow("OthThanCorpusER_R") = Val(sprER20_Sheet1.Cells(1, 1).Value)
        mydatarow("RatesTaxPaidPayGovtER") = Val(sprER20_Sheet1.Cells(2, 3).Value)
        mydatarow("RatesTaxPaidPayGovtER_C") = Val(sprER20_Sheet1.Cells(2, 2).Value)
        mydatarow("RatesTaxPaidPayGovtER_R") = Val(sprER20_Sheet1.Cells(2, 1).Value)
        mydatarow("AuditFeeER") = Val(sprER20_Sheet1.Cells(3, 3).Value)
        mydatarow("AuditFeeER_C") = Val(sprER20_Sheet1.Cells(3, 2).Value)
        mydatarow("AuditFeeER_R") = Val(sprER20_Sheet1.Cells(3, 1).Value)
        mydatarow("TotothRevExpER") = Val(sprER20_Sheet1.Cells(4, 3).Value)
        mydatarow("TotothRevExpER_C") = Val(sprER20_Sheet1.Cells(4, 2).Value)
        mydatarow("TotothRevExpER_R") = Val(sprER20_Sheet1.Cells(4, 1).Value)
        mydatarow("ExpTotalER") = Val(sprER20_Sheet1.Cells(5, 3).Value)
        mydatarow("ExpTotalER_C") = Val(sprER20_Sheet1.Cells(5, 2).Value)
        mydatarow("ExpTotalER_R") = Val(sprER20_Sheet1.Cells(5, 1).Value)
        mydatarow("BadDebtsER") = Val(sprER20_Sheet1.Cells(6, 3).Value)
        mydatarow("BadDebtsER_C") = Val(sprER20_Sheet1.Cells(6, 2).Value)
        mydatarow("BadDebtsER_R") = Val(sprER20_Sheet1.Cells(6, 1).Value)
        mydatarow("ProvisionER") = Val(sprER20_Sheet1.Cells(7, 3).Value)
        mydatarow("ProvisionER_C") = Val(sprER20_Sheet1.Cells(7, 2).Value)
        mydatarow("ProvisionER_R") = Val(sprER20_Sheet1.Cells(7, 1).Value)
        mydatarow("InterestER") = Val(sprER20_Sheet1.Cells(8, 3).Value)
        mydatarow("InterestER_C") = Val(sprER20_Sheet1.Cells(8, 2).Value)
        mydatarow("InterestER_R") = Val(sprER20_Sheet1.Cells(8, 1).Value)
        mydatarow("ProvisionER2") = Val(sprER20_Sheet1.Cells(9, 3).Value)
        mydatarow("ProvisionER2_C") = Val(sprER20_Sheet1.Cells(9, 2).Value)
        mydatarow("ProvisionER2_R") = Val(sprER20_Sheet1.Cells(9, 1).Value)
        mydatarow("InterestER2") = Val(sprER20_Sheet1.Cells(10, 3).Value)
        mydatarow("InterestER2_C") = Val(sprER20_Sheet1.Cells(10, 2).Value)
        mydatarow("InterestER2_R") = Val(sprER20_Sheet1.Cells(10, 1).Value)
        mydatarow("RentER") = Val(sprER20_Sheet1.Cells(11, 3).Value)
        mydatarow("RentER_C") = Val(sprER20_Sheet1.Cells(11, 2).Value)
        mydatarow("RentER_R") = Val(sprER20_Sheet1.Cells(11, 1).Value)
        ' The sheet resumes at row 14 after the skipped rows 12 and 13. Rows 14 to 21 and 23 to 29
        ' continue the same three-column pattern.
        mydatarow("RentER2") = Val(sprER20_Sheet1.Cells(14, 3).Value)
        mydatarow("RentER2_C") = Val(sprER20_Sheet1.Cells(14, 2).Value)
        mydatarow("RentER2_R") = Val(sprER20_Sheet1.Cells(14, 1).Value)
        mydatarow("RepairER2") = Val(sprER20_Sheet1.Cells(15, 3).Value)
        mydatarow("RepairER2_C") = Val(sprER20_Sheet1.Cells(15, 2).Value)
        mydatarow("RepairER2_R") = Val(sprER20_Sheet1.Cells(15, 1).Value)
        mydatarow("CorpusER") = Val(sprER20_Sheet1.Cells(16, 3).Value)
        mydatarow("CorpusER_C") = Val(sprER20_Sheet1.Cells(16, 2).Value)
        mydatarow("CorpusER_R") = Val(sprER20_Sheet1.Cells(16, 1).Value)
        mydatarow("CompensationER2") = Val(sprER20_Sheet1.Cells(17, 3).Value)
        mydatarow("CompensationER2_C") = Val(sprER20_Sheet1.Cells(17, 2).Value)
        mydatarow("CompensationER2_R") = Val(sprER20_Sheet1.Cells(17, 1).Value)
        mydatarow("ER111c") = Val(sprER20_Sheet1.Cells(18, 3).Value)
        mydatarow("ER111c_C") = Val(sprER20_Sheet1.Cells(18, 2).Value)
        mydatarow("ER111c_R") = Val(sprER20_Sheet1.Cells(18, 1).Value)
        mydatarow("ERTrust") = Val(sprER20_Sheet1.Cells(19, 3).Value)
        mydatarow("ERTrust_C") = Val(sprER20_Sheet1.Cells(19, 2).Value)
        mydatarow("ERTrust_R") = Val(sprER20_Sheet1.Cells(19, 1).Value)
        mydatarow("EROthDis") = Val(sprER20_Sheet1.Cells(20, 3).Value)
        mydatarow("EROthDis_C") = Val(sprER20_Sheet1.Cells(20, 2).Value)
        mydatarow("EROthDis_R") = Val(sprER20_Sheet1.Cells(20, 1).Value)
        mydatarow("RepairER") = Val(sprER20_Sheet1.Cells(21, 3).Value)
        mydatarow("RepairER_C") = Val(sprER20_Sheet1.Cells(21, 2).Value)
        mydatarow("RepairER_R") = Val(sprER20_Sheet1.Cells(21, 1).Value)
        mydatarow("InsuranceER2") = Val(sprER20_Sheet1.Cells(23, 3).Value)
        mydatarow("InsuranceER2_C") = Val(sprER20_Sheet1.Cells(23, 2).Value)
        mydatarow("InsuranceER2_R") = Val(sprER20_Sheet1.Cells(23, 1).Value)
        mydatarow("WorkStafWelfareExpER2") = Val(sprER20_Sheet1.Cells(24, 3).Value)
        mydatarow("WorkStafWelfareExpER2_C") = Val(sprER20_Sheet1.Cells(24, 2).Value)
        mydatarow("WorkStafWelfareExpER2_R") = Val(sprER20_Sheet1.Cells(24, 1).Value)
        mydatarow("EntertainHospitER2") = Val(sprER20_Sheet1.Cells(25, 3).Value)
        mydatarow("EntertainHospitER2_C") = Val(sprER20_Sheet1.Cells(25, 2).Value)
        mydatarow("EntertainHospitER2_R") = Val(sprER20_Sheet1.Cells(25, 1).Value)
        mydatarow("AdvertisementER2") = Val(sprER20_Sheet1.Cells(26, 3).Value)
        mydatarow("AdvertisementER2_C") = Val(sprER20_Sheet1.Cells(26, 2).Value)
        mydatarow("AdvertisementER2_R") = Val(sprER20_Sheet1.Cells(26, 1).Value)
        mydatarow("AuditFeeER2") = Val(sprER20_Sheet1.Cells(27, 3).Value)
        mydatarow("AuditFeeER2_C") = Val(sprER20_Sheet1.Cells(27, 2).Value)
        mydatarow("AuditFeeER2_R") = Val(sprER20_Sheet1.Cells(27, 1).Value)
        mydatarow("BarrowedFund") = Val(sprER20_Sheet1.Cells(28, 3).Value)
        mydatarow("BarrowedFund_C") = Val(sprER20_Sheet1.Cells(28, 2).Value)
        mydatarow("BarrowedFund_R") = Val(sprER20_Sheet1.Cells(28, 1).Value)
        mydatarow("CompensationER") = Val(sprER20_Sheet1.Cells(29, 3).Value)
        mydatarow("CompensationER_C") = Val(sprER20_Sheet1.Cells(29, 2).Value)
        mydatarow("CompensationER_R") = Val(sprER20_Sheet1.Cells(29, 1).Value)

        ' Rows 31 to 33 fill F1 to F3. Column 3 of row 31 also decides which of the two Schedule A
        ' checks at the end applies.
        mydatarow("F1") = Val(sprER20_Sheet1.Cells(31, 3).Value)
        mydatarow("F1_C") = Val(sprER20_Sheet1.Cells(31, 2).Value)
        mydatarow("F1_R") = Val(sprER20_Sheet1.Cells(31, 1).Value)

        mydatarow("F2") = Val(sprER20_Sheet1.Cells(32, 3).Value)
        mydatarow("F2_C") = Val(sprER20_Sheet1.Cells(32, 2).Value)
        mydatarow("F2_R") = Val(sprER20_Sheet1.Cells(32, 1).Value)

        mydatarow("F3") = Val(sprER20_Sheet1.Cells(33, 3).Value)
        mydatarow("F3_C") = Val(sprER20_Sheet1.Cells(33, 2).Value)
        mydatarow("F3_R") = Val(sprER20_Sheet1.Cells(33, 1).Value)

        ' The sprScheduleR sheet is read row by row, columns 1 to 3 of rows 0 to 5, into eighteen
        ' columns. All of them are numbers except SchRSpecify at row 4, column 3, which is stored
        ' as text.
        mydatarow("AddCapWorkEC") = Val(SprScheduleR_Sheet1.Cells(0, 1).Value)
        mydatarow("AcqtFixAsstEC") = Val(SprScheduleR_Sheet1.Cells(0, 2).Value)
        mydatarow("AddCapWorkEC2") = Val(SprScheduleR_Sheet1.Cells(0, 3).Value)
        mydatarow("NetTrasferCapAsstEC") = Val(SprScheduleR_Sheet1.Cells(1, 1).Value)
        mydatarow("TotofAddCapAcqEC") = Val(SprScheduleR_Sheet1.Cells(1, 2).Value)
        mydatarow("Exetnus111AEC") = Val(SprScheduleR_Sheet1.Cells(1, 3).Value)
        mydatarow("NetTranfCapAssExeus111AEC") = Val(SprScheduleR_Sheet1.Cells(2, 1).Value)
        mydatarow("TotofOthCapExpEC") = Val(SprScheduleR_Sheet1.Cells(2, 2).Value)
        mydatarow("TotofCapExpEC") = Val(SprScheduleR_Sheet1.Cells(2, 3).Value)
        mydatarow("NetTranfCapAssExeus111AEC2") = Val(SprScheduleR_Sheet1.Cells(3, 1).Value)
        mydatarow("ECCorpusFund") = Val(SprScheduleR_Sheet1.Cells(3, 2).Value)
        mydatarow("ECIncAccumulatedEarlierYr") = Val(SprScheduleR_Sheet1.Cells(3, 3).Value)
        mydatarow("AmountNotPaidPY") = Val(SprScheduleR_Sheet1.Cells(4, 1).Value)
        mydatarow("AmountPaidPY") = Val(SprScheduleR_Sheet1.Cells(4, 2).Value)
        mydatarow("SchRSpecify") = SprScheduleR_Sheet1.Cells(4, 3).Text
        mydatarow("GiftER") = Val(SprScheduleR_Sheet1.Cells(5, 1).Value)
        mydatarow("DepAmoztionER") = Val(SprScheduleR_Sheet1.Cells(5, 2).Value)
        mydatarow("TotRevExpER") = Val(SprScheduleR_Sheet1.Cells(5, 3).Value)
        ' spr115TD is a single value column (column 1) read at rows 0 to 14. Row 11, the specified
        ' date, is text. Rows 12 to 14 feed three expense columns that are named unlike the 115TD
        ' fields around them.
        mydatarow("FMVTotTrustInstTD") = Val(spr115TD_Sheet1.Cells(0, 1).Value)
        mydatarow("LessTotLiaTrustInstTD") = Val(spr115TD_Sheet1.Cells(1, 1).Value)
        mydatarow("NetValAsstTD") = Val(spr115TD_Sheet1.Cells(2, 1).Value)
        mydatarow("FMVAsstAcqrdRfrdSec101TD") = Val(spr115TD_Sheet1.Cells(3, 1).Value)
        mydatarow("FMVAsstAcqPeriodFromDateCrtnTD") = Val(spr115TD_Sheet1.Cells(4, 1).Value)
        mydatarow("FMVAsstTrnfsrdSec115TD2TD") = Val(spr115TD_Sheet1.Cells(5, 1).Value)
        mydatarow("FMVTotalTD") = Val(spr115TD_Sheet1.Cells(6, 1).Value)
        mydatarow("LiabilityRespectofAsset4AboveTD") = Val(spr115TD_Sheet1.Cells(7, 1).Value)
        mydatarow("AccretedIncomeSection115TD") = Val(spr115TD_Sheet1.Cells(8, 1).Value)
        mydatarow("AddIncPay115TDMarginalRateTD") = Val(spr115TD_Sheet1.Cells(9, 1).Value)
        mydatarow("InterestPayable115TETD") = Val(spr115TD_Sheet1.Cells(10, 1).Value)
        mydatarow("SpecifiedDate115TD") = spr115TD_Sheet1.Cells(11, 1).Text
        mydatarow("CovncTrvlExpER") = Val(spr115TD_Sheet1.Cells(12, 1).Value)
        mydatarow("ForegTrvExpER") = Val(spr115TD_Sheet1.Cells(13, 1).Value)
        mydatarow("ShlrshipER") = Val(spr115TD_Sheet1.Cells(14, 1).Value)

        ' spr115BBI column 1 rows 1 to 7 feed seven expense columns. Row 6, saved as
        ' PrfnlCsulncyFeeER, is the cell compared with txtTotInvestment_11_5_Other later in this
        ' method.
        mydatarow("WorkStafWelfareExpER") = Val(spr115BBI_Sheet1.Cells(1, 1).Value)
        mydatarow("EntertainHospitER") = Val(spr115BBI_Sheet1.Cells(2, 1).Value)
        mydatarow("AdvertisementER") = Val(spr115BBI_Sheet1.Cells(3, 1).Value)
        mydatarow("CommissionER") = Val(spr115BBI_Sheet1.Cells(4, 1).Value)
        mydatarow("RoyaltyER") = Val(spr115BBI_Sheet1.Cells(5, 1).Value)
        mydatarow("PrfnlCsulncyFeeER") = Val(spr115BBI_Sheet1.Cells(6, 1).Value)
        mydatarow("InsuranceER") = Val(spr115BBI_Sheet1.Cells(7, 1).Value)

        ' Only a new row is appended. An existing row already belongs to mydatatable, and
        ' DataRowCollection.Add throws ArgumentException for a row that is already in the table.
        ' Either way the table, with its new or changed row, goes to UpdateDataSet.
        If mydata Then
            mydatatable.Rows.Add(mydatarow)
        End If
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Challan rows for 115TD deposits go back to the delete-and-insert pattern. The bank, BSR
        ' code, serial number and date are text, and the amount is parsed with Val.
        StrSql = "Delete from AOPTrust115TDBank  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrust115TDBank where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To spr115TDDetails_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("NameBankBranch") = spr115TDDetails_Sheet1.Cells(myRow, 0).Text
            mydatarow("BSRCode") = spr115TDDetails_Sheet1.Cells(myRow, 1).Text
            mydatarow("SrlNoOfChaln") = spr115TDDetails_Sheet1.Cells(myRow, 2).Text
            mydatarow("DateDep") = spr115TDDetails_Sheet1.Cells(myRow, 3).Text
            mydatarow("Amount115TD") = Val(spr115TDDetails_Sheet1.Cells(myRow, 4).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Schedule IE uses the same upsert as Schedule AI: no delete, edit the first matching row
        ' or build one new keyed row.
        StrSql = "select * from AOPTrustScheduleIE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        ' mydata still holds the Schedule AI result at this point. It is cleared here, and both
        ' branches below set it again before it is tested.
        mydata = False
        If mydatatable.Rows.Count > 0 Then
            mydatarow = mydatatable.Rows(0)
            mydata = False
        Else
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydata = True
        End If
        ' IE1 and IE2 values come straight from text boxes. The only text value is
        ' IE2_AnyIncomeTaxable, which stores the combo's displayed answer.
        mydatarow("IE1_TotRcptVoluntaryContr") = Val(txtTotRcptVoluntaryContr.Text)
        mydatarow("IE1_AppIncTwrdsObjInstn") = Val(txtAppIncTwrdsObjInstn.Text)
        mydatarow("IE1_AccmltnOfInc") = Val(txtAccmltnOfInc.Text)

        mydatarow("IE2_TotRcptVoluntaryContr") = Val(txtIE2TotRcptVoluntaryContr.Text)
        mydatarow("IE2_AppIncTwrdsObjInstn") = Val(txtIE2AppIncTwrdsObjInstn.Text)
        mydatarow("IE2_AccmltnOfInc") = Val(txtIE2AccmltnOfInc.Text)
        mydatarow("IE2_AnyIncomeTaxable") = cboIE2AnyIncomeTaxable.Text
        mydatarow("IE2_IncomeFromHP") = Val(txtIE2IncomeFromHP.Text)
        mydatarow("IE2_IncomeFromBP") = Val(txtIE2IncomeFromBP.Text)
        mydatarow("IE2_IncomeFromCG") = Val(txtIE2IncomeFromCG.Text)
        mydatarow("IE2_IncomeFromOS") = Val(txtIE2IncomeFromOS.Text)

        If mydata Then
            mydatatable.Rows.Add(mydatarow)
        End If
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' AOPTrustSchIEIII stores one record per filled row. The eight address columns (0 to 7)
        ' are text, and columns 8 to 11 are amounts.
        StrSql = "Delete from AOPTrustSchIEIII  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprSchduleIE3_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("ObjectiveOfInstitution") = sprSchduleIE3_Sheet1.Cells(myRow, 0).Text
            mydatarow("FlatDoorBlockNumber") = sprSchduleIE3_Sheet1.Cells(myRow, 1).Text
            mydatarow("PremisesBuildingName") = sprSchduleIE3_Sheet1.Cells(myRow, 2).Text
            mydatarow("RoadStreetPostOffice") = sprSchduleIE3_Sheet1.Cells(myRow, 3).Text
            mydatarow("AreaLocality") = sprSchduleIE3_Sheet1.Cells(myRow, 4).Text
            mydatarow("TownCityDistrict") = sprSchduleIE3_Sheet1.Cells(myRow, 5).Text
            mydatarow("StateCodeIE") = sprSchduleIE3_Sheet1.Cells(myRow, 6).Text
            mydatarow("PinCode") = sprSchduleIE3_Sheet1.Cells(myRow, 7).Text

            mydatarow("TotRcptVoluntaryContr") = Val(sprSchduleIE3_Sheet1.Cells(myRow, 8).Value)
            mydatarow("GovtGrants") = Val(sprSchduleIE3_Sheet1.Cells(myRow, 9).Value)
            mydatarow("AmountAppliedObj") = Val(sprSchduleIE3_Sheet1.Cells(myRow, 10).Value)
            mydatarow("BalanceAccumulated") = Val(sprSchduleIE3_Sheet1.Cells(myRow, 11).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' AOPTrustSchIEIV has the same address layout as IE III. Its amounts are at columns 8 to
        ' 10, with GrossAnnualReceipts in place of the contribution and grant columns.
        StrSql = "Delete from AOPTrustSchIEIV  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprSchduleIE4_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("ObjectiveOfInstitution") = sprSchduleIE4_Sheet1.Cells(myRow, 0).Text
            mydatarow("FlatDoorBlockNumber") = sprSchduleIE4_Sheet1.Cells(myRow, 1).Text
            mydatarow("PremisesBuildingName") = sprSchduleIE4_Sheet1.Cells(myRow, 2).Text
            mydatarow("RoadStreetPostOffice") = sprSchduleIE4_Sheet1.Cells(myRow, 3).Text
            mydatarow("AreaLocality") = sprSchduleIE4_Sheet1.Cells(myRow, 4).Text
            mydatarow("TownCityDistrict") = sprSchduleIE4_Sheet1.Cells(myRow, 5).Text
            mydatarow("StateCodeIE") = sprSchduleIE4_Sheet1.Cells(myRow, 6).Text
            mydatarow("PinCode") = sprSchduleIE4_Sheet1.Cells(myRow, 7).Text

            mydatarow("GrossAnnualReceipts") = Val(sprSchduleIE4_Sheet1.Cells(myRow, 8).Value)
            mydatarow("AmountAppliedObj") = Val(sprSchduleIE4_Sheet1.Cells(myRow, 9).Value)
            mydatarow("BalanceAccumulated") = Val(sprSchduleIE4_Sheet1.Cells(myRow, 10).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' ScheduleD maps columns 0 to 5 and 7 to 10 by position and skips column 6, like the
        ' accumulation grid earlier. The year, reason code and reason description are text.
        StrSql = "Delete from ScheduleD  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleD where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For myRow As Integer = 0 To sprScheduleD_Sheet1.NonEmptyRowCount - 1
            mydatarow = mydatatable.NewRow
            mydatarow("AssesseeNo") = intAssesseeNo.ToString
            mydatarow("AY") = strAY.ToString
            mydatarow("AppliedYear") = sprScheduleD_Sheet1.Cells(myRow, 0).Text
            mydatarow("AmountAppliedPY") = Val(sprScheduleD_Sheet1.Cells(myRow, 1).Value)
            mydatarow("DeemedApplicationReason") = sprScheduleD_Sheet1.Cells(myRow, 2).Text
            mydatarow("ReasonDesc") = sprScheduleD_Sheet1.Cells(myRow, 3).Text
            mydatarow("Amtreqrdtoapp") = Val(sprScheduleD_Sheet1.Cells(myRow, 4).Value)
            mydatarow("EarlieranyAYTaxAmt") = Val(sprScheduleD_Sheet1.Cells(myRow, 5).Value)
            mydatarow("AmountToBeApplied") = Val(sprScheduleD_Sheet1.Cells(myRow, 7).Value)
            mydatarow("AmountAppliedCurrAY") = Val(sprScheduleD_Sheet1.Cells(myRow, 8).Value)
            mydatarow("AmountNotAppliedCurrAY") = Val(sprScheduleD_Sheet1.Cells(myRow, 9).Value)
            mydatarow("BalanceAmount") = Val(sprScheduleD_Sheet1.Cells(myRow, 10).Value)
            mydatatable.Rows.Add(mydatarow)
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' Balance sheet rows store only column 6. The cell's Tag becomes BSDesc and its value
        ' becomes BSAmount, so each stored line is identified by its tag, not its position.
        StrSql = "Delete from FinITR7BS  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from FinITR7BS where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        mydatatable = New DataTable
        mydatatable = Connect.GetTable(StrSql)
        For iCntr As Integer = 0 To sprBalanceSheet_Sheet1.NonEmptyRowCount - 1
            ' The Tag is compared as text, so a row whose column 6 carries no tag is skipped and
            ' produces no record.
            If sprBalanceSheet_Sheet1.Cells(iCntr, 6).Tag <> "" Then
                mydatarow = mydatatable.NewRow
                mydatarow("AssesseeNo") = intAssesseeNo.ToString
                mydatarow("AY") = strAY.ToString
                mydatarow("BSDesc") = sprBalanceSheet_Sheet1.Cells(iCntr, 6).Tag
                mydatarow("BSAmount") = Val(sprBalanceSheet_Sheet1.Cells(iCntr, 6).Value)
                mydatatable.Rows.Add(mydatarow)
            End If
        Next
        Connect.UpdateDataSet(StrSql, mydatatable)

        ' From here on the code only reports; every table above has already been handled. The
        ' label shows the first checked option on frmAssesseeIndex, in this order: slab, 30%, MMR.
        If My.Forms.frmAssesseeIndex.chkSlabRate.Checked = True Then
            lbltaxrate.Text = "Tax Calculated @ Slab rate."
        ElseIf My.Forms.frmAssesseeIndex.chk30.Checked = True Then
            lbltaxrate.Text = "Tax Calculated @ 30% rate."
        ElseIf My.Forms.frmAssesseeIndex.chkMMR.Checked = True Then
            lbltaxrate.Text = "Tax Calculated @ MMR rate."
        Else
            ' If no rate option is checked, a warning appears only when txt7Total parses above
            ' zero. A box reading "0" or blank gives Val 0 and no message.
            If Val(txt7Total.Text) > 0 Then
                ShowMessage("Part B1-9. Gross income after Exemption u/s 11/10(23C)(iv)/10(23C)(v)/ 10(23C)(vi)/10(23C)(via) [(5 - 6vii)+7viii+8] is greater than zero,Kindly go to Software Home Page and select respective Tax rate to calculate TAX.If selected then ignore this.")
            End If
        End If

        ' This check only shows a message and changes nothing that was saved. It compares
        ' spr115BBI row 6, column 1, the cell saved above as PrfnlCsulncyFeeER, with the
        ' txtTotInvestment_11_5_Other box.
        If Val(spr115BBI_Sheet1.Cells(6, 1).Text) < txtTotInvestment_11_5_Other.Text Then
            ShowMessage("In schedule 115BBI, Sl. No. 6 should be equal to or more than Total of Col 10 of A1 of Schedule J.")
        End If
        ' When F1 (row 31, column 3) is zero or blank, row 12 and row 22 of column 3 must be
        ' equal. For example, 500 against 400 shows the message, and 500 against 500 shows
        ' nothing.
        If Val(sprER20_Sheet1.Cells(31, 3).Text) = 0 Or sprER20_Sheet1.Cells(31, 3).Text = "" Then
            If Val(sprER20_Sheet1.Cells(12, 3).Text) <> Val(sprER20_Sheet1.Cells(22, 3).Text) Then
                ShowMessage("Schedule A-Kindly enter the amount in Schedule A Source of fund to meet revenue and Capital application at SI No.C equal To Total application towords the expenditure Of the trust/institution at SI no.A12")
            End If
        End If
        ' When F1 is positive, row 22 plus F1 must equal row 12. With 400 and 100, totfund is 500,
        ' which matches a row 12 value of 500, so no message appears. With 400 and 50 against 500,
        ' the message appears.
        If Val(sprER20_Sheet1.Cells(31, 3).Text) > 0 Then
            Dim totfund As Double = Val(sprER20_Sheet1.Cells(22, 3).Text) + Val(sprER20_Sheet1.Cells(31, 3).Text)
            If Val(sprER20_Sheet1.Cells(12, 3).Text) <> totfund Then
                ShowMessage("Schedule A-Kindly enter the amount in sch.A sum of source of fund to meet revenue and capital application at SI.No.C and Amount which was not actually paid during the previous year at SI No.E equal to Total application towords the expenditure of the trust/Institution at SI No.A12.")
            End If
        End If

        ' This message appears every time the method reaches its end, after any of the warnings
        ' above, because none of the checks stops the save.
        ShowMessage("Data Saved Successfully...")
    End Sub


End Class
