' Loads the current assessee's balance-sheet figures for the current financial year from the
' FinBSCompany table and writes them into fixed cells of a FarPoint Spread sheet on the frmITR6
' form. The routine here relies on state held elsewhere in the partial class: the shared SQL text
' field strsql, the selection values intAssesseeNo and strFY, the Connect data helper, and the two
' sheet objects sprBalanceSheet_Sheet1 and sprBSDetails_Sheet1. Control runs from an existence
' check, to one aggregate query that sums every column across all matching rows, to a cell-by-cell
' copy of those sums into column 5. When the summed Other Reserve is not null, the routine also
' calls FillBSPLDetails for the detail sheet before writing its own Other Reserve cell.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports Microsoft.Office.Interop

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills column 5 of the balance sheet grid with totals for the selected assessee and year. It
    ''' returns without touching any cell when no FinBSCompany row matches, so values from an
    ''' earlier load stay as they were. Cells are only overwritten, never cleared first, and rows
    ''' that no line below addresses, such as 6, 7, 16 and 18, are never written by this method.
    ''' </summary>
    Private Sub FillBalnceSheet()
        ' Target column for every value. It never changes inside the loop, so if the result held
        ' more than one row, each pass would overwrite the same cells and the last row would win.
        Dim k As Integer = 5
        ' The empty table created here is replaced at once by the result of GetTable.
        Dim dt As New DataTable
        ' strsql is a form-level field, so this assignment replaces whatever query text other
        ' routines left there; it is rebuilt before each use below. AssesseeNo goes in unquoted as
        ' a number and FY goes in single quotes as text.
        strsql = "SELECT * FROM FinBSCompany where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        ' Only the row count of this result is used. Its contents are dropped when dt is
        ' reassigned to the aggregate result.
        dt = Connect.GetTable(strsql)
        ' This existence check keeps the grid untouched for an assessee-year with no data. Without
        ' it, the aggregate query below would still return one row with every SUM null, and the
        ' copy loop would write 0 into every mapped cell.
        If dt.Rows.Count <= 0 Then
            Exit Sub
        Else

            ' Sums each balance-sheet column over all FinBSCompany rows for the same assessee and
            ' year. Each sum is aliased to its column name so the loop can read it by that name,
            ' and an alias that does not match an Item name below makes that read throw. With no
            ' GROUP BY, the result has exactly one row. SUM skips nulls and yields null only when
            ' every matching value is null: two rows with Authorised 100 and 250 give 350, while
            ' rows of 500 and null give 500.
            strsql = "SELECT SUM(Authorised) AS Authorised, SUM(issuedsubscribepaidup) AS issuedsubscribepaidup, SUM(Subscribed) AS Subscribed, " & _
                     "SUM(CapitalReserve) AS CapitalReserve, SUM(CapitalRedemptionReserve) AS CapitalRedemptionReserve,SUM(securitypremiumaccount) AS securitypremiumaccount, " & _
                     "SUM(DebenturesRedemptionReserve) AS DebenturesRedemptionReserve, SUM(RevaluationReserve) AS RevaluationReserve,SUM(ShareOptAmount) AS ShareOptAmount, " & _
                     "SUM(OtherReserve) AS OtherReserve, SUM(Profitlossaccount) AS Profitlossaccount, SUM(MoneyShareWarrent) AS MoneyShareWarrent,SUM(SharePendingLessOne) AS SharePendingLessOne, " & _
                     "SUM(SharePendingMoreOne) AS SharePendingMoreOne, SUM(BondsForeignCurrency) AS BondsForeignCurrency, SUM(BondsRupee) AS BondsRupee,SUM(ForeginCurrencyLoan) AS ForeginCurrencyLoan, " & _
                     "SUM(SecLoanFromBank) AS SecLoanFromBank, SUM(SecLoanFromOther) AS SecLoanFromOther, SUM(DeferredPaymentLiability) AS DeferredPaymentLiability,SUM(DepositFromParties) AS DepositFromParties, " & _
                     "SUM(OtherDeposits) AS OtherDeposits, SUM(LoansAndAdvanceFromParty) AS LoansAndAdvanceFromParty,SUM(OtherLoansAndAdvance) AS OtherLoansAndAdvance, SUM(LTMaturitiesFromParty) AS LTMaturitiesFromParty, " & _
                     "SUM(DeferredtaxLiability) AS DeferredtaxLiability, SUM(OLTTradePayables) AS OLTTradePayables,SUM(OLTLiabilityOthers) AS OLTLiabilityOthers, SUM(LTPForEmployee) AS LTPForEmployee, " & _
                     "SUM(LTPFroOthers) AS LTPFroOthers, SUM(STLoanFromBank) AS STLoanFromBank,SUM(STLoanFromNonBank) AS STLoanFromNonBank, SUM(STLoanFromInstitute) AS STLoanFromInstitute, " & _
                     "SUM(STLoanFromOthers) AS STLoanFromOthers, SUM(STLoanPartyDeposits) AS STLoanPartyDeposits,SUM(STLoanPartyLaonsAdv) AS STLoanPartyLaonsAdv, SUM(STLoanOtherLoansAdv) AS STLoanOtherLoansAdv, " & _
                     "SUM(STLoanOtherDeposits) AS STLoanOtherDeposits, SUM(TPOutstandingMoreOne)AS TPOutstandingMoreOne,SUM(TPOthers) AS TPOthers, SUM(Unpaidmatured) AS Unpaidmatured, " & _
                     "SUM(LiabilityForLeasedAsset) AS LiabilityForLeasedAsset, SUM(InterestAccured) AS InterestAccured,SUM(InterestAccuredDueOnLoan) AS InterestAccuredDueOnLoan, SUM(OCLIncomeRecInAdv) AS OCLIncomeRecInAdv, " & _
                     "SUM(Unpaiddividend) AS Unpaiddividend, SUM(Unpaidcallmoney) AS Unpaidcallmoney,SUM(OCLUnpaidDeposits) AS OCLUnpaidDeposits, SUM(OCLUnpaidDebenture) AS OCLUnpaidDebenture, " & _
                     "SUM(OCLOtherPayable) AS OCLOtherPayable, SUM(STPForEmployee) AS STPForEmployee,SUM(ProvisionForIT) AS ProvisionForIT, SUM(ProvisionForWT) AS ProvisionForWT, SUM(Proposeddividend) AS Proposeddividend, " & _
                     "SUM(taxondividend) AS taxondividend, SUM(OtherProvision) AS OtherProvision,SUM(GrossBlock) AS GrossBlock, SUM(Depriciation) AS Depriciation, SUM(TangibleImpairmentLoss) AS TangibleImpairmentLoss, " & _
                     "SUM(IntangibleGrossBlock) AS IntangibleGrossBlock, SUM(IntagibleAmortization) AS IntagibleAmortization,SUM(IntangibleImpairmentLoss) AS IntangibleImpairmentLoss,SUM(CapitalWorkInProgress) AS CapitalWorkInProgress, " & _
                     "SUM(FixedIntagibleAssets) AS FixedIntagibleAssets,SUM(InvestmentInProperty) AS InvestmentInProperty, SUM(EquityShare) AS EquityShare, SUM(UnListedEquity) AS UnListedEquity,SUM(PreferenceShare) AS PreferenceShare," & _
                     "SUM(QuotedGovtOthSecurities) AS QuotedGovtOthSecurities, SUM(Debenture) AS Debenture, SUM(MutualFunds) AS MutualFunds, SUM(Partnership) AS Partnership, SUM(OtherInvestments) AS OtherInvestments,SUM(DeferredTaxAsset) AS DeferredTaxAsset, " & _
                     "SUM(LTCapitalAdvance) AS LTCapitalAdvance, SUM(LTSecurityDeposits) AS LTSecurityDeposits, SUM(LTLoansAdvances) AS LTLoansAdvances,SUM(LTOtherLoansAdvances) AS LTOtherLoansAdvances, SUM(LTBusinessProfession) AS LTBusinessProfession, " & _
                     "SUM(LTNotBusinessProfession) AS LTNotBusinessProfession,SUM(LTGivenToShareholder) AS LTGivenToShareholder, SUM(ONCASecuredGoods) AS ONCASecuredGoods, SUM(ONCAUnsecuredGoods) AS ONCAUnsecuredGoods, " & _
                     "SUM(ONCADoubtful) AS ONCADoubtful,SUM(ONCAOthers) AS ONCAOthers, SUM(ONCANonAssets) AS ONCANonAssets, SUM(CIListedEquity) AS CIListedEquity, SUM(CIUnListedEquity) AS CIUnListedEquity, SUM(CIPreferenceShare) AS CIPreferenceShare," & _
                     "SUM(CIGovnOrTrustSecurity) AS CIGovnOrTrustSecurity, SUM(CIDebentureOrBonds) AS CIDebentureOrBonds, SUM(CIMutualFunds) AS CIMutualFunds, SUM(CIPartnerShipFirm)  AS CIPartnerShipFirm,SUM(CIOtherInvestments) AS CIOtherInvestments, " & _
                     "SUM(RawMaterial) AS RawMaterial, SUM(WorkInProcess) AS WorkInProcess, SUM(FinishedGood) AS FinishedGood, SUM(StockInProcess) AS StockInProcess,SUM(StoresAndSpares) AS StoresAndSpares, SUM(LooseTools) AS LooseTools," & _
                     "SUM(InventriesOthers) AS InventriesOthers, SUM(Oversixmonth) AS Oversixmonth, SUM(TradeRecOthers) AS TradeRecOthers, SUM(BalanceWithBank) AS BalanceWithBank,SUM(ChaqueDraftInHands) AS ChaqueDraftInHands, SUM(CashInHand) AS CashInHand, " & _
                     "SUM(CashAndCashEquOthers) AS CashAndCashEquOthers, SUM(STLALoansAndAdvance) AS STLALoansAndAdvance,SUM(STLAOthers) AS STLAOthers, SUM(STLAForBusOrProf) AS STLAForBusOrProf, SUM(STLANotForBusOrProf) AS STLANotForBusOrProf, " & _
                     "SUM(STLAGivenShareHolder) AS STLAGivenShareHolder, SUM(OtherCurrentAsset) AS OtherCurrentAsset " & _
                     "FROM FinBSCompany Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.ToString & "'"
            ' dt now holds the single summed row; the detail rows from the first query are no
            ' longer reachable here.
            dt = Connect.GetTable(strsql)


            ' Always true for an aggregate query without GROUP BY, so this guard only matters if
            ' GetTable hands back an empty table.
            If dt.Rows.Count > 0 Then
                ' Runs once in practice, because the aggregate result holds one row; i is 0 on
                ' that pass.
                For i As Integer = 0 To dt.Rows.Count - 1
                    ' The first block goes through Val, which turns the string form of each sum
                    ' back into a number. A null sum renders as the empty string, and Val gives 0
                    ' for it, so the cell shows 0 rather than staying blank. Val keeps only the
                    ' leading numeric part and drops trailing zeros, so a sum rendered as 1234.50
                    ' is written as 1234.5. Rows 3 to 5 take the first three summed fields in
                    ' query order.
                    sprBalanceSheet_Sheet1.Cells(3, k).Text = Val(dt.Rows(i).Item("Authorised").ToString())
                    sprBalanceSheet_Sheet1.Cells(4, k).Text = Val(dt.Rows(i).Item("issuedsubscribepaidup").ToString())
                    sprBalanceSheet_Sheet1.Cells(5, k).Text = Val(dt.Rows(i).Item("Subscribed").ToString())

                    ' Rows 6 and 7 are skipped. Rows 8 to 13 take the six reserve fields in the
                    ' same order they are summed in the query.
                    sprBalanceSheet_Sheet1.Cells(8, k).Text = Val(dt.Rows(i).Item("CapitalReserve").ToString())
                    sprBalanceSheet_Sheet1.Cells(9, k).Text = Val(dt.Rows(i).Item("CapitalRedemptionReserve").ToString())
                    sprBalanceSheet_Sheet1.Cells(10, k).Text = Val(dt.Rows(i).Item("securitypremiumaccount").ToString())
                    sprBalanceSheet_Sheet1.Cells(11, k).Text = Val(dt.Rows(i).Item("DebenturesRedemptionReserve").ToString())
                    sprBalanceSheet_Sheet1.Cells(12, k).Text = Val(dt.Rows(i).Item("RevaluationReserve").ToString())
                    sprBalanceSheet_Sheet1.Cells(13, k).Text = Val(dt.Rows(i).Item("ShareOptAmount").ToString())

                    ' The raw text decides whether detail rows are loaded, not Val. A null sum
                    ' renders as the empty string, so FillBSPLDetails runs only when at least one
                    ' matching row has a non-null OtherReserve, even if the total is 0. It
                    ' receives the label Other Reserve-BS, the detail sheet and the source table
                    ' name, and it runs before the summary cell in row 14 is written.
                    If dt.Rows(i).Item("OtherReserve").ToString() <> "" Then
                        FillBSPLDetails("Other Reserve-BS", sprBSDetails_Sheet1, "FinBSCompany")
                    End If
                    ' Row 14 gets the summed Other Reserve whether or not details were loaded
                    ' above; a null total shows as 0.
                    sprBalanceSheet_Sheet1.Cells(14, k).Text = Val(dt.Rows(i).Item("OtherReserve").ToString())
                    sprBalanceSheet_Sheet1.Cells(15, k).Text = Val(dt.Rows(i).Item("Profitlossaccount").ToString())
                    ' Row 16 is left alone between row 15 and this value in row 17, and rows 18
                    ' and 19 are also skipped before the two SharePending totals in rows 20 and
                    ' 21.
                    sprBalanceSheet_Sheet1.Cells(17, k).Text = Val(dt.Rows(i).Item("MoneyShareWarrent").ToString())
                    sprBalanceSheet_Sheet1.Cells(20, k).Text = Val(dt.Rows(i).Item("SharePendingLessOne").ToString())
                    sprBalanceSheet_Sheet1.Cells(21, k).Text = Val(dt.Rows(i).Item("SharePendingMoreOne").ToString())
                    ' Rows 22 to 25 are skipped; the two bond fields go to rows 26 and 27.
                    sprBalanceSheet_Sheet1.Cells(26, k).Text = Val(dt.Rows(i).Item("BondsForeignCurrency").ToString())
                    ' This is the last Val-converted field. Rows 28 and 29 are not written, and
                    ' every field from row 30 onward uses the IIf form below instead.
                    sprBalanceSheet_Sheet1.Cells(27, k).Text = Val(dt.Rows(i).Item("BondsRupee").ToString())

                    ' From here on, each cell uses IIf: a null sum is written as 0, and any other
                    ' value is written as the sum's own string with no numeric reparse. A value
                    ' rendered as 1234.50 therefore stays 1234.50, where Val would show 1234.5.
                    ' IIf is a function, so both branches are evaluated every time; the ToString
                    ' branch still runs on a null, and DBNull gives an empty string there.
                    sprBalanceSheet_Sheet1.Cells(30, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ForeginCurrencyLoan")), 0, dt.Rows(i).Item("ForeginCurrencyLoan").ToString())
                    ' Row 31 is skipped between the loan in row 30 and the two secured-loan fields
                    ' in rows 32 and 33.
                    sprBalanceSheet_Sheet1.Cells(32, k).Text = IIf(IsDBNull(dt.Rows(i).Item("SecLoanFromBank")), 0, dt.Rows(i).Item("SecLoanFromBank").ToString())
                    sprBalanceSheet_Sheet1.Cells(33, k).Text = IIf(IsDBNull(dt.Rows(i).Item("SecLoanFromOther")), 0, dt.Rows(i).Item("SecLoanFromOther").ToString())
                    ' Rows 34 and 35 are skipped; rows 36 to 41 are then filled without a gap.
                    sprBalanceSheet_Sheet1.Cells(36, k).Text = IIf(IsDBNull(dt.Rows(i).Item("DeferredPaymentLiability")), 0, dt.Rows(i).Item("DeferredPaymentLiability").ToString())
                    sprBalanceSheet_Sheet1.Cells(37, k).Text = IIf(IsDBNull(dt.Rows(i).Item("DepositFromParties")), 0, dt.Rows(i).Item("DepositFromParties").ToString())
                    sprBalanceSheet_Sheet1.Cells(38, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OtherDeposits")), 0, dt.Rows(i).Item("OtherDeposits").ToString())
                    sprBalanceSheet_Sheet1.Cells(39, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LoansAndAdvanceFromParty")), 0, dt.Rows(i).Item("LoansAndAdvanceFromParty").ToString())
                    sprBalanceSheet_Sheet1.Cells(40, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OtherLoansAndAdvance")), 0, dt.Rows(i).Item("OtherLoansAndAdvance").ToString())
                    sprBalanceSheet_Sheet1.Cells(41, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTMaturitiesFromParty")), 0, dt.Rows(i).Item("LTMaturitiesFromParty").ToString())
                    ' Rows 42 and 44 stay untouched on either side of this cell, and rows 47 and
                    ' 48 are skipped after row 46.
                    sprBalanceSheet_Sheet1.Cells(43, k).Text = IIf(IsDBNull(dt.Rows(i).Item("DeferredtaxLiability")), 0, dt.Rows(i).Item("DeferredtaxLiability").ToString())
                    sprBalanceSheet_Sheet1.Cells(45, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OLTTradePayables")), 0, dt.Rows(i).Item("OLTTradePayables").ToString())
                    sprBalanceSheet_Sheet1.Cells(46, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OLTLiabilityOthers")), 0, dt.Rows(i).Item("OLTLiabilityOthers").ToString())
                    sprBalanceSheet_Sheet1.Cells(49, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTPForEmployee")), 0, dt.Rows(i).Item("LTPForEmployee").ToString())
                    sprBalanceSheet_Sheet1.Cells(50, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTPFroOthers")), 0, dt.Rows(i).Item("LTPFroOthers").ToString())

                    ' Rows 51 to 55 are skipped. The four STLoanFrom fields go to rows 56 to 59,
                    ' and row 60 is left as it stands before the next group at row 61.
                    sprBalanceSheet_Sheet1.Cells(56, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanFromBank")), 0, dt.Rows(i).Item("STLoanFromBank").ToString())
                    sprBalanceSheet_Sheet1.Cells(57, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanFromNonBank")), 0, dt.Rows(i).Item("STLoanFromNonBank").ToString())
                    sprBalanceSheet_Sheet1.Cells(58, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanFromInstitute")), 0, dt.Rows(i).Item("STLoanFromInstitute").ToString())
                    sprBalanceSheet_Sheet1.Cells(59, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanFromOthers")), 0, dt.Rows(i).Item("STLoanFromOthers").ToString())
                    sprBalanceSheet_Sheet1.Cells(61, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanPartyDeposits")), 0, dt.Rows(i).Item("STLoanPartyDeposits").ToString())
                    sprBalanceSheet_Sheet1.Cells(62, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanPartyLaonsAdv")), 0, dt.Rows(i).Item("STLoanPartyLaonsAdv").ToString())
                    sprBalanceSheet_Sheet1.Cells(63, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanOtherLoansAdv")), 0, dt.Rows(i).Item("STLoanOtherLoansAdv").ToString())
                    sprBalanceSheet_Sheet1.Cells(64, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLoanOtherDeposits")), 0, dt.Rows(i).Item("STLoanOtherDeposits").ToString())
                    ' Rows 65 and 66 are skipped; the two TP fields go to rows 67 and 68.
                    sprBalanceSheet_Sheet1.Cells(67, k).Text = IIf(IsDBNull(dt.Rows(i).Item("TPOutstandingMoreOne")), 0, dt.Rows(i).Item("TPOutstandingMoreOne").ToString())
                    sprBalanceSheet_Sheet1.Cells(68, k).Text = IIf(IsDBNull(dt.Rows(i).Item("TPOthers")), 0, dt.Rows(i).Item("TPOthers").ToString())
                    ' Rows 69 and 70 are skipped, then rows 71 to 80 are filled consecutively in
                    ' query order.
                    sprBalanceSheet_Sheet1.Cells(71, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Unpaidmatured")), 0, dt.Rows(i).Item("Unpaidmatured").ToString())
                    sprBalanceSheet_Sheet1.Cells(72, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LiabilityForLeasedAsset")), 0, dt.Rows(i).Item("LiabilityForLeasedAsset").ToString())
                    sprBalanceSheet_Sheet1.Cells(73, k).Text = IIf(IsDBNull(dt.Rows(i).Item("InterestAccured")), 0, dt.Rows(i).Item("InterestAccured").ToString())
                    sprBalanceSheet_Sheet1.Cells(74, k).Text = IIf(IsDBNull(dt.Rows(i).Item("InterestAccuredDueOnLoan")), 0, dt.Rows(i).Item("InterestAccuredDueOnLoan").ToString())
                    sprBalanceSheet_Sheet1.Cells(75, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OCLIncomeRecInAdv")), 0, dt.Rows(i).Item("OCLIncomeRecInAdv").ToString())
                    sprBalanceSheet_Sheet1.Cells(76, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Unpaiddividend")), 0, dt.Rows(i).Item("Unpaiddividend").ToString())
                    sprBalanceSheet_Sheet1.Cells(77, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Unpaidcallmoney")), 0, dt.Rows(i).Item("Unpaidcallmoney").ToString())
                    sprBalanceSheet_Sheet1.Cells(78, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OCLUnpaidDeposits")), 0, dt.Rows(i).Item("OCLUnpaidDeposits").ToString())
                    sprBalanceSheet_Sheet1.Cells(79, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OCLUnpaidDebenture")), 0, dt.Rows(i).Item("OCLUnpaidDebenture").ToString())
                    sprBalanceSheet_Sheet1.Cells(80, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OCLOtherPayable")), 0, dt.Rows(i).Item("OCLOtherPayable").ToString())
                    ' Rows 81 and 82 are skipped. Rows 83 to 88 are filled consecutively and are
                    ' the last cells written before the jump to row 96.
                    sprBalanceSheet_Sheet1.Cells(83, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STPForEmployee")), 0, dt.Rows(i).Item("STPForEmployee").ToString())
                    sprBalanceSheet_Sheet1.Cells(84, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ProvisionForIT")), 0, dt.Rows(i).Item("ProvisionForIT").ToString())
                    sprBalanceSheet_Sheet1.Cells(85, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ProvisionForWT")), 0, dt.Rows(i).Item("ProvisionForWT").ToString())
                    sprBalanceSheet_Sheet1.Cells(86, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Proposeddividend")), 0, dt.Rows(i).Item("Proposeddividend").ToString())
                    sprBalanceSheet_Sheet1.Cells(87, k).Text = IIf(IsDBNull(dt.Rows(i).Item("taxondividend")), 0, dt.Rows(i).Item("taxondividend").ToString())
                    sprBalanceSheet_Sheet1.Cells(88, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OtherProvision")), 0, dt.Rows(i).Item("OtherProvision").ToString())

                    ' Rows 89 to 95 are untouched. Rows 96 to 98 receive three separate sums; no
                    ' net amount is computed from them in this method.
                    sprBalanceSheet_Sheet1.Cells(96, k).Text = IIf(IsDBNull(dt.Rows(i).Item("GrossBlock")), 0, dt.Rows(i).Item("GrossBlock").ToString())
                    sprBalanceSheet_Sheet1.Cells(97, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Depriciation")), 0, dt.Rows(i).Item("Depriciation").ToString())
                    sprBalanceSheet_Sheet1.Cells(98, k).Text = IIf(IsDBNull(dt.Rows(i).Item("TangibleImpairmentLoss")), 0, dt.Rows(i).Item("TangibleImpairmentLoss").ToString())
                    ' Rows 99 and 100 are skipped. Rows 101 to 103 take the intangible fields,
                    ' again as separate sums with no netting here.
                    sprBalanceSheet_Sheet1.Cells(101, k).Text = IIf(IsDBNull(dt.Rows(i).Item("IntangibleGrossBlock")), 0, dt.Rows(i).Item("IntangibleGrossBlock").ToString())
                    sprBalanceSheet_Sheet1.Cells(102, k).Text = IIf(IsDBNull(dt.Rows(i).Item("IntagibleAmortization")), 0, dt.Rows(i).Item("IntagibleAmortization").ToString())
                    sprBalanceSheet_Sheet1.Cells(103, k).Text = IIf(IsDBNull(dt.Rows(i).Item("IntangibleImpairmentLoss")), 0, dt.Rows(i).Item("IntangibleImpairmentLoss").ToString())
                    ' Rows 105 and 106 are adjacent, and rows 107 and 108 stay untouched before
                    ' InvestmentInProperty in row 109.
                    sprBalanceSheet_Sheet1.Cells(105, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CapitalWorkInProgress")), 0, dt.Rows(i).Item("CapitalWorkInProgress").ToString())
                    sprBalanceSheet_Sheet1.Cells(106, k).Text = IIf(IsDBNull(dt.Rows(i).Item("FixedIntagibleAssets")), 0, dt.Rows(i).Item("FixedIntagibleAssets").ToString())
                    sprBalanceSheet_Sheet1.Cells(109, k).Text = IIf(IsDBNull(dt.Rows(i).Item("InvestmentInProperty")), 0, dt.Rows(i).Item("InvestmentInProperty").ToString())

                    ' Row 110 is skipped. EquityShare and UnListedEquity go to rows 111 and 112,
                    ' row 113 is left out, and the remaining investment fields fill rows 114 to
                    ' 119 in query order.
                    sprBalanceSheet_Sheet1.Cells(111, k).Text = IIf(IsDBNull(dt.Rows(i).Item("EquityShare")), 0, dt.Rows(i).Item("EquityShare").ToString())
                    sprBalanceSheet_Sheet1.Cells(112, k).Text = IIf(IsDBNull(dt.Rows(i).Item("UnListedEquity")), 0, dt.Rows(i).Item("UnListedEquity").ToString())

                    sprBalanceSheet_Sheet1.Cells(114, k).Text = IIf(IsDBNull(dt.Rows(i).Item("PreferenceShare")), 0, dt.Rows(i).Item("PreferenceShare").ToString())
                    sprBalanceSheet_Sheet1.Cells(115, k).Text = IIf(IsDBNull(dt.Rows(i).Item("QuotedGovtOthSecurities")), 0, dt.Rows(i).Item("QuotedGovtOthSecurities").ToString())
                    sprBalanceSheet_Sheet1.Cells(116, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Debenture")), 0, dt.Rows(i).Item("Debenture").ToString())
                    sprBalanceSheet_Sheet1.Cells(117, k).Text = IIf(IsDBNull(dt.Rows(i).Item("MutualFunds")), 0, dt.Rows(i).Item("MutualFunds").ToString())
                    sprBalanceSheet_Sheet1.Cells(118, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Partnership")), 0, dt.Rows(i).Item("Partnership").ToString())
                    sprBalanceSheet_Sheet1.Cells(119, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OtherInvestments")), 0, dt.Rows(i).Item("OtherInvestments").ToString())

                    ' Rows 120 and 122 stay untouched on either side of the DeferredTaxAsset cell.
                    sprBalanceSheet_Sheet1.Cells(121, k).Text = IIf(IsDBNull(dt.Rows(i).Item("DeferredTaxAsset")), 0, dt.Rows(i).Item("DeferredTaxAsset").ToString())

                    ' Rows 123 to 126 take the four LT fields in a contiguous run.
                    sprBalanceSheet_Sheet1.Cells(123, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTCapitalAdvance")), 0, dt.Rows(i).Item("LTCapitalAdvance").ToString())
                    sprBalanceSheet_Sheet1.Cells(124, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTSecurityDeposits")), 0, dt.Rows(i).Item("LTSecurityDeposits").ToString())
                    sprBalanceSheet_Sheet1.Cells(125, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTLoansAdvances")), 0, dt.Rows(i).Item("LTLoansAdvances").ToString())
                    sprBalanceSheet_Sheet1.Cells(126, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTOtherLoansAdvances")), 0, dt.Rows(i).Item("LTOtherLoansAdvances").ToString())

                    ' Rows 127 and 128 are skipped before rows 129 to 131.
                    sprBalanceSheet_Sheet1.Cells(129, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTBusinessProfession")), 0, dt.Rows(i).Item("LTBusinessProfession").ToString())
                    sprBalanceSheet_Sheet1.Cells(130, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTNotBusinessProfession")), 0, dt.Rows(i).Item("LTNotBusinessProfession").ToString())
                    sprBalanceSheet_Sheet1.Cells(131, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LTGivenToShareholder")), 0, dt.Rows(i).Item("LTGivenToShareholder").ToString())

                    ' Rows 132, 133, 137 and 139 are not written. The four ONCA fields land in
                    ' rows 134, 135, 136 and 138, and ONCANonAssets follows alone in row 140.
                    sprBalanceSheet_Sheet1.Cells(134, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ONCASecuredGoods")), 0, dt.Rows(i).Item("ONCASecuredGoods").ToString())
                    sprBalanceSheet_Sheet1.Cells(135, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ONCAUnsecuredGoods")), 0, dt.Rows(i).Item("ONCAUnsecuredGoods").ToString())
                    sprBalanceSheet_Sheet1.Cells(136, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ONCADoubtful")), 0, dt.Rows(i).Item("ONCADoubtful").ToString())
                    sprBalanceSheet_Sheet1.Cells(138, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ONCAOthers")), 0, dt.Rows(i).Item("ONCAOthers").ToString())

                    sprBalanceSheet_Sheet1.Cells(140, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ONCANonAssets")), 0, dt.Rows(i).Item("ONCANonAssets").ToString())

                    ' Rows 141 to 144 are untouched. Each CI cell sits 34 rows below the cell in
                    ' the same position of the first investment group; for example, CIListedEquity
                    ' is at row 145 against EquityShare at row 111, and CIOtherInvestments is at
                    ' row 153 against OtherInvestments at row 119. Row 147 is skipped, matching
                    ' row 113.
                    sprBalanceSheet_Sheet1.Cells(145, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIListedEquity")), 0, dt.Rows(i).Item("CIListedEquity").ToString())
                    sprBalanceSheet_Sheet1.Cells(146, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIUnListedEquity")), 0, dt.Rows(i).Item("CIUnListedEquity").ToString())

                    sprBalanceSheet_Sheet1.Cells(148, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIPreferenceShare")), 0, dt.Rows(i).Item("CIPreferenceShare").ToString())
                    sprBalanceSheet_Sheet1.Cells(149, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIGovnOrTrustSecurity")), 0, dt.Rows(i).Item("CIGovnOrTrustSecurity").ToString())
                    sprBalanceSheet_Sheet1.Cells(150, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIDebentureOrBonds")), 0, dt.Rows(i).Item("CIDebentureOrBonds").ToString())
                    sprBalanceSheet_Sheet1.Cells(151, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIMutualFunds")), 0, dt.Rows(i).Item("CIMutualFunds").ToString())
                    sprBalanceSheet_Sheet1.Cells(152, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIPartnerShipFirm")), 0, dt.Rows(i).Item("CIPartnerShipFirm").ToString())
                    sprBalanceSheet_Sheet1.Cells(153, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CIOtherInvestments")), 0, dt.Rows(i).Item("CIOtherInvestments").ToString())

                    ' Rows 154 and 155 are skipped; rows 156 to 162 take seven summed fields in a
                    ' contiguous run.
                    sprBalanceSheet_Sheet1.Cells(156, k).Text = IIf(IsDBNull(dt.Rows(i).Item("RawMaterial")), 0, dt.Rows(i).Item("RawMaterial").ToString())
                    sprBalanceSheet_Sheet1.Cells(157, k).Text = IIf(IsDBNull(dt.Rows(i).Item("WorkInProcess")), 0, dt.Rows(i).Item("WorkInProcess").ToString())
                    sprBalanceSheet_Sheet1.Cells(158, k).Text = IIf(IsDBNull(dt.Rows(i).Item("FinishedGood")), 0, dt.Rows(i).Item("FinishedGood").ToString())
                    sprBalanceSheet_Sheet1.Cells(159, k).Text = IIf(IsDBNull(dt.Rows(i).Item("StockInProcess")), 0, dt.Rows(i).Item("StockInProcess").ToString())
                    sprBalanceSheet_Sheet1.Cells(160, k).Text = IIf(IsDBNull(dt.Rows(i).Item("StoresAndSpares")), 0, dt.Rows(i).Item("StoresAndSpares").ToString())
                    sprBalanceSheet_Sheet1.Cells(161, k).Text = IIf(IsDBNull(dt.Rows(i).Item("LooseTools")), 0, dt.Rows(i).Item("LooseTools").ToString())
                    sprBalanceSheet_Sheet1.Cells(162, k).Text = IIf(IsDBNull(dt.Rows(i).Item("InventriesOthers")), 0, dt.Rows(i).Item("InventriesOthers").ToString())

                    ' Rows 163 and 164 are skipped before the two fields in rows 165 and 166, and
                    ' rows 167 and 168 are skipped after them.
                    sprBalanceSheet_Sheet1.Cells(165, k).Text = IIf(IsDBNull(dt.Rows(i).Item("Oversixmonth")), 0, dt.Rows(i).Item("Oversixmonth").ToString())
                    sprBalanceSheet_Sheet1.Cells(166, k).Text = IIf(IsDBNull(dt.Rows(i).Item("TradeRecOthers")), 0, dt.Rows(i).Item("TradeRecOthers").ToString())

                    ' Rows 169 to 172 are filled consecutively, then rows 173 and 174 are skipped
                    ' before rows 175 and 176.
                    sprBalanceSheet_Sheet1.Cells(169, k).Text = IIf(IsDBNull(dt.Rows(i).Item("BalanceWithBank")), 0, dt.Rows(i).Item("BalanceWithBank").ToString())
                    sprBalanceSheet_Sheet1.Cells(170, k).Text = IIf(IsDBNull(dt.Rows(i).Item("ChaqueDraftInHands")), 0, dt.Rows(i).Item("ChaqueDraftInHands").ToString())
                    sprBalanceSheet_Sheet1.Cells(171, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CashInHand")), 0, dt.Rows(i).Item("CashInHand").ToString())
                    sprBalanceSheet_Sheet1.Cells(172, k).Text = IIf(IsDBNull(dt.Rows(i).Item("CashAndCashEquOthers")), 0, dt.Rows(i).Item("CashAndCashEquOthers").ToString())
                    sprBalanceSheet_Sheet1.Cells(175, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLALoansAndAdvance")), 0, dt.Rows(i).Item("STLALoansAndAdvance").ToString())
                    sprBalanceSheet_Sheet1.Cells(176, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLAOthers")), 0, dt.Rows(i).Item("STLAOthers").ToString())

                    ' Rows 177 and 178 are skipped before the final run of rows 179 to 182.
                    sprBalanceSheet_Sheet1.Cells(179, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLAForBusOrProf")), 0, dt.Rows(i).Item("STLAForBusOrProf").ToString())
                    sprBalanceSheet_Sheet1.Cells(180, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLANotForBusOrProf")), 0, dt.Rows(i).Item("STLANotForBusOrProf").ToString())
                    sprBalanceSheet_Sheet1.Cells(181, k).Text = IIf(IsDBNull(dt.Rows(i).Item("STLAGivenShareHolder")), 0, dt.Rows(i).Item("STLAGivenShareHolder").ToString())
                    ' OtherCurrentAsset in row 182 is the lowest cell this method writes; any rows
                    ' below it keep their previous contents.
                    sprBalanceSheet_Sheet1.Cells(182, k).Text = IIf(IsDBNull(dt.Rows(i).Item("OtherCurrentAsset")), 0, dt.Rows(i).Item("OtherCurrentAsset").ToString())
                Next
            End If

        End If

    End Sub

End Class
