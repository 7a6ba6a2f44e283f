' Loads one assessee's balance-sheet figures for one financial year from the FinBSCompany table
' into fixed cells of the sprBalanceSheet grid. A first query only checks that some row exists for
' the class-level intAssesseeNo and strFY. A second query sums every amount column across those
' rows, and each sum is written as text into column index 5 at a hard-coded row, with a NULL sum
' shown as 0. When the other-reserve sum is present, FillBSPLDetails is also called with the
' sprBSDetails_Sheet1 sheet. Runtime errors are logged through ClsError and end the method, and
' any cells written before the error keep their new values.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Takes no parameters and returns nothing. Both queries are built from intAssesseeNo and
    ''' strFY, and the Connect helper must be usable, so all three have to be set before this is
    ''' called. Its effects are the grid cells, the shared strsql variable and whatever
    ''' FillBSPLDetails changes. Calling it again overwrites the same cells with fresh sums. When no
    ''' data row exists, it clears nothing, so cells filled by an earlier call stay as they were.
    ''' </summary>
    Private Sub FillBalnceSheet()
        ' From here on, any runtime error jumps to L1, where it is logged and the method ends.
        ' That includes an error raised by Connect.GetTable, a misspelled column name in an Item
        ' call, or an error that reaches this method from FillBSPLDetails. There is no retry, and
        ' no error is passed back to the caller.
        On Error GoTo L1
        ' Every figure goes into this one column index, and all the writes below share it. To move
        ' the whole set of figures to another column, only this value needs to change.
        Dim intCol As Integer = 5
        ' The empty table made here is replaced by the first GetTable result and then by the
        ' aggregate result, so dtBS holds one query result at a time.
        Dim dtBS As New DataTable
        ' Existence check that reuses the shared strsql variable, which afterwards holds the
        ' second query instead. The assessee number is concatenated without quotes. The year is
        ' wrapped in quotes, and each single quote inside it is doubled, so a value such as A'B is
        ' sent as 'A''B'.
        strsql = "SELECT * FROM FinBSCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"
        ' Only the row count of this result is used. The rows themselves are dropped when dtBS is
        ' reassigned to the aggregate result.
        dtBS = Connect.GetTable(strsql)
        ' This guard matters because the aggregate query would still return one row of NULLs when
        ' nothing matches, and every mapped cell would then be overwritten with 0. Exiting here
        ' instead leaves the grid exactly as it was when the assessee has no balance sheet saved
        ' for that year.
        If dtBS.Rows.Count <= 0 Then
            Exit Sub
        End If
        ' Sums each amount column over all matching rows. With no GROUP BY the result is a single
        ' row, so several saved rows for the same assessee and year are added together; for
        ' example, Authorised values of 100 and 250 give 350. Each alias repeats its column name
        ' because the loop reads values back by those exact names. Renaming an alias without
        ' changing the matching Item call makes that read fail and sends control to L1.
        strsql = "SELECT SUM(Authorised) AS Authorised, SUM(issuedsubscribepaidup) AS issuedsubscribepaidup, SUM(Subscribed) AS Subscribed, " & _
                 "SUM(CapitalReserve) AS CapitalReserve, SUM(CapitalRedemptionReserve) AS CapitalRedemptionReserve,SUM(securitypremiumaccount) AS securitypremiumaccount, " & _
                 "SUM(DebenturesRedemptionReserve) AS DebenturesRedemptionReserve, SUM(RevaluationReserve) AS RevaluationReserve,SUM(ShareOptAmount) AS ShareOptAmount, " & _
                 "SUM(OtherReserve) AS OtherReserve, SUM(Profitlossaccount) AS Profitlossaccount, SUM(MoneyShareWarrent) AS MoneyShareWarrent," & _
                 "SUM(SharePendingLessOne) AS SharePendingLessOne, SUM(SharePendingMoreOne) AS SharePendingMoreOne, SUM(BondsForeignCurrency) AS BondsForeignCurrency, " & _
                 "SUM(BondsRupee) AS BondsRupee,SUM(ForeginCurrencyLoan) AS ForeginCurrencyLoan, SUM(SecLoanFromBank) AS SecLoanFromBank, " & _
                 "SUM(SecLoanFromOther) AS SecLoanFromOther, SUM(DeferredPaymentLiability) AS DeferredPaymentLiability," & _
                 "SUM(DepositFromParties) AS DepositFromParties, SUM(OtherDeposits) AS OtherDeposits, SUM(LoansAndAdvanceFromParty) AS LoansAndAdvanceFromParty," & _
                 "SUM(OtherLoansAndAdvance) AS OtherLoansAndAdvance, SUM(LTMaturitiesFromParty) AS LTMaturitiesFromParty, SUM(DeferredtaxLiability) AS DeferredtaxLiability, " & _
                 "SUM(OLTTradePayables) AS OLTTradePayables,SUM(OLTLiabilityOthers) AS OLTLiabilityOthers, SUM(LTPForEmployee) AS LTPForEmployee, SUM(LTPFroOthers) AS LTPFroOthers, " & _
                 "SUM(STLoanFromBank) AS STLoanFromBank,SUM(STLoanFromNonBank) AS STLoanFromNonBank, SUM(STLoanFromInstitute) AS STLoanFromInstitute, SUM(STLoanFromOthers) AS STLoanFromOthers, " & _
                 "SUM(STLoanPartyDeposits) AS STLoanPartyDeposits,SUM(STLoanPartyLaonsAdv) AS STLoanPartyLaonsAdv, SUM(STLoanOtherLoansAdv) AS STLoanOtherLoansAdv, SUM(STLoanOtherDeposits) AS STLoanOtherDeposits, " & _
                 "SUM(TPOutstandingMoreOne)AS TPOutstandingMoreOne,SUM(TPOthers) AS TPOthers, SUM(Unpaidmatured) AS Unpaidmatured, SUM(LiabilityForLeasedAsset) AS LiabilityForLeasedAsset, " & _
                 "SUM(InterestAccured) AS InterestAccured,SUM(InterestAccuredDueOnLoan) AS InterestAccuredDueOnLoan, SUM(OCLIncomeRecInAdv) AS OCLIncomeRecInAdv, SUM(Unpaiddividend) AS Unpaiddividend, " & _
                 "SUM(Unpaidcallmoney) AS Unpaidcallmoney,SUM(OCLUnpaidDeposits) AS OCLUnpaidDeposits, SUM(OCLUnpaidDebenture) AS OCLUnpaidDebenture, SUM(OCLOtherPayable) AS OCLOtherPayable, " & _
                 "SUM(STPForEmployee) AS STPForEmployee,SUM(ProvisionForIT) AS ProvisionForIT, SUM(ProvisionForWT) AS ProvisionForWT, SUM(Proposeddividend) AS Proposeddividend, SUM(taxondividend) AS taxondividend, " & _
                 "SUM(OtherProvision) AS OtherProvision,SUM(GrossBlock) AS GrossBlock, SUM(Depriciation) AS Depriciation, SUM(TangibleImpairmentLoss) AS TangibleImpairmentLoss, " & _
                 "SUM(IntangibleGrossBlock) AS IntangibleGrossBlock, SUM(IntagibleAmortization) AS IntagibleAmortization,SUM(IntangibleImpairmentLoss) AS IntangibleImpairmentLoss,SUM(CapitalWorkInProgress) AS CapitalWorkInProgress, " & _
                 "SUM(FixedIntagibleAssets) AS FixedIntagibleAssets,SUM(InvestmentInProperty) AS InvestmentInProperty, SUM(EquityShare) AS EquityShare, SUM(UnListedEquity) AS UnListedEquity," & _
                 "SUM(PreferenceShare) AS PreferenceShare,SUM(QuotedGovtOthSecurities) AS QuotedGovtOthSecurities, SUM(Debenture) AS Debenture, SUM(MutualFunds) AS MutualFunds, SUM(Partnership) AS Partnership, SUM(OtherInvestments) AS OtherInvestments," & _
                 "SUM(DeferredTaxAsset) AS DeferredTaxAsset, SUM(LTCapitalAdvance) AS LTCapitalAdvance, SUM(LTSecurityDeposits) AS LTSecurityDeposits, SUM(LTLoansAdvances) AS LTLoansAdvances," & _
                 "SUM(LTOtherLoansAdvances) AS LTOtherLoansAdvances, SUM(LTBusinessProfession) AS LTBusinessProfession, SUM(LTNotBusinessProfession) AS LTNotBusinessProfession," & _
                 "SUM(LTGivenToShareholder) AS LTGivenToShareholder, SUM(ONCASecuredGoods) AS ONCASecuredGoods, SUM(ONCAUnsecuredGoods) AS ONCAUnsecuredGoods, SUM(ONCADoubtful) AS ONCADoubtful," & _
                 "SUM(ONCAOthers) AS ONCAOthers, SUM(ONCANonAssets) AS ONCANonAssets, SUM(CIListedEquity) AS CIListedEquity, SUM(CIUnListedEquity) AS CIUnListedEquity, SUM(CIPreferenceShare) AS CIPreferenceShare," & _
                 "SUM(CIGovnOrTrustSecurity) AS CIGovnOrTrustSecurity, SUM(CIDebentureOrBonds) AS CIDebentureOrBonds, SUM(CIMutualFunds) AS CIMutualFunds, SUM(CIPartnerShipFirm)  AS CIPartnerShipFirm," & _
                 "SUM(CIOtherInvestments) AS CIOtherInvestments, SUM(RawMaterial) AS RawMaterial, SUM(WorkInProcess) AS WorkInProcess, SUM(FinishedGood) AS FinishedGood, SUM(StockInProcess) AS StockInProcess," & _
                 "SUM(StoresAndSpares) AS StoresAndSpares, SUM(LooseTools) AS LooseTools,SUM(InventriesOthers) AS InventriesOthers, SUM(Oversixmonth) AS Oversixmonth, SUM(TradeRecOthers) AS TradeRecOthers, SUM(BalanceWithBank) AS BalanceWithBank," & _
                 "SUM(ChaqueDraftInHands) AS ChaqueDraftInHands, SUM(CashInHand) AS CashInHand, SUM(CashAndCashEquOthers) AS CashAndCashEquOthers, SUM(STLALoansAndAdvance) AS STLALoansAndAdvance," & _
                 "SUM(STLAOthers) AS STLAOthers, SUM(STLAForBusOrProf) AS STLAForBusOrProf, SUM(STLANotForBusOrProf) AS STLANotForBusOrProf, SUM(STLAGivenShareHolder) AS STLAGivenShareHolder, SUM(OtherCurrentAsset) AS OtherCurrentAsset" & _
                 " FROM FinBSCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString.Replace("'", "''") & "'"
        ' dtBS now holds the single aggregate row, and the existence-check rows are gone.
        dtBS = Connect.GetTable(strsql)
        ' The ungrouped SUM query yields one row whenever it succeeds, so this branch is taken
        ' after any successful aggregate query.
        If dtBS.Rows.Count > 0 Then
            ' Runs once for each result row. Every pass writes the same cells, so a later row
            ' would overwrite an earlier one, but the aggregate result has only one row, so the
            ' body runs once.
            For k As Integer = 0 To dtBS.Rows.Count - 1
                ' Every figure follows this pattern. IsDBNull chooses 0 when the sum is NULL,
                ' which happens when every matching row has NULL in that column. IIf evaluates
                ' both branches, but ToString on a DBNull gives an empty string rather than
                ' failing, so the branch not chosen does no harm. The chosen Object becomes the
                ' cell's Text, so a NULL sum shows as "0" and a sum of 350 shows as "350".
                sprBalanceSheet_Sheet1.Cells(3, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Authorised")), 0, dtBS.Rows(k).Item("Authorised").ToString)
                sprBalanceSheet_Sheet1.Cells(4, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("issuedsubscribepaidup")), 0, dtBS.Rows(k).Item("issuedsubscribepaidup").ToString)
                sprBalanceSheet_Sheet1.Cells(5, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Subscribed")), 0, dtBS.Rows(k).Item("Subscribed").ToString)
                ' Rows 6 and 7 are skipped here. Like every other gap in the row numbers below
                ' (16, 18, 19, 22 to 25 and so on), this method never writes them, so whatever
                ' they hold is left unchanged.
                sprBalanceSheet_Sheet1.Cells(8, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CapitalReserve")), 0, dtBS.Rows(k).Item("CapitalReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(9, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CapitalRedemptionReserve")), 0, dtBS.Rows(k).Item("CapitalRedemptionReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(10, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("securitypremiumaccount")), 0, dtBS.Rows(k).Item("securitypremiumaccount").ToString)
                sprBalanceSheet_Sheet1.Cells(11, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("DebenturesRedemptionReserve")), 0, dtBS.Rows(k).Item("DebenturesRedemptionReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(12, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("RevaluationReserve")), 0, dtBS.Rows(k).Item("RevaluationReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(13, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ShareOptAmount")), 0, dtBS.Rows(k).Item("ShareOptAmount").ToString)
                ' This tests the string form rather than using IsDBNull. A NULL sum gives an empty
                ' string and skips the call. Any stored value, even 0, gives a nonempty string
                ' such as "0" and triggers the call. For example, rows holding NULL and 0 for
                ' OtherReserve sum to 0, so the details are still loaded.
                If dtBS.Rows(k).Item("OtherReserve").ToString <> "" Then
                    ' This call runs before row 14 is written. If an error escapes it, L1 ends the
                    ' method, and row 14 and every later figure stay unwritten for this call. The
                    ' label and the details sheet passed here are the only link this method makes
                    ' between the two grids.
                    FillBSPLDetails("Other Reserve-BS", sprBSDetails_Sheet1)
                End If
                ' Row 14 is written whether or not the details call ran. A NULL sum shows as 0
                ' here, as it does for every other figure.
                sprBalanceSheet_Sheet1.Cells(14, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OtherReserve")), 0, dtBS.Rows(k).Item("OtherReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(15, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Profitlossaccount")), 0, dtBS.Rows(k).Item("Profitlossaccount").ToString)
                sprBalanceSheet_Sheet1.Cells(17, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("MoneyShareWarrent")), 0, dtBS.Rows(k).Item("MoneyShareWarrent").ToString)
                ' Rows 18 and 19 are skipped, so the two pending-share figures sit at 20 and 21,
                ' below money for share warrants at 17.
                sprBalanceSheet_Sheet1.Cells(20, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("SharePendingLessOne")), 0, dtBS.Rows(k).Item("SharePendingLessOne").ToString)
                sprBalanceSheet_Sheet1.Cells(21, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("SharePendingMoreOne")), 0, dtBS.Rows(k).Item("SharePendingMoreOne").ToString)
                ' Rows 22 to 25 are the largest gap so far. The bond figures start at 26, and the
                ' loan figures follow at 30, 32 and 33, with 28, 29 and 31 left unwritten.
                sprBalanceSheet_Sheet1.Cells(26, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("BondsForeignCurrency")), 0, dtBS.Rows(k).Item("BondsForeignCurrency").ToString)
                sprBalanceSheet_Sheet1.Cells(27, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("BondsRupee")), 0, dtBS.Rows(k).Item("BondsRupee").ToString)
                sprBalanceSheet_Sheet1.Cells(30, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ForeginCurrencyLoan")), 0, dtBS.Rows(k).Item("ForeginCurrencyLoan").ToString)
                sprBalanceSheet_Sheet1.Cells(32, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("SecLoanFromBank")), 0, dtBS.Rows(k).Item("SecLoanFromBank").ToString)
                sprBalanceSheet_Sheet1.Cells(33, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("SecLoanFromOther")), 0, dtBS.Rows(k).Item("SecLoanFromOther").ToString)
                ' Rows 34 and 35 are skipped. From 36 to 41 the figures sit in consecutive rows,
                ' so inserting a row into the grid there would shift every later target by one.
                sprBalanceSheet_Sheet1.Cells(36, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("DeferredPaymentLiability")), 0, dtBS.Rows(k).Item("DeferredPaymentLiability").ToString)
                sprBalanceSheet_Sheet1.Cells(37, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("DepositFromParties")), 0, dtBS.Rows(k).Item("DepositFromParties").ToString)
                sprBalanceSheet_Sheet1.Cells(38, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OtherDeposits")), 0, dtBS.Rows(k).Item("OtherDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(39, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LoansAndAdvanceFromParty")), 0, dtBS.Rows(k).Item("LoansAndAdvanceFromParty").ToString)
                sprBalanceSheet_Sheet1.Cells(40, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OtherLoansAndAdvance")), 0, dtBS.Rows(k).Item("OtherLoansAndAdvance").ToString)
                sprBalanceSheet_Sheet1.Cells(41, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTMaturitiesFromParty")), 0, dtBS.Rows(k).Item("LTMaturitiesFromParty").ToString)
                ' Rows 42 and 44 are left alone around this figure. The two other long-term
                ' figures go into 45 and 46, and the two long-term provision figures into 49 and
                ' 50.
                sprBalanceSheet_Sheet1.Cells(43, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("DeferredtaxLiability")), 0, dtBS.Rows(k).Item("DeferredtaxLiability").ToString)
                sprBalanceSheet_Sheet1.Cells(45, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OLTTradePayables")), 0, dtBS.Rows(k).Item("OLTTradePayables").ToString)
                sprBalanceSheet_Sheet1.Cells(46, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OLTLiabilityOthers")), 0, dtBS.Rows(k).Item("OLTLiabilityOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(49, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTPForEmployee")), 0, dtBS.Rows(k).Item("LTPForEmployee").ToString)
                sprBalanceSheet_Sheet1.Cells(50, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTPFroOthers")), 0, dtBS.Rows(k).Item("LTPFroOthers").ToString)
                ' Rows 51 to 55 are not written. The short-term loan figures run from 56 to 59,
                ' then 61 to 64, with row 60 skipped between the two groups.
                sprBalanceSheet_Sheet1.Cells(56, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanFromBank")), 0, dtBS.Rows(k).Item("STLoanFromBank").ToString)
                sprBalanceSheet_Sheet1.Cells(57, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanFromNonBank")), 0, dtBS.Rows(k).Item("STLoanFromNonBank").ToString)
                sprBalanceSheet_Sheet1.Cells(58, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanFromInstitute")), 0, dtBS.Rows(k).Item("STLoanFromInstitute").ToString)
                sprBalanceSheet_Sheet1.Cells(59, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanFromOthers")), 0, dtBS.Rows(k).Item("STLoanFromOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(61, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanPartyDeposits")), 0, dtBS.Rows(k).Item("STLoanPartyDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(62, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanPartyLaonsAdv")), 0, dtBS.Rows(k).Item("STLoanPartyLaonsAdv").ToString)
                sprBalanceSheet_Sheet1.Cells(63, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanOtherLoansAdv")), 0, dtBS.Rows(k).Item("STLoanOtherLoansAdv").ToString)
                sprBalanceSheet_Sheet1.Cells(64, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLoanOtherDeposits")), 0, dtBS.Rows(k).Item("STLoanOtherDeposits").ToString)
                ' Rows 65 and 66 are skipped. From 71 to 80 the other current liability figures
                ' then fill ten consecutive rows without a gap.
                sprBalanceSheet_Sheet1.Cells(67, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("TPOutstandingMoreOne")), 0, dtBS.Rows(k).Item("TPOutstandingMoreOne").ToString)
                sprBalanceSheet_Sheet1.Cells(68, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("TPOthers")), 0, dtBS.Rows(k).Item("TPOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(71, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Unpaidmatured")), 0, dtBS.Rows(k).Item("Unpaidmatured").ToString)
                sprBalanceSheet_Sheet1.Cells(72, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LiabilityForLeasedAsset")), 0, dtBS.Rows(k).Item("LiabilityForLeasedAsset").ToString)
                sprBalanceSheet_Sheet1.Cells(73, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("InterestAccured")), 0, dtBS.Rows(k).Item("InterestAccured").ToString)
                sprBalanceSheet_Sheet1.Cells(74, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("InterestAccuredDueOnLoan")), 0, dtBS.Rows(k).Item("InterestAccuredDueOnLoan").ToString)
                sprBalanceSheet_Sheet1.Cells(75, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OCLIncomeRecInAdv")), 0, dtBS.Rows(k).Item("OCLIncomeRecInAdv").ToString)
                sprBalanceSheet_Sheet1.Cells(76, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Unpaiddividend")), 0, dtBS.Rows(k).Item("Unpaiddividend").ToString)
                sprBalanceSheet_Sheet1.Cells(77, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Unpaidcallmoney")), 0, dtBS.Rows(k).Item("Unpaidcallmoney").ToString)
                sprBalanceSheet_Sheet1.Cells(78, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OCLUnpaidDeposits")), 0, dtBS.Rows(k).Item("OCLUnpaidDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(79, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OCLUnpaidDebenture")), 0, dtBS.Rows(k).Item("OCLUnpaidDebenture").ToString)
                sprBalanceSheet_Sheet1.Cells(80, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OCLOtherPayable")), 0, dtBS.Rows(k).Item("OCLOtherPayable").ToString)
                ' Rows 81 and 82 are skipped. The provision figures fill 83 to 88, the last rows
                ' written on the liability side of this mapping.
                sprBalanceSheet_Sheet1.Cells(83, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STPForEmployee")), 0, dtBS.Rows(k).Item("STPForEmployee").ToString)
                sprBalanceSheet_Sheet1.Cells(84, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ProvisionForIT")), 0, dtBS.Rows(k).Item("ProvisionForIT").ToString)
                sprBalanceSheet_Sheet1.Cells(85, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ProvisionForWT")), 0, dtBS.Rows(k).Item("ProvisionForWT").ToString)
                sprBalanceSheet_Sheet1.Cells(86, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Proposeddividend")), 0, dtBS.Rows(k).Item("Proposeddividend").ToString)
                sprBalanceSheet_Sheet1.Cells(87, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("taxondividend")), 0, dtBS.Rows(k).Item("taxondividend").ToString)
                sprBalanceSheet_Sheet1.Cells(88, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OtherProvision")), 0, dtBS.Rows(k).Item("OtherProvision").ToString)
                ' Rows 89 to 95 are never written by this method. The figures from GrossBlock
                ' onward start at 96. No net or total is computed anywhere here: each cell holds
                ' only its own column's sum, so GrossBlock and Depriciation are written side by
                ' side, not subtracted.
                sprBalanceSheet_Sheet1.Cells(96, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("GrossBlock")), 0, dtBS.Rows(k).Item("GrossBlock").ToString)
                sprBalanceSheet_Sheet1.Cells(97, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Depriciation")), 0, dtBS.Rows(k).Item("Depriciation").ToString)
                sprBalanceSheet_Sheet1.Cells(98, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("TangibleImpairmentLoss")), 0, dtBS.Rows(k).Item("TangibleImpairmentLoss").ToString)
                ' Row 100 is skipped before the intangible figures at 101 to 103, and row 104
                ' before the capital work figures at 105 and 106.
                sprBalanceSheet_Sheet1.Cells(101, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("IntangibleGrossBlock")), 0, dtBS.Rows(k).Item("IntangibleGrossBlock").ToString)
                sprBalanceSheet_Sheet1.Cells(102, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("IntagibleAmortization")), 0, dtBS.Rows(k).Item("IntagibleAmortization").ToString)
                sprBalanceSheet_Sheet1.Cells(103, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("IntangibleImpairmentLoss")), 0, dtBS.Rows(k).Item("IntangibleImpairmentLoss").ToString)
                sprBalanceSheet_Sheet1.Cells(105, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CapitalWorkInProgress")), 0, dtBS.Rows(k).Item("CapitalWorkInProgress").ToString)
                sprBalanceSheet_Sheet1.Cells(106, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("FixedIntagibleAssets")), 0, dtBS.Rows(k).Item("FixedIntagibleAssets").ToString)
                sprBalanceSheet_Sheet1.Cells(109, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("InvestmentInProperty")), 0, dtBS.Rows(k).Item("InvestmentInProperty").ToString)
                ' Rows 110 and 113 are skipped, splitting the investment figures into 111 to 112
                ' and 114 to 119.
                sprBalanceSheet_Sheet1.Cells(111, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("EquityShare")), 0, dtBS.Rows(k).Item("EquityShare").ToString)
                sprBalanceSheet_Sheet1.Cells(112, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("UnListedEquity")), 0, dtBS.Rows(k).Item("UnListedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(114, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("PreferenceShare")), 0, dtBS.Rows(k).Item("PreferenceShare").ToString)
                sprBalanceSheet_Sheet1.Cells(115, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("QuotedGovtOthSecurities")), 0, dtBS.Rows(k).Item("QuotedGovtOthSecurities").ToString)
                sprBalanceSheet_Sheet1.Cells(116, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Debenture")), 0, dtBS.Rows(k).Item("Debenture").ToString)
                sprBalanceSheet_Sheet1.Cells(117, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("MutualFunds")), 0, dtBS.Rows(k).Item("MutualFunds").ToString)
                sprBalanceSheet_Sheet1.Cells(118, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Partnership")), 0, dtBS.Rows(k).Item("Partnership").ToString)
                sprBalanceSheet_Sheet1.Cells(119, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OtherInvestments")), 0, dtBS.Rows(k).Item("OtherInvestments").ToString)
                ' Row 120 is skipped before this figure and row 122 after it. The long-term
                ' advance figures follow at 123 to 126 and 129 to 131.
                sprBalanceSheet_Sheet1.Cells(121, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("DeferredTaxAsset")), 0, dtBS.Rows(k).Item("DeferredTaxAsset").ToString)
                sprBalanceSheet_Sheet1.Cells(123, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTCapitalAdvance")), 0, dtBS.Rows(k).Item("LTCapitalAdvance").ToString)
                sprBalanceSheet_Sheet1.Cells(124, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTSecurityDeposits")), 0, dtBS.Rows(k).Item("LTSecurityDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(125, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTLoansAdvances")), 0, dtBS.Rows(k).Item("LTLoansAdvances").ToString)
                sprBalanceSheet_Sheet1.Cells(126, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTOtherLoansAdvances")), 0, dtBS.Rows(k).Item("LTOtherLoansAdvances").ToString)
                sprBalanceSheet_Sheet1.Cells(129, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTBusinessProfession")), 0, dtBS.Rows(k).Item("LTBusinessProfession").ToString)
                sprBalanceSheet_Sheet1.Cells(130, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTNotBusinessProfession")), 0, dtBS.Rows(k).Item("LTNotBusinessProfession").ToString)
                sprBalanceSheet_Sheet1.Cells(131, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LTGivenToShareholder")), 0, dtBS.Rows(k).Item("LTGivenToShareholder").ToString)
                ' Single rows 137 and 139 are skipped inside this block, so the five figures land
                ' at 134, 135, 136, 138 and 140, not in consecutive rows.
                sprBalanceSheet_Sheet1.Cells(134, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ONCASecuredGoods")), 0, dtBS.Rows(k).Item("ONCASecuredGoods").ToString)
                sprBalanceSheet_Sheet1.Cells(135, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ONCAUnsecuredGoods")), 0, dtBS.Rows(k).Item("ONCAUnsecuredGoods").ToString)
                sprBalanceSheet_Sheet1.Cells(136, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ONCADoubtful")), 0, dtBS.Rows(k).Item("ONCADoubtful").ToString)
                sprBalanceSheet_Sheet1.Cells(138, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ONCAOthers")), 0, dtBS.Rows(k).Item("ONCAOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(140, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ONCANonAssets")), 0, dtBS.Rows(k).Item("ONCANonAssets").ToString)
                ' Rows 141 to 144 are not written. The figures with the CI prefix use 145 to 146
                ' and 148 to 153, with 147 skipped between them.
                sprBalanceSheet_Sheet1.Cells(145, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIListedEquity")), 0, dtBS.Rows(k).Item("CIListedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(146, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIUnListedEquity")), 0, dtBS.Rows(k).Item("CIUnListedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(148, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIPreferenceShare")), 0, dtBS.Rows(k).Item("CIPreferenceShare").ToString)
                sprBalanceSheet_Sheet1.Cells(149, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIGovnOrTrustSecurity")), 0, dtBS.Rows(k).Item("CIGovnOrTrustSecurity").ToString)
                sprBalanceSheet_Sheet1.Cells(150, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIDebentureOrBonds")), 0, dtBS.Rows(k).Item("CIDebentureOrBonds").ToString)
                sprBalanceSheet_Sheet1.Cells(151, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIMutualFunds")), 0, dtBS.Rows(k).Item("CIMutualFunds").ToString)
                sprBalanceSheet_Sheet1.Cells(152, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIPartnerShipFirm")), 0, dtBS.Rows(k).Item("CIPartnerShipFirm").ToString)
                sprBalanceSheet_Sheet1.Cells(153, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CIOtherInvestments")), 0, dtBS.Rows(k).Item("CIOtherInvestments").ToString)
                ' Rows 154 and 155 are skipped. The inventory figures then fill 156 to 162
                ' consecutively.
                sprBalanceSheet_Sheet1.Cells(156, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("RawMaterial")), 0, dtBS.Rows(k).Item("RawMaterial").ToString)
                sprBalanceSheet_Sheet1.Cells(157, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("WorkInProcess")), 0, dtBS.Rows(k).Item("WorkInProcess").ToString)
                sprBalanceSheet_Sheet1.Cells(158, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("FinishedGood")), 0, dtBS.Rows(k).Item("FinishedGood").ToString)
                sprBalanceSheet_Sheet1.Cells(159, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("StockInProcess")), 0, dtBS.Rows(k).Item("StockInProcess").ToString)
                sprBalanceSheet_Sheet1.Cells(160, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("StoresAndSpares")), 0, dtBS.Rows(k).Item("StoresAndSpares").ToString)
                sprBalanceSheet_Sheet1.Cells(161, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("LooseTools")), 0, dtBS.Rows(k).Item("LooseTools").ToString)
                sprBalanceSheet_Sheet1.Cells(162, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("InventriesOthers")), 0, dtBS.Rows(k).Item("InventriesOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(165, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("Oversixmonth")), 0, dtBS.Rows(k).Item("Oversixmonth").ToString)
                sprBalanceSheet_Sheet1.Cells(166, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("TradeRecOthers")), 0, dtBS.Rows(k).Item("TradeRecOthers").ToString)
                ' Rows 163 and 164 are skipped before the two receivable figures, and rows 167 and
                ' 168 after them. The cash figures fill 169 to 172.
                sprBalanceSheet_Sheet1.Cells(169, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("BalanceWithBank")), 0, dtBS.Rows(k).Item("BalanceWithBank").ToString)
                sprBalanceSheet_Sheet1.Cells(170, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("ChaqueDraftInHands")), 0, dtBS.Rows(k).Item("ChaqueDraftInHands").ToString)
                sprBalanceSheet_Sheet1.Cells(171, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CashInHand")), 0, dtBS.Rows(k).Item("CashInHand").ToString)
                sprBalanceSheet_Sheet1.Cells(172, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("CashAndCashEquOthers")), 0, dtBS.Rows(k).Item("CashAndCashEquOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(175, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLALoansAndAdvance")), 0, dtBS.Rows(k).Item("STLALoansAndAdvance").ToString)
                sprBalanceSheet_Sheet1.Cells(176, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLAOthers")), 0, dtBS.Rows(k).Item("STLAOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(179, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLAForBusOrProf")), 0, dtBS.Rows(k).Item("STLAForBusOrProf").ToString)
                sprBalanceSheet_Sheet1.Cells(180, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLANotForBusOrProf")), 0, dtBS.Rows(k).Item("STLANotForBusOrProf").ToString)
                sprBalanceSheet_Sheet1.Cells(181, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("STLAGivenShareHolder")), 0, dtBS.Rows(k).Item("STLAGivenShareHolder").ToString)
                ' This is the last write, and the highest row index used is 182. Control then
                ' leaves the loop and the If block and reaches EL, which bypasses the error
                ' handler.
                sprBalanceSheet_Sheet1.Cells(182, intCol).Text = IIf(IsDBNull(dtBS.Rows(k).Item("OtherCurrentAsset")), 0, dtBS.Rows(k).Item("OtherCurrentAsset").ToString)
            Next
        End If
' Normal exit point, and also the target of Resume EL. Without this Exit Sub, a successful run
' would fall through into the handler and log an error that never happened.
EL:     Exit Sub
' Reached only through On Error. The fixed context string names the form and the method so the
' logged entry can be traced here, and ReportErrors is called right after logging.
L1:     ClsError.LogError("frmITR616 - FillBalnceSheet")
        ClsError.ReportErrors()
        ' Resume EL clears the error state and sends control to the normal exit. The method
        ' therefore returns quietly after an error, with any cells written so far left as they
        ' are.
        Resume EL
    End Sub
End Class
