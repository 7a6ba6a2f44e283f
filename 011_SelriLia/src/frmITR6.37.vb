' Loads one assessee's company balance sheet for one financial year into a grid column.
' FillBalnceSheet first checks that FinBSCompany holds any rows for intAssesseeNo and strFY. It
' then runs a SUM query over the same rows and copies each summed column into a fixed row of
' sprBalanceSheet_Sheet1, column 5. A NULL sum is shown as 0. When the Other Reserve total is
' present, it also hands off to FillBSPLDetails for the details sheet. Errors are logged and
' reported through ClsError, and the method returns without rethrowing.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the shared form fields intAssesseeNo and strFY and overwrites the shared strsql. The
    ''' caller must set the assessee and year before calling. Only the cells listed below in column
    ''' 5 are written; rows between them, such as 6, 7 and 16, are left as they are.
    ''' </summary>
    Private Sub FillBalnceSheet()
        ' Any runtime error jumps to Line1, including a missing column name in Item(...) or a
        ' failed conversion. Cells already written before the error keep their new values, and
        ' later ones are not touched.
        On Error GoTo Line1
        ' Every value goes into this one column. Only the row index changes from field to field,
        ' so a layout change usually means editing the row numbers, not this value.
        Dim intCol As Integer = 5
        Dim dtTable As New DataTable
        ' The financial-year text is spliced in as a SQL literal with any single quote doubled.
        ' For example, a year text of a'b becomes 'a''b' in the query. The assessee number is
        ' inserted unquoted through ToString.
        strsql = "SELECT * FROM FinBSCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"

        ' This first query exists only to test for data. Its rows are never read, because dtTable
        ' is replaced by the SUM result a few lines later.
        dtTable = GetTable(strsql)

        ' This is the real stop for an assessee or year with no balance sheet. Without it, the SUM
        ' query below would still return a row of NULLs, and every listed cell would be
        ' overwritten with 0.
        If dtTable.Rows.Count <= 0 Then Exit Sub

        ' Each column is aliased to its own name so the Item("...") lookups in the loop match
        ' exactly. Renaming either the alias or the lookup string without the other raises an
        ' error and ends the fill early. SQL SUM skips NULLs. Two rows holding 1000 and NULL for
        ' CapitalReserve therefore sum to 1000, and a column that is NULL in every row sums to
        ' NULL.
        strsql = "SELECT SUM(Authorised) AS Authorised, SUM(issuedsubscribepaidup) AS issuedsubscribepaidup, SUM(Subscribed) AS Subscribed, SUM(CapitalReserve) AS CapitalReserve, SUM(CapitalRedemptionReserve) AS CapitalRedemptionReserve," & _
        "SUM(securitypremiumaccount) AS securitypremiumaccount, SUM(DebenturesRedemptionReserve) AS DebenturesRedemptionReserve, SUM(RevaluationReserve) AS RevaluationReserve," & _
        "SUM(ShareOptAmount) AS ShareOptAmount, SUM(OtherReserve) AS OtherReserve, SUM(Profitlossaccount) AS Profitlossaccount, SUM(MoneyShareWarrent) AS MoneyShareWarrent," & _
        "SUM(SharePendingLessOne) AS SharePendingLessOne, SUM(SharePendingMoreOne) AS SharePendingMoreOne, SUM(BondsForeignCurrency) AS BondsForeignCurrency, SUM(BondsRupee) AS BondsRupee," & _
        "SUM(ForeginCurrencyLoan) AS ForeginCurrencyLoan, SUM(SecLoanFromBank) AS SecLoanFromBank, SUM(SecLoanFromOther) AS SecLoanFromOther, SUM(DeferredPaymentLiability) AS DeferredPaymentLiability," & _
        "SUM(DepositFromParties) AS DepositFromParties, SUM(OtherDeposits) AS OtherDeposits, SUM(LoansAndAdvanceFromParty) AS LoansAndAdvanceFromParty," & _
        "SUM(OtherLoansAndAdvance) AS OtherLoansAndAdvance, SUM(LTMaturitiesFromParty) AS LTMaturitiesFromParty, SUM(DeferredtaxLiability) AS DeferredtaxLiability, SUM(OLTTradePayables) AS OLTTradePayables," & _
        "SUM(OLTLiabilityOthers) AS OLTLiabilityOthers, SUM(LTPForEmployee) AS LTPForEmployee, SUM(LTPFroOthers) AS LTPFroOthers, SUM(STLoanFromBank) AS STLoanFromBank," & _
        "SUM(STLoanFromNonBank) AS STLoanFromNonBank, SUM(STLoanFromInstitute) AS STLoanFromInstitute, SUM(STLoanFromOthers) AS STLoanFromOthers, SUM(STLoanPartyDeposits) AS STLoanPartyDeposits," & _
        "SUM(STLoanPartyLaonsAdv) AS STLoanPartyLaonsAdv, SUM(STLoanOtherLoansAdv) AS STLoanOtherLoansAdv, SUM(STLoanOtherDeposits) AS STLoanOtherDeposits, SUM(TPOutstandingMoreOne)AS TPOutstandingMoreOne," & _
        "SUM(TPOthers) AS TPOthers, SUM(Unpaidmatured) AS Unpaidmatured, SUM(LiabilityForLeasedAsset) AS LiabilityForLeasedAsset, SUM(InterestAccured) AS InterestAccured," & _
        "SUM(InterestAccuredDueOnLoan) AS InterestAccuredDueOnLoan, SUM(OCLIncomeRecInAdv) AS OCLIncomeRecInAdv, SUM(Unpaiddividend) AS Unpaiddividend, SUM(Unpaidcallmoney) AS Unpaidcallmoney," & _
        "SUM(OCLUnpaidDeposits) AS OCLUnpaidDeposits, SUM(OCLUnpaidDebenture) AS OCLUnpaidDebenture, SUM(OCLOtherPayable) AS OCLOtherPayable, SUM(STPForEmployee) AS STPForEmployee," & _
        "SUM(ProvisionForIT) AS ProvisionForIT, SUM(ProvisionForWT) AS ProvisionForWT, SUM(Proposeddividend) AS Proposeddividend, SUM(taxondividend) AS taxondividend, SUM(OtherProvision) AS OtherProvision," & _
        "SUM(GrossBlock) AS GrossBlock, SUM(Depriciation) AS Depriciation, SUM(TangibleImpairmentLoss) AS TangibleImpairmentLoss, SUM(IntangibleGrossBlock) AS IntangibleGrossBlock, SUM(IntagibleAmortization) AS IntagibleAmortization," & _
        "SUM(IntangibleImpairmentLoss) AS IntangibleImpairmentLoss,SUM(CapitalWorkInProgress) AS CapitalWorkInProgress, SUM(FixedIntagibleAssets) AS FixedIntagibleAssets," & _
        "SUM(InvestmentInProperty) AS InvestmentInProperty, SUM(EquityShare) AS EquityShare, SUM(UnListedEquity) AS UnListedEquity,SUM(PreferenceShare) AS PreferenceShare," & _
        "SUM(QuotedGovtOthSecurities) AS QuotedGovtOthSecurities, SUM(Debenture) AS Debenture, SUM(MutualFunds) AS MutualFunds, SUM(Partnership) AS Partnership, SUM(OtherInvestments) AS OtherInvestments," & _
        "SUM(DeferredTaxAsset) AS DeferredTaxAsset, SUM(LTCapitalAdvance) AS LTCapitalAdvance, SUM(LTSecurityDeposits) AS LTSecurityDeposits, SUM(LTLoansAdvances) AS LTLoansAdvances," & _
        "SUM(LTOtherLoansAdvances) AS LTOtherLoansAdvances, SUM(LTBusinessProfession) AS LTBusinessProfession, SUM(LTNotBusinessProfession) AS LTNotBusinessProfession," & _
        "SUM(LTGivenToShareholder) AS LTGivenToShareholder, SUM(ONCASecuredGoods) AS ONCASecuredGoods, SUM(ONCAUnsecuredGoods) AS ONCAUnsecuredGoods, SUM(ONCADoubtful) AS ONCADoubtful," & _
        "SUM(ONCAOthers) AS ONCAOthers, SUM(ONCANonAssets) AS ONCANonAssets, SUM(CIListedEquity) AS CIListedEquity, SUM(CIUnListedEquity) AS CIUnListedEquity, SUM(CIPreferenceShare) AS CIPreferenceShare," & _
        "SUM(CIGovnOrTrustSecurity) AS CIGovnOrTrustSecurity, SUM(CIDebentureOrBonds) AS CIDebentureOrBonds, SUM(CIMutualFunds) AS CIMutualFunds, SUM(CIPartnerShipFirm)  " & _
        "AS CIPartnerShipFirm,SUM(CIOtherInvestments) AS CIOtherInvestments, SUM(RawMaterial) AS RawMaterial, SUM(WorkInProcess) AS WorkInProcess, SUM(FinishedGood) AS FinishedGood, SUM(StockInProcess) AS StockInProcess," & _
        "SUM(StoresAndSpares) AS StoresAndSpares, SUM(LooseTools) AS LooseTools,SUM(InventriesOthers) AS InventriesOthers, SUM(Oversixmonth) AS Oversixmonth, SUM(TradeRecOthers) AS TradeRecOthers, SUM(BalanceWithBank) AS BalanceWithBank," & _
        "SUM(ChaqueDraftInHands) AS ChaqueDraftInHands, SUM(CashInHand) AS CashInHand, SUM(CashAndCashEquOthers) AS CashAndCashEquOthers, SUM(STLALoansAndAdvance) AS STLALoansAndAdvance," & _
        "SUM(STLAOthers) AS STLAOthers, SUM(STLAForBusOrProf) AS STLAForBusOrProf, SUM(STLANotForBusOrProf) AS STLANotForBusOrProf, SUM(STLAGivenShareHolder) AS STLAGivenShareHolder, SUM(OtherCurrentAsset) AS OtherCurrentAsset" & _
        " FROM FinBSCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString.Replace("'", "''") & "'"

        ' The filter repeats the first query's filter, so the totals cover exactly the rows whose
        ' existence was just checked.
        dtTable = GetTable(strsql)

        ' An aggregate query without GROUP BY yields a single row, so this check matters only if
        ' GetTable returns an empty table.
        If dtTable.Rows.Count <= 0 Then Exit Sub

        Dim intRow As Integer
        ' The SUM query gives one row, so the loop body runs once. If more rows ever arrived, each
        ' would overwrite the same column-5 cells, and only the last row's values would remain.
        For intRow = 0 To dtTable.Rows.Count - 1
            ' IIf evaluates both branches before choosing. The ToString call therefore runs even
            ' for DBNull, which is harmless because DBNull.ToString returns an empty string. When
            ' the sum is NULL, the Integer 0 is chosen and becomes the text "0". Otherwise the
            ' cell gets the database value's string form, such as "250000".
            sprBalanceSheet_Sheet1.Cells(3, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Authorised")) = True, 0, dtTable.Rows(intRow).Item("Authorised").ToString)
            sprBalanceSheet_Sheet1.Cells(4, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("issuedsubscribepaidup")) = True, 0, dtTable.Rows(intRow).Item("issuedsubscribepaidup").ToString)
            sprBalanceSheet_Sheet1.Cells(5, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Subscribed")) = True, 0, dtTable.Rows(intRow).Item("Subscribed").ToString)
            ' Rows 6 and 7 are skipped, so the reserve fields start at row 8 and run consecutively
            ' through row 15.
            sprBalanceSheet_Sheet1.Cells(8, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CapitalReserve")) = True, 0, dtTable.Rows(intRow).Item("CapitalReserve").ToString)
            sprBalanceSheet_Sheet1.Cells(9, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CapitalRedemptionReserve")) = True, 0, dtTable.Rows(intRow).Item("CapitalRedemptionReserve").ToString)
            sprBalanceSheet_Sheet1.Cells(10, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("securitypremiumaccount")) = True, 0, dtTable.Rows(intRow).Item("securitypremiumaccount").ToString)
            sprBalanceSheet_Sheet1.Cells(11, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("DebenturesRedemptionReserve")) = True, 0, dtTable.Rows(intRow).Item("DebenturesRedemptionReserve").ToString)
            sprBalanceSheet_Sheet1.Cells(12, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("RevaluationReserve")) = True, 0, dtTable.Rows(intRow).Item("RevaluationReserve").ToString)
            sprBalanceSheet_Sheet1.Cells(13, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ShareOptAmount")) = True, 0, dtTable.Rows(intRow).Item("ShareOptAmount").ToString)
            ' The FillBSPLDetails call depends on the text form of the summed Other Reserve. A
            ' NULL total turns into an empty string, so the call is skipped. Any real total,
            ' including 0, triggers it with the "Other Reserve-BS" key and the sprBSDetails_Sheet1
            ' sheet. The call happens before cell (14, 5) is written. If it raises an error, the
            ' handler at Line1 takes over, and Other Reserve and all later fields stay unwritten.
            If dtTable.Rows(intRow).Item("OtherReserve").ToString <> "" Then FillBSPLDetails("Other Reserve-BS", sprBSDetails_Sheet1)
            ' This cell is written whether or not the details call above ran. A NULL total shows 0
            ' here while the details sheet is left alone.
            sprBalanceSheet_Sheet1.Cells(14, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OtherReserve")) = True, 0, dtTable.Rows(intRow).Item("OtherReserve").ToString)
            sprBalanceSheet_Sheet1.Cells(15, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Profitlossaccount")) = True, 0, dtTable.Rows(intRow).Item("Profitlossaccount").ToString)
            ' Rows 16, 18 and 19 get nothing from this method. The row numbers jump between groups
            ' of fields, so each mapping must be checked on its own rather than assumed to follow
            ' the previous one.
            sprBalanceSheet_Sheet1.Cells(17, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("MoneyShareWarrent")) = True, 0, dtTable.Rows(intRow).Item("MoneyShareWarrent").ToString)
            sprBalanceSheet_Sheet1.Cells(20, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("SharePendingLessOne")) = True, 0, dtTable.Rows(intRow).Item("SharePendingLessOne").ToString)
            sprBalanceSheet_Sheet1.Cells(21, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("SharePendingMoreOne")) = True, 0, dtTable.Rows(intRow).Item("SharePendingMoreOne").ToString)
            ' The next fields go to rows 26 and 27, then 30, 32 and 33. Rows 22 to 25, 28, 29, 31,
            ' 34 and 35 keep whatever the sheet already holds.
            sprBalanceSheet_Sheet1.Cells(26, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("BondsForeignCurrency")) = True, 0, dtTable.Rows(intRow).Item("BondsForeignCurrency").ToString)
            sprBalanceSheet_Sheet1.Cells(27, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("BondsRupee")) = True, 0, dtTable.Rows(intRow).Item("BondsRupee").ToString)
            sprBalanceSheet_Sheet1.Cells(30, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ForeginCurrencyLoan")) = True, 0, dtTable.Rows(intRow).Item("ForeginCurrencyLoan").ToString)
            sprBalanceSheet_Sheet1.Cells(32, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("SecLoanFromBank")) = True, 0, dtTable.Rows(intRow).Item("SecLoanFromBank").ToString)
            sprBalanceSheet_Sheet1.Cells(33, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("SecLoanFromOther")) = True, 0, dtTable.Rows(intRow).Item("SecLoanFromOther").ToString)
            sprBalanceSheet_Sheet1.Cells(36, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("DeferredPaymentLiability")) = True, 0, dtTable.Rows(intRow).Item("DeferredPaymentLiability").ToString)
            sprBalanceSheet_Sheet1.Cells(37, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("DepositFromParties")) = True, 0, dtTable.Rows(intRow).Item("DepositFromParties").ToString)
            sprBalanceSheet_Sheet1.Cells(38, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OtherDeposits")) = True, 0, dtTable.Rows(intRow).Item("OtherDeposits").ToString)
            sprBalanceSheet_Sheet1.Cells(39, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LoansAndAdvanceFromParty")) = True, 0, dtTable.Rows(intRow).Item("LoansAndAdvanceFromParty").ToString)
            sprBalanceSheet_Sheet1.Cells(40, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OtherLoansAndAdvance")) = True, 0, dtTable.Rows(intRow).Item("OtherLoansAndAdvance").ToString)
            sprBalanceSheet_Sheet1.Cells(41, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTMaturitiesFromParty")) = True, 0, dtTable.Rows(intRow).Item("LTMaturitiesFromParty").ToString)
            ' Deferred tax liability goes to row 43 and the two OLT fields to rows 45 and 46,
            ' leaving rows 42 and 44 untouched.
            sprBalanceSheet_Sheet1.Cells(43, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("DeferredtaxLiability")) = True, 0, dtTable.Rows(intRow).Item("DeferredtaxLiability").ToString)
            sprBalanceSheet_Sheet1.Cells(45, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OLTTradePayables")) = True, 0, dtTable.Rows(intRow).Item("OLTTradePayables").ToString)
            sprBalanceSheet_Sheet1.Cells(46, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OLTLiabilityOthers")) = True, 0, dtTable.Rows(intRow).Item("OLTLiabilityOthers").ToString)
            sprBalanceSheet_Sheet1.Cells(49, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTPForEmployee")) = True, 0, dtTable.Rows(intRow).Item("LTPForEmployee").ToString)
            sprBalanceSheet_Sheet1.Cells(50, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTPFroOthers")) = True, 0, dtTable.Rows(intRow).Item("LTPFroOthers").ToString)
            ' The short-term loan block starts at row 56. Rows 51 to 55 are not written; the next
            ' gaps are row 60, rows 65 and 66, and rows 69 and 70.
            sprBalanceSheet_Sheet1.Cells(56, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanFromBank")) = True, 0, dtTable.Rows(intRow).Item("STLoanFromBank").ToString)
            sprBalanceSheet_Sheet1.Cells(57, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanFromNonBank")) = True, 0, dtTable.Rows(intRow).Item("STLoanFromNonBank").ToString)
            sprBalanceSheet_Sheet1.Cells(58, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanFromInstitute")) = True, 0, dtTable.Rows(intRow).Item("STLoanFromInstitute").ToString)
            sprBalanceSheet_Sheet1.Cells(59, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanFromOthers")) = True, 0, dtTable.Rows(intRow).Item("STLoanFromOthers").ToString)
            sprBalanceSheet_Sheet1.Cells(61, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanPartyDeposits")) = True, 0, dtTable.Rows(intRow).Item("STLoanPartyDeposits").ToString)
            sprBalanceSheet_Sheet1.Cells(62, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanPartyLaonsAdv")) = True, 0, dtTable.Rows(intRow).Item("STLoanPartyLaonsAdv").ToString)
            sprBalanceSheet_Sheet1.Cells(63, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanOtherLoansAdv")) = True, 0, dtTable.Rows(intRow).Item("STLoanOtherLoansAdv").ToString)
            sprBalanceSheet_Sheet1.Cells(64, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLoanOtherDeposits")) = True, 0, dtTable.Rows(intRow).Item("STLoanOtherDeposits").ToString)
            sprBalanceSheet_Sheet1.Cells(67, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("TPOutstandingMoreOne")) = True, 0, dtTable.Rows(intRow).Item("TPOutstandingMoreOne").ToString)
            sprBalanceSheet_Sheet1.Cells(68, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("TPOthers")) = True, 0, dtTable.Rows(intRow).Item("TPOthers").ToString)
            sprBalanceSheet_Sheet1.Cells(71, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Unpaidmatured")) = True, 0, dtTable.Rows(intRow).Item("Unpaidmatured").ToString)
            sprBalanceSheet_Sheet1.Cells(72, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LiabilityForLeasedAsset")) = True, 0, dtTable.Rows(intRow).Item("LiabilityForLeasedAsset").ToString)
            sprBalanceSheet_Sheet1.Cells(73, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("InterestAccured")) = True, 0, dtTable.Rows(intRow).Item("InterestAccured").ToString)
            sprBalanceSheet_Sheet1.Cells(74, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("InterestAccuredDueOnLoan")) = True, 0, dtTable.Rows(intRow).Item("InterestAccuredDueOnLoan").ToString)
            sprBalanceSheet_Sheet1.Cells(75, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OCLIncomeRecInAdv")) = True, 0, dtTable.Rows(intRow).Item("OCLIncomeRecInAdv").ToString)
            sprBalanceSheet_Sheet1.Cells(76, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Unpaiddividend")) = True, 0, dtTable.Rows(intRow).Item("Unpaiddividend").ToString)
            sprBalanceSheet_Sheet1.Cells(77, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Unpaidcallmoney")) = True, 0, dtTable.Rows(intRow).Item("Unpaidcallmoney").ToString)
            sprBalanceSheet_Sheet1.Cells(78, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OCLUnpaidDeposits")) = True, 0, dtTable.Rows(intRow).Item("OCLUnpaidDeposits").ToString)
            sprBalanceSheet_Sheet1.Cells(79, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OCLUnpaidDebenture")) = True, 0, dtTable.Rows(intRow).Item("OCLUnpaidDebenture").ToString)
            sprBalanceSheet_Sheet1.Cells(80, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OCLOtherPayable")) = True, 0, dtTable.Rows(intRow).Item("OCLOtherPayable").ToString)
            ' Rows 81 and 82 are skipped. The provision fields then run consecutively from 83 to
            ' 88, and rows 89 to 95 are not written.
            sprBalanceSheet_Sheet1.Cells(83, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STPForEmployee")) = True, 0, dtTable.Rows(intRow).Item("STPForEmployee").ToString)
            sprBalanceSheet_Sheet1.Cells(84, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ProvisionForIT")) = True, 0, dtTable.Rows(intRow).Item("ProvisionForIT").ToString)
            sprBalanceSheet_Sheet1.Cells(85, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ProvisionForWT")) = True, 0, dtTable.Rows(intRow).Item("ProvisionForWT").ToString)
            sprBalanceSheet_Sheet1.Cells(86, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Proposeddividend")) = True, 0, dtTable.Rows(intRow).Item("Proposeddividend").ToString)
            sprBalanceSheet_Sheet1.Cells(87, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("taxondividend")) = True, 0, dtTable.Rows(intRow).Item("taxondividend").ToString)
            sprBalanceSheet_Sheet1.Cells(88, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OtherProvision")) = True, 0, dtTable.Rows(intRow).Item("OtherProvision").ToString)
            ' The asset side starts at row 96. GrossBlock, Depriciation and TangibleImpairmentLoss
            ' each go to their own cell, and no net figure is computed here.
            sprBalanceSheet_Sheet1.Cells(96, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("GrossBlock")) = True, 0, dtTable.Rows(intRow).Item("GrossBlock").ToString)
            sprBalanceSheet_Sheet1.Cells(97, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Depriciation")) = True, 0, dtTable.Rows(intRow).Item("Depriciation").ToString)
            sprBalanceSheet_Sheet1.Cells(98, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("TangibleImpairmentLoss")) = True, 0, dtTable.Rows(intRow).Item("TangibleImpairmentLoss").ToString)
            ' The intangible fields occupy rows 101 to 103, leaving rows 99 and 100 unwritten.
            ' Capital work in progress and the fixed intangible assets field follow at rows 105
            ' and 106.
            sprBalanceSheet_Sheet1.Cells(101, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("IntangibleGrossBlock")) = True, 0, dtTable.Rows(intRow).Item("IntangibleGrossBlock").ToString)
            sprBalanceSheet_Sheet1.Cells(102, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("IntagibleAmortization")) = True, 0, dtTable.Rows(intRow).Item("IntagibleAmortization").ToString)
            sprBalanceSheet_Sheet1.Cells(103, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("IntangibleImpairmentLoss")) = True, 0, dtTable.Rows(intRow).Item("IntangibleImpairmentLoss").ToString)
            sprBalanceSheet_Sheet1.Cells(105, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CapitalWorkInProgress")) = True, 0, dtTable.Rows(intRow).Item("CapitalWorkInProgress").ToString)
            sprBalanceSheet_Sheet1.Cells(106, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("FixedIntagibleAssets")) = True, 0, dtTable.Rows(intRow).Item("FixedIntagibleAssets").ToString)
            ' Investment fields use row 109 and rows 111 to 119, with rows 110 and 113 skipped.
            ' DeferredTaxAsset then goes to row 121.
            sprBalanceSheet_Sheet1.Cells(109, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("InvestmentInProperty")) = True, 0, dtTable.Rows(intRow).Item("InvestmentInProperty").ToString)
            sprBalanceSheet_Sheet1.Cells(111, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("EquityShare")) = True, 0, dtTable.Rows(intRow).Item("EquityShare").ToString)
            sprBalanceSheet_Sheet1.Cells(112, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("UnListedEquity")) = True, 0, dtTable.Rows(intRow).Item("UnListedEquity").ToString)
            sprBalanceSheet_Sheet1.Cells(114, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("PreferenceShare")) = True, 0, dtTable.Rows(intRow).Item("PreferenceShare").ToString)
            sprBalanceSheet_Sheet1.Cells(115, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("QuotedGovtOthSecurities")) = True, 0, dtTable.Rows(intRow).Item("QuotedGovtOthSecurities").ToString)
            sprBalanceSheet_Sheet1.Cells(116, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Debenture")) = True, 0, dtTable.Rows(intRow).Item("Debenture").ToString)
            sprBalanceSheet_Sheet1.Cells(117, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("MutualFunds")) = True, 0, dtTable.Rows(intRow).Item("MutualFunds").ToString)
            sprBalanceSheet_Sheet1.Cells(118, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Partnership")) = True, 0, dtTable.Rows(intRow).Item("Partnership").ToString)
            sprBalanceSheet_Sheet1.Cells(119, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OtherInvestments")) = True, 0, dtTable.Rows(intRow).Item("OtherInvestments").ToString)
            sprBalanceSheet_Sheet1.Cells(121, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("DeferredTaxAsset")) = True, 0, dtTable.Rows(intRow).Item("DeferredTaxAsset").ToString)
            ' The long-term loan and advance fields fill rows 123 to 126 and 129 to 131. The ONCA
            ' fields follow at rows 134 to 136, 138 and 140.
            sprBalanceSheet_Sheet1.Cells(123, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTCapitalAdvance")) = True, 0, dtTable.Rows(intRow).Item("LTCapitalAdvance").ToString)
            sprBalanceSheet_Sheet1.Cells(124, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTSecurityDeposits")) = True, 0, dtTable.Rows(intRow).Item("LTSecurityDeposits").ToString)
            sprBalanceSheet_Sheet1.Cells(125, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTLoansAdvances")) = True, 0, dtTable.Rows(intRow).Item("LTLoansAdvances").ToString)
            sprBalanceSheet_Sheet1.Cells(126, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTOtherLoansAdvances")) = True, 0, dtTable.Rows(intRow).Item("LTOtherLoansAdvances").ToString)
            sprBalanceSheet_Sheet1.Cells(129, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTBusinessProfession")) = True, 0, dtTable.Rows(intRow).Item("LTBusinessProfession").ToString)
            sprBalanceSheet_Sheet1.Cells(130, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTNotBusinessProfession")) = True, 0, dtTable.Rows(intRow).Item("LTNotBusinessProfession").ToString)
            sprBalanceSheet_Sheet1.Cells(131, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LTGivenToShareholder")) = True, 0, dtTable.Rows(intRow).Item("LTGivenToShareholder").ToString)
            sprBalanceSheet_Sheet1.Cells(134, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ONCASecuredGoods")) = True, 0, dtTable.Rows(intRow).Item("ONCASecuredGoods").ToString)
            sprBalanceSheet_Sheet1.Cells(135, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ONCAUnsecuredGoods")) = True, 0, dtTable.Rows(intRow).Item("ONCAUnsecuredGoods").ToString)
            sprBalanceSheet_Sheet1.Cells(136, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ONCADoubtful")) = True, 0, dtTable.Rows(intRow).Item("ONCADoubtful").ToString)
            sprBalanceSheet_Sheet1.Cells(138, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ONCAOthers")) = True, 0, dtTable.Rows(intRow).Item("ONCAOthers").ToString)
            sprBalanceSheet_Sheet1.Cells(140, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ONCANonAssets")) = True, 0, dtTable.Rows(intRow).Item("ONCANonAssets").ToString)
            ' The CI investment group resumes at row 145 after rows 141 to 144 are skipped. Row
            ' 147 is also left out between the two equity rows and the preference-share row.
            sprBalanceSheet_Sheet1.Cells(145, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIListedEquity")) = True, 0, dtTable.Rows(intRow).Item("CIListedEquity").ToString)
            sprBalanceSheet_Sheet1.Cells(146, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIUnListedEquity")) = True, 0, dtTable.Rows(intRow).Item("CIUnListedEquity").ToString)
            sprBalanceSheet_Sheet1.Cells(148, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIPreferenceShare")) = True, 0, dtTable.Rows(intRow).Item("CIPreferenceShare").ToString)
            sprBalanceSheet_Sheet1.Cells(149, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIGovnOrTrustSecurity")) = True, 0, dtTable.Rows(intRow).Item("CIGovnOrTrustSecurity").ToString)
            sprBalanceSheet_Sheet1.Cells(150, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIDebentureOrBonds")) = True, 0, dtTable.Rows(intRow).Item("CIDebentureOrBonds").ToString)
            sprBalanceSheet_Sheet1.Cells(151, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIMutualFunds")) = True, 0, dtTable.Rows(intRow).Item("CIMutualFunds").ToString)
            sprBalanceSheet_Sheet1.Cells(152, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIPartnerShipFirm")) = True, 0, dtTable.Rows(intRow).Item("CIPartnerShipFirm").ToString)
            sprBalanceSheet_Sheet1.Cells(153, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CIOtherInvestments")) = True, 0, dtTable.Rows(intRow).Item("CIOtherInvestments").ToString)
            ' Inventory fields run from 156 to 162, the trade receivable fields take 165 and 166,
            ' and the cash fields take 169 to 172.
            sprBalanceSheet_Sheet1.Cells(156, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("RawMaterial")) = True, 0, dtTable.Rows(intRow).Item("RawMaterial").ToString)
            sprBalanceSheet_Sheet1.Cells(157, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("WorkInProcess")) = True, 0, dtTable.Rows(intRow).Item("WorkInProcess").ToString)
            sprBalanceSheet_Sheet1.Cells(158, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("FinishedGood")) = True, 0, dtTable.Rows(intRow).Item("FinishedGood").ToString)
            sprBalanceSheet_Sheet1.Cells(159, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("StockInProcess")) = True, 0, dtTable.Rows(intRow).Item("StockInProcess").ToString)
            sprBalanceSheet_Sheet1.Cells(160, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("StoresAndSpares")) = True, 0, dtTable.Rows(intRow).Item("StoresAndSpares").ToString)
            sprBalanceSheet_Sheet1.Cells(161, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("LooseTools")) = True, 0, dtTable.Rows(intRow).Item("LooseTools").ToString)
            sprBalanceSheet_Sheet1.Cells(162, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("InventriesOthers")) = True, 0, dtTable.Rows(intRow).Item("InventriesOthers").ToString)
            sprBalanceSheet_Sheet1.Cells(165, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("Oversixmonth")) = True, 0, dtTable.Rows(intRow).Item("Oversixmonth").ToString)
            sprBalanceSheet_Sheet1.Cells(166, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("TradeRecOthers")) = True, 0, dtTable.Rows(intRow).Item("TradeRecOthers").ToString)
            sprBalanceSheet_Sheet1.Cells(169, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("BalanceWithBank")) = True, 0, dtTable.Rows(intRow).Item("BalanceWithBank").ToString)
            sprBalanceSheet_Sheet1.Cells(170, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("ChaqueDraftInHands")) = True, 0, dtTable.Rows(intRow).Item("ChaqueDraftInHands").ToString)
            sprBalanceSheet_Sheet1.Cells(171, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CashInHand")) = True, 0, dtTable.Rows(intRow).Item("CashInHand").ToString)
            sprBalanceSheet_Sheet1.Cells(172, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("CashAndCashEquOthers")) = True, 0, dtTable.Rows(intRow).Item("CashAndCashEquOthers").ToString)
            ' The short-term loan and advance fields use rows 175 and 176, then 179 to 181. Other
            ' current assets closes the sheet at row 182.
            sprBalanceSheet_Sheet1.Cells(175, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLALoansAndAdvance")) = True, 0, dtTable.Rows(intRow).Item("STLALoansAndAdvance").ToString)
            sprBalanceSheet_Sheet1.Cells(176, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLAOthers")) = True, 0, dtTable.Rows(intRow).Item("STLAOthers").ToString)
            sprBalanceSheet_Sheet1.Cells(179, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLAForBusOrProf")) = True, 0, dtTable.Rows(intRow).Item("STLAForBusOrProf").ToString)
            sprBalanceSheet_Sheet1.Cells(180, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLANotForBusOrProf")) = True, 0, dtTable.Rows(intRow).Item("STLANotForBusOrProf").ToString)
            sprBalanceSheet_Sheet1.Cells(181, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("STLAGivenShareHolder")) = True, 0, dtTable.Rows(intRow).Item("STLAGivenShareHolder").ToString)
            ' This is the last mapped cell. Any cell below row 182 on the sheet is not touched by
            ' this method.
            sprBalanceSheet_Sheet1.Cells(182, intCol).Text = IIf(IsDBNull(dtTable.Rows(intRow).Item("OtherCurrentAsset")) = True, 0, dtTable.Rows(intRow).Item("OtherCurrentAsset").ToString)

        Next intRow
' This is the normal exit, and also where the error handler resumes. Exiting here keeps execution
' from falling through into the error block after a successful fill.
Line0:
        Exit Sub
' Control reaches this label only through the On Error jump. Err still holds the failing error at
' this point, so the logging below runs before anything resets it.
Line1:
        ' The fixed text "frmITR6 - FillBalnceSheet" tags the logged error with its form and
        ' method. ReportErrors is then called to surface what was logged.
        ClsError.LogError("frmITR6 - FillBalnceSheet")
        ClsError.ReportErrors()
        ' Resume Line0 clears the error state and leaves through the normal exit. The caller never
        ' sees an exception, so it cannot tell a partial fill from a complete one.
        Resume Line0
    End Sub

End Class
