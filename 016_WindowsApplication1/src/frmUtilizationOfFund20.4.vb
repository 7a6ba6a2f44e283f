' Saves every section of the trust return form for the current assessee and assessment year,
' taking values from text boxes, combo boxes, masked date boxes and grid sheets. Most tables are
' rewritten in the same way: a delete through RunSql clears the rows for the AssesseeNo and AY
' pair, GetTable runs a select with the same filter to get an empty table with the right columns,
' new DataRows are filled and added, and the table goes to UpdateDataSet along with that select
' text. The Schedule AI and Schedule IE tables are handled differently: an existing row is edited
' in place, and a row is added only when none exists. The method reads the shared fields
' intAssesseeNo, strAY and dblTrustBP, which must already be set, and reuses the shared StrSql
' string for every statement.
Imports System.Math
Imports Microsoft.Office.Interop
Partial Public Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments; all input comes from the form's controls and the shared fields. StrSql,
    ''' dTableSet and dRow are reused by every block, so each block sets all three before it uses
    ''' them. No transaction is opened here, and the blocks run one after another in the order
    ''' written.
    ''' </summary>
    Public Sub SaveOrUpdate()
        ' Loop index shared by every grid block; each For statement restarts it at 0.
        Dim intCnt As Integer
        ' Used only in the Schedule IE block, to record whether the row fetched there is new and
        ' must be appended.
        Dim blnAdd As Boolean

        ' Deleting first is what makes this a replace: the select below then returns no rows, so
        ' the table holds only the row built here. Without the delete, each save would add another
        ' row for the same assessee and year.
        StrSql = "Delete from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        RunSql(StrSql)
        ' Uses the same filter as the delete, so the result is an empty table that still has this
        ' table's columns. The same text is later passed to UpdateDataSet.
        StrSql = "Select * from AOPTrustDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        Dim dTableSet As DataTable
        Dim dRow As DataRow
        dTableSet = GetTable(StrSql)
        ' NewRow returns a row that is not yet attached, with the table's columns. Every column
        ' name used below must exist in the table, or the DataRow indexer throws an
        ' ArgumentException.
        dRow = dTableSet.NewRow
        ' Every table in this method is keyed by this AssesseeNo and AY pair, and both are stored
        ' as strings.
        dRow("AssesseeNo") = intAssesseeNo.ToString
        dRow("AY") = strAY.ToString
        ' Combo boxes are stored by their displayed Text, which is empty when nothing has been
        ' chosen.
        dRow("ReturnFurnished") = cboReturnFurnished.Text
        dRow("Us10ExemptDesc1") = cboSecExemptionClaimed.Text
        ' Val reads the leading number from the text and stops at the first character it cannot
        ' use. For example, "2500" gives 2500, "" gives 0, and "1,000" gives 1 because the comma
        ' ends the number.
        dRow("AmtApplied") = Val(txtAmtApplied.Text)
        dRow("AmtApplied111A") = Val(txtAmtApplied111A.Text)
        ' Several columns take their value from a control with an unrelated name, such as this
        ' column being filled from txt7Total. This line-by-line mapping is the only link between
        ' the box and the column.
        dRow("Us10ExemptAmt1") = Val(txt7Total.Text)
        dRow("AmtAppliedRepayment") = Val(txtAmtAppliedRepayment.Text)
        dRow("AmtDeemedtoBeApplied") = Val(txtAmtDeemedToBeApplied.Text)
        dRow("AmtAccumulated112") = Val(txtAmtAccumulated112.Text)
        dRow("AmtExemption11C") = Val(txtAmtExemption11C.Text)
        dRow("Us10ExemptAmtTotal") = Val(txtUs10ExemptAmtTotal.Text)
        dRow("AmtAccumulatedAmtTotal") = Val(txtAmtAccumulatedAmtTotal.Text)
        dRow("IncomeClaimed") = Val(txtIncomeClaimed.Text)
        dRow("IncomeChargeable11B") = Val(txtIncomeChargeable11B.Text)
        dRow("IncomeChargeable113") = Val(txtIncomeChargeable113.Text)
        dRow("IncomeExemptionUs11") = Val(txtIncomeExemptionUs11.Text)
        dRow("OtherIncomeExemptionUs11") = Val(txtOtherIncomeExemptionUs11.Text)
        dRow("IncomeChargeableUs12") = Val(txtIncomeChargeableUs12.Text)
        ' IncomeChargableUs114 is filled from txtBusinessTrustIncome, and AmtAccumulated11A on the
        ' next line from txtPreYrAggrIncome.
        dRow("IncomeChargableUs114") = Val(txtBusinessTrustIncome.Text)
        dRow("AmtAccumulated11A") = Val(txtPreYrAggrIncome.Text)
        dRow("Total") = Val(txtTotal.Text)
        dRow("TotalAddition") = Val(txtTotalAddition.Text)
        dRow("cboYesNo") = cboYesno.Text
        dRow("ApprovalNumber") = txtApprovalNo.Text
        ' Dates are stored as the masked box's Text, exactly as the box shows it, without being
        ' parsed into a date value.
        dRow("ApprovalDate") = mskApprovalDate.Text
        dRow("IsBooksMaintained") = cboIsBooksMaintainedYes.Text
        dRow("IsRecordExcess") = cboIsRecordExcessYes.Text
        dRow("IsAudited") = cboIsAuditedYes.Text
        dRow("IsReportSubmitted") = cboIsReportSubmittedYes.Text
        dRow("AuditDate") = mskAuditDate.Text
        dRow("IsCharitable") = cboCharitable.Text
        dRow("IsCommercialUs215") = cboCommercialUs215.Text
        ' Percentages are stored as raw text, not passed through Val, so whatever the user typed
        ' is stored unchanged.
        dRow("IsCommercialUs215Per") = txtPercntNatOfTrade.Text
        dRow("IsAggregatePer") = txtPercntAnyTrade.Text
        dRow("IsAggregate") = cboAggregate.Text
        dRow("IsApprovalUs80G") = cboApprovalUs80G.Text
        dRow("ApprNoUS80G") = txt80GApprovalNo.Text
        dRow("DateUs80G") = mskDateOfApproval.Text
        dRow("IsChange") = cboChangeInActivitiesDuringYr.Text
        dRow("IsChangeDate") = mskDateOfChange.Text
        dRow("FreshReg") = cboFreshRegSec12A.Text
        dRow("FreshReg12A") = cboFreshRegGrantedUs12AA.Text
        dRow("FreshRegDate") = mskDateOfFreshReg.Text
        dRow("FCRA") = cboRegUnForeignContribution.Text
        dRow("RegistrationNo") = txtRegistrationNo.Text
        dRow("DateOfRege") = mskDateOfRegistration.Text
        dRow("TotalAmt") = txtAmtReceivedFromOutSideIndia.Text
        dRow("purpose") = txtPurposeOfReceivedAmt.Text
        dRow("LiabletoTaxUS164") = cboMarginalRateUs164.Text
        dRow("FirstReturn") = cboFirstReturnFlag.Text

        dRow("IncomeHeldUnderTrust") = Val(txtIncomeHeldUnderTrust.Text)
        dRow("NonCorpusFund") = Val(txtNonCorpusFund.Text)
        dRow("CorpusFund") = Val(txtCorpusFund.Text)
        ' Comes from a shared field rather than a control, so it holds whatever value was last
        ' assigned to it before this save.
        dRow("TrustBP") = dblTrustBP

        ' The row becomes part of the table only once it is added here. The main details table
        ' always gets exactly one row per save, even when every box is blank.
        dTableSet.Rows.Add(dRow)
        ' Hands the filled table and its select text to UpdateDataSet for writing.
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPIncDtlUS10 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' NonEmptyRowCount bounds the loop. If it is 3, rows 0, 1 and 2 are saved. If it is 0, the
        ' range 0 To -1 runs no iterations, so the delete above leaves this table with no rows for
        ' the assessee and year.
        For intCnt = 0 To sprIncUS10_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            ' Column 0 holds the description as displayed text, and column 1 holds the amount.
            dRow("Description") = sprIncUS10_Sheet1.Cells(intCnt, 0).Text
            ' Numbers are read from the cell's Value rather than its Text, then passed through
            ' Val, so a blank cell is stored as 0.
            dRow("Amt") = Val(sprIncUS10_Sheet1.Cells(intCnt, 1).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustDetailsofAmountAccumulated where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' The accumulation grid maps its eight columns, 0 to 7, in order: year, amount, purpose,
        ' then five amounts that all go through Val.
        For intCnt = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("YearOfAccumulation") = sprAccumulated_Sheet1.Cells(intCnt, 0).Text
            dRow("AmountAccumulated") = Val(sprAccumulated_Sheet1.Cells(intCnt, 1).Value)
            dRow("PurposeOfAccumulation") = sprAccumulated_Sheet1.Cells(intCnt, 2).Text
            dRow("AmtCharitableUptoBegOfPrevYr") = Val(sprAccumulated_Sheet1.Cells(intCnt, 3).Value)
            dRow("AmtDepositedUS115") = Val(sprAccumulated_Sheet1.Cells(intCnt, 4).Value)
            dRow("AmtCharitableDuringPrevYr") = Val(sprAccumulated_Sheet1.Cells(intCnt, 5).Value)
            dRow("BalanceAmtAvailable") = Val(sprAccumulated_Sheet1.Cells(intCnt, 6).Value)
            dRow("AmtDeemedtAOPoBeIncome") = Val(sprAccumulated_Sheet1.Cells(intCnt, 7).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustInvestmentSection11of5 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Part A investments have a description, two dates stored as cell text, and two amounts.
        For intCnt = 0 To sprPartA_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("Description") = sprPartA_Sheet1.Cells(intCnt, 0).Text
            dRow("InvestmentDate") = sprPartA_Sheet1.Cells(intCnt, 1).Text
            dRow("MaturityDate") = sprPartA_Sheet1.Cells(intCnt, 2).Text
            dRow("InvestmentAMT") = Val(sprPartA_Sheet1.Cells(intCnt, 3).Value)
            dRow("MaturityAMT") = Val(sprPartA_Sheet1.Cells(intCnt, 4).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)
        StrSql = "Delete from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustInvestmentSection13of3 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Part B rows have fifteen columns, 0 to 14. Name, address, state, pin and the company
        ' flag are stored as text.
        For intCnt = 0 To sprPartB_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("FName") = sprPartB_Sheet1.Cells(intCnt, 0).Text
            dRow("MName") = sprPartB_Sheet1.Cells(intCnt, 1).Text
            dRow("LName") = sprPartB_Sheet1.Cells(intCnt, 2).Text
            dRow("Address1") = sprPartB_Sheet1.Cells(intCnt, 3).Text
            dRow("Address2") = sprPartB_Sheet1.Cells(intCnt, 4).Text
            dRow("Address3") = sprPartB_Sheet1.Cells(intCnt, 5).Text
            dRow("Address4") = sprPartB_Sheet1.Cells(intCnt, 6).Text
            dRow("StateName") = sprPartB_Sheet1.Cells(intCnt, 7).Text
            dRow("Pin") = sprPartB_Sheet1.Cells(intCnt, 8).Text
            dRow("IsCompany") = sprPartB_Sheet1.Cells(intCnt, 9).Text
            ' Here the share count, nominal value and income are read from the cell Text through
            ' Val, unlike most other grids, which use Value.
            dRow("NoOfShare") = Val(sprPartB_Sheet1.Cells(intCnt, 10).Text)
            dRow("ClassOfShare") = sprPartB_Sheet1.Cells(intCnt, 11).Text
            dRow("NominalValueOfInvestment") = Val(sprPartB_Sheet1.Cells(intCnt, 12).Text)
            dRow("IncomeFromInvestment") = Val(sprPartB_Sheet1.Cells(intCnt, 13).Text)
            dRow("IsAmountExceed") = sprPartB_Sheet1.Cells(intCnt, 14).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustOtherInvestment where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Part C uses the same name and address layout as Part B, but columns 10 to 12 hold class,
        ' count and nominal value in that order.
        For intCnt = 0 To sprPartC_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("FName") = sprPartC_Sheet1.Cells(intCnt, 0).Text
            dRow("MName") = sprPartC_Sheet1.Cells(intCnt, 1).Text
            dRow("LName") = sprPartC_Sheet1.Cells(intCnt, 2).Text
            dRow("Address1") = sprPartC_Sheet1.Cells(intCnt, 3).Text
            dRow("Address2") = sprPartC_Sheet1.Cells(intCnt, 4).Text
            dRow("Address3") = sprPartC_Sheet1.Cells(intCnt, 5).Text
            dRow("Address4") = sprPartC_Sheet1.Cells(intCnt, 6).Text
            dRow("StateName") = sprPartC_Sheet1.Cells(intCnt, 7).Text
            dRow("Pin") = sprPartC_Sheet1.Cells(intCnt, 8).Text
            dRow("IsCompany") = sprPartC_Sheet1.Cells(intCnt, 9).Text
            dRow("ClassOfShare") = sprPartC_Sheet1.Cells(intCnt, 10).Text
            ' The share count and nominal value are stored as the raw cell text here, while Part B
            ' converts the same columns with Val.
            dRow("NoOfShare") = sprPartC_Sheet1.Cells(intCnt, 11).Text
            dRow("NominalValueOfInvestment") = sprPartC_Sheet1.Cells(intCnt, 12).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)
        StrSql = "Delete from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustVoluntaryContribution where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Part D contributor rows have the same name and address columns, followed by four amounts
        ' in columns 9 to 12.
        For intCnt = 0 To sprPartD_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("FName") = sprPartD_Sheet1.Cells(intCnt, 0).Text
            dRow("MName") = sprPartD_Sheet1.Cells(intCnt, 1).Text
            dRow("LName") = sprPartD_Sheet1.Cells(intCnt, 2).Text
            dRow("Address1") = sprPartD_Sheet1.Cells(intCnt, 3).Text
            dRow("Address2") = sprPartD_Sheet1.Cells(intCnt, 4).Text
            dRow("Address3") = sprPartD_Sheet1.Cells(intCnt, 5).Text
            dRow("Address4") = sprPartD_Sheet1.Cells(intCnt, 6).Text
            ' This table names its state column State, while the other name and address tables use
            ' StateName.
            dRow("State") = sprPartD_Sheet1.Cells(intCnt, 7).Text
            dRow("Pin") = sprPartD_Sheet1.Cells(intCnt, 8).Text
            dRow("ValueOfContribution") = Val(sprPartD_Sheet1.Cells(intCnt, 9).Value)
            dRow("Amount115") = Val(sprPartD_Sheet1.Cells(intCnt, 10).Value)
            dRow("Amount113") = Val(sprPartD_Sheet1.Cells(intCnt, 11).Value)
            dRow("ValueOfObjective") = Val(sprPartD_Sheet1.Cells(intCnt, 12).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustOtherDetails1 where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Only two columns are read from each row of this grid.
        For intCnt = 0 To sprOtherDetails1_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("ApprovalDate") = sprOtherDetails1_Sheet1.Cells(intCnt, 0).Text
            ' RegistrationNo is stored through Val, so only the leading digits are kept. For
            ' example, "12AB" is stored as 12 and "AB12" as 0.
            dRow("RegistrationNo") = Val(sprOtherDetails1_Sheet1.Cells(intCnt, 1).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)
        '========Schedule K=============
        StrSql = "Delete from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and Flag='1'"
        ' All four Schedule K grids share this one table and are told apart by Flag. Each delete
        ' is limited to its own flag, so rewriting point A leaves the rows of points B, C and D
        ' alone until their own blocks run.
        RunSql(StrSql)
        ' The select uses the same Flag filter, so the empty table and the later write cover only
        ' flag 1 rows.
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' and Flag='1'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        For intCnt = 0 To sprSchK_PointA_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            ' The flag is assigned the number 1, while the filters compare it with the quoted text
            ' '1'.
            dRow("Flag") = 1
            dRow("FName") = sprSchK_PointA_Sheet1.Cells(intCnt, 0).Text
            dRow("MName") = sprSchK_PointA_Sheet1.Cells(intCnt, 1).Text
            dRow("LName") = sprSchK_PointA_Sheet1.Cells(intCnt, 2).Text
            dRow("Address1") = sprSchK_PointA_Sheet1.Cells(intCnt, 3).Text
            dRow("Address2") = sprSchK_PointA_Sheet1.Cells(intCnt, 4).Text
            dRow("Address3") = sprSchK_PointA_Sheet1.Cells(intCnt, 5).Text
            dRow("Address4") = sprSchK_PointA_Sheet1.Cells(intCnt, 6).Text
            dRow("StateName") = sprSchK_PointA_Sheet1.Cells(intCnt, 7).Text
            dRow("Pin") = sprSchK_PointA_Sheet1.Cells(intCnt, 8).Text
            dRow("PAN") = sprSchK_PointA_Sheet1.Cells(intCnt, 9).Text
            dRow("AadharNo") = sprSchK_PointA_Sheet1.Cells(intCnt, 10).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and Flag='2'"
        RunSql(StrSql)
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' and Flag='2'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Point B follows the same eleven-column layout under flag 2.
        For intCnt = 0 To sprSchK_PointB_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("Flag") = 2
            dRow("FName") = sprSchK_PointB_Sheet1.Cells(intCnt, 0).Text
            dRow("MName") = sprSchK_PointB_Sheet1.Cells(intCnt, 1).Text
            dRow("LName") = sprSchK_PointB_Sheet1.Cells(intCnt, 2).Text
            dRow("Address1") = sprSchK_PointB_Sheet1.Cells(intCnt, 3).Text
            dRow("Address2") = sprSchK_PointB_Sheet1.Cells(intCnt, 4).Text
            dRow("Address3") = sprSchK_PointB_Sheet1.Cells(intCnt, 5).Text
            dRow("Address4") = sprSchK_PointB_Sheet1.Cells(intCnt, 6).Text
            dRow("StateName") = sprSchK_PointB_Sheet1.Cells(intCnt, 7).Text
            dRow("Pin") = sprSchK_PointB_Sheet1.Cells(intCnt, 8).Text
            dRow("PAN") = sprSchK_PointB_Sheet1.Cells(intCnt, 9).Text
            dRow("AadharNo") = sprSchK_PointB_Sheet1.Cells(intCnt, 10).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and Flag='3'"
        RunSql(StrSql)
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' and Flag='3'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Point C follows the same eleven-column layout under flag 3.
        For intCnt = 0 To sprSchK_PointC_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("Flag") = 3
            dRow("FName") = sprSchK_PointC_Sheet1.Cells(intCnt, 0).Text
            dRow("MName") = sprSchK_PointC_Sheet1.Cells(intCnt, 1).Text
            dRow("LName") = sprSchK_PointC_Sheet1.Cells(intCnt, 2).Text
            dRow("Address1") = sprSchK_PointC_Sheet1.Cells(intCnt, 3).Text
            dRow("Address2") = sprSchK_PointC_Sheet1.Cells(intCnt, 4).Text
            dRow("Address3") = sprSchK_PointC_Sheet1.Cells(intCnt, 5).Text
            dRow("Address4") = sprSchK_PointC_Sheet1.Cells(intCnt, 6).Text
            dRow("StateName") = sprSchK_PointC_Sheet1.Cells(intCnt, 7).Text
            dRow("Pin") = sprSchK_PointC_Sheet1.Cells(intCnt, 8).Text
            dRow("PAN") = sprSchK_PointC_Sheet1.Cells(intCnt, 9).Text
            dRow("AadharNo") = sprSchK_PointC_Sheet1.Cells(intCnt, 10).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "' and Flag='4'"
        RunSql(StrSql)
        StrSql = "Select * from ScheduleK where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' and Flag='4'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Point D follows the same eleven-column layout under flag 4. If any of these four flag
        ' numbers changed, rows written under the old number would no longer be deleted.
        For intCnt = 0 To sprSchK_PointD_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("Flag") = 4
            dRow("FName") = sprSchK_PointD_Sheet1.Cells(intCnt, 0).Text
            dRow("MName") = sprSchK_PointD_Sheet1.Cells(intCnt, 1).Text
            dRow("LName") = sprSchK_PointD_Sheet1.Cells(intCnt, 2).Text
            dRow("Address1") = sprSchK_PointD_Sheet1.Cells(intCnt, 3).Text
            dRow("Address2") = sprSchK_PointD_Sheet1.Cells(intCnt, 4).Text
            dRow("Address3") = sprSchK_PointD_Sheet1.Cells(intCnt, 5).Text
            dRow("Address4") = sprSchK_PointD_Sheet1.Cells(intCnt, 6).Text
            dRow("StateName") = sprSchK_PointD_Sheet1.Cells(intCnt, 7).Text
            dRow("Pin") = sprSchK_PointD_Sheet1.Cells(intCnt, 8).Text
            dRow("PAN") = sprSchK_PointD_Sheet1.Cells(intCnt, 9).Text
            dRow("AadharNo") = sprSchK_PointD_Sheet1.Cells(intCnt, 10).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from DetailsOfProject where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Each project row saves three text columns: name, nature of activity and classification.
        For intCnt = 0 To sprProjectDetails_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("ProjectName") = sprProjectDetails_Sheet1.Cells(intCnt, 0).Text
            dRow("NatureOfActivity") = sprProjectDetails_Sheet1.Cells(intCnt, 1).Text
            dRow("Classification") = sprProjectDetails_Sheet1.Cells(intCnt, 2).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustUnderITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' The registration grid maps nine text columns, 0 to 8, with no numeric conversion.
        For intCnt = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("AOPSec") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 0).Text
            dRow("AOPOthSec") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 1).Text
            dRow("AOPDate") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 2).Text
            dRow("AOPApproveNo") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 3).Text
            dRow("AOPAppAuth") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 4).Text
            dRow("AppnForRegAsPerNewProv") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 5).Text
            dRow("SectionRegnApplied") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 6).Text
            dRow("DateOfAppnRegnOrApprPrv") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 7).Text
            dRow("SecExempOptUndNewProvsn") = sprRegApprUnderITADtls_Sheet1.Cells(intCnt, 8).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustUnderOthITADtls where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' This grid maps four text columns: the law, the date, the registration and the authority.
        For intCnt = 0 To sprRegApprUnderOthITADtls_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("AOPTrustUndLaw") = sprRegApprUnderOthITADtls_Sheet1.Cells(intCnt, 0).Text
            dRow("AOPTrustDate") = sprRegApprUnderOthITADtls_Sheet1.Cells(intCnt, 1).Text
            dRow("AOPTrustReg") = sprRegApprUnderOthITADtls_Sheet1.Cells(intCnt, 2).Text
            dRow("AOPTrustAuth") = sprRegApprUnderOthITADtls_Sheet1.Cells(intCnt, 3).Text
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        ' Schedule LA always gets exactly one row per save, read from fixed cells rather than
        ' looped rows.
        StrSql = "Delete from ScheduleLA  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from ScheduleLA where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        dRow = dTableSet.NewRow
        dRow("AssesseeNo") = intAssesseeNo.ToString
        dRow("AY") = strAY.ToString
        ' The answers sit in column 1 at rows 0 to 5, one answer per row. Moving a line in the
        ' sheet changes which column receives which answer.
        dRow("BooksMaintained") = sprSchLA_Sheet1.Cells(0, 1).Text
        dRow("VoluntaryContribution") = sprSchLA_Sheet1.Cells(1, 1).Text
        dRow("AccountAudited") = sprSchLA_Sheet1.Cells(2, 1).Text
        dRow("DateOfAudit") = sprSchLA_Sheet1.Cells(3, 1).Text
        dRow("29CSubmitted") = sprSchLA_Sheet1.Cells(4, 1).Text
        dRow("DateOfSubmission") = sprSchLA_Sheet1.Cells(5, 1).Text
        dTableSet.Rows.Add(dRow)
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from ScheduleET  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from ScheduleET where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        dRow = dTableSet.NewRow
        dRow("AssesseeNo") = intAssesseeNo.ToString
        dRow("AY") = strAY.ToString
        ' Schedule ET reads column 2. Rows 0 to 5 are stored as text, row 6 is not read, and rows
        ' 7 to 13 are amounts passed through Val.
        dRow("BooksMaintained") = sprET_Sheet1.Cells(0, 2).Text
        dRow("RecordOfViluntary") = sprET_Sheet1.Cells(1, 2).Text
        dRow("RecordOfPerson") = sprET_Sheet1.Cells(2, 2).Text
        dRow("AccountAudited") = sprET_Sheet1.Cells(3, 2).Text
        dRow("DateOfAudit") = sprET_Sheet1.Cells(4, 2).Text
        dRow("rule17CA") = sprET_Sheet1.Cells(5, 2).Text
        ' If the sheet holds a non-numeric entry in a row from 7 down, Val keeps only its leading
        ' number, and stores 0 when there is none.
        dRow("OpeningBal") = Val(sprET_Sheet1.Cells(7, 2).Value)
        dRow("VoluntaryContribution") = Val(sprET_Sheet1.Cells(8, 2).Value)
        dRow("TotalVoluntary") = Val(sprET_Sheet1.Cells(9, 2).Value)
        dRow("AmtDistributed") = Val(sprET_Sheet1.Cells(10, 2).Value)
        dRow("AmtSpent") = Val(sprET_Sheet1.Cells(11, 2).Value)
        dRow("TotalAmt") = Val(sprET_Sheet1.Cells(12, 2).Value)
        dRow("ClosingBal") = Val(sprET_Sheet1.Cells(13, 2).Value)
        dTableSet.Rows.Add(dRow)
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from ScheduleVC  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from ScheduleVC where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        dRow = dTableSet.NewRow
        dRow("AssesseeNo") = intAssesseeNo.ToString
        dRow("AY") = strAY.ToString
        ' Schedule VC reads column 4 and skips rows 0, 2, 9 and 14, so only the rows listed here
        ' are stored.
        dRow("Local_corpus") = Val(sprVC_Sheet1.Cells(1, 4).Value)
        dRow("GrantsReceivedFormGovt") = Val(sprVC_Sheet1.Cells(3, 4).Value)
        dRow("GrantsReceivedFromCompanie") = Val(sprVC_Sheet1.Cells(4, 4).Value)
        dRow("OtherSpecificGrants") = Val(sprVC_Sheet1.Cells(5, 4).Value)
        dRow("Local_other") = Val(sprVC_Sheet1.Cells(6, 4).Value)
        dRow("TotLocalother") = Val(sprVC_Sheet1.Cells(7, 4).Value)
        dRow("Local_Voluntary") = Val(sprVC_Sheet1.Cells(8, 4).Value)
        dRow("Foreign_corpus") = Val(sprVC_Sheet1.Cells(10, 4).Value)
        dRow("Foreign_other") = Val(sprVC_Sheet1.Cells(11, 4).Value)
        dRow("Foreign_Foreign") = Val(sprVC_Sheet1.Cells(12, 4).Value)
        dRow("TotalContribution") = Val(sprVC_Sheet1.Cells(13, 4).Value)
        ' Rows 15 to 17 hold the aggregate and donation figures. Inserting a line above them in
        ' the sheet would shift all three values.
        dRow("Aggregate") = Val(sprVC_Sheet1.Cells(15, 4).Value)
        dRow("donation5per") = Val(sprVC_Sheet1.Cells(16, 4).Value)
        dRow("Donation115BBC") = Val(sprVC_Sheet1.Cells(17, 4).Value)
        dTableSet.Rows.Add(dRow)
        UpdateDataSet(StrSql, dTableSet)

        ' This table has no delete. An existing row is updated in place, so its columns that are
        ' not assigned below keep their stored values.
        StrSql = "select * from AOPTrustScheduleAI where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        Dim blnFlag As Boolean = False
        ' Only the first matching row is edited. If more than one row matched, the others would be
        ' left unchanged.
        If dTableSet.Rows.Count > 0 Then
            ' dRow refers to the row already in the table, so the assignments below change that
            ' row directly and no Add is needed.
            dRow = dTableSet.Rows(0)
            blnFlag = False
        Else
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            ' The flag marks that the row was created by NewRow and still has to be added to the
            ' table.
            blnFlag = True
        End If
        dRow("RecptMainObjAI") = Val(txtSchAIRec.Text)
        dRow("RecptsIncidentalObjAI") = Val(txtSchAIIncidental.Text)
        dRow("RentAI") = Val(txtSchAIRent.Text)
        dRow("CommissionAI") = Val(txtSchAIComm.Text)
        dRow("DividendIncomeAI") = Val(txtSchAIDivident.Text)
        dRow("InterestIncomeAI") = Val(txtSchAIInterest.Text)
        dRow("AgricultureIncomeAI") = Val(txtSchAIAgri.Text)
        dRow("TotalofOtherIncomesAI") = Val(txtSchAIOtherInc.Text)
        dRow("TotalAIIncomeAI") = Val(txtSchAITot.Text)
        ' These five ER2 and ER columns are filled from Schedule AI and contribution text boxes
        ' whose names do not match the columns. The mapping here is what decides where each value
        ' goes.
        dRow("DonationER2") = Val(txtSchAINetConsdrnTrnsfrCapAsst.Text)
        dRow("ShlrshipER2") = Val(txtAmtExemption11D2017.Text)
        dRow("DonationER") = Val(txtVolContribution.Text)
        dRow("ForegTrvExpER2") = Val(txtVoluntryCorpus.Text)
        dRow("CommissionER2") = Val(txtAmtDsllwblUs111RWS40AIA.Text)
        '******************Schedule ER*****************
        dRow("RentER") = Val(sprER20_Sheet1.Cells(1, 1).Value)
        ' Schedule ER values come from column 1, starting at row 1. Rows 0, 16, 17, 28 and 33 to
        ' 35 are never read.
        dRow("RepairER") = Val(sprER20_Sheet1.Cells(2, 1).Value)
        dRow("CompensationER") = Val(sprER20_Sheet1.Cells(3, 1).Value)
        dRow("InsuranceER") = Val(sprER20_Sheet1.Cells(4, 1).Value)
        dRow("WorkStafWelfareExpER") = Val(sprER20_Sheet1.Cells(5, 1).Value)
        dRow("EntertainHospitER") = Val(sprER20_Sheet1.Cells(6, 1).Value)
        dRow("AdvertisementER") = Val(sprER20_Sheet1.Cells(7, 1).Value)
        dRow("CommissionER") = Val(sprER20_Sheet1.Cells(8, 1).Value)
        dRow("RoyaltyER") = Val(sprER20_Sheet1.Cells(9, 1).Value)
        dRow("PrfnlCsulncyFeeER") = Val(sprER20_Sheet1.Cells(10, 1).Value)
        dRow("CovncTrvlExpER") = Val(sprER20_Sheet1.Cells(11, 1).Value)
        dRow("ForegTrvExpER") = Val(sprER20_Sheet1.Cells(12, 1).Value)
        dRow("ShlrshipER") = Val(sprER20_Sheet1.Cells(13, 1).Value)
        dRow("GiftER") = Val(sprER20_Sheet1.Cells(14, 1).Value)
        dRow("DepAmoztionER") = Val(sprER20_Sheet1.Cells(15, 1).Value)
        ' The cell row numbers jump from 15 to 18 here, so this column depends on the sheet layout
        ' keeping that gap.
        dRow("OthThanCorpusER") = Val(sprER20_Sheet1.Cells(18, 1).Value)
        dRow("RatesTaxPaidPayGovtER") = Val(sprER20_Sheet1.Cells(19, 1).Value)
        dRow("AuditFeeER") = Val(sprER20_Sheet1.Cells(20, 1).Value)
        dRow("TotothRevExpER") = Val(sprER20_Sheet1.Cells(21, 1).Value)
        dRow("ExpTotalER") = Val(sprER20_Sheet1.Cells(22, 1).Value)
        dRow("BadDebtsER") = Val(sprER20_Sheet1.Cells(23, 1).Value)
        dRow("ProvisionER") = Val(sprER20_Sheet1.Cells(24, 1).Value)
        dRow("InterestER") = Val(sprER20_Sheet1.Cells(25, 1).Value)
        dRow("ProvisionER2") = Val(sprER20_Sheet1.Cells(26, 1).Value)
        dRow("InterestER2") = Val(sprER20_Sheet1.Cells(27, 1).Value)
        ' After row 27, row 28 is skipped, and the second set of columns continues from row 29.
        dRow("RentER2") = Val(sprER20_Sheet1.Cells(29, 1).Value)
        dRow("RepairER2") = Val(sprER20_Sheet1.Cells(30, 1).Value)
        dRow("CorpusER") = Val(sprER20_Sheet1.Cells(31, 1).Value)
        dRow("CompensationER2") = Val(sprER20_Sheet1.Cells(32, 1).Value)
        ' The cell row numbers jump from 32 to 36. Rows 36 to 40 fill the remaining ER2 columns.
        dRow("InsuranceER2") = Val(sprER20_Sheet1.Cells(36, 1).Value)
        dRow("WorkStafWelfareExpER2") = Val(sprER20_Sheet1.Cells(37, 1).Value)
        dRow("EntertainHospitER2") = Val(sprER20_Sheet1.Cells(38, 1).Value)
        dRow("AdvertisementER2") = Val(sprER20_Sheet1.Cells(39, 1).Value)
        dRow("AuditFeeER2") = Val(sprER20_Sheet1.Cells(40, 1).Value)
        '--Schedule EC--
        dRow("AddCapWorkEC") = Val(txtSchECCapitalWork19.Text)
        ' The Schedule EC columns are filled from text boxes whose names differ from the column
        ' names, for example TotofCapExpEC comes from txtECBorrowedFund.
        dRow("AcqtFixAsstEC") = Val(txtECAcqtFixAsst.Text)
        dRow("AddCapWorkEC2") = Val(txtECExetnus111A.Text)
        dRow("NetTrasferCapAsstEC") = Val(txtECOtherCapitalExp.Text)
        dRow("TotofAddCapAcqEC") = Val(txtECTotofOthCapExp.Text)
        dRow("Exetnus111AEC") = Val(txtECIncDerFrmPrprty.Text)
        dRow("NetTranfCapAssExeus111AEC") = Val(txtECIncDeemdPrcdngYr.Text)
        dRow("TotofOthCapExpEC") = Val(txtECEarlierYrIncUpto15Per.Text)
        dRow("TotofCapExpEC") = Val(txtECBorrowedFund.Text)
        dRow("NetTranfCapAssExeus111AEC2") = Val(txtECTotOthInc.Text)
        '------Schedule 115 TD------
        dRow("FMVTotTrustInstTD") = Val(spr115TD_Sheet1.Cells(0, 1).Value)
        ' Schedule 115TD reads rows 0 to 10 of column 1 in order, one amount per column.
        dRow("LessTotLiaTrustInstTD") = Val(spr115TD_Sheet1.Cells(1, 1).Value)
        dRow("NetValAsstTD") = Val(spr115TD_Sheet1.Cells(2, 1).Value)
        dRow("FMVAsstAcqrdRfrdSec101TD") = Val(spr115TD_Sheet1.Cells(3, 1).Value)
        dRow("FMVAsstAcqPeriodFromDateCrtnTD") = Val(spr115TD_Sheet1.Cells(4, 1).Value)
        dRow("FMVAsstTrnfsrdSec115TD2TD") = Val(spr115TD_Sheet1.Cells(5, 1).Value)
        dRow("FMVTotalTD") = Val(spr115TD_Sheet1.Cells(6, 1).Value)
        dRow("LiabilityRespectofAsset4AboveTD") = Val(spr115TD_Sheet1.Cells(7, 1).Value)
        dRow("AccretedIncomeSection115TD") = Val(spr115TD_Sheet1.Cells(8, 1).Value)
        dRow("AddIncPay115TDMarginalRateTD") = Val(spr115TD_Sheet1.Cells(9, 1).Value)
        dRow("InterestPayable115TETD") = Val(spr115TD_Sheet1.Cells(10, 1).Value)
        ' Calling Rows.Add on a row that already belongs to the table throws an exception, so the
        ' row is added only when NewRow created it.
        If blnFlag = True Then dTableSet.Rows.Add(dRow)
        ' The same call writes either the edited row or the new row.
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrust115TDBank  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from AOPTrust115TDBank where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Each row of the bank deposit grid becomes one row: four text columns, then the amount in
        ' column 4.
        For intCnt = 0 To spr115TDDetails_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("NameBankBranch") = spr115TDDetails_Sheet1.Cells(intCnt, 0).Text
            dRow("BSRCode") = spr115TDDetails_Sheet1.Cells(intCnt, 1).Text
            dRow("SrlNoOfChaln") = spr115TDDetails_Sheet1.Cells(intCnt, 2).Text
            dRow("DateDep") = spr115TDDetails_Sheet1.Cells(intCnt, 3).Text
            dRow("Amount115TD") = Val(spr115TDDetails_Sheet1.Cells(intCnt, 4).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        ' Schedule IE uses the same update-or-add approach as Schedule AI, so columns not assigned
        ' below keep their stored values.
        StrSql = "select * from AOPTrustScheduleIE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        blnAdd = False
        ' An existing row is reused, and blnAdd stays False so that Add is skipped later.
        If dTableSet.Rows.Count > 0 Then
            dRow = dTableSet.Rows(0)
            blnAdd = False
        Else
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            blnAdd = True
        End If

        dRow("IE1_TotRcptVoluntaryContr") = Val(txtTotRcptVoluntaryContr.Text)
        dRow("IE1_AppIncTwrdsObjInstn") = Val(txtAppIncTwrdsObjInstn.Text)
        dRow("IE1_AccmltnOfInc") = Val(txtAccmltnOfInc.Text)
        dRow("IE2_TotRcptVoluntaryContr") = Val(txtIE2TotRcptVoluntaryContr.Text)
        dRow("IE2_AppIncTwrdsObjInstn") = Val(txtIE2AppIncTwrdsObjInstn.Text)
        dRow("IE2_AccmltnOfInc") = Val(txtIE2AccmltnOfInc.Text)
        ' The only text column in this block; it stores the combo box's displayed value.
        dRow("IE2_AnyIncomeTaxable") = cboIE2AnyIncomeTaxable.Text
        dRow("IE2_IncomeFromHP") = Val(txtIE2IncomeFromHP.Text)
        dRow("IE2_IncomeFromBP") = Val(txtIE2IncomeFromBP.Text)
        dRow("IE2_IncomeFromCG") = Val(txtIE2IncomeFromCG.Text)
        dRow("IE2_IncomeFromOS") = Val(txtIE2IncomeFromOS.Text)
        ' Mirrors the Schedule AI guard: a row fetched from the table is edited in place, and only
        ' a new row is appended.
        If blnAdd = True Then dTableSet.Rows.Add(dRow)
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustSchIEIII  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchIEIII where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Schedule IE III rows store eight address and objective text columns, then four amounts
        ' in columns 8 to 11.
        For intCnt = 0 To sprSchduleIE3_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("ObjectiveOfInstitution") = sprSchduleIE3_Sheet1.Cells(intCnt, 0).Text
            dRow("FlatDoorBlockNumber") = sprSchduleIE3_Sheet1.Cells(intCnt, 1).Text
            dRow("PremisesBuildingName") = sprSchduleIE3_Sheet1.Cells(intCnt, 2).Text
            dRow("RoadStreetPostOffice") = sprSchduleIE3_Sheet1.Cells(intCnt, 3).Text
            dRow("AreaLocality") = sprSchduleIE3_Sheet1.Cells(intCnt, 4).Text
            dRow("TownCityDistrict") = sprSchduleIE3_Sheet1.Cells(intCnt, 5).Text
            dRow("StateCodeIE") = sprSchduleIE3_Sheet1.Cells(intCnt, 6).Text
            dRow("PinCode") = sprSchduleIE3_Sheet1.Cells(intCnt, 7).Text
            dRow("TotRcptVoluntaryContr") = Val(sprSchduleIE3_Sheet1.Cells(intCnt, 8).Value)
            dRow("GovtGrants") = Val(sprSchduleIE3_Sheet1.Cells(intCnt, 9).Value)
            dRow("AmountAppliedObj") = Val(sprSchduleIE3_Sheet1.Cells(intCnt, 10).Value)
            dRow("BalanceAccumulated") = Val(sprSchduleIE3_Sheet1.Cells(intCnt, 11).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)

        StrSql = "Delete from AOPTrustSchIEIV  where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from AOPTrustSchIEIV where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        dTableSet = New DataTable
        dTableSet = GetTable(StrSql)
        ' Schedule IE IV uses the same address layout but has three amounts in columns 8 to 10,
        ' and no government grants column.
        For intCnt = 0 To sprSchduleIE4_Sheet1.NonEmptyRowCount - 1
            dRow = dTableSet.NewRow
            dRow("AssesseeNo") = intAssesseeNo.ToString
            dRow("AY") = strAY.ToString
            dRow("ObjectiveOfInstitution") = sprSchduleIE4_Sheet1.Cells(intCnt, 0).Text
            dRow("FlatDoorBlockNumber") = sprSchduleIE4_Sheet1.Cells(intCnt, 1).Text
            dRow("PremisesBuildingName") = sprSchduleIE4_Sheet1.Cells(intCnt, 2).Text
            dRow("RoadStreetPostOffice") = sprSchduleIE4_Sheet1.Cells(intCnt, 3).Text
            dRow("AreaLocality") = sprSchduleIE4_Sheet1.Cells(intCnt, 4).Text
            dRow("TownCityDistrict") = sprSchduleIE4_Sheet1.Cells(intCnt, 5).Text
            dRow("StateCodeIE") = sprSchduleIE4_Sheet1.Cells(intCnt, 6).Text
            dRow("PinCode") = sprSchduleIE4_Sheet1.Cells(intCnt, 7).Text

            dRow("GrossAnnualReceipts") = Val(sprSchduleIE4_Sheet1.Cells(intCnt, 8).Value)
            dRow("AmountAppliedObj") = Val(sprSchduleIE4_Sheet1.Cells(intCnt, 9).Value)
            dRow("BalanceAccumulated") = Val(sprSchduleIE4_Sheet1.Cells(intCnt, 10).Value)
            dTableSet.Rows.Add(dRow)
        Next
        UpdateDataSet(StrSql, dTableSet)
        ' The message is set only after every block above has run.
        lblSave.Text = "Data Saved Successfully..."
    End Sub
End Class
