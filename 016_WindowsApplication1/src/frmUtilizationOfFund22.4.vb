' Saves the whole utilization-of-fund form for one assessee and assessment year, keyed by the
' form-level intAssesseeNo and strAY. Most tables are rewritten with the same steps: delete every
' row for that pair, select the now-empty set to get a DataTable with the table's columns, add one
' row per sheet row (or one row built from boxes and combos), then pass the table to
' Connect.UpdateDataSet with the same select text. AOPTrustScheduleAI and AOPTrustScheduleIE work
' differently: an existing row is edited in place, and a new row is added only when none exists.
' All SQL passes through the shared StrSql field, so the select assigned just before each GetTable
' must be the text later handed to UpdateDataSet.
Imports Microsoft.Office.Interop
Imports BriteRex.API21
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports DITUtil.General
Imports DocMgrScan

Partial Public Class frmUtilizationOfFund22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads the controls and spreadsheet sheets
    ''' directly, writes the tables one after another in a fixed order, and sets lblSave at the end.
    ''' Each table gets its own calls. An exception part way through stops the method, so the later
    ''' tables and the success message are never reached.
    ''' </summary>
    Private Sub SaveOrUpdate()

        ' Deleting the AOPTrustDetails row for this assessee and year first means the single row
        ' added below replaces it instead of sitting beside it. Saving twice in a row still leaves
        ' one row for the key.
        StrSql = "Delete from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        ' Because this select runs after the delete, it returns a table with the AOPTrustDetails
        ' columns and no rows for this key. The table serves as the template for NewRow, and the
        ' same select text is what UpdateDataSet writes back through.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim dr As DataRow = dt.NewRow()
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strAY.ToString
        ' Combo boxes are stored by their displayed Text, not by index. A combo with nothing
        ' chosen therefore saves its current text, which may be empty.
        dr("ReturnFurnished") = cboReturnFurnished.Text
        dr("Us10ExemptDesc1") = cboSecExemptionClaimed.Text
        ' Val reads the leading number from the text and gives 0 for empty or non-numeric text, so
        ' a blank box saves 0. It stops at the first character it cannot parse: "12.5" saves 12.5,
        ' but "1,500" saves 1.
        dr("AmtApplied") = Val(txtAmtApplied.Text)
        dr("AmtApplied111A") = Val(txtAmtApplied111A.Text)
        dr("Us10ExemptAmt1") = Val(txt7Total.Text)
        dr("AmtDeemedtoBeApplied") = Val(txtAmtDeemedToBeApplied.Text)
        dr("AmtAccumulated112") = Val(txtAmtAccumulated112.Text)
        dr("AmtExemption11C") = Val(txtAmtExemption11C.Text)
        dr("Us10ExemptAmtTotal") = Val(txtUs10ExemptAmtTotal.Text)
        dr("AmtAccumulatedAmtTotal") = Val(txtAmtAccumulatedAmtTotal.Text)
        dr("IncomeClaimed") = Val(txtIncomeClaimed.Text)
        dr("IncomeChargeable11B") = Val(txtIncomeChargeable11B.Text)
        dr("IncomeChargeable113") = Val(txtIncomeChargeable113.Text)
        dr("IncomeExemptionUs11") = Val(txtIncomeExemptionUs11.Text)
        dr("OtherIncomeExemptionUs11") = Val(txtOtherIncomeExemptionUs11.Text)
        dr("IncomeChargeableUs12") = Val(txtIncomeChargeableUs12.Text)
        dr("IncomeChargableUs114") = Val(txtBusinessTrustIncome.Text)
        dr("AmtAccumulated11A") = Val(txtPreYrAggrIncome.Text)
        dr("Total") = Val(txtTotal.Text)
        dr("TotalAddition") = Val(txtTotalAddition.Text)
        dr("cboYesNo") = cboYesno.Text
        ' mskDate9A.Text is written here and again to IsClaimUs10 further down, so both columns
        ' always hold the same text. Dates in this method are stored as displayed text and are
        ' never parsed.
        dr("DateUs80G") = mskDate9A.Text
        dr("ApprovalNumber") = txtApprovalNo.Text
        dr("ApprovalDate") = mskApprovalDate.Text
        dr("IsBooksMaintained") = cboIsBooksMaintainedYes.Text
        dr("IsRecordExcess") = cboIsRecordExcessYes.Text
        dr("IsAudited") = cboIsAuditedYes.Text
        dr("IsReportSubmitted") = cboIsReportSubmittedYes.Text
        dr("AuditDate") = mskAuditDate.Text
        dr("IsCharitable") = cboCharitable.Text
        dr("IsCommercialUs215") = cboCommercialUs215.Text
        dr("IsCommercialUs215Per") = txtPercntNatOfTrade.Text
        dr("IsAggregatePer") = txtPercntAnyTrade.Text
        dr("IsAggregate") = cboAggregate.Text
        dr("IsClaimUs10") = mskDate9A.Text
        dr("IsChange") = cboChangeInActivitiesDuringYr.Text
        dr("IsChangeDate") = mskDateOfChange.Text
        dr("FreshReg") = cboFreshRegSec12A.Text
        dr("FreshReg12A") = cboFreshRegGrantedUs12AA.Text
        dr("FreshRegDate") = mskDateOfFreshReg.Text
        dr("LiabletoTaxUS164") = cboMarginalRateUs164.Text
        dr("FirstReturn") = cboFirstReturnFlag.Text
        dr("IncomeHeldUnderTrust") = Val(txtIncomeHeldUnderTrust.Text)
        ' dblTrustBP is a form-level value, not a control. Whatever it holds when the save runs is
        ' stored, and it is not recalculated here.
        dr("TrustBP") = dblTrustBP
        dr("NonCorpusFund") = Val(txtCorpusOtherThan80G.Text)
        dr("CorpusFund") = Val(txtCorpusDonationUS80G.Text)
        dr("AmtExemption11D") = Val(txtCorpusNotExemption.Text)
        dr("AmtAppliedRepayment") = Val(txtRepaymentOfLoan.Text)
        dr("AggegateAnnualRcpt") = Val(txtAmtAppliedSpecifiedMode.Text)
        dr("TotalAmt") = Val(txtIncExp3BUS80G.Text)
        dr("purpose") = Val(txtIncExp1BUS80G.Text)
        ' Rows.Add only changes the in-memory DataTable; nothing reaches the database until the
        ' UpdateDataSet call on the next line.
        dt.Rows.Add(dr)
        Connect.UpdateDataSet(StrSql, dt)

        ' AOPIncDtlUS10 is rebuilt with the same steps: one row per line of sprIncUS10, holding a
        ' description and an amount.
        StrSql = "Delete from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        ' The empty DataTable created on the line before is replaced straight away; only the table
        ' returned by GetTable is filled and saved.
        dt = Connect.GetTable(StrSql)
        Dim i As Integer
        ' NonEmptyRowCount runs up to the last row that holds data. If rows 0 and 3 are filled, it
        ' gives 4, and blank rows 1 and 2 are saved as well. An empty sheet gives 0, the loop body
        ' never runs, and the delete above leaves no rows for this key.
        For i = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("Description") = sprIncUS10_Sheet1.Cells(i, 0).Text
            ' Amounts are read from the cell's Value rather than its formatted Text, so display
            ' formatting does not reach Val. The description is taken as displayed Text.
            dr("Amt") = Val(sprIncUS10_Sheet1.Cells(i, 1).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i1 As Integer
        ' Each sprAccumulated row becomes one AOPTrustDetailsofAmountAccumulated row, with columns
        ' 0 to 12 read strictly by position. Inserting or reordering a sheet column would shift
        ' every field after it, which holds for every sheet in this method.
        For i1 = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            ' The year and the purpose (column 2) are kept as text. The eleven other columns are
            ' amounts passed through Val.
            dr("YearOfAccumulation") = sprAccumulated_Sheet1.Cells(i1, 0).Text
            dr("AmountAccumulated") = Val(sprAccumulated_Sheet1.Cells(i1, 1).Value)
            dr("PurposeOfAccumulation") = sprAccumulated_Sheet1.Cells(i1, 2).Text
            dr("AmtCharitableUptoBegOfPrevYr") = Val(sprAccumulated_Sheet1.Cells(i1, 3).Value)
            dr("AmtDepositedUS115") = Val(sprAccumulated_Sheet1.Cells(i1, 4).Value)
            dr("AmtCharitableDuringPrevYr") = Val(sprAccumulated_Sheet1.Cells(i1, 5).Value)
            dr("BalanceAmtAvailable") = Val(sprAccumulated_Sheet1.Cells(i1, 6).Value)
            dr("AmtDeemedtAOPoBeIncome") = Val(sprAccumulated_Sheet1.Cells(i1, 7).Value)
            dr("BalanceAmount") = Val(sprAccumulated_Sheet1.Cells(i1, 8).Value)
            dr("AmountInvested") = Val(sprAccumulated_Sheet1.Cells(i1, 9).Value)
            dr("AmountInvestedInOtherMode") = Val(sprAccumulated_Sheet1.Cells(i1, 10).Value)
            dr("AmountNotUtilized") = Val(sprAccumulated_Sheet1.Cells(i1, 11).Value)
            dr("AmountDeemedUs11") = Val(sprAccumulated_Sheet1.Cells(i1, 12).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i2 As Integer
        ' Each sprPartA row holds an investment description, two dates kept as text, and one
        ' amount in column 3.
        For i2 = 0 To sprPartA_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("Description") = sprPartA_Sheet1.Cells(i2, 0).Text
            dr("InvestmentDate") = sprPartA_Sheet1.Cells(i2, 1).Text
            dr("MaturityDate") = sprPartA_Sheet1.Cells(i2, 2).Text
            dr("amount") = Val(sprPartA_Sheet1.Cells(i2, 3).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i3 As Integer
        ' sprPartB rows carry a person or company's name split into three parts, four address
        ' lines, state and pin, followed by share details in columns 9 to 12.
        For i3 = 0 To sprPartB_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("FName") = sprPartB_Sheet1.Cells(i3, 0).Text
            dr("MName") = sprPartB_Sheet1.Cells(i3, 1).Text
            dr("LName") = sprPartB_Sheet1.Cells(i3, 2).Text
            dr("Address1") = sprPartB_Sheet1.Cells(i3, 3).Text
            dr("Address2") = sprPartB_Sheet1.Cells(i3, 4).Text
            dr("Address3") = sprPartB_Sheet1.Cells(i3, 5).Text
            dr("Address4") = sprPartB_Sheet1.Cells(i3, 6).Text
            dr("StateName") = sprPartB_Sheet1.Cells(i3, 7).Text
            dr("Pin") = sprPartB_Sheet1.Cells(i3, 8).Text
            dr("IsCompany") = sprPartB_Sheet1.Cells(i3, 9).Text
            ' Here the numeric columns go through Val on the cell's Text rather than its Value. A
            ' figure shown with grouping separators would therefore be cut at the first separator.
            dr("NoOfShare") = Val(sprPartB_Sheet1.Cells(i3, 10).Text)
            dr("ClassOfShare") = sprPartB_Sheet1.Cells(i3, 11).Text
            dr("NominalValueOfInvestment") = Val(sprPartB_Sheet1.Cells(i3, 12).Text)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i4 As Integer
        ' sprPartC has the same name and address layout as sprPartB. The share columns differ:
        ' class of share is column 10 and the count is column 11, the reverse of sprPartB's order.
        For i4 = 0 To sprPartC_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("FName") = sprPartC_Sheet1.Cells(i4, 0).Text
            dr("MName") = sprPartC_Sheet1.Cells(i4, 1).Text
            dr("LName") = sprPartC_Sheet1.Cells(i4, 2).Text
            dr("Address1") = sprPartC_Sheet1.Cells(i4, 3).Text
            dr("Address2") = sprPartC_Sheet1.Cells(i4, 4).Text
            dr("Address3") = sprPartC_Sheet1.Cells(i4, 5).Text
            dr("Address4") = sprPartC_Sheet1.Cells(i4, 6).Text
            dr("StateName") = sprPartC_Sheet1.Cells(i4, 7).Text
            dr("Pin") = sprPartC_Sheet1.Cells(i4, 8).Text
            dr("IsCompany") = sprPartC_Sheet1.Cells(i4, 9).Text
            dr("ClassOfShare") = sprPartC_Sheet1.Cells(i4, 10).Text
            ' The share count and nominal value are stored as raw cell text without Val, unlike
            ' the matching columns saved from sprPartB.
            dr("NoOfShare") = sprPartC_Sheet1.Cells(i4, 11).Text
            dr("NominalValueOfInvestment") = sprPartC_Sheet1.Cells(i4, 12).Text
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i5 As Integer
        ' Each sprPartD row has the same name and address columns as sprPartB. The state goes into
        ' a column named State rather than StateName, and four amounts follow in columns 9 to 12.
        For i5 = 0 To sprPartD_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("FName") = sprPartD_Sheet1.Cells(i5, 0).Text
            dr("MName") = sprPartD_Sheet1.Cells(i5, 1).Text
            dr("LName") = sprPartD_Sheet1.Cells(i5, 2).Text
            dr("Address1") = sprPartD_Sheet1.Cells(i5, 3).Text
            dr("Address2") = sprPartD_Sheet1.Cells(i5, 4).Text
            dr("Address3") = sprPartD_Sheet1.Cells(i5, 5).Text
            dr("Address4") = sprPartD_Sheet1.Cells(i5, 6).Text
            dr("State") = sprPartD_Sheet1.Cells(i5, 7).Text
            dr("Pin") = sprPartD_Sheet1.Cells(i5, 8).Text
            dr("ValueOfContribution") = Val(sprPartD_Sheet1.Cells(i5, 9).Value)
            dr("Amount115") = Val(sprPartD_Sheet1.Cells(i5, 10).Value)
            dr("Amount113") = Val(sprPartD_Sheet1.Cells(i5, 11).Value)
            dr("ValueOfObjective") = Val(sprPartD_Sheet1.Cells(i5, 12).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i8 As Integer
        ' AOPTrustOtherDetails1 gets one row per sprOtherDetails1 line: an approval date as text
        ' and a registration number.
        For i8 = 0 To sprOtherDetails1_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("ApprovalDate") = sprOtherDetails1_Sheet1.Cells(i8, 0).Text
            ' RegistrationNo passes through Val, so only the leading numeric part of the cell is
            ' kept. A value such as "12/AB" would save 12.
            dr("RegistrationNo") = Val(sprOtherDetails1_Sheet1.Cells(i8, 1).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from ScheduleJ_A1 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleJ_A1 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim d6 As Integer
        ' ScheduleJ_A1 takes one row per sprSchKPartB line: balances, amounts received, applied
        ' and deposited back, a financial year kept as text, the closing balance, and two
        ' investment figures.
        For d6 = 0 To sprSchKPartB_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            ' CorpusDonation takes the cell's raw Value with neither Val nor Text applied, so it
            ' receives whatever object the cell holds without conversion.
            dr("CorpusDonation") = sprSchKPartB_Sheet1.Cells(d6, 0).Value
            dr("OpeningBlc") = Val(sprSchKPartB_Sheet1.Cells(d6, 1).Value)
            dr("ReceivedCorpus") = Val(sprSchKPartB_Sheet1.Cells(d6, 2).Value)
            dr("AppliedPY") = Val(sprSchKPartB_Sheet1.Cells(d6, 3).Value)
            dr("AmtDepositedBack") = Val(sprSchKPartB_Sheet1.Cells(d6, 4).Value)
            dr("FinacialYr") = sprSchKPartB_Sheet1.Cells(d6, 5).Text
            dr("ClosingBlc") = Val(sprSchKPartB_Sheet1.Cells(d6, 6).Value)
            dr("Investment_11_5") = Val(sprSchKPartB_Sheet1.Cells(d6, 7).Value)
            dr("Investment_11_5_Other") = Val(sprSchKPartB_Sheet1.Cells(d6, 8).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from ScheduleJ_A2 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleJ_A2 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim d7 As Integer
        ' ScheduleJ_A2 has the ScheduleJ_A1 layout without the corpus column, so every field sits
        ' one column further left, starting with the opening balance at column 0.
        For d7 = 0 To sprSchjA2_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("OpeningBlc") = Val(sprSchjA2_Sheet1.Cells(d7, 0).Value)
            dr("LoanBorrow") = Val(sprSchjA2_Sheet1.Cells(d7, 1).Value)
            dr("AppliedPY") = Val(sprSchjA2_Sheet1.Cells(d7, 2).Value)
            dr("Repayment") = Val(sprSchjA2_Sheet1.Cells(d7, 3).Value)
            dr("FinacialYr") = sprSchjA2_Sheet1.Cells(d7, 4).Text
            dr("ClosingBlc") = Val(sprSchjA2_Sheet1.Cells(d7, 5).Value)
            dr("Investment_11_5") = Val(sprSchjA2_Sheet1.Cells(d7, 6).Value)
            dr("Investment_11_5_Other") = Val(sprSchjA2_Sheet1.Cells(d7, 7).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' ScheduleK collects the rows of five sheets in one table. It is deleted once, filled by
        ' five loops, and saved with a single UpdateDataSet after the last loop. The Flag column
        ' records which sheet each row came from, 1 to 5.
        StrSql = "Delete from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        ' K4 is a Short, unlike the other counters, so its loop cannot go past 32767 rows without
        ' overflowing.
        Dim K As Integer, K1 As Integer, K2 As Integer, K3 As Integer, K4 As Short
        For K = 0 To sprSchK_PointA_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            ' The point A sheet has its own column order. State and pin come right after two
            ' address lines, PAN and Aadhaar follow, and Address4, middle name and last name sit
            ' at columns 8 to 10.
            dr("Flag") = 1
            dr("FName") = sprSchK_PointA_Sheet1.Cells(K, 0).Text
            dr("Address1") = sprSchK_PointA_Sheet1.Cells(K, 1).Text
            dr("Address2") = sprSchK_PointA_Sheet1.Cells(K, 2).Text
            dr("StateName") = sprSchK_PointA_Sheet1.Cells(K, 3).Text
            dr("Pin") = sprSchK_PointA_Sheet1.Cells(K, 4).Text
            dr("Address3") = sprSchK_PointA_Sheet1.Cells(K, 5).Text
            dr("PAN") = sprSchK_PointA_Sheet1.Cells(K, 6).Text
            dr("AadharNo") = sprSchK_PointA_Sheet1.Cells(K, 7).Text
            dr("Address4") = sprSchK_PointA_Sheet1.Cells(K, 8).Text
            dr("MName") = sprSchK_PointA_Sheet1.Cells(K, 9).Text
            dr("LName") = sprSchK_PointA_Sheet1.Cells(K, 10).Text
            dt.Rows.Add(dr)
        Next
        ' Point B rows store no Pin and no PAN. The Aadhaar number is read from column 8.
        For K1 = 0 To sprSchK_PointB_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("Flag") = 2
            dr("FName") = sprSchK_PointB_Sheet1.Cells(K1, 0).Text
            dr("MName") = sprSchK_PointB_Sheet1.Cells(K1, 1).Text
            dr("LName") = sprSchK_PointB_Sheet1.Cells(K1, 2).Text
            dr("Address1") = sprSchK_PointB_Sheet1.Cells(K1, 3).Text
            dr("Address2") = sprSchK_PointB_Sheet1.Cells(K1, 4).Text
            dr("Address3") = sprSchK_PointB_Sheet1.Cells(K1, 5).Text
            dr("Address4") = sprSchK_PointB_Sheet1.Cells(K1, 6).Text
            dr("StateName") = sprSchK_PointB_Sheet1.Cells(K1, 7).Text
            dr("AadharNo") = sprSchK_PointB_Sheet1.Cells(K1, 8).Text
            dt.Rows.Add(dr)
        Next
        ' Points C and D share one layout: three name parts, four address lines, state, pin, PAN
        ' and Aadhaar in columns 0 to 10.
        For K2 = 0 To sprSchK_PointC_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("Flag") = 3
            dr("FName") = sprSchK_PointC_Sheet1.Cells(K2, 0).Text
            dr("MName") = sprSchK_PointC_Sheet1.Cells(K2, 1).Text
            dr("LName") = sprSchK_PointC_Sheet1.Cells(K2, 2).Text
            dr("Address1") = sprSchK_PointC_Sheet1.Cells(K2, 3).Text
            dr("Address2") = sprSchK_PointC_Sheet1.Cells(K2, 4).Text
            dr("Address3") = sprSchK_PointC_Sheet1.Cells(K2, 5).Text
            dr("Address4") = sprSchK_PointC_Sheet1.Cells(K2, 6).Text
            dr("StateName") = sprSchK_PointC_Sheet1.Cells(K2, 7).Text
            dr("Pin") = sprSchK_PointC_Sheet1.Cells(K2, 8).Text
            dr("PAN") = sprSchK_PointC_Sheet1.Cells(K2, 9).Text
            dr("AadharNo") = sprSchK_PointC_Sheet1.Cells(K2, 10).Text
            dt.Rows.Add(dr)
        Next
        For K3 = 0 To sprSchK_PointD_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            ' Flags 4 and 5 are assigned as strings while 1 to 3 are integers. The column's data
            ' type decides how both forms are stored.
            dr("Flag") = "4"
            dr("FName") = sprSchK_PointD_Sheet1.Cells(K3, 0).Text
            dr("MName") = sprSchK_PointD_Sheet1.Cells(K3, 1).Text
            dr("LName") = sprSchK_PointD_Sheet1.Cells(K3, 2).Text
            dr("Address1") = sprSchK_PointD_Sheet1.Cells(K3, 3).Text
            dr("Address2") = sprSchK_PointD_Sheet1.Cells(K3, 4).Text
            dr("Address3") = sprSchK_PointD_Sheet1.Cells(K3, 5).Text
            dr("Address4") = sprSchK_PointD_Sheet1.Cells(K3, 6).Text
            dr("StateName") = sprSchK_PointD_Sheet1.Cells(K3, 7).Text
            dr("Pin") = sprSchK_PointD_Sheet1.Cells(K3, 8).Text
            dr("PAN") = sprSchK_PointD_Sheet1.Cells(K3, 9).Text
            dr("AadharNo") = sprSchK_PointD_Sheet1.Cells(K3, 10).Text
            dt.Rows.Add(dr)
        Next
        ' Unlike the four loops above, this one uses Rows.Count, so every row of sprSchLNamePY is
        ' written, blank ones included. Each row saves only three name parts and three address
        ' lines under Flag 5.
        For K4 = 0 To sprSchLNamePY_Sheet1.Rows.Count - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("Flag") = "5"
            dr("FName") = sprSchLNamePY_Sheet1.Cells(K4, 0).Text
            dr("MName") = sprSchLNamePY_Sheet1.Cells(K4, 1).Text
            dr("LName") = sprSchLNamePY_Sheet1.Cells(K4, 2).Text
            dr("Address1") = sprSchLNamePY_Sheet1.Cells(K4, 3).Text
            dr("Address2") = sprSchLNamePY_Sheet1.Cells(K4, 4).Text
            dr("Address3") = sprSchLNamePY_Sheet1.Cells(K4, 5).Text
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' DetailsOfProject gets one row per sprProjectDetails line, with project name, nature of
        ' activity and classification, all stored as text.
        StrSql = "Delete from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim h As Integer
        For h = 0 To sprProjectDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("ProjectName") = sprProjectDetails_Sheet1.Cells(h, 0).Text
            dr("NatureOfActivity") = sprProjectDetails_Sheet1.Cells(h, 1).Text
            dr("Classification") = sprProjectDetails_Sheet1.Cells(h, 2).Text
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' AOPTrustUnderITADtls stores six text columns per sprRegApprUnderITADtls row. Dates and
        ' approval numbers are kept exactly as displayed.
        StrSql = "Delete from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i10 As Integer
        For i10 = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("AOPSec") = sprRegApprUnderITADtls_Sheet1.Cells(i10, 0).Text
            dr("AOPOthSec") = sprRegApprUnderITADtls_Sheet1.Cells(i10, 1).Text
            dr("AOPDate") = sprRegApprUnderITADtls_Sheet1.Cells(i10, 2).Text
            dr("AOPApproveNo") = sprRegApprUnderITADtls_Sheet1.Cells(i10, 3).Text
            dr("AOPAppAuth") = sprRegApprUnderITADtls_Sheet1.Cells(i10, 4).Text
            dr("AppnForRegAsPerNewProv") = sprRegApprUnderITADtls_Sheet1.Cells(i10, 5).Text
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' AOPTrustUnderOthITADtls follows the same pattern with six text columns from
        ' sprRegApprUnderOthITADtls.
        StrSql = "Delete from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i11 As Integer
        For i11 = 0 To sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("AOPTrustUndLaw") = sprRegApprUnderOthITADtls_Sheet1.Cells(i11, 0).Text
            dr("AOPTrustDate") = sprRegApprUnderOthITADtls_Sheet1.Cells(i11, 1).Text
            dr("AOPTrustReg") = sprRegApprUnderOthITADtls_Sheet1.Cells(i11, 2).Text
            dr("AOPRegNo") = sprRegApprUnderOthITADtls_Sheet1.Cells(i11, 3).Text
            dr("AOPTrustAuth") = sprRegApprUnderOthITADtls_Sheet1.Cells(i11, 4).Text
            dr("AOPRegDate") = sprRegApprUnderOthITADtls_Sheet1.Cells(i11, 5).Text
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        StrSql = "Delete from ScheduleLA  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleLA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i18 As Integer
        ' RowCount includes every row of sprSchLA, so blank rows are saved too. Column 0 is never
        ' read.
        For i18 = 0 To sprSchLA_Sheet1.RowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            ' BooksMaintained is taken from the cell's Tag, not its displayed text, so it stores
            ' whatever value was attached to the cell. VoluntaryContribution is the text of column
            ' 2.
            dr("BooksMaintained") = sprSchLA_Sheet1.Cells(i18, 1).Tag
            dr("VoluntaryContribution") = sprSchLA_Sheet1.Cells(i18, 2).Text
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' ScheduleET always gets exactly one row, built from fixed cells in column 2 of sprET.
        ' Rows 0 to 5 give text answers and a date, and rows 7 to 13 give amounts through Val. Row
        ' 6 is not read.
        StrSql = "Delete from ScheduleET  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleET where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        dr = dt.NewRow()
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strAY.ToString
        dr("BooksMaintained") = sprET_Sheet1.Cells(0, 2).Text
        dr("RecordOfViluntary") = sprET_Sheet1.Cells(1, 2).Text
        dr("RecordOfPerson") = sprET_Sheet1.Cells(2, 2).Text
        dr("AccountAudited") = sprET_Sheet1.Cells(3, 2).Text
        dr("DateOfAudit") = sprET_Sheet1.Cells(4, 2).Text
        dr("rule17CA") = sprET_Sheet1.Cells(5, 2).Text
        dr("OpeningBal") = Val(sprET_Sheet1.Cells(7, 2).Value)
        dr("VoluntaryContribution") = Val(sprET_Sheet1.Cells(8, 2).Value)
        dr("TotalVoluntary") = Val(sprET_Sheet1.Cells(9, 2).Value)
        dr("AmtDistributed") = Val(sprET_Sheet1.Cells(10, 2).Value)
        dr("AmtSpent") = Val(sprET_Sheet1.Cells(11, 2).Value)
        dr("TotalAmt") = Val(sprET_Sheet1.Cells(12, 2).Value)
        dr("ClosingBal") = Val(sprET_Sheet1.Cells(13, 2).Value)
        dt.Rows.Add(dr)
        Connect.UpdateDataSet(StrSql, dt)

        ' ScheduleVC also always gets one row, even when every cell is blank, in which case every
        ' amount saves as 0.
        StrSql = "Delete from ScheduleVC  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        dr = dt.NewRow()
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("AY") = strAY.ToString
        ' The amounts come from column 4 of sprVC at fixed rows 1 to 3, 5 to 10, 12 to 17 and 19
        ' to 21. Rows 0, 4, 11 and 18 are not read.
        dr("Local_corpus") = Val(sprVC_Sheet1.Cells(1, 4).Value)
        dr("Local_corpus80G2b") = Val(sprVC_Sheet1.Cells(2, 4).Value)
        dr("Local_corpusOth") = Val(sprVC_Sheet1.Cells(3, 4).Value)
        dr("GrantsReceivedFormGovt") = Val(sprVC_Sheet1.Cells(5, 4).Value)
        dr("GrantsReceivedFromCompanie") = Val(sprVC_Sheet1.Cells(6, 4).Value)
        dr("OtherSpecificGrants") = Val(sprVC_Sheet1.Cells(7, 4).Value)
        dr("Local_other") = Val(sprVC_Sheet1.Cells(8, 4).Value)
        dr("TotLocalother") = Val(sprVC_Sheet1.Cells(9, 4).Value)
        dr("Local_Voluntary") = Val(sprVC_Sheet1.Cells(10, 4).Value)
        dr("TotForeign_corpus") = Val(sprVC_Sheet1.Cells(12, 4).Value)
        dr("Foreign_corpus") = Val(sprVC_Sheet1.Cells(13, 4).Value)
        dr("Foreign_corpusOth") = Val(sprVC_Sheet1.Cells(14, 4).Value)
        dr("Foreign_other") = Val(sprVC_Sheet1.Cells(15, 4).Value)
        dr("Foreign_Foreign") = Val(sprVC_Sheet1.Cells(16, 4).Value)
        dr("TotalContribution") = Val(sprVC_Sheet1.Cells(17, 4).Value)
        dr("Aggregate") = Val(sprVC_Sheet1.Cells(19, 4).Value)
        dr("donation5per") = Val(sprVC_Sheet1.Cells(20, 4).Value)
        dr("Donation115BBC") = Val(sprVC_Sheet1.Cells(21, 4).Value)
        dt.Rows.Add(dr)
        Connect.UpdateDataSet(StrSql, dt)

        ' AOPTrustScheduleAI is not deleted first. The existing row, if any, is updated in place,
        ' so any column this method does not set keeps its stored value.
        StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim dr12 As DataRow
        Dim DataRowA12 As Boolean
        ' When rows come back, only the first is edited. Otherwise a new row is keyed with the
        ' assessee and year, and DataRowA12 records that it still has to be added to the table.
        If dt.Rows.Count > 0 Then
            dr12 = dt.Rows(0)
            DataRowA12 = False
        Else
            dr12 = dt.NewRow()
            dr12("AssesseeNo") = intAssesseeNo.ToString
            dr12("AY") = strAY.ToString
            DataRowA12 = True
        End If
        ' The first nine fields come from text boxes holding receipt and income figures.
        dr12("RecptMainObjAI") = Val(txtSchAIRec.Text)
        dr12("RecptsIncidentalObjAI") = Val(txtSchAIIncidental.Text)
        dr12("RentAI") = Val(txtSchAIRent.Text)
        dr12("CommissionAI") = Val(txtSchAIComm.Text)
        dr12("DividendIncomeAI") = Val(txtSchAIDivident.Text)
        dr12("InterestIncomeAI") = Val(txtSchAIInterest.Text)
        dr12("AgricultureIncomeAI") = Val(txtSchAIAgri.Text)
        dr12("TotalofOtherIncomesAI") = Val(txtSchAIOtherInc.Text)
        dr12("TotalAIIncomeAI") = Val(txtSchAITot.Text)
        ' Column names and control names do not pair up by name from here on. For example,
        ' DonationER2 takes txtSchAINetConsdrnTrnsfrCapAsst and ShlrshipER2 takes
        ' txtAmtExemption11D2017, so each pairing must be kept exactly as written when editing.
        dr12("DonationER2") = Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)
        dr12("ShlrshipER2") = Val(txtAmtExemption11D2017.Text)
        dr12("DonationER") = Val(txtVolContribution.Text)
        dr12("ForegTrvExpER2") = Val(txtVoluntryCorpus.Text)
        dr12("CommissionER2") = Val(txtAmtDsllwblUs111RWS40AIA.Text)
        ' Expense figures come from column 1 of sprER20 at fixed rows 1 to 15, 18 to 27, 29 to 35,
        ' 39 to 44 and 47 to 49. Rows 0, 16, 17, 28, 36 to 38, 45 and 46 are not read.
        dr12("RentER") = Val(sprER20_Sheet1.Cells(1, 1).Value)
        dr12("RepairER") = Val(sprER20_Sheet1.Cells(2, 1).Value)
        dr12("CompensationER") = Val(sprER20_Sheet1.Cells(3, 1).Value)
        dr12("InsuranceER") = Val(sprER20_Sheet1.Cells(4, 1).Value)
        dr12("WorkStafWelfareExpER") = Val(sprER20_Sheet1.Cells(5, 1).Value)
        dr12("EntertainHospitER") = Val(sprER20_Sheet1.Cells(6, 1).Value)
        dr12("AdvertisementER") = Val(sprER20_Sheet1.Cells(7, 1).Value)
        dr12("CommissionER") = Val(sprER20_Sheet1.Cells(8, 1).Value)
        dr12("RoyaltyER") = Val(sprER20_Sheet1.Cells(9, 1).Value)
        dr12("PrfnlCsulncyFeeER") = Val(sprER20_Sheet1.Cells(10, 1).Value)
        dr12("CovncTrvlExpER") = Val(sprER20_Sheet1.Cells(11, 1).Value)
        dr12("ForegTrvExpER") = Val(sprER20_Sheet1.Cells(12, 1).Value)
        dr12("ShlrshipER") = Val(sprER20_Sheet1.Cells(13, 1).Value)
        dr12("GiftER") = Val(sprER20_Sheet1.Cells(14, 1).Value)
        dr12("DepAmoztionER") = Val(sprER20_Sheet1.Cells(15, 1).Value)
        dr12("OthThanCorpusER") = Val(sprER20_Sheet1.Cells(18, 1).Value)
        dr12("RatesTaxPaidPayGovtER") = Val(sprER20_Sheet1.Cells(19, 1).Value)
        dr12("AuditFeeER") = Val(sprER20_Sheet1.Cells(20, 1).Value)
        dr12("TotothRevExpER") = Val(sprER20_Sheet1.Cells(21, 1).Value)
        dr12("ExpTotalER") = Val(sprER20_Sheet1.Cells(22, 1).Value)
        dr12("BadDebtsER") = Val(sprER20_Sheet1.Cells(23, 1).Value)
        dr12("ProvisionER") = Val(sprER20_Sheet1.Cells(24, 1).Value)
        dr12("InterestER") = Val(sprER20_Sheet1.Cells(25, 1).Value)
        dr12("ProvisionER2") = Val(sprER20_Sheet1.Cells(26, 1).Value)
        dr12("InterestER2") = Val(sprER20_Sheet1.Cells(27, 1).Value)
        dr12("RentER2") = Val(sprER20_Sheet1.Cells(29, 1).Value)
        dr12("RepairER2") = Val(sprER20_Sheet1.Cells(30, 1).Value)
        dr12("CorpusER") = Val(sprER20_Sheet1.Cells(31, 1).Value)
        dr12("CompensationER2") = Val(sprER20_Sheet1.Cells(32, 1).Value)
        dr12("ER111c") = Val(sprER20_Sheet1.Cells(33, 1).Value)
        dr12("ERTrust") = Val(sprER20_Sheet1.Cells(34, 1).Value)
        dr12("EROthDis") = Val(sprER20_Sheet1.Cells(35, 1).Value)
        dr12("InsuranceER2") = Val(sprER20_Sheet1.Cells(39, 1).Value)
        dr12("WorkStafWelfareExpER2") = Val(sprER20_Sheet1.Cells(40, 1).Value)
        dr12("EntertainHospitER2") = Val(sprER20_Sheet1.Cells(41, 1).Value)
        dr12("AdvertisementER2") = Val(sprER20_Sheet1.Cells(42, 1).Value)
        dr12("AuditFeeER2") = Val(sprER20_Sheet1.Cells(43, 1).Value)
        dr12("BarrowedFund") = Val(sprER20_Sheet1.Cells(44, 1).Value)
        dr12("F1") = Val(sprER20_Sheet1.Cells(47, 1).Value)
        dr12("F2") = Val(sprER20_Sheet1.Cells(48, 1).Value)
        dr12("F3") = Val(sprER20_Sheet1.Cells(49, 1).Value)
        ' The capital-expense fields again pair columns with differently named boxes. For example,
        ' TotofCapExpEC takes txtECBorrowedFund.
        dr12("AddCapWorkEC") = Val(txtSchECCapitalWork19.Text)
        dr12("AcqtFixAsstEC") = Val(txtECAcqtFixAsst.Text)
        dr12("AddCapWorkEC2") = Val(txtECExetnus111A.Text)
        dr12("NetTrasferCapAsstEC") = Val(txtECOtherCapitalExp.Text)
        dr12("TotofAddCapAcqEC") = Val(txtECTotofOthCapExp.Text)
        dr12("Exetnus111AEC") = Val(txtECIncDerFrmPrprty.Text)
        dr12("NetTranfCapAssExeus111AEC") = Val(txtECIncDeemdPrcdngYr.Text)
        dr12("TotofOthCapExpEC") = Val(txtECEarlierYrIncUpto15Per.Text)
        dr12("TotofCapExpEC") = Val(txtECBorrowedFund.Text)
        dr12("NetTranfCapAssExeus111AEC2") = Val(txtECTotOthInc.Text)
        dr12("ECCorpusFund") = Val(txtECCorpusFund.Text)
        dr12("ECIncAccumulatedEarlierYr") = Val(txtECIncAccumulatedEarlierYr.Text)
        dr12("AmountNotPaidPY") = Val(txtAmountNotPaidPY.Text)
        dr12("AmountPaidPY") = Val(txtAmountPaidPY.Text)

        ' The eleven values in column 1 of spr115TD, rows 0 to 10 in order, fill the remaining
        ' AOPTrustScheduleAI fields.
        dr12("FMVTotTrustInstTD") = Val(spr115TD_Sheet1.Cells(0, 1).Value)
        dr12("LessTotLiaTrustInstTD") = Val(spr115TD_Sheet1.Cells(1, 1).Value)
        dr12("NetValAsstTD") = Val(spr115TD_Sheet1.Cells(2, 1).Value)
        dr12("FMVAsstAcqrdRfrdSec101TD") = Val(spr115TD_Sheet1.Cells(3, 1).Value)
        dr12("FMVAsstAcqPeriodFromDateCrtnTD") = Val(spr115TD_Sheet1.Cells(4, 1).Value)
        dr12("FMVAsstTrnfsrdSec115TD2TD") = Val(spr115TD_Sheet1.Cells(5, 1).Value)
        dr12("FMVTotalTD") = Val(spr115TD_Sheet1.Cells(6, 1).Value)
        dr12("LiabilityRespectofAsset4AboveTD") = Val(spr115TD_Sheet1.Cells(7, 1).Value)
        dr12("AccretedIncomeSection115TD") = Val(spr115TD_Sheet1.Cells(8, 1).Value)
        dr12("AddIncPay115TDMarginalRateTD") = Val(spr115TD_Sheet1.Cells(9, 1).Value)
        dr12("InterestPayable115TETD") = Val(spr115TD_Sheet1.Cells(10, 1).Value)
        ' Only a new row is added here. An existing row was edited in place and already belongs to
        ' dt, so adding it again would fail.
        If DataRowA12 Then
            dt.Rows.Add(dr12)
        End If
        ' UpdateDataSet is handed the same select text either way, so it has to write both an
        ' edited row and a newly added one.
        Connect.UpdateDataSet(StrSql, dt)

        ' AOPTrust115TDBank is rebuilt from spr115TDDetails: bank and branch, BSR code, challan
        ' serial number and deposit date as text, and the amount through Val.
        StrSql = "Delete from AOPTrust115TDBank  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrust115TDBank where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i14 As Integer
        For i14 = 0 To spr115TDDetails_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("NameBankBranch") = spr115TDDetails_Sheet1.Cells(i14, 0).Text
            dr("BSRCode") = spr115TDDetails_Sheet1.Cells(i14, 1).Text
            dr("SrlNoOfChaln") = spr115TDDetails_Sheet1.Cells(i14, 2).Text
            dr("DateDep") = spr115TDDetails_Sheet1.Cells(i14, 3).Text
            dr("Amount115TD") = Val(spr115TDDetails_Sheet1.Cells(i14, 4).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' AOPTrustScheduleIE uses the same update-or-add steps as ScheduleAI. This select compares
        ' AssesseeNo without quotes around the number.
        StrSql = "select * from AOPTrustScheduleIE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim dr14 As DataRow
        Dim DataRowA14 As Boolean = False
        ' DataRowA14 is set in both branches, so its False initial value never decides anything.
        ' Only the first existing row is edited.
        If dt.Rows.Count > 0 Then
            dr14 = dt.Rows(0)
            DataRowA14 = False
        Else
            dr14 = dt.NewRow()
            dr14("AssesseeNo") = intAssesseeNo.ToString
            dr14("AY") = strAY.ToString
            DataRowA14 = True
        End If
        dr14("IE1_TotRcptVoluntaryContr") = Val(txtTotRcptVoluntaryContr.Text)
        dr14("IE1_AppIncTwrdsObjInstn") = Val(txtAppIncTwrdsObjInstn.Text)
        dr14("IE1_AccmltnOfInc") = Val(txtAccmltnOfInc.Text)

        ' The IE2 group mixes a combo answer, stored as text, with four income figures under house
        ' property, business, capital gains and other sources.
        dr14("IE2_TotRcptVoluntaryContr") = Val(txtIE2TotRcptVoluntaryContr.Text)
        dr14("IE2_AppIncTwrdsObjInstn") = Val(txtIE2AppIncTwrdsObjInstn.Text)
        dr14("IE2_AccmltnOfInc") = Val(txtIE2AccmltnOfInc.Text)
        dr14("IE2_AnyIncomeTaxable") = cboIE2AnyIncomeTaxable.Text
        dr14("IE2_IncomeFromHP") = Val(txtIE2IncomeFromHP.Text)
        dr14("IE2_IncomeFromBP") = Val(txtIE2IncomeFromBP.Text)
        dr14("IE2_IncomeFromCG") = Val(txtIE2IncomeFromCG.Text)
        dr14("IE2_IncomeFromOS") = Val(txtIE2IncomeFromOS.Text)
        ' As with ScheduleAI, only a freshly created row is added. An edited row is already part
        ' of dt.
        If DataRowA14 Then
            dt.Rows.Add(dr14)
        End If
        Connect.UpdateDataSet(StrSql, dt)


        ' AOPTrustSchIEIII gets one row per sprSchduleIE3 line: objective and address text in
        ' columns 0 to 7, then four amounts in columns 8 to 11.
        StrSql = "Delete from AOPTrustSchIEIII  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i16 As Integer
        For i16 = 0 To sprSchduleIE3_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("ObjectiveOfInstitution") = sprSchduleIE3_Sheet1.Cells(i16, 0).Text
            dr("FlatDoorBlockNumber") = sprSchduleIE3_Sheet1.Cells(i16, 1).Text
            dr("PremisesBuildingName") = sprSchduleIE3_Sheet1.Cells(i16, 2).Text
            dr("RoadStreetPostOffice") = sprSchduleIE3_Sheet1.Cells(i16, 3).Text
            dr("AreaLocality") = sprSchduleIE3_Sheet1.Cells(i16, 4).Text
            dr("TownCityDistrict") = sprSchduleIE3_Sheet1.Cells(i16, 5).Text
            dr("StateCodeIE") = sprSchduleIE3_Sheet1.Cells(i16, 6).Text
            dr("PinCode") = sprSchduleIE3_Sheet1.Cells(i16, 7).Text
            dr("TotRcptVoluntaryContr") = Val(sprSchduleIE3_Sheet1.Cells(i16, 8).Value)
            dr("GovtGrants") = Val(sprSchduleIE3_Sheet1.Cells(i16, 9).Value)
            dr("AmountAppliedObj") = Val(sprSchduleIE3_Sheet1.Cells(i16, 10).Value)
            dr("BalanceAccumulated") = Val(sprSchduleIE3_Sheet1.Cells(i16, 11).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' AOPTrustSchIEIV matches the IEIII layout for columns 0 to 7. It then holds three
        ' amounts, with gross annual receipts in place of the contributions and grants columns.
        StrSql = "Delete from AOPTrustSchIEIV  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim i17 As Integer
        For i17 = 0 To sprSchduleIE4_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("ObjectiveOfInstitution") = sprSchduleIE4_Sheet1.Cells(i17, 0).Text
            dr("FlatDoorBlockNumber") = sprSchduleIE4_Sheet1.Cells(i17, 1).Text
            dr("PremisesBuildingName") = sprSchduleIE4_Sheet1.Cells(i17, 2).Text
            dr("RoadStreetPostOffice") = sprSchduleIE4_Sheet1.Cells(i17, 3).Text
            dr("AreaLocality") = sprSchduleIE4_Sheet1.Cells(i17, 4).Text
            dr("TownCityDistrict") = sprSchduleIE4_Sheet1.Cells(i17, 5).Text
            dr("StateCodeIE") = sprSchduleIE4_Sheet1.Cells(i17, 6).Text
            dr("PinCode") = sprSchduleIE4_Sheet1.Cells(i17, 7).Text
            dr("GrossAnnualReceipts") = Val(sprSchduleIE4_Sheet1.Cells(i17, 8).Value)
            dr("AmountAppliedObj") = Val(sprSchduleIE4_Sheet1.Cells(i17, 9).Value)
            dr("BalanceAccumulated") = Val(sprSchduleIE4_Sheet1.Cells(i17, 10).Value)

            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' ScheduleD gets one row per sprScheduleD line. Year, reason and description are kept as
        ' text, and five amounts go through Val.
        StrSql = "Delete from ScheduleD  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from ScheduleD where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        Dim d18 As Integer
        For d18 = 0 To sprScheduleD_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("AppliedYear") = sprScheduleD_Sheet1.Cells(d18, 0).Text
            dr("AmountAppliedPY") = Val(sprScheduleD_Sheet1.Cells(d18, 1).Value)
            dr("DeemedApplicationReason") = sprScheduleD_Sheet1.Cells(d18, 2).Text
            dr("ReasonDesc") = sprScheduleD_Sheet1.Cells(d18, 3).Text
            dr("AmountToBeApplied") = Val(sprScheduleD_Sheet1.Cells(d18, 4).Value)
            dr("AmountAppliedCurrAY") = Val(sprScheduleD_Sheet1.Cells(d18, 5).Value)
            dr("AmountNotAppliedCurrAY") = Val(sprScheduleD_Sheet1.Cells(d18, 6).Value)
            dr("BalanceAmount") = Val(sprScheduleD_Sheet1.Cells(d18, 7).Value)
            dt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' FinITR7BS holds balance-sheet lines as pairs of a description key and an amount.
        StrSql = "Delete from FinITR7BS  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        Connect.RunSql(StrSql)
        StrSql = "Select * from FinITR7BS where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(StrSql)

        ' i14 is reused from the bank-details loop. Its old value does not matter because the For
        ' statement resets it to 0.
        For i14 = 0 To sprBalanceSheet_Sheet1.NonEmptyRowCount - 1
            ' Only rows whose column 6 cell carries a Tag are saved. Tag is an Object, and VB's
            ' late-bound comparison treats Nothing as equal to "", so untagged cells are skipped
            ' just like empty-tagged ones. A 40-row sheet with 25 tagged cells yields 25 rows.
            If sprBalanceSheet_Sheet1.Cells(i14, 6).Tag <> "" Then
                dr = dt.NewRow()
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("AY") = strAY.ToString
                ' The stored description is the cell's Tag, not any visible label, so each saved
                ' line is identified by its tag.
                dr("BSDesc") = sprBalanceSheet_Sheet1.Cells(i14, 6).Tag
                dr("BSAmount") = Val(sprBalanceSheet_Sheet1.Cells(i14, 6).Value)
                dt.Rows.Add(dr)
            End If
        Next
        Connect.UpdateDataSet(StrSql, dt)

        ' This message is reached only after every table above has been processed without an
        ' exception. No failure message is set anywhere in this method.
        lblSave.Text = "Data Saved Successfully..."


    End Sub

End Class
