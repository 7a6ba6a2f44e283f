' Fills the form's balance-sheet grid with firm balance-sheet totals for the current assessee and
' financial year. Both inputs are read from shared state in TPITRMod1. The code first checks that
' matching FinBSFirm records exist, then runs one aggregate query that sums every balance-sheet
' column across those records. Each summed value goes into a fixed cell of sprBalanceSheet_Sheet1,
' and NULL totals are shown as 0. TPITRMod1.strsql, TPITRMod1.intAssesseeNo and TPITRMod1.strFY
' must be usable before FillBalanceSheet runs, and the query text is left in strsql afterwards.
Imports SelriLia.TPITRMod1

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the assessee number and financial year from TPITRMod1, sums FinBSFirm for that pair,
    ''' and writes one number per balance-sheet item into column position 7 of the grid. When no
    ''' records match, it writes nothing, so every cell keeps its earlier content. Other rows of the
    ''' grid are never touched here.
    ''' </summary>
    Private Sub FillBalanceSheet()
        ' Used only as the second index of every Cells call below, so all values land in the same
        ' position 7 while the first index picks the line item.
        Dim intJRow As Integer = 7
        ' The empty table created here is discarded, because each GetTable call below replaces dt
        ' with its own result.
        Dim dt As New DataTable
        ' The assessee number is put into the SQL text as a bare number, while the financial year
        ' is quoted with any single quote doubled, so an apostrophe in strFY cannot end the
        ' literal early. The query text is stored in the shared TPITRMod1.strsql field, so it
        ' overwrites whatever text another routine left there.
        TPITRMod1.strsql = "SELECT * FROM FinBSFirm where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and FY='" & TPITRMod1.strFY.ToString.Replace("'", "''") & "'"
        ' Only the row count of this result is used; its columns are never read.
        dt = Connect.GetTable(TPITRMod1.strsql)
        ' This existence check matters because the aggregate query below always returns one row,
        ' even when nothing matches, with every SUM being NULL. Without the check, an assessee or
        ' year with no data would get 0 written into every cell instead of leaving the grid as it
        ' was.
        If dt.Rows.Count > 0 Then
            ' With no GROUP BY, every SUM covers all FinBSFirm rows for this assessee and year,
            ' giving a single row of totals. SUM skips NULLs, so if one row has PartenerCapital
            ' 5000 and another has NULL, the total is 5000. The SUM is NULL only when every value
            ' in that column is NULL. Each alias repeats its column name, and the lines below read
            ' the values by these aliases. Renaming an alias without changing the matching lookup
            ' makes the DataRow indexer throw an ArgumentException when it runs.
            TPITRMod1.strsql = "SELECT SUM(PartenerCapital) AS PartenerCapital, SUM(RevaluationReserve) AS RevaluationReserve, SUM(CapitalReserve) AS CapitalReserve, SUM(StatutoryReserve) AS StatutoryReserve, SUM(AnyOtherReserve) AS AnyOtherReserve,SUM(CreditBalPLAccount) AS CreditBalPLAccount, SUM(SecForeignCurrencyLoan) AS SecForeignCurrencyLoan, SUM(SecBankLoan) AS SecBankLoan, SUM(SecOthLoan) AS SecOthLoan,SUM(UnSecForeignCurrencyLoan) AS UnSecForeignCurrencyLoan, SUM(UnSecBankLoan) AS UnSecBankLoan, SUM(UnSecFrmPersonSpecUS40A2b) AS UnSecFrmPersonSpecUS40A2b, SUM(UnSecOthLoan)  AS UnSecOthLoan,SUM(DeferredTaxLiability) AS DeferredTaxLiability, SUM(AdvFrmPersonSpecUS40A2b) AS AdvFrmPersonSpecUS40A2b, SUM(AdvFrmOther) AS AdvFrmOther, SUM(FAGrossBlock)  AS FAGrossBlock,SUM(FADepreciation) AS FADepreciation, SUM(FACapWorkInProgress) AS FACapWorkInProgress, SUM(LTInvestInProperty) AS LTInvestInProperty, SUM(LTListedEquity) AS LTListedEquity,SUM(LTUnlistedEquity) AS LTUnlistedEquity, SUM(LTPreferenceShares) AS LTPreferenceShares, SUM(LTGovtSecurities) AS LTGovtSecurities, SUM(LTDebuntureBonds) AS LTDebuntureBonds,SUM(LTMutualFund) AS LTMutualFund, SUM(LTOther) AS LTOther, SUM(STListedEquity) AS STListedEquity, SUM(STUnlistedEquity) AS STUnlistedEquity, SUM(STPreferenceShares) AS STPreferenceShares,SUM(STGovtSecurities) AS STGovtSecurities, SUM(STDebuntureBonds) AS STDebuntureBonds, SUM(STMutualFunds) AS STMutualFunds, SUM(STOthers) AS STOthers, SUM(CARawMaterial) AS CARawMaterial,SUM(CAWorkInProgress) AS CAWorkInProgress, SUM(CAFinishedGoods) AS CAFinishedGoods, SUM(CAStockInTrade) AS CAStockInTrade, SUM(CAStoreConsumable) AS CAStoreConsumable, SUM(CALooseTools) AS CALooseTools,SUM(CAOthers) AS CAOthers, SUM(CASDOutstandingMoreThanYr) AS CASDOutstandingMoreThanYr, SUM(CASDOthers) AS CASDOthers, SUM(CABalanceWithBank) AS CABalanceWithBank,SUM(CACashInHand) AS CACashInHand, SUM(CACBBOthers) AS CACBBOthers, SUM(CAOthCurAssets) AS CAOthCurAssets, SUM(CAAdvanceRecoverable) AS CAAdvanceRecoverable, SUM(CADeposits)  AS CADeposits,SUM(CABalWithRevenueAuth) AS CABalWithRevenueAuth, SUM(CAForBussPurpose) AS CAForBussPurpose, SUM(CANotForBussPurpose) AS CANotForBussPurpose,SUM(CAOutstandingMoreThanYr) AS CAOutstandingMoreThanYr, SUM(CACurrentLiabilityOthers) AS CACurrentLiabilityOthers, SUM(CALeasedLiabilityAssets) AS CALeasedLiabilityAssets, SUM(CAInterestAccured) AS CAInterestAccured,SUM(CAIntrAccuredNotDueLoan) AS CAIntrAccuredNotDueLoan, SUM(CAIncomeRcvdInAdvance) AS CAIncomeRcvdInAdvance, SUM(CAOTHERPayable) AS CAOTHERPayable,SUM(CAIncomeTaxProvision) AS CAIncomeTaxProvision, SUM(CAWealthTaxProvision) AS CAWealthTaxProvision, SUM(CALeaveEncashmentProvision) AS CALeaveEncashmentProvision, SUM(CAOtherProvision)  AS CAOtherProvision,SUM(MiscExpendNotWrittenOFF) AS MiscExpendNotWrittenOFF, SUM(DeferredTaxAssets) AS DeferredTaxAssets, SUM(ProfitLossAccount) AS ProfitLossAccount, SUM(TotalSundryDebtor)  AS TotalSundryDebtor,SUM(TotalSundryCreditor) AS TotalSundryCreditor, SUM(TotalStockInTrade) AS TotalStockInTrade, SUM(TotalCashBalance) AS TotalCashBalance FROM FinBSFirm Where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " AND FY='" & TPITRMod1.strFY.ToString.Replace("'", "''") & "'"
            ' dt now holds the aggregate result, and the earlier existence-check table is no
            ' longer referenced.
            dt = Connect.GetTable(TPITRMod1.strsql)
            ' This check is always true for an aggregate query without GROUP BY, since it returns
            ' exactly one row. It only matters if the query is later changed to one that can
            ' return no rows.
            If dt.Rows.Count > 0 Then
                ' The loop runs once for the single totals row. If the query ever returned several
                ' rows, each pass would write to the same cells, and only the last row's values
                ' would remain.
                For Search As Integer = 0 To dt.Rows.Count - 1
                    sprBalanceSheet_Sheet1.Cells(2, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("PartenerCapital")), 0, dt.Rows(Search)("PartenerCapital").ToString)
                    sprBalanceSheet_Sheet1.Cells(4, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("RevaluationReserve")), 0, dt.Rows(Search)("RevaluationReserve").ToString)
                    sprBalanceSheet_Sheet1.Cells(5, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CapitalReserve")), 0, dt.Rows(Search)("CapitalReserve").ToString)
                    sprBalanceSheet_Sheet1.Cells(6, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("StatutoryReserve")), 0, dt.Rows(Search)("StatutoryReserve").ToString)
                    sprBalanceSheet_Sheet1.Cells(7, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("AnyOtherReserve")), 0, dt.Rows(Search)("AnyOtherReserve").ToString)
                    sprBalanceSheet_Sheet1.Cells(8, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CreditBalPLAccount")), 0, dt.Rows(Search)("CreditBalPLAccount").ToString)
                    sprBalanceSheet_Sheet1.Cells(13, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("SecForeignCurrencyLoan")), 0, dt.Rows(Search)("SecForeignCurrencyLoan").ToString)
                    sprBalanceSheet_Sheet1.Cells(15, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("SecBankLoan")), 0, dt.Rows(Search)("SecBankLoan").ToString)
                    sprBalanceSheet_Sheet1.Cells(16, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("SecOthLoan")), 0, dt.Rows(Search)("SecOthLoan").ToString)
                    sprBalanceSheet_Sheet1.Cells(20, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("UnSecForeignCurrencyLoan")), 0, dt.Rows(Search)("UnSecForeignCurrencyLoan").ToString)
                    sprBalanceSheet_Sheet1.Cells(22, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("UnSecBankLoan")), 0, dt.Rows(Search)("UnSecBankLoan").ToString)
                    sprBalanceSheet_Sheet1.Cells(23, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("UnSecFrmPersonSpecUS40A2b")), 0, dt.Rows(Search)("UnSecFrmPersonSpecUS40A2b").ToString)
                    sprBalanceSheet_Sheet1.Cells(24, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("UnSecOthLoan")), 0, dt.Rows(Search)("UnSecOthLoan").ToString)
                    sprBalanceSheet_Sheet1.Cells(28, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("DeferredTaxLiability")), 0, dt.Rows(Search)("DeferredTaxLiability").ToString)
                    sprBalanceSheet_Sheet1.Cells(30, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("AdvFrmPersonSpecUS40A2b")), 0, dt.Rows(Search)("AdvFrmPersonSpecUS40A2b").ToString)
                    sprBalanceSheet_Sheet1.Cells(31, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("AdvFrmOther")), 0, dt.Rows(Search)("AdvFrmOther").ToString)
                    sprBalanceSheet_Sheet1.Cells(36, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("FAGrossBlock")), 0, dt.Rows(Search)("FAGrossBlock").ToString)
                    sprBalanceSheet_Sheet1.Cells(37, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("FADepreciation")), 0, dt.Rows(Search)("FADepreciation").ToString)
                    sprBalanceSheet_Sheet1.Cells(39, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("FACapWorkInProgress")), 0, dt.Rows(Search)("FACapWorkInProgress").ToString)
                    sprBalanceSheet_Sheet1.Cells(43, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTInvestInProperty")), 0, dt.Rows(Search)("LTInvestInProperty").ToString)
                    sprBalanceSheet_Sheet1.Cells(45, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTListedEquity")), 0, dt.Rows(Search)("LTListedEquity").ToString)
                    sprBalanceSheet_Sheet1.Cells(46, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTUnlistedEquity")), 0, dt.Rows(Search)("LTUnlistedEquity").ToString)
                    sprBalanceSheet_Sheet1.Cells(48, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTPreferenceShares")), 0, dt.Rows(Search)("LTPreferenceShares").ToString)
                    sprBalanceSheet_Sheet1.Cells(49, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTGovtSecurities")), 0, dt.Rows(Search)("LTGovtSecurities").ToString)
                    sprBalanceSheet_Sheet1.Cells(50, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTDebuntureBonds")), 0, dt.Rows(Search)("LTDebuntureBonds").ToString)
                    sprBalanceSheet_Sheet1.Cells(51, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTMutualFund")), 0, dt.Rows(Search)("LTMutualFund").ToString)
                    sprBalanceSheet_Sheet1.Cells(52, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("LTOther")), 0, dt.Rows(Search)("LTOther").ToString)
                    sprBalanceSheet_Sheet1.Cells(56, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("STListedEquity")), 0, dt.Rows(Search)("STListedEquity").ToString)
                    sprBalanceSheet_Sheet1.Cells(57, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("STUnlistedEquity")), 0, dt.Rows(Search)("STUnlistedEquity").ToString)
                    sprBalanceSheet_Sheet1.Cells(59, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("STPreferenceShares")), 0, dt.Rows(Search)("STPreferenceShares").ToString)
                    sprBalanceSheet_Sheet1.Cells(60, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("STGovtSecurities")), 0, dt.Rows(Search)("STGovtSecurities").ToString)
                    sprBalanceSheet_Sheet1.Cells(61, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("STDebuntureBonds")), 0, dt.Rows(Search)("STDebuntureBonds").ToString)
                    sprBalanceSheet_Sheet1.Cells(62, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("STMutualFunds")), 0, dt.Rows(Search)("STMutualFunds").ToString)
                    sprBalanceSheet_Sheet1.Cells(63, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("STOthers")), 0, dt.Rows(Search)("STOthers").ToString)
                    sprBalanceSheet_Sheet1.Cells(69, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CARawMaterial")), 0, dt.Rows(Search)("CARawMaterial").ToString)
                    sprBalanceSheet_Sheet1.Cells(70, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAWorkInProgress")), 0, dt.Rows(Search)("CAWorkInProgress").ToString)
                    sprBalanceSheet_Sheet1.Cells(71, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAFinishedGoods")), 0, dt.Rows(Search)("CAFinishedGoods").ToString)
                    sprBalanceSheet_Sheet1.Cells(72, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAStockInTrade")), 0, dt.Rows(Search)("CAStockInTrade").ToString)
                    sprBalanceSheet_Sheet1.Cells(73, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAStoreConsumable")), 0, dt.Rows(Search)("CAStoreConsumable").ToString)
                    sprBalanceSheet_Sheet1.Cells(74, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CALooseTools")), 0, dt.Rows(Search)("CALooseTools").ToString)
                    sprBalanceSheet_Sheet1.Cells(75, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAOthers")), 0, dt.Rows(Search)("CAOthers").ToString)
                    sprBalanceSheet_Sheet1.Cells(78, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CASDOutstandingMoreThanYr")), 0, dt.Rows(Search)("CASDOutstandingMoreThanYr").ToString)
                    sprBalanceSheet_Sheet1.Cells(79, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CASDOthers")), 0, dt.Rows(Search)("CASDOthers").ToString)
                    sprBalanceSheet_Sheet1.Cells(82, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CABalanceWithBank")), 0, dt.Rows(Search)("CABalanceWithBank").ToString)
                    sprBalanceSheet_Sheet1.Cells(83, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CACashInHand")), 0, dt.Rows(Search)("CACashInHand").ToString)
                    sprBalanceSheet_Sheet1.Cells(84, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CACBBOthers")), 0, dt.Rows(Search)("CACBBOthers").ToString)
                    sprBalanceSheet_Sheet1.Cells(86, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAOthCurAssets")), 0, dt.Rows(Search)("CAOthCurAssets").ToString)
                    sprBalanceSheet_Sheet1.Cells(89, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAAdvanceRecoverable")), 0, dt.Rows(Search)("CAAdvanceRecoverable").ToString)
                    sprBalanceSheet_Sheet1.Cells(90, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CADeposits")), 0, dt.Rows(Search)("CADeposits").ToString)
                    sprBalanceSheet_Sheet1.Cells(91, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CABalWithRevenueAuth")), 0, dt.Rows(Search)("CABalWithRevenueAuth").ToString)
                    sprBalanceSheet_Sheet1.Cells(94, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAForBussPurpose")), 0, dt.Rows(Search)("CAForBussPurpose").ToString)
                    sprBalanceSheet_Sheet1.Cells(95, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CANotForBussPurpose")), 0, dt.Rows(Search)("CANotForBussPurpose").ToString)
                    sprBalanceSheet_Sheet1.Cells(100, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAOutstandingMoreThanYr")), 0, dt.Rows(Search)("CAOutstandingMoreThanYr").ToString)
                    sprBalanceSheet_Sheet1.Cells(101, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CACurrentLiabilityOthers")), 0, dt.Rows(Search)("CACurrentLiabilityOthers").ToString)
                    sprBalanceSheet_Sheet1.Cells(103, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CALeasedLiabilityAssets")), 0, dt.Rows(Search)("CALeasedLiabilityAssets").ToString)
                    sprBalanceSheet_Sheet1.Cells(104, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAInterestAccured")), 0, dt.Rows(Search)("CAInterestAccured").ToString)
                    sprBalanceSheet_Sheet1.Cells(105, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAIntrAccuredNotDueLoan")), 0, dt.Rows(Search)("CAIntrAccuredNotDueLoan").ToString)
                    sprBalanceSheet_Sheet1.Cells(106, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAIncomeRcvdInAdvance")), 0, dt.Rows(Search)("CAIncomeRcvdInAdvance").ToString)
                    sprBalanceSheet_Sheet1.Cells(107, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAOTHERPayable")), 0, dt.Rows(Search)("CAOTHERPayable").ToString)
                    sprBalanceSheet_Sheet1.Cells(110, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAIncomeTaxProvision")), 0, dt.Rows(Search)("CAIncomeTaxProvision").ToString)
                    sprBalanceSheet_Sheet1.Cells(111, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAWealthTaxProvision")), 0, dt.Rows(Search)("CAWealthTaxProvision").ToString)
                    sprBalanceSheet_Sheet1.Cells(112, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CALeaveEncashmentProvision")), 0, dt.Rows(Search)("CALeaveEncashmentProvision").ToString)
                    sprBalanceSheet_Sheet1.Cells(113, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("CAOtherProvision")), 0, dt.Rows(Search)("CAOtherProvision").ToString)
                    sprBalanceSheet_Sheet1.Cells(117, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("MiscExpendNotWrittenOFF")), 0, dt.Rows(Search)("MiscExpendNotWrittenOFF").ToString)
                    sprBalanceSheet_Sheet1.Cells(118, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("DeferredTaxAssets")), 0, dt.Rows(Search)("DeferredTaxAssets").ToString)
                    sprBalanceSheet_Sheet1.Cells(119, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("ProfitLossAccount")), 0, dt.Rows(Search)("ProfitLossAccount").ToString)
                    sprBalanceSheet_Sheet1.Cells(124, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("TotalSundryDebtor")), 0, dt.Rows(Search)("TotalSundryDebtor").ToString)
                    sprBalanceSheet_Sheet1.Cells(125, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("TotalSundryCreditor")), 0, dt.Rows(Search)("TotalSundryCreditor").ToString)
                    sprBalanceSheet_Sheet1.Cells(126, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("TotalStockInTrade")), 0, dt.Rows(Search)("TotalStockInTrade").ToString)
                    ' This is the last cell written. After the loop, the totals query text is
                    ' still in TPITRMod1.strsql for any code that reads it next.
                    sprBalanceSheet_Sheet1.Cells(127, intJRow).Text = IIf(IsDBNull(dt.Rows(Search)("TotalCashBalance")), 0, dt.Rows(Search)("TotalCashBalance").ToString)
                Next
            End If
        End If
    End Sub
End Class
