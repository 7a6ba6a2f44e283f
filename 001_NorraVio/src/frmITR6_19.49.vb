' Loads one assessee's balance-sheet figures for one financial year from the FinBSCompany table
' and writes them into a grid on this form, one value per fixed row in a single column.
' FillBalnceSheet filters on the form-level values intAssesseeNo and strFY, builds its query text
' in the shared strsql variable, and fetches data through Connect.GetTable. It first checks that
' matching rows exist. It then has the database total every balance-sheet column across those
' rows, so several stored rows for the same assessee and year become one set of sums. NULL totals
' are shown as 0, and a non-NULL Other Reserve total also triggers a call to FillBSPLDetails
' before that row is written.
Partial Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 5 of sprBalanceSheet_Sheet1 with the summed FinBSCompany values for the current
    ''' intAssesseeNo and strFY, reading both at call time. It writes only the rows listed below, so
    ''' cells in other rows, such as 6, 7 or 16, keep whatever they already held.
    ''' </summary>
    Private Sub FillBalnceSheet()
        Dim j As Integer
        ' The empty table created here is replaced by the first GetTable result before anything
        ' reads it.
        Dim dtTemp As New DataTable

        ' Every value below is written to column j, so changing this one number moves the whole
        ' set of figures to another column. The Tag passed in the Other Reserve call is still read
        ' from column 3.
        j = 5

        ' This query only tests whether rows exist. Its columns are never read, and dtTemp is
        ' replaced by the next query. strFY is wrapped in single quotes because FY is compared as
        ' text, while AssesseeNo is compared unquoted as a number.
        strsql = "SELECT * FROM FinBSCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        dtTemp = Connect.GetTable(strsql)
        ' The aggregate query below returns one row even when no rows match, with every SUM as
        ' NULL. Without this exit, the Val and IIf conversions would turn those NULLs into 0 and
        ' overwrite column 5 with zeros. For example, a year with no data leaves the grid as it
        ' was instead of showing 0 in every row.
        If dtTemp.Rows.Count <= 0 Then Exit Sub

        ' Sums each column over all rows for this assessee and year, so split or duplicate entries
        ' are added together: two stored rows with CashInHand 1000 and 250 show as 1250. SUM
        ' ignores NULLs and yields NULL only when every value in that column is NULL. Each alias
        ' repeats the stored column name, and the reads below look values up by those aliases.
        ' Renaming one makes the matching dtTemp.Rows(i)(...) lookup throw an ArgumentException.
        strsql = "SELECT SUM(Authorised) AS Authorised, SUM(issuedsubscribepaidup) AS issuedsubscribepaidup, SUM(Subscribed) AS Subscribed, SUM(CapitalReserve) AS CapitalReserve, SUM(CapitalRedemptionReserve) AS CapitalRedemptionReserve,SUM(securitypremiumaccount) AS securitypremiumaccount, SUM(DebenturesRedemptionReserve) AS DebenturesRedemptionReserve, SUM(RevaluationReserve) AS RevaluationReserve,SUM(ShareOptAmount) AS ShareOptAmount, SUM(OtherReserve) AS OtherReserve, SUM(Profitlossaccount) AS Profitlossaccount, SUM(MoneyShareWarrent) AS MoneyShareWarrent,SUM(SharePendingLessOne) AS SharePendingLessOne, SUM(SharePendingMoreOne) AS SharePendingMoreOne, SUM(BondsForeignCurrency) AS BondsForeignCurrency, SUM(BondsRupee) AS BondsRupee,SUM(ForeginCurrencyLoan) AS ForeginCurrencyLoan, SUM(SecLoanFromBank) AS SecLoanFromBank, SUM(SecLoanFromOther) AS SecLoanFromOther, SUM(DeferredPaymentLiability) AS DeferredPaymentLiability,SUM(DepositFromParties) AS DepositFromParties, SUM(OtherDeposits) AS OtherDeposits, SUM(LoansAndAdvanceFromParty) AS LoansAndAdvanceFromParty,SUM(OtherLoansAndAdvance) AS OtherLoansAndAdvance, SUM(LTMaturitiesFromParty) AS LTMaturitiesFromParty, SUM(DeferredtaxLiability) AS DeferredtaxLiability, SUM(OLTTradePayables) AS OLTTradePayables,SUM(OLTLiabilityOthers) AS OLTLiabilityOthers, SUM(LTPForEmployee) AS LTPForEmployee, SUM(LTPFroOthers) AS LTPFroOthers, SUM(STLoanFromBank) AS STLoanFromBank,SUM(STLoanFromNonBank) AS STLoanFromNonBank, SUM(STLoanFromInstitute) AS STLoanFromInstitute, SUM(STLoanFromOthers) AS STLoanFromOthers, SUM(STLoanPartyDeposits) AS STLoanPartyDeposits,SUM(STLoanPartyLaonsAdv) AS STLoanPartyLaonsAdv, SUM(STLoanOtherLoansAdv) AS STLoanOtherLoansAdv, SUM(STLoanOtherDeposits) AS STLoanOtherDeposits, SUM(TPOutstandingMoreOne)AS TPOutstandingMoreOne,SUM(TPOthers) AS TPOthers, SUM(Unpaidmatured) AS Unpaidmatured, SUM(LiabilityForLeasedAsset) AS LiabilityForLeasedAsset, SUM(InterestAccured) AS InterestAccured,SUM(InterestAccuredDueOnLoan) AS InterestAccuredDueOnLoan, SUM(OCLIncomeRecInAdv) AS OCLIncomeRecInAdv, SUM(Unpaiddividend) AS Unpaiddividend, SUM(Unpaidcallmoney) AS Unpaidcallmoney,SUM(OCLUnpaidDeposits) AS OCLUnpaidDeposits, SUM(OCLUnpaidDebenture) AS OCLUnpaidDebenture, SUM(OCLOtherPayable) AS OCLOtherPayable, SUM(STPForEmployee) AS STPForEmployee,SUM(ProvisionForIT) AS ProvisionForIT, SUM(ProvisionForWT) AS ProvisionForWT, SUM(Proposeddividend) AS Proposeddividend, SUM(taxondividend) AS taxondividend, SUM(OtherProvision) AS OtherProvision,SUM(GrossBlock) AS GrossBlock, SUM(Depriciation) AS Depriciation, SUM(TangibleImpairmentLoss) AS TangibleImpairmentLoss, SUM(IntangibleGrossBlock) AS IntangibleGrossBlock, SUM(IntagibleAmortization) AS IntagibleAmortization,SUM(IntangibleImpairmentLoss) AS IntangibleImpairmentLoss,SUM(CapitalWorkInProgress) AS CapitalWorkInProgress, SUM(FixedIntagibleAssets) AS FixedIntagibleAssets,SUM(InvestmentInProperty) AS InvestmentInProperty, SUM(EquityShare) AS EquityShare, SUM(UnListedEquity) AS UnListedEquity,SUM(PreferenceShare) AS PreferenceShare,SUM(QuotedGovtOthSecurities) AS QuotedGovtOthSecurities, SUM(Debenture) AS Debenture, SUM(MutualFunds) AS MutualFunds, SUM(Partnership) AS Partnership, SUM(OtherInvestments) AS OtherInvestments,SUM(DeferredTaxAsset) AS DeferredTaxAsset, SUM(LTCapitalAdvance) AS LTCapitalAdvance, SUM(LTSecurityDeposits) AS LTSecurityDeposits, SUM(LTLoansAdvances) AS LTLoansAdvances,SUM(LTOtherLoansAdvances) AS LTOtherLoansAdvances, SUM(LTBusinessProfession) AS LTBusinessProfession, SUM(LTNotBusinessProfession) AS LTNotBusinessProfession,SUM(LTGivenToShareholder) AS LTGivenToShareholder, SUM(ONCASecuredGoods) AS ONCASecuredGoods, SUM(ONCAUnsecuredGoods) AS ONCAUnsecuredGoods, SUM(ONCADoubtful) AS ONCADoubtful,SUM(ONCAOthers) AS ONCAOthers, SUM(ONCANonAssets) AS ONCANonAssets, SUM(CIListedEquity) AS CIListedEquity, SUM(CIUnListedEquity) AS CIUnListedEquity, SUM(CIPreferenceShare) AS CIPreferenceShare,SUM(CIGovnOrTrustSecurity) AS CIGovnOrTrustSecurity, SUM(CIDebentureOrBonds) AS CIDebentureOrBonds, SUM(CIMutualFunds) AS CIMutualFunds, SUM(CIPartnerShipFirm)  AS CIPartnerShipFirm,SUM(CIOtherInvestments) AS CIOtherInvestments, SUM(RawMaterial) AS RawMaterial, SUM(WorkInProcess) AS WorkInProcess, SUM(FinishedGood) AS FinishedGood, SUM(StockInProcess) AS StockInProcess,SUM(StoresAndSpares) AS StoresAndSpares, SUM(LooseTools) AS LooseTools,SUM(InventriesOthers) AS InventriesOthers, SUM(Oversixmonth) AS Oversixmonth, SUM(TradeRecOthers) AS TradeRecOthers, SUM(BalanceWithBank) AS BalanceWithBank,SUM(ChaqueDraftInHands) AS ChaqueDraftInHands, SUM(CashInHand) AS CashInHand, SUM(CashAndCashEquOthers) AS CashAndCashEquOthers, SUM(STLALoansAndAdvance) AS STLALoansAndAdvance,SUM(STLAOthers) AS STLAOthers, SUM(STLAForBusOrProf) AS STLAForBusOrProf, SUM(STLANotForBusOrProf) AS STLANotForBusOrProf, SUM(STLAGivenShareHolder) AS STLAGivenShareHolder, SUM(OtherCurrentAsset) AS OtherCurrentAsset FROM FinBSCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString & "'"

        ' dtTemp now holds the totals; the result of the existence check is discarded.
        dtTemp = Connect.GetTable(strsql)
        ' With no GROUP BY the aggregate yields a single row, so the loop body runs once with i =
        ' 0. If more rows came back, each would be written into the same column j and the last one
        ' would win.
        If dtTemp.Rows.Count > 0 Then
            For i As Integer = 0 To dtTemp.Rows.Count - 1
                ' This first block converts with Val. A NULL sum becomes "" through ToString, and
                ' Val("") is 0, so the cell shows 0. Val also reformats the number as a Double: a
                ' stored total of 2500.00 is written as 2500. It reads only the leading numeric
                ' part of the text.
                sprBalanceSheet_Sheet1.Cells(3, j).Text = Val(dtTemp.Rows(i)("Authorised").ToString)
                sprBalanceSheet_Sheet1.Cells(4, j).Text = Val(dtTemp.Rows(i)("issuedsubscribepaidup").ToString)
                sprBalanceSheet_Sheet1.Cells(5, j).Text = Val(dtTemp.Rows(i)("Subscribed").ToString)
                sprBalanceSheet_Sheet1.Cells(8, j).Text = Val(dtTemp.Rows(i)("CapitalReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(9, j).Text = Val(dtTemp.Rows(i)("CapitalRedemptionReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(10, j).Text = Val(dtTemp.Rows(i)("securitypremiumaccount").ToString)
                sprBalanceSheet_Sheet1.Cells(11, j).Text = Val(dtTemp.Rows(i)("DebenturesRedemptionReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(12, j).Text = Val(dtTemp.Rows(i)("RevaluationReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(13, j).Text = Val(dtTemp.Rows(i)("ShareOptAmount").ToString)
                ' The call runs only when the Other Reserve total is not NULL, since a NULL
                ' becomes "" through ToString. A total of 0 still triggers it. The call passes the
                ' Tag from row 14, column 3, with the table name, and it happens before the row 14
                ' value is written at column j.
                If dtTemp.Rows(i)("OtherReserve").ToString <> "" Then FillBSPLDetails("Other Reserve-BS", "FinBSCompany", sprBalanceSheet_Sheet1.Cells(14, 3).Tag, "")
                ' Because this assignment follows the FillBSPLDetails call, the summed total is
                ' what row 14, column j holds when this method finishes.
                sprBalanceSheet_Sheet1.Cells(14, j).Text = Val(dtTemp.Rows(i)("OtherReserve").ToString)
                sprBalanceSheet_Sheet1.Cells(15, j).Text = Val(dtTemp.Rows(i)("Profitlossaccount").ToString)
                sprBalanceSheet_Sheet1.Cells(17, j).Text = Val(dtTemp.Rows(i)("MoneyShareWarrent").ToString)
                sprBalanceSheet_Sheet1.Cells(20, j).Text = Val(dtTemp.Rows(i)("SharePendingLessOne").ToString)
                sprBalanceSheet_Sheet1.Cells(21, j).Text = Val(dtTemp.Rows(i)("SharePendingMoreOne").ToString)
                sprBalanceSheet_Sheet1.Cells(26, j).Text = Val(dtTemp.Rows(i)("BondsForeignCurrency").ToString)
                sprBalanceSheet_Sheet1.Cells(27, j).Text = Val(dtTemp.Rows(i)("BondsRupee").ToString)
                ' From here on a different conversion is used. IIf replaces a NULL total with 0
                ' and otherwise keeps the database value's own string form, so these cells can
                ' keep trailing decimals that Val would drop. IIf evaluates both branches, so
                ' ToString also runs on DBNull, where it returns an empty string that is then
                ' discarded.
                sprBalanceSheet_Sheet1.Cells(30, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ForeginCurrencyLoan")), 0, dtTemp.Rows(i)("ForeginCurrencyLoan").ToString)
                sprBalanceSheet_Sheet1.Cells(32, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("SecLoanFromBank")), 0, dtTemp.Rows(i)("SecLoanFromBank").ToString)
                sprBalanceSheet_Sheet1.Cells(33, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("SecLoanFromOther")), 0, dtTemp.Rows(i)("SecLoanFromOther").ToString)
                sprBalanceSheet_Sheet1.Cells(36, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("DeferredPaymentLiability")), 0, dtTemp.Rows(i)("DeferredPaymentLiability").ToString)
                sprBalanceSheet_Sheet1.Cells(37, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("DepositFromParties")), 0, dtTemp.Rows(i)("DepositFromParties").ToString)
                sprBalanceSheet_Sheet1.Cells(38, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OtherDeposits")), 0, dtTemp.Rows(i)("OtherDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(39, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LoansAndAdvanceFromParty")), 0, dtTemp.Rows(i)("LoansAndAdvanceFromParty").ToString)
                sprBalanceSheet_Sheet1.Cells(40, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OtherLoansAndAdvance")), 0, dtTemp.Rows(i)("OtherLoansAndAdvance").ToString)
                sprBalanceSheet_Sheet1.Cells(41, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTMaturitiesFromParty")), 0, dtTemp.Rows(i)("LTMaturitiesFromParty").ToString)
                sprBalanceSheet_Sheet1.Cells(43, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("DeferredtaxLiability")), 0, dtTemp.Rows(i)("DeferredtaxLiability").ToString)
                sprBalanceSheet_Sheet1.Cells(45, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OLTTradePayables")), 0, dtTemp.Rows(i)("OLTTradePayables").ToString)
                sprBalanceSheet_Sheet1.Cells(46, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OLTLiabilityOthers")), 0, dtTemp.Rows(i)("OLTLiabilityOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(49, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTPForEmployee")), 0, dtTemp.Rows(i)("LTPForEmployee").ToString)
                sprBalanceSheet_Sheet1.Cells(50, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTPFroOthers")), 0, dtTemp.Rows(i)("LTPFroOthers").ToString)
                ' Rows 51 to 55 and row 60 are not written here and keep their contents. The
                ' short-term loan figures start at row 56.
                sprBalanceSheet_Sheet1.Cells(56, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanFromBank")), 0, dtTemp.Rows(i)("STLoanFromBank").ToString)
                sprBalanceSheet_Sheet1.Cells(57, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanFromNonBank")), 0, dtTemp.Rows(i)("STLoanFromNonBank").ToString)
                sprBalanceSheet_Sheet1.Cells(58, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanFromInstitute")), 0, dtTemp.Rows(i)("STLoanFromInstitute").ToString)
                sprBalanceSheet_Sheet1.Cells(59, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanFromOthers")), 0, dtTemp.Rows(i)("STLoanFromOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(61, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanPartyDeposits")), 0, dtTemp.Rows(i)("STLoanPartyDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(62, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanPartyLaonsAdv")), 0, dtTemp.Rows(i)("STLoanPartyLaonsAdv").ToString)
                sprBalanceSheet_Sheet1.Cells(63, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanOtherLoansAdv")), 0, dtTemp.Rows(i)("STLoanOtherLoansAdv").ToString)
                sprBalanceSheet_Sheet1.Cells(64, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLoanOtherDeposits")), 0, dtTemp.Rows(i)("STLoanOtherDeposits").ToString)
                ' Rows 65 and 66 are skipped between the short-term loan block and these two rows,
                ' 67 and 68.
                sprBalanceSheet_Sheet1.Cells(67, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("TPOutstandingMoreOne")), 0, dtTemp.Rows(i)("TPOutstandingMoreOne").ToString)
                sprBalanceSheet_Sheet1.Cells(68, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("TPOthers")), 0, dtTemp.Rows(i)("TPOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(71, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Unpaidmatured")), 0, dtTemp.Rows(i)("Unpaidmatured").ToString)
                sprBalanceSheet_Sheet1.Cells(72, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LiabilityForLeasedAsset")), 0, dtTemp.Rows(i)("LiabilityForLeasedAsset").ToString)
                sprBalanceSheet_Sheet1.Cells(73, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("InterestAccured")), 0, dtTemp.Rows(i)("InterestAccured").ToString)
                sprBalanceSheet_Sheet1.Cells(74, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("InterestAccuredDueOnLoan")), 0, dtTemp.Rows(i)("InterestAccuredDueOnLoan").ToString)
                sprBalanceSheet_Sheet1.Cells(75, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OCLIncomeRecInAdv")), 0, dtTemp.Rows(i)("OCLIncomeRecInAdv").ToString)
                sprBalanceSheet_Sheet1.Cells(76, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Unpaiddividend")), 0, dtTemp.Rows(i)("Unpaiddividend").ToString)
                sprBalanceSheet_Sheet1.Cells(77, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Unpaidcallmoney")), 0, dtTemp.Rows(i)("Unpaidcallmoney").ToString)
                sprBalanceSheet_Sheet1.Cells(78, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OCLUnpaidDeposits")), 0, dtTemp.Rows(i)("OCLUnpaidDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(79, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OCLUnpaidDebenture")), 0, dtTemp.Rows(i)("OCLUnpaidDebenture").ToString)
                sprBalanceSheet_Sheet1.Cells(80, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OCLOtherPayable")), 0, dtTemp.Rows(i)("OCLOtherPayable").ToString)
                sprBalanceSheet_Sheet1.Cells(83, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STPForEmployee")), 0, dtTemp.Rows(i)("STPForEmployee").ToString)
                sprBalanceSheet_Sheet1.Cells(84, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ProvisionForIT")), 0, dtTemp.Rows(i)("ProvisionForIT").ToString)
                sprBalanceSheet_Sheet1.Cells(85, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ProvisionForWT")), 0, dtTemp.Rows(i)("ProvisionForWT").ToString)
                sprBalanceSheet_Sheet1.Cells(86, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Proposeddividend")), 0, dtTemp.Rows(i)("Proposeddividend").ToString)
                sprBalanceSheet_Sheet1.Cells(87, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("taxondividend")), 0, dtTemp.Rows(i)("taxondividend").ToString)
                sprBalanceSheet_Sheet1.Cells(88, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OtherProvision")), 0, dtTemp.Rows(i)("OtherProvision").ToString)
                ' The jump from row 88 to row 96 leaves rows 89 to 95 alone. The grid's row layout
                ' has to match these hard-coded indices, so inserting a row in the sheet shifts
                ' every later figure into the wrong row unless each index below is moved with it.
                sprBalanceSheet_Sheet1.Cells(96, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("GrossBlock")), 0, dtTemp.Rows(i)("GrossBlock").ToString)
                sprBalanceSheet_Sheet1.Cells(97, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Depriciation")), 0, dtTemp.Rows(i)("Depriciation").ToString)
                sprBalanceSheet_Sheet1.Cells(98, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("TangibleImpairmentLoss")), 0, dtTemp.Rows(i)("TangibleImpairmentLoss").ToString)
                sprBalanceSheet_Sheet1.Cells(101, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("IntangibleGrossBlock")), 0, dtTemp.Rows(i)("IntangibleGrossBlock").ToString)
                sprBalanceSheet_Sheet1.Cells(102, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("IntagibleAmortization")), 0, dtTemp.Rows(i)("IntagibleAmortization").ToString)
                sprBalanceSheet_Sheet1.Cells(103, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("IntangibleImpairmentLoss")), 0, dtTemp.Rows(i)("IntangibleImpairmentLoss").ToString)
                sprBalanceSheet_Sheet1.Cells(105, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CapitalWorkInProgress")), 0, dtTemp.Rows(i)("CapitalWorkInProgress").ToString)
                sprBalanceSheet_Sheet1.Cells(106, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("FixedIntagibleAssets")), 0, dtTemp.Rows(i)("FixedIntagibleAssets").ToString)
                sprBalanceSheet_Sheet1.Cells(109, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("InvestmentInProperty")), 0, dtTemp.Rows(i)("InvestmentInProperty").ToString)
                ' Rows 110 and 113 fall between the investment figures written here and stay as
                ' they were.
                sprBalanceSheet_Sheet1.Cells(111, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("EquityShare")), 0, dtTemp.Rows(i)("EquityShare").ToString)
                sprBalanceSheet_Sheet1.Cells(112, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("UnListedEquity")), 0, dtTemp.Rows(i)("UnListedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(114, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("PreferenceShare")), 0, dtTemp.Rows(i)("PreferenceShare").ToString)
                sprBalanceSheet_Sheet1.Cells(115, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("QuotedGovtOthSecurities")), 0, dtTemp.Rows(i)("QuotedGovtOthSecurities").ToString)
                sprBalanceSheet_Sheet1.Cells(116, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Debenture")), 0, dtTemp.Rows(i)("Debenture").ToString)
                sprBalanceSheet_Sheet1.Cells(117, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("MutualFunds")), 0, dtTemp.Rows(i)("MutualFunds").ToString)
                sprBalanceSheet_Sheet1.Cells(118, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Partnership")), 0, dtTemp.Rows(i)("Partnership").ToString)
                sprBalanceSheet_Sheet1.Cells(119, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OtherInvestments")), 0, dtTemp.Rows(i)("OtherInvestments").ToString)
                sprBalanceSheet_Sheet1.Cells(121, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("DeferredTaxAsset")), 0, dtTemp.Rows(i)("DeferredTaxAsset").ToString)
                sprBalanceSheet_Sheet1.Cells(123, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTCapitalAdvance")), 0, dtTemp.Rows(i)("LTCapitalAdvance").ToString)
                sprBalanceSheet_Sheet1.Cells(124, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTSecurityDeposits")), 0, dtTemp.Rows(i)("LTSecurityDeposits").ToString)
                sprBalanceSheet_Sheet1.Cells(125, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTLoansAdvances")), 0, dtTemp.Rows(i)("LTLoansAdvances").ToString)
                sprBalanceSheet_Sheet1.Cells(126, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTOtherLoansAdvances")), 0, dtTemp.Rows(i)("LTOtherLoansAdvances").ToString)
                sprBalanceSheet_Sheet1.Cells(129, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTBusinessProfession")), 0, dtTemp.Rows(i)("LTBusinessProfession").ToString)
                sprBalanceSheet_Sheet1.Cells(130, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTNotBusinessProfession")), 0, dtTemp.Rows(i)("LTNotBusinessProfession").ToString)
                sprBalanceSheet_Sheet1.Cells(131, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LTGivenToShareholder")), 0, dtTemp.Rows(i)("LTGivenToShareholder").ToString)
                sprBalanceSheet_Sheet1.Cells(134, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ONCASecuredGoods")), 0, dtTemp.Rows(i)("ONCASecuredGoods").ToString)
                sprBalanceSheet_Sheet1.Cells(135, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ONCAUnsecuredGoods")), 0, dtTemp.Rows(i)("ONCAUnsecuredGoods").ToString)
                sprBalanceSheet_Sheet1.Cells(136, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ONCADoubtful")), 0, dtTemp.Rows(i)("ONCADoubtful").ToString)
                sprBalanceSheet_Sheet1.Cells(138, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ONCAOthers")), 0, dtTemp.Rows(i)("ONCAOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(140, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ONCANonAssets")), 0, dtTemp.Rows(i)("ONCANonAssets").ToString)
                ' Rows 141 to 144 and row 147 are skipped in this block, so only the listed
                ' investment rows change.
                sprBalanceSheet_Sheet1.Cells(145, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIListedEquity")), 0, dtTemp.Rows(i)("CIListedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(146, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIUnListedEquity")), 0, dtTemp.Rows(i)("CIUnListedEquity").ToString)
                sprBalanceSheet_Sheet1.Cells(148, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIPreferenceShare")), 0, dtTemp.Rows(i)("CIPreferenceShare").ToString)
                sprBalanceSheet_Sheet1.Cells(149, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIGovnOrTrustSecurity")), 0, dtTemp.Rows(i)("CIGovnOrTrustSecurity").ToString)
                sprBalanceSheet_Sheet1.Cells(150, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIDebentureOrBonds")), 0, dtTemp.Rows(i)("CIDebentureOrBonds").ToString)
                sprBalanceSheet_Sheet1.Cells(151, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIMutualFunds")), 0, dtTemp.Rows(i)("CIMutualFunds").ToString)
                sprBalanceSheet_Sheet1.Cells(152, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIPartnerShipFirm")), 0, dtTemp.Rows(i)("CIPartnerShipFirm").ToString)
                sprBalanceSheet_Sheet1.Cells(153, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CIOtherInvestments")), 0, dtTemp.Rows(i)("CIOtherInvestments").ToString)
                ' The inventory values fill rows 156 to 162 in order; rows 154 and 155 before them
                ' are skipped.
                sprBalanceSheet_Sheet1.Cells(156, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("RawMaterial")), 0, dtTemp.Rows(i)("RawMaterial").ToString)
                sprBalanceSheet_Sheet1.Cells(157, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("WorkInProcess")), 0, dtTemp.Rows(i)("WorkInProcess").ToString)
                sprBalanceSheet_Sheet1.Cells(158, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("FinishedGood")), 0, dtTemp.Rows(i)("FinishedGood").ToString)
                sprBalanceSheet_Sheet1.Cells(159, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("StockInProcess")), 0, dtTemp.Rows(i)("StockInProcess").ToString)
                sprBalanceSheet_Sheet1.Cells(160, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("StoresAndSpares")), 0, dtTemp.Rows(i)("StoresAndSpares").ToString)
                sprBalanceSheet_Sheet1.Cells(161, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("LooseTools")), 0, dtTemp.Rows(i)("LooseTools").ToString)
                sprBalanceSheet_Sheet1.Cells(162, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("InventriesOthers")), 0, dtTemp.Rows(i)("InventriesOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(165, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("Oversixmonth")), 0, dtTemp.Rows(i)("Oversixmonth").ToString)
                sprBalanceSheet_Sheet1.Cells(166, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("TradeRecOthers")), 0, dtTemp.Rows(i)("TradeRecOthers").ToString)
                ' Rows 167 and 168 are skipped; the next four values fill rows 169 to 172 in
                ' order, and rows 173 and 174 after them are also left alone.
                sprBalanceSheet_Sheet1.Cells(169, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("BalanceWithBank")), 0, dtTemp.Rows(i)("BalanceWithBank").ToString)
                sprBalanceSheet_Sheet1.Cells(170, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("ChaqueDraftInHands")), 0, dtTemp.Rows(i)("ChaqueDraftInHands").ToString)
                sprBalanceSheet_Sheet1.Cells(171, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CashInHand")), 0, dtTemp.Rows(i)("CashInHand").ToString)
                sprBalanceSheet_Sheet1.Cells(172, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("CashAndCashEquOthers")), 0, dtTemp.Rows(i)("CashAndCashEquOthers").ToString)
                sprBalanceSheet_Sheet1.Cells(175, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLALoansAndAdvance")), 0, dtTemp.Rows(i)("STLALoansAndAdvance").ToString)
                sprBalanceSheet_Sheet1.Cells(176, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLAOthers")), 0, dtTemp.Rows(i)("STLAOthers").ToString)
                ' Rows 177 and 178 are skipped between the two short-term loans and advances
                ' groups.
                sprBalanceSheet_Sheet1.Cells(179, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLAForBusOrProf")), 0, dtTemp.Rows(i)("STLAForBusOrProf").ToString)
                sprBalanceSheet_Sheet1.Cells(180, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLANotForBusOrProf")), 0, dtTemp.Rows(i)("STLANotForBusOrProf").ToString)
                sprBalanceSheet_Sheet1.Cells(181, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("STLAGivenShareHolder")), 0, dtTemp.Rows(i)("STLAGivenShareHolder").ToString)
                ' Row 182 is the last row filled. This method computes no totals of its own and
                ' only places the summed column values into the listed rows.
                sprBalanceSheet_Sheet1.Cells(182, j).Text = IIf(IsDBNull(dtTemp.Rows(i)("OtherCurrentAsset")), 0, dtTemp.Rows(i)("OtherCurrentAsset").ToString)

            Next
        End If

    End Sub
End Class
