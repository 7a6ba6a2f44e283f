' Saves the company balance sheet shown on the frmITR6_19 form into the FinBSCompany table for one
' assessee and the current strFY year. SaveBSCompany19 first deletes any stored row for that
' assessee and year. It then selects with the same filter to get an empty table with
' FinBSCompany's columns, fills one new row from fixed rows of a single spread column, and hands
' it to UpdateDataSet. It relies on shared members declared outside the method: strsql, strFY,
' RunSql, GetTable and UpdateDataSet. Because the delete runs before the insert, calling it again
' for the same assessee and year replaces the stored row rather than adding a second one.
Imports System.Windows
Imports System.Windows.Forms

Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient


Imports Syncfusion
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports NorraVio.clsCreateXML

Imports NorraVio.clsFillPrevYear


Partial Public Class clsSaveData

    ''' <summary>
    ''' lnAssNoNew arrives as text. The where clauses use its Val form, but AssesseeNo in the new
    ''' row is set from the text itself. So an input like "0012" is matched as 12 when deleting and
    ''' selecting, while the row is given "0012".
    ''' </summary>
    Sub SaveBSCompany19(ByVal lnAssNoNew As String)
        Dim ly As String
        Dim ds As System.Data.DataTable
        Dim dr As System.Data.DataRow
        ' ly is declared String, so 5 is stored as "5" and converted back to the integer column 5
        ' on every Cells call. Every amount below comes from this one column of the sheet.
        ly = 5

        ' Removing the existing row first makes the save a replace; without it each save would add
        ' another row for the same assessee and year. Val(...).ToString puts the assessee number
        ' in as a bare number: "12abc" becomes 12 and "abc" becomes 0. FY is quoted with any
        ' single quote doubled, so a'b is sent as a''b.
        strsql = "Delete from FinBSCompany where AssesseeNo=" & Val(lnAssNoNew).ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "' "
        RunSql(strsql)

        ' Uses exactly the same filter as the delete, so the select is expected to find nothing.
        strsql = "select * from FinBSCompany where AssesseeNo=" & Val(lnAssNoNew).ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "' "
        ' Because it runs after the delete, the table normally comes back with no rows. It is
        ' fetched for its column layout, so that NewRow has every FinBSCompany column.
        ds = GetTable(strsql)

        dr = ds.NewRow
        ' AssesseeNo and FY tie this row to the same assessee and year that the delete cleared.
        dr("AssesseeNo") = lnAssNoNew.ToString
        dr("FY") = strFY.ToString
        ' BusinessName is always blank here; the spread supplies only amounts.
        dr("BusinessName") = ""

        ' Each amount is Val of the cell value, so text that doesn't begin with a number gives 0,
        ' and "1500abc" gives 1500. Row numbers are fixed positions on the sheet. Inserting or
        ' moving a row in the balance-sheet layout shifts which field each one fills.
        dr("Authorised") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(3, ly).Value)
        dr("issuedsubscribepaidup") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(4, ly).Value)

        dr("Subscribed") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(5, ly).Value)

        ' Rows 6 and 7 are not read, so nothing placed there is stored.
        dr("CapitalReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(8, ly).Value)
        dr("CapitalRedemptionReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(9, ly).Value)
        dr("securitypremiumaccount") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(10, ly).Value)
        dr("DebenturesRedemptionReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(11, ly).Value)
        dr("RevaluationReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(12, ly).Value)
        dr("ShareOptAmount") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(13, ly).Value)
        dr("OtherReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(14, ly).Value)

        dr("Profitlossaccount") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(15, ly).Value)

        ' Rows 16, 18 and 19 are skipped; only the rows named in these lines reach the table.
        dr("MoneyShareWarrent") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(17, ly).Value)

        dr("SharePendingLessOne") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(20, ly).Value)
        dr("SharePendingMoreOne") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(21, ly).Value)
        ' Rows 22 to 25 are not read; the bond amounts start at row 26.
        dr("BondsForeignCurrency") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(26, ly).Value)
        dr("BondsRupee") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(27, ly).Value)
        dr("ForeginCurrencyLoan") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(30, ly).Value)
        dr("SecLoanFromBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(32, ly).Value)
        dr("SecLoanFromOther") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(33, ly).Value)
        dr("DeferredPaymentLiability") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(36, ly).Value)
        dr("DepositFromParties") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(37, ly).Value)
        dr("OtherDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(38, ly).Value)
        dr("LoansAndAdvanceFromParty") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(39, ly).Value)
        dr("OtherLoansAndAdvance") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(40, ly).Value)
        dr("LTMaturitiesFromParty") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(41, ly).Value)
        dr("DeferredtaxLiability") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(43, ly).Value)
        dr("OLTTradePayables") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(45, ly).Value)
        dr("OLTLiabilityOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(46, ly).Value)
        dr("LTPForEmployee") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(49, ly).Value)
        dr("LTPFroOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(50, ly).Value)
        ' Rows 51 to 55 are not read; short-term loans start at row 56.
        dr("STLoanFromBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(56, ly).Value)
        dr("STLoanFromNonBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(57, ly).Value)
        dr("STLoanFromInstitute") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(58, ly).Value)
        dr("STLoanFromOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(59, ly).Value)
        dr("STLoanPartyDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(61, ly).Value)
        dr("STLoanPartyLaonsAdv") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(62, ly).Value)
        dr("STLoanOtherLoansAdv") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(63, ly).Value)
        dr("STLoanOtherDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(64, ly).Value)
        dr("TPOutstandingMoreOne") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(67, ly).Value)
        dr("TPOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(68, ly).Value)
        dr("Unpaidmatured") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(71, ly).Value)
        dr("LiabilityForLeasedAsset") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(72, ly).Value)
        dr("InterestAccured") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(73, ly).Value)
        dr("InterestAccuredDueOnLoan") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(74, ly).Value)
        dr("OCLIncomeRecInAdv") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(75, ly).Value)
        dr("Unpaiddividend") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(76, ly).Value)
        dr("Unpaidcallmoney") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(77, ly).Value)
        dr("OCLUnpaidDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(78, ly).Value)
        dr("OCLUnpaidDebenture") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(79, ly).Value)
        dr("OCLOtherPayable") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(80, ly).Value)
        dr("STPForEmployee") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(83, ly).Value)
        dr("ProvisionForIT") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(84, ly).Value)
        dr("ProvisionForWT") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(85, ly).Value)
        dr("Proposeddividend") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(86, ly).Value)
        dr("taxondividend") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(87, ly).Value)
        dr("OtherProvision") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(88, ly).Value)
        ' Fixed-asset figures start at row 96; rows 89 to 95 are not read.
        dr("GrossBlock") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(96, ly).Value)
        dr("Depriciation") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(97, ly).Value)
        dr("TangibleImpairmentLoss") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(98, ly).Value)
        dr("IntangibleGrossBlock") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(101, ly).Value)
        dr("IntagibleAmortization") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(102, ly).Value)
        dr("IntangibleImpairmentLoss") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(103, ly).Value)
        dr("CapitalWorkInProgress") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(105, ly).Value)
        dr("FixedIntagibleAssets") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(106, ly).Value)
        dr("InvestmentInProperty") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(109, ly).Value)
        dr("EquityShare") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(111, ly).Value)
        dr("UnListedEquity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(112, ly).Value)
        dr("PreferenceShare") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(114, ly).Value)
        dr("QuotedGovtOthSecurities") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(115, ly).Value)
        dr("Debenture") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(116, ly).Value)
        dr("MutualFunds") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(117, ly).Value)
        dr("Partnership") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(118, ly).Value)
        dr("OtherInvestments") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(119, ly).Value)
        dr("DeferredTaxAsset") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(121, ly).Value)
        dr("LTCapitalAdvance") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(123, ly).Value)
        dr("LTSecurityDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(124, ly).Value)
        dr("LTLoansAdvances") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(125, ly).Value)
        dr("LTOtherLoansAdvances") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(126, ly).Value)
        dr("LTBusinessProfession") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(129, ly).Value)
        dr("LTNotBusinessProfession") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(130, ly).Value)
        dr("LTGivenToShareholder") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(131, ly).Value)
        dr("ONCASecuredGoods") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(134, ly).Value)
        dr("ONCAUnsecuredGoods") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(135, ly).Value)
        dr("ONCADoubtful") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(136, ly).Value)
        dr("ONCAOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(138, ly).Value)
        dr("ONCANonAssets") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(140, ly).Value)
        ' Rows 141 to 144 are skipped before the current-investment rows.
        dr("CIListedEquity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(145, ly).Value)
        dr("CIUnListedEquity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(146, ly).Value)
        dr("CIPreferenceShare") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(148, ly).Value)
        dr("CIGovnOrTrustSecurity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(149, ly).Value)
        dr("CIDebentureOrBonds") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(150, ly).Value)
        dr("CIMutualFunds") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(151, ly).Value)
        dr("CIPartnerShipFirm") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(152, ly).Value)
        dr("CIOtherInvestments") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(153, ly).Value)
        dr("RawMaterial") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(156, ly).Value)
        dr("WorkInProcess") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(157, ly).Value)
        dr("FinishedGood") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(158, ly).Value)
        dr("StockInProcess") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(159, ly).Value)
        dr("StoresAndSpares") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(160, ly).Value)
        dr("LooseTools") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(161, ly).Value)
        dr("InventriesOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(162, ly).Value)
        ' Trade receivables come from rows 165 and 166. Rows 163 and 164 are not read.
        dr("Oversixmonth") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(165, ly).Value)
        dr("TradeRecOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(166, ly).Value)
        dr("BalanceWithBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(169, ly).Value)
        dr("ChaqueDraftInHands") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(170, ly).Value)
        dr("CashInHand") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(171, ly).Value)
        dr("CashAndCashEquOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(172, ly).Value)
        ' Rows 173 and 174 are skipped before the short-term loans and advances.
        dr("STLALoansAndAdvance") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(175, ly).Value)
        dr("STLAOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(176, ly).Value)
        dr("STLAForBusOrProf") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(179, ly).Value)
        dr("STLANotForBusOrProf") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(180, ly).Value)
        dr("STLAGivenShareHolder") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(181, ly).Value)
        ' Row 182 is the last sheet row read; anything below it is not saved.
        dr("OtherCurrentAsset") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(182, ly).Value)

        ' Adds the row to the local table only. Nothing reaches the database until UpdateDataSet
        ' runs.
        ds.Rows.Add(dr)
        ' UpdateDataSet receives the same select text that produced ds, together with the table
        ' now holding the one new row.
        UpdateDataSet(strsql, ds)
        ' Releases the table once it has been passed on; ds is not used after this point.
        ds.Dispose()
    End Sub



End Class
