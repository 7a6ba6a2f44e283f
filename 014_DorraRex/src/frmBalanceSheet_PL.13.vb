' Stores the company-format balance sheet shown in sprBSComp_Sheet1 as one FinBSCompany row per
' assessee, financial year and business name. The save first deletes the old row for that key. It
' then reads an empty table with the same key to get the column layout, fills one new row from
' fixed grid rows in a single column, and hands the table to Connect.UpdateDataSet together with
' the same select text. The method overwrites the shared variables col, StrSql and dr, and the
' select text in StrSql must stay unchanged until the update runs.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ' *** For Database Operations ***

    ' *** Common user define Sub for Writing the balance Sheet Trail Report ***
    Private Sub SaveBSCompany()
        ' Every value below is read from grid column 6 through Cells.Item(row, col), so changing
        ' this one number moves all reads to another column at once.
        col = 6
        ' Deleting first means the insert at the end replaces an earlier save for the same key
        ' instead of adding a second row beside it. An empty business combo still forms a key,
        ' BusinessName='', which is the case the message at the end reports without a business
        ' name.
        StrSql = "Delete from FinBSCompany where AssesseeNo=" & DorraRex.intAssesseeNo.ToString & " and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & Replace(cboBusinessBS.Text, "'", "''") & "' "
        Connect.RunSql(StrSql)

        Dim ds As DataTable
        ' After the delete, this select normally returns no rows. It still supplies the table
        ' schema that NewRow needs, and the same StrSql text is passed to UpdateDataSet below.
        StrSql = "select * from FinBSCompany where AssesseeNo=" & DorraRex.intAssesseeNo.ToString & " and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & Replace(cboBusinessBS.Text, "'", "''") & "' "
        ds = Connect.GetTable(StrSql)

        ' The key columns get the raw combo text. Quotes are doubled only in the SQL WHERE
        ' clauses, not in DataRow values. For example, "Sam's Traders" is matched as 'Sam''s
        ' Traders' in SQL but stored here as Sam's Traders.
        dr = ds.NewRow()
        dr("AssesseeNo") = DorraRex.intAssesseeNo.ToString
        dr("FY") = DorraRex.strFY.ToString
        dr("BusinessName") = cboBusinessBS.Text

        ' Val reads only the leading numeric part of the cell text and returns a Double. Empty
        ' text gives 0, "12abc" gives 12, and "1,200" gives 1 because Val stops at the comma.
        dr("Authorised") = Val(sprBSComp_Sheet1.Cells.Item(3, col).Value)
        dr("issuedsubscribepaidup") = Val(sprBSComp_Sheet1.Cells.Item(4, col).Value)
        dr("Subscribed") = Val(sprBSComp_Sheet1.Cells.Item(5, col).Value)
        ' Grid row numbers are fixed positions in the sheet layout. Rows that are skipped here,
        ' such as 6, 7 and 16, are never stored, so inserting or moving a grid row means
        ' renumbering every read after it.
        dr("CapitalReserve") = Val(sprBSComp_Sheet1.Cells.Item(8, col).Value)
        dr("CapitalRedemptionReserve") = Val(sprBSComp_Sheet1.Cells.Item(9, col).Value)
        dr("securitypremiumaccount") = Val(sprBSComp_Sheet1.Cells.Item(10, col).Value)
        dr("DebenturesRedemptionReserve") = Val(sprBSComp_Sheet1.Cells.Item(11, col).Value)
        dr("RevaluationReserve") = Val(sprBSComp_Sheet1.Cells.Item(12, col).Value)
        dr("ShareOptAmount") = Val(sprBSComp_Sheet1.Cells.Item(13, col).Value)
        dr("OtherReserve") = Val(sprBSComp_Sheet1.Cells.Item(14, col).Value)
        dr("Profitlossaccount") = Val(sprBSComp_Sheet1.Cells.Item(15, col).Value)
        dr("MoneyShareWarrent") = Val(sprBSComp_Sheet1.Cells.Item(17, col).Value)
        dr("SharePendingLessOne") = Val(sprBSComp_Sheet1.Cells.Item(20, col).Value)
        dr("SharePendingMoreOne") = Val(sprBSComp_Sheet1.Cells.Item(21, col).Value)
        ' Long-term borrowings begin here at row 26. Each string key must match a FinBSCompany
        ' column name exactly, because the DataRow indexer throws an ArgumentException for an
        ' unknown column.
        dr("BondsForeignCurrency") = Val(sprBSComp_Sheet1.Cells.Item(26, col).Value)
        dr("BondsRupee") = Val(sprBSComp_Sheet1.Cells.Item(27, col).Value)
        ' The column name is spelled as it stands in the table. Correcting the spelling here alone
        ' would make the indexer throw.
        dr("ForeginCurrencyLoan") = Val(sprBSComp_Sheet1.Cells.Item(30, col).Value)
        dr("SecLoanFromBank") = Val(sprBSComp_Sheet1.Cells.Item(32, col).Value)
        dr("SecLoanFromOther") = Val(sprBSComp_Sheet1.Cells.Item(33, col).Value)
        dr("DeferredPaymentLiability") = Val(sprBSComp_Sheet1.Cells.Item(36, col).Value)
        dr("DepositFromParties") = Val(sprBSComp_Sheet1.Cells.Item(37, col).Value)
        dr("OtherDeposits") = Val(sprBSComp_Sheet1.Cells.Item(38, col).Value)
        dr("LoansAndAdvanceFromParty") = Val(sprBSComp_Sheet1.Cells.Item(39, col).Value)
        dr("OtherLoansAndAdvance") = Val(sprBSComp_Sheet1.Cells.Item(40, col).Value)
        dr("LTMaturitiesFromParty") = Val(sprBSComp_Sheet1.Cells.Item(41, col).Value)
        dr("DeferredtaxLiability") = Val(sprBSComp_Sheet1.Cells.Item(43, col).Value)
        dr("OLTTradePayables") = Val(sprBSComp_Sheet1.Cells.Item(45, col).Value)
        dr("OLTLiabilityOthers") = Val(sprBSComp_Sheet1.Cells.Item(46, col).Value)
        dr("LTPForEmployee") = Val(sprBSComp_Sheet1.Cells.Item(49, col).Value)
        dr("LTPFroOthers") = Val(sprBSComp_Sheet1.Cells.Item(50, col).Value)
        ' Short-term loans start at grid row 56. Rows 51 to 55 are not read.
        dr("STLoanFromBank") = Val(sprBSComp_Sheet1.Cells.Item(56, col).Value)
        dr("STLoanFromNonBank") = Val(sprBSComp_Sheet1.Cells.Item(57, col).Value)
        dr("STLoanFromInstitute") = Val(sprBSComp_Sheet1.Cells.Item(58, col).Value)
        dr("STLoanFromOthers") = Val(sprBSComp_Sheet1.Cells.Item(59, col).Value)
        dr("STLoanPartyDeposits") = Val(sprBSComp_Sheet1.Cells.Item(61, col).Value)
        dr("STLoanPartyLaonsAdv") = Val(sprBSComp_Sheet1.Cells.Item(62, col).Value)
        dr("STLoanOtherLoansAdv") = Val(sprBSComp_Sheet1.Cells.Item(63, col).Value)
        dr("STLoanOtherDeposits") = Val(sprBSComp_Sheet1.Cells.Item(64, col).Value)
        dr("TPOutstandingMoreOne") = Val(sprBSComp_Sheet1.Cells.Item(67, col).Value)
        dr("TPOthers") = Val(sprBSComp_Sheet1.Cells.Item(68, col).Value)
        dr("Unpaidmatured") = Val(sprBSComp_Sheet1.Cells.Item(71, col).Value)
        dr("LiabilityForLeasedAsset") = Val(sprBSComp_Sheet1.Cells.Item(72, col).Value)
        dr("InterestAccured") = Val(sprBSComp_Sheet1.Cells.Item(73, col).Value)
        dr("InterestAccuredDueOnLoan") = Val(sprBSComp_Sheet1.Cells.Item(74, col).Value)
        dr("OCLIncomeRecInAdv") = Val(sprBSComp_Sheet1.Cells.Item(75, col).Value)
        dr("Unpaiddividend") = Val(sprBSComp_Sheet1.Cells.Item(76, col).Value)
        dr("Unpaidcallmoney") = Val(sprBSComp_Sheet1.Cells.Item(77, col).Value)
        dr("OCLUnpaidDeposits") = Val(sprBSComp_Sheet1.Cells.Item(78, col).Value)
        dr("OCLUnpaidDebenture") = Val(sprBSComp_Sheet1.Cells.Item(79, col).Value)
        dr("OCLOtherPayable") = Val(sprBSComp_Sheet1.Cells.Item(80, col).Value)
        dr("STPForEmployee") = Val(sprBSComp_Sheet1.Cells.Item(83, col).Value)
        dr("ProvisionForIT") = Val(sprBSComp_Sheet1.Cells.Item(84, col).Value)
        dr("ProvisionForWT") = Val(sprBSComp_Sheet1.Cells.Item(85, col).Value)
        dr("Proposeddividend") = Val(sprBSComp_Sheet1.Cells.Item(86, col).Value)
        dr("taxondividend") = Val(sprBSComp_Sheet1.Cells.Item(87, col).Value)
        dr("OtherProvision") = Val(sprBSComp_Sheet1.Cells.Item(88, col).Value)
        ' Fixed-asset figures start at row 96 after a gap from row 88. Tangible and intangible
        ' blocks each take three consecutive rows: gross block, depreciation or amortisation, then
        ' impairment.
        dr("GrossBlock") = Val(sprBSComp_Sheet1.Cells.Item(96, col).Value)
        ' Depriciation and IntagibleAmortization below are used with the spellings of the existing
        ' columns.
        dr("Depriciation") = Val(sprBSComp_Sheet1.Cells.Item(97, col).Value)
        dr("TangibleImpairmentLoss") = Val(sprBSComp_Sheet1.Cells.Item(98, col).Value)
        dr("IntangibleGrossBlock") = Val(sprBSComp_Sheet1.Cells.Item(101, col).Value)
        dr("IntagibleAmortization") = Val(sprBSComp_Sheet1.Cells.Item(102, col).Value)
        dr("IntangibleImpairmentLoss") = Val(sprBSComp_Sheet1.Cells.Item(103, col).Value)
        dr("CapitalWorkInProgress") = Val(sprBSComp_Sheet1.Cells.Item(105, col).Value)
        dr("FixedIntagibleAssets") = Val(sprBSComp_Sheet1.Cells.Item(106, col).Value)
        dr("InvestmentInProperty") = Val(sprBSComp_Sheet1.Cells.Item(109, col).Value)
        dr("EquityShare") = Val(sprBSComp_Sheet1.Cells.Item(111, col).Value)
        dr("UnListedEquity") = Val(sprBSComp_Sheet1.Cells.Item(112, col).Value)
        dr("PreferenceShare") = Val(sprBSComp_Sheet1.Cells.Item(114, col).Value)
        dr("QuotedGovtOthSecurities") = Val(sprBSComp_Sheet1.Cells.Item(115, col).Value)
        dr("Debenture") = Val(sprBSComp_Sheet1.Cells.Item(116, col).Value)
        dr("MutualFunds") = Val(sprBSComp_Sheet1.Cells.Item(117, col).Value)
        dr("Partnership") = Val(sprBSComp_Sheet1.Cells.Item(118, col).Value)
        dr("OtherInvestments") = Val(sprBSComp_Sheet1.Cells.Item(119, col).Value)
        dr("DeferredTaxAsset") = Val(sprBSComp_Sheet1.Cells.Item(121, col).Value)
        dr("LTCapitalAdvance") = Val(sprBSComp_Sheet1.Cells.Item(123, col).Value)
        dr("LTSecurityDeposits") = Val(sprBSComp_Sheet1.Cells.Item(124, col).Value)
        dr("LTLoansAdvances") = Val(sprBSComp_Sheet1.Cells.Item(125, col).Value)
        dr("LTOtherLoansAdvances") = Val(sprBSComp_Sheet1.Cells.Item(126, col).Value)
        dr("LTBusinessProfession") = Val(sprBSComp_Sheet1.Cells.Item(129, col).Value)
        dr("LTNotBusinessProfession") = Val(sprBSComp_Sheet1.Cells.Item(130, col).Value)
        dr("LTGivenToShareholder") = Val(sprBSComp_Sheet1.Cells.Item(131, col).Value)
        dr("ONCASecuredGoods") = Val(sprBSComp_Sheet1.Cells.Item(134, col).Value)
        dr("ONCAUnsecuredGoods") = Val(sprBSComp_Sheet1.Cells.Item(135, col).Value)
        dr("ONCADoubtful") = Val(sprBSComp_Sheet1.Cells.Item(136, col).Value)
        dr("ONCAOthers") = Val(sprBSComp_Sheet1.Cells.Item(138, col).Value)
        dr("ONCANonAssets") = Val(sprBSComp_Sheet1.Cells.Item(140, col).Value)
        ' Current-investment rows 145 to 153 mirror the non-current investment rows 111 to 119,
        ' but row 147 is skipped here just as row 113 was.
        dr("CIListedEquity") = Val(sprBSComp_Sheet1.Cells.Item(145, col).Value)
        dr("CIUnListedEquity") = Val(sprBSComp_Sheet1.Cells.Item(146, col).Value)
        dr("CIPreferenceShare") = Val(sprBSComp_Sheet1.Cells.Item(148, col).Value)
        dr("CIGovnOrTrustSecurity") = Val(sprBSComp_Sheet1.Cells.Item(149, col).Value)
        dr("CIDebentureOrBonds") = Val(sprBSComp_Sheet1.Cells.Item(150, col).Value)
        dr("CIMutualFunds") = Val(sprBSComp_Sheet1.Cells.Item(151, col).Value)
        dr("CIPartnerShipFirm") = Val(sprBSComp_Sheet1.Cells.Item(152, col).Value)
        dr("CIOtherInvestments") = Val(sprBSComp_Sheet1.Cells.Item(153, col).Value)
        ' Inventory categories occupy the consecutive rows 156 to 162.
        dr("RawMaterial") = Val(sprBSComp_Sheet1.Cells.Item(156, col).Value)
        dr("WorkInProcess") = Val(sprBSComp_Sheet1.Cells.Item(157, col).Value)
        dr("FinishedGood") = Val(sprBSComp_Sheet1.Cells.Item(158, col).Value)
        dr("StockInProcess") = Val(sprBSComp_Sheet1.Cells.Item(159, col).Value)
        dr("StoresAndSpares") = Val(sprBSComp_Sheet1.Cells.Item(160, col).Value)
        dr("LooseTools") = Val(sprBSComp_Sheet1.Cells.Item(161, col).Value)
        dr("InventriesOthers") = Val(sprBSComp_Sheet1.Cells.Item(162, col).Value)
        dr("Oversixmonth") = Val(sprBSComp_Sheet1.Cells.Item(165, col).Value)
        dr("TradeRecOthers") = Val(sprBSComp_Sheet1.Cells.Item(166, col).Value)
        dr("BalanceWithBank") = Val(sprBSComp_Sheet1.Cells.Item(169, col).Value)
        dr("ChaqueDraftInHands") = Val(sprBSComp_Sheet1.Cells.Item(170, col).Value)
        dr("CashInHand") = Val(sprBSComp_Sheet1.Cells.Item(171, col).Value)
        dr("CashAndCashEquOthers") = Val(sprBSComp_Sheet1.Cells.Item(172, col).Value)
        dr("STLALoansAndAdvance") = Val(sprBSComp_Sheet1.Cells.Item(175, col).Value)
        dr("STLAOthers") = Val(sprBSComp_Sheet1.Cells.Item(176, col).Value)
        dr("STLAForBusOrProf") = Val(sprBSComp_Sheet1.Cells.Item(179, col).Value)
        dr("STLANotForBusOrProf") = Val(sprBSComp_Sheet1.Cells.Item(180, col).Value)
        dr("STLAGivenShareHolder") = Val(sprBSComp_Sheet1.Cells.Item(181, col).Value)
        ' Row 182 is the last grid row read. Anything the sheet holds below it is not saved.
        dr("OtherCurrentAsset") = Val(sprBSComp_Sheet1.Cells.Item(182, col).Value)

        ' The new row enters the table in the Added state, so the update sees it as a new record.
        ' StrSql still holds the select from the key query, which is why no other SQL may be
        ' assigned to it between that query and this update.
        ds.Rows.Add(dr)
        Connect.UpdateDataSet(StrSql, ds)
        ' The table is disposed only on the normal path. If the delete, the select or the update
        ' throws, the method exits before this line and before the message.
        ds.Dispose()

        ' Only this message branch depends on the business name being empty. The delete and the
        ' save still run with an empty BusinessName key.
        If cboBusinessBS.Text = "" Then
            ' The year shown comes from cboFY.Text, while the saved FY comes from
            ' DorraRex.strFY.
            DorraRex.ShowMessage("Balance Sheet for FY " & cboFY.Text & " has been Saved Sucessfully")
        Else
            ' The business name appears in the message exactly as typed, with any apostrophes left
            ' undoubled.
            DorraRex.ShowMessage("Balance sheet of " & cboBusinessBS.Text & " for FY " & cboFY.Text & " has been Saved Sucessfully")
        End If
    End Sub

End Class
