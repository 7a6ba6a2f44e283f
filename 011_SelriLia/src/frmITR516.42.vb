' Loads one assessee's firm balance sheet for one financial year from the FinBSFirm table and
' writes the figures into a single column of the balance sheet spreadsheet. A first query only
' checks that any matching rows exist. A second query sums every amount column over those rows, so
' several stored rows collapse into one row of totals. Each total is then written as text into a
' fixed, hard-coded row of column 7, with database nulls shown as 0. The method reads
' intAssesseeNo and strFY, overwrites the shared strsql, and gets data only through
' Connect.GetTable.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column intCol of sprBalanceSheet_Sheet1 for the current intAssesseeNo and strFY. It
    ''' changes only the cells it names and clears nothing first, so rows it skips, and every cell
    ''' when no data exists, keep their earlier contents.
    ''' </summary>
    Private Sub FillBalanceSheet()
        ' Every cell write below targets this column index, so changing this one value moves the
        ' whole block of figures to another column. Row indexes, by contrast, are repeated
        ' literally in each line.
        Dim intCol As Integer = 7
        ' The table created here is replaced by the result of Connect.GetTable on the next query
        ' and again by the summing query, so its contents are never read.
        Dim dtBalanceSheet As New DataTable
        ' The assessee number is placed unquoted because it is an integer. The year is quoted,
        ' with each single quote doubled so it stays inside the literal. For example, a year text
        ' of A'B becomes FY='A''B'.
        strsql = "SELECT * FROM FinBSFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"
        dtBalanceSheet = Connect.GetTable(strsql)
        ' This existence check matters because the SUM query below has no GROUP BY. In standard
        ' SQL, such a query returns one row even when nothing matches, with every sum null.
        ' Without this exit, an assessee and year with no data would have every mapped cell
        ' overwritten with 0 instead of being left unchanged.
        If dtBalanceSheet.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' Aggregates every amount column over all rows matching the same assessee and year. For
        ' example, two rows with CapitalReserve 100 and 250 give 350. SUM skips null values and
        ' yields null only when every value is null, and that null becomes 0 below. Each alias
        ' repeats its column name because the loop reads values by those names. A new balance
        ' sheet field therefore needs both a SUM term here and a matching cell line below.
        strsql = "SELECT SUM(PartenerCapital) AS PartenerCapital, SUM(RevaluationReserve) AS RevaluationReserve, SUM(CapitalReserve) AS CapitalReserve, SUM(StatutoryReserve) AS StatutoryReserve, SUM(AnyOtherReserve) AS AnyOtherReserve," & _
                 "SUM(CreditBalPLAccount) AS CreditBalPLAccount, SUM(SecForeignCurrencyLoan) AS SecForeignCurrencyLoan, SUM(SecBankLoan) AS SecBankLoan, SUM(SecOthLoan) AS SecOthLoan," & _
                 "SUM(UnSecForeignCurrencyLoan) AS UnSecForeignCurrencyLoan, SUM(UnSecBankLoan) AS UnSecBankLoan, SUM(UnSecFrmPersonSpecUS40A2b) AS UnSecFrmPersonSpecUS40A2b, SUM(UnSecOthLoan)  AS UnSecOthLoan," & _
                 "SUM(DeferredTaxLiability) AS DeferredTaxLiability, SUM(AdvFrmPersonSpecUS40A2b) AS AdvFrmPersonSpecUS40A2b, SUM(AdvFrmOther) AS AdvFrmOther, SUM(FAGrossBlock)  AS FAGrossBlock," & _
                 "SUM(FADepreciation) AS FADepreciation, SUM(FACapWorkInProgress) AS FACapWorkInProgress, SUM(LTInvestInProperty) AS LTInvestInProperty, SUM(LTListedEquity) AS LTListedEquity," & _
                 "SUM(LTUnlistedEquity) AS LTUnlistedEquity, SUM(LTPreferenceShares) AS LTPreferenceShares, SUM(LTGovtSecurities) AS LTGovtSecurities, SUM(LTDebuntureBonds) AS LTDebuntureBonds," & _
                 "SUM(LTMutualFund) AS LTMutualFund, SUM(LTOther) AS LTOther, SUM(STListedEquity) AS STListedEquity, SUM(STUnlistedEquity) AS STUnlistedEquity, SUM(STPreferenceShares) AS STPreferenceShares," & _
                 "SUM(STGovtSecurities) AS STGovtSecurities, SUM(STDebuntureBonds) AS STDebuntureBonds, SUM(STMutualFunds) AS STMutualFunds, SUM(STOthers) AS STOthers, SUM(CARawMaterial) AS CARawMaterial," & _
                 "SUM(CAWorkInProgress) AS CAWorkInProgress, SUM(CAFinishedGoods) AS CAFinishedGoods, SUM(CAStockInTrade) AS CAStockInTrade, SUM(CAStoreConsumable) AS CAStoreConsumable, SUM(CALooseTools) AS CALooseTools," & _
                 "SUM(CAOthers) AS CAOthers, SUM(CASDOutstandingMoreThanYr) AS CASDOutstandingMoreThanYr, SUM(CASDOthers) AS CASDOthers, SUM(CABalanceWithBank) AS CABalanceWithBank," & _
                 "SUM(CACashInHand) AS CACashInHand, SUM(CACBBOthers) AS CACBBOthers, SUM(CAOthCurAssets) AS CAOthCurAssets, SUM(CAAdvanceRecoverable) AS CAAdvanceRecoverable, SUM(CADeposits)  AS CADeposits," & _
                 "SUM(CABalWithRevenueAuth) AS CABalWithRevenueAuth, SUM(CAForBussPurpose) AS CAForBussPurpose, SUM(CANotForBussPurpose) AS CANotForBussPurpose," & _
                 "SUM(CAOutstandingMoreThanYr) AS CAOutstandingMoreThanYr, SUM(CACurrentLiabilityOthers) AS CACurrentLiabilityOthers, SUM(CALeasedLiabilityAssets) AS CALeasedLiabilityAssets, SUM(CAInterestAccured) AS CAInterestAccured," & _
                 "SUM(CAIntrAccuredNotDueLoan) AS CAIntrAccuredNotDueLoan, SUM(CAIncomeRcvdInAdvance) AS CAIncomeRcvdInAdvance, SUM(CAOTHERPayable) AS CAOTHERPayable," & _
                 "SUM(CAIncomeTaxProvision) AS CAIncomeTaxProvision, SUM(CAWealthTaxProvision) AS CAWealthTaxProvision, SUM(CALeaveEncashmentProvision) AS CALeaveEncashmentProvision, SUM(CAOtherProvision)  AS CAOtherProvision," & _
                 "SUM(MiscExpendNotWrittenOFF) AS MiscExpendNotWrittenOFF, SUM(DeferredTaxAssets) AS DeferredTaxAssets, SUM(ProfitLossAccount) AS ProfitLossAccount, SUM(TotalSundryDebtor)  AS TotalSundryDebtor," & _
                 "SUM(TotalSundryCreditor) AS TotalSundryCreditor, SUM(TotalStockInTrade) AS TotalStockInTrade, SUM(TotalCashBalance) AS TotalCashBalance FROM FinBSFirm Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString.Replace("'", "''") & "'"
        ' Reuses the same variable, so only the aggregate result is visible from here on. The
        ' first query's rows served only as the existence test.
        dtBalanceSheet = Connect.GetTable(strsql)
        ' The aggregate query without GROUP BY gives a single row, so the loop body runs once. If
        ' more rows ever came back, each pass would write to the same cells and the last row would
        ' win.
        If dtBalanceSheet.Rows.Count > 0 Then
            ' Inside the loop, each line follows the same pattern. IIf evaluates both of its
            ' branches before choosing, which is harmless here because ToString on a DBNull
            ' returns an empty string rather than throwing. The chosen Object is assigned to Text,
            ' so a null sum shows as "0" and any other sum as its ToString text.
            For i As Integer = 0 To dtBalanceSheet.Rows.Count - 1
                'Sources of Fund
                'Partners Capital
                sprBalanceSheet_Sheet1.Cells(2, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("PartenerCapital")), 0, dtBalanceSheet.Rows(i)("PartenerCapital").ToString)
                'Reserves & Surplus
                sprBalanceSheet_Sheet1.Cells(4, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("RevaluationReserve")), 0, dtBalanceSheet.Rows(i)("RevaluationReserve").ToString)
                ' Rows 4 to 8 hold the five reserve and credit balance figures written
                ' consecutively. Row 3, between the capital in row 2 and these, is not written by
                ' this method.
                sprBalanceSheet_Sheet1.Cells(5, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CapitalReserve")), 0, dtBalanceSheet.Rows(i)("CapitalReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(6, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("StatutoryReserve")), 0, dtBalanceSheet.Rows(i)("StatutoryReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(7, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("AnyOtherReserve")), 0, dtBalanceSheet.Rows(i)("AnyOtherReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(8, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CreditBalPLAccount")), 0, dtBalanceSheet.Rows(i)("CreditBalPLAccount").ToString)
                'Secured Loans
                sprBalanceSheet_Sheet1.Cells(13, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("SecForeignCurrencyLoan")), 0, dtBalanceSheet.Rows(i)("SecForeignCurrencyLoan").ToString)
                ' Secured loans go to rows 13, 15 and 16. Row 14 is skipped, so whatever that row
                ' shows is not produced by this data.
                sprBalanceSheet_Sheet1.Cells(15, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("SecBankLoan")), 0, dtBalanceSheet.Rows(i)("SecBankLoan").ToString)
                sprBalanceSheet_Sheet1.Cells(16, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("SecOthLoan")), 0, dtBalanceSheet.Rows(i)("SecOthLoan").ToString)
                'Unsecured Loans
                sprBalanceSheet_Sheet1.Cells(20, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("UnSecForeignCurrencyLoan")), 0, dtBalanceSheet.Rows(i)("UnSecForeignCurrencyLoan").ToString)
                ' Unsecured loans fill rows 20 and 22 to 24. Row 21 is skipped in the same way as
                ' row 14 above.
                sprBalanceSheet_Sheet1.Cells(22, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("UnSecBankLoan")), 0, dtBalanceSheet.Rows(i)("UnSecBankLoan").ToString)
                sprBalanceSheet_Sheet1.Cells(23, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("UnSecFrmPersonSpecUS40A2b")), 0, dtBalanceSheet.Rows(i)("UnSecFrmPersonSpecUS40A2b").ToString)
                sprBalanceSheet_Sheet1.Cells(24, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("UnSecOthLoan")), 0, dtBalanceSheet.Rows(i)("UnSecOthLoan").ToString)
                'Deferred Tax Liability
                sprBalanceSheet_Sheet1.Cells(28, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("DeferredTaxLiability")), 0, dtBalanceSheet.Rows(i)("DeferredTaxLiability").ToString)
                'Advance from Subsidiaries and others
                sprBalanceSheet_Sheet1.Cells(30, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("AdvFrmPersonSpecUS40A2b")), 0, dtBalanceSheet.Rows(i)("AdvFrmPersonSpecUS40A2b").ToString)
                ' Rows 30 and 31 take the two advance figures. Nothing is written between row 31
                ' and the fixed assets starting at row 36.
                sprBalanceSheet_Sheet1.Cells(31, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("AdvFrmOther")), 0, dtBalanceSheet.Rows(i)("AdvFrmOther").ToString)

                'Application of Fund
                'Fixed Assets
                sprBalanceSheet_Sheet1.Cells(36, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("FAGrossBlock")), 0, dtBalanceSheet.Rows(i)("FAGrossBlock").ToString)
                ' Gross block goes to row 36 and depreciation to row 37. Row 38 is not written
                ' here, and capital work in progress goes to row 39.
                sprBalanceSheet_Sheet1.Cells(37, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("FADepreciation")), 0, dtBalanceSheet.Rows(i)("FADepreciation").ToString)
                sprBalanceSheet_Sheet1.Cells(39, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("FACapWorkInProgress")), 0, dtBalanceSheet.Rows(i)("FACapWorkInProgress").ToString)
                'Investment Long Term
                sprBalanceSheet_Sheet1.Cells(43, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTInvestInProperty")), 0, dtBalanceSheet.Rows(i)("LTInvestInProperty").ToString)
                ' Long-term investments use rows 43 and 45 to 52, leaving rows 44 and 47
                ' untouched.
                sprBalanceSheet_Sheet1.Cells(45, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTListedEquity")), 0, dtBalanceSheet.Rows(i)("LTListedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(46, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTUnlistedEquity")), 0, dtBalanceSheet.Rows(i)("LTUnlistedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(48, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTPreferenceShares")), 0, dtBalanceSheet.Rows(i)("LTPreferenceShares").ToString)
                sprBalanceSheet_Sheet1.Cells(49, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTGovtSecurities")), 0, dtBalanceSheet.Rows(i)("LTGovtSecurities").ToString)
                sprBalanceSheet_Sheet1.Cells(50, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTDebuntureBonds")), 0, dtBalanceSheet.Rows(i)("LTDebuntureBonds").ToString)
                sprBalanceSheet_Sheet1.Cells(51, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTMutualFund")), 0, dtBalanceSheet.Rows(i)("LTMutualFund").ToString)
                sprBalanceSheet_Sheet1.Cells(52, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("LTOther")), 0, dtBalanceSheet.Rows(i)("LTOther").ToString)
                'Investment Short Term
                sprBalanceSheet_Sheet1.Cells(56, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("STListedEquity")), 0, dtBalanceSheet.Rows(i)("STListedEquity").ToString)
                ' Short-term investments use rows 56, 57 and 59 to 63. Row 58 is skipped.
                sprBalanceSheet_Sheet1.Cells(57, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("STUnlistedEquity")), 0, dtBalanceSheet.Rows(i)("STUnlistedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(59, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("STPreferenceShares")), 0, dtBalanceSheet.Rows(i)("STPreferenceShares").ToString)
                sprBalanceSheet_Sheet1.Cells(60, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("STGovtSecurities")), 0, dtBalanceSheet.Rows(i)("STGovtSecurities").ToString)
                sprBalanceSheet_Sheet1.Cells(61, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("STDebuntureBonds")), 0, dtBalanceSheet.Rows(i)("STDebuntureBonds").ToString)
                sprBalanceSheet_Sheet1.Cells(62, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("STMutualFunds")), 0, dtBalanceSheet.Rows(i)("STMutualFunds").ToString)
                sprBalanceSheet_Sheet1.Cells(63, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("STOthers")), 0, dtBalanceSheet.Rows(i)("STOthers").ToString)
                'Current Assets
                sprBalanceSheet_Sheet1.Cells(69, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CARawMaterial")), 0, dtBalanceSheet.Rows(i)("CARawMaterial").ToString)
                ' Inventory-type current assets fill rows 69 to 75 without gaps, in the same order
                ' as their columns appear in the SUM list.
                sprBalanceSheet_Sheet1.Cells(70, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAWorkInProgress")), 0, dtBalanceSheet.Rows(i)("CAWorkInProgress").ToString)
                sprBalanceSheet_Sheet1.Cells(71, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAFinishedGoods")), 0, dtBalanceSheet.Rows(i)("CAFinishedGoods").ToString)
                sprBalanceSheet_Sheet1.Cells(72, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAStockInTrade")), 0, dtBalanceSheet.Rows(i)("CAStockInTrade").ToString)
                sprBalanceSheet_Sheet1.Cells(73, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAStoreConsumable")), 0, dtBalanceSheet.Rows(i)("CAStoreConsumable").ToString)
                sprBalanceSheet_Sheet1.Cells(74, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CALooseTools")), 0, dtBalanceSheet.Rows(i)("CALooseTools").ToString)
                sprBalanceSheet_Sheet1.Cells(75, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAOthers")), 0, dtBalanceSheet.Rows(i)("CAOthers").ToString)
                'Sundry Debtors
                sprBalanceSheet_Sheet1.Cells(78, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CASDOutstandingMoreThanYr")), 0, dtBalanceSheet.Rows(i)("CASDOutstandingMoreThanYr").ToString)
                ' Sundry debtors take rows 78 and 79, then cash and bank take rows 82 to 84. Only
                ' the row index decides where a figure lands on the sheet.
                sprBalanceSheet_Sheet1.Cells(79, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CASDOthers")), 0, dtBalanceSheet.Rows(i)("CASDOthers").ToString)
                'Cash Balance & Bank
                sprBalanceSheet_Sheet1.Cells(82, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CABalanceWithBank")), 0, dtBalanceSheet.Rows(i)("CABalanceWithBank").ToString)
                sprBalanceSheet_Sheet1.Cells(83, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CACashInHand")), 0, dtBalanceSheet.Rows(i)("CACashInHand").ToString)
                sprBalanceSheet_Sheet1.Cells(84, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CACBBOthers")), 0, dtBalanceSheet.Rows(i)("CACBBOthers").ToString)
                'Other Current Assets
                sprBalanceSheet_Sheet1.Cells(86, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAOthCurAssets")), 0, dtBalanceSheet.Rows(i)("CAOthCurAssets").ToString)
                'Loans and Advance
                sprBalanceSheet_Sheet1.Cells(89, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAAdvanceRecoverable")), 0, dtBalanceSheet.Rows(i)("CAAdvanceRecoverable").ToString)
                ' Loans and advances occupy rows 89 to 91, directly after the single other current
                ' assets figure in row 86.
                sprBalanceSheet_Sheet1.Cells(90, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CADeposits")), 0, dtBalanceSheet.Rows(i)("CADeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(91, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CABalWithRevenueAuth")), 0, dtBalanceSheet.Rows(i)("CABalWithRevenueAuth").ToString)
                'Current Liabilities
                sprBalanceSheet_Sheet1.Cells(94, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAForBussPurpose")), 0, dtBalanceSheet.Rows(i)("CAForBussPurpose").ToString)
                ' Where a figure lands is decided only by the row index in each line, not by the
                ' CA prefix of its column name. These CA columns therefore fill rows 94 and 95
                ' under the liabilities block.
                sprBalanceSheet_Sheet1.Cells(95, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CANotForBussPurpose")), 0, dtBalanceSheet.Rows(i)("CANotForBussPurpose").ToString)
                ' Rows 96 to 99 are skipped. Writing resumes at row 100 and continues through rows
                ' 100, 101 and 103 to 107, leaving row 102 unwritten.
                sprBalanceSheet_Sheet1.Cells(100, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAOutstandingMoreThanYr")), 0, dtBalanceSheet.Rows(i)("CAOutstandingMoreThanYr").ToString)
                sprBalanceSheet_Sheet1.Cells(101, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CACurrentLiabilityOthers")), 0, dtBalanceSheet.Rows(i)("CACurrentLiabilityOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(103, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CALeasedLiabilityAssets")), 0, dtBalanceSheet.Rows(i)("CALeasedLiabilityAssets").ToString)
                sprBalanceSheet_Sheet1.Cells(104, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAInterestAccured")), 0, dtBalanceSheet.Rows(i)("CAInterestAccured").ToString)
                sprBalanceSheet_Sheet1.Cells(105, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAIntrAccuredNotDueLoan")), 0, dtBalanceSheet.Rows(i)("CAIntrAccuredNotDueLoan").ToString)
                sprBalanceSheet_Sheet1.Cells(106, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAIncomeRcvdInAdvance")), 0, dtBalanceSheet.Rows(i)("CAIncomeRcvdInAdvance").ToString)
                sprBalanceSheet_Sheet1.Cells(107, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAOTHERPayable")), 0, dtBalanceSheet.Rows(i)("CAOTHERPayable").ToString)
                'Provisions
                sprBalanceSheet_Sheet1.Cells(110, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAIncomeTaxProvision")), 0, dtBalanceSheet.Rows(i)("CAIncomeTaxProvision").ToString)
                ' Provisions fill rows 110 to 113 consecutively.
                sprBalanceSheet_Sheet1.Cells(111, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAWealthTaxProvision")), 0, dtBalanceSheet.Rows(i)("CAWealthTaxProvision").ToString)
                sprBalanceSheet_Sheet1.Cells(112, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CALeaveEncashmentProvision")), 0, dtBalanceSheet.Rows(i)("CALeaveEncashmentProvision").ToString)
                sprBalanceSheet_Sheet1.Cells(113, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("CAOtherProvision")), 0, dtBalanceSheet.Rows(i)("CAOtherProvision").ToString)
                ' Rows 117 to 119 take the miscellaneous expenditure, deferred tax asset and
                ' profit and loss figures, after a gap following the provisions.
                sprBalanceSheet_Sheet1.Cells(117, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("MiscExpendNotWrittenOFF")), 0, dtBalanceSheet.Rows(i)("MiscExpendNotWrittenOFF").ToString)
                sprBalanceSheet_Sheet1.Cells(118, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("DeferredTaxAssets")), 0, dtBalanceSheet.Rows(i)("DeferredTaxAssets").ToString)
                sprBalanceSheet_Sheet1.Cells(119, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("ProfitLossAccount")), 0, dtBalanceSheet.Rows(i)("ProfitLossAccount").ToString)

                ' Rows 124 to 127 receive stored total columns that are summed like any other
                ' field. They are not computed from the cells written above, so they agree with
                ' those cells only if the stored data does.
                sprBalanceSheet_Sheet1.Cells(124, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("TotalSundryDebtor")), 0, dtBalanceSheet.Rows(i)("TotalSundryDebtor").ToString)
                sprBalanceSheet_Sheet1.Cells(125, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("TotalSundryCreditor")), 0, dtBalanceSheet.Rows(i)("TotalSundryCreditor").ToString)
                sprBalanceSheet_Sheet1.Cells(126, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("TotalStockInTrade")), 0, dtBalanceSheet.Rows(i)("TotalStockInTrade").ToString)
                sprBalanceSheet_Sheet1.Cells(127, intCol).Text = IIf(IsDBNull(dtBalanceSheet.Rows(i)("TotalCashBalance")), 0, dtBalanceSheet.Rows(i)("TotalCashBalance").ToString)
            Next
        End If
    End Sub
End Class
