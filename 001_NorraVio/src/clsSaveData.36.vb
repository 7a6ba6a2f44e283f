' Saves one company balance sheet for an assessee and financial year into the FinBSCompany table,
' replacing any row already stored for that pair. The figures come from fixed row positions in
' column 5 of the balance-sheet grid on the frmITR6_20 form, so the method is tied to that grid's
' layout. It also uses the shared strFY and strsql members, and strFY must hold the year being
' saved before the call. Control runs in order: delete, a select on the same key, filling one new
' DataRow, then handing the table to UpdateDataSet.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveData

    ''' <summary>
    ''' lnAssNoNew is the assessee number as text. It is normalized for the WHERE clauses but
    ''' written into the new row unchanged.
    ''' </summary>
    Public Sub SaveBSCompany20(lnAssNoNew As String)
        ' This is declared as String but is only used as the column argument of Cells, where
        ' implicit conversion turns "5" back into the integer 5. Every saved figure comes from
        ' that one column.
        Dim lnCol As String = 5
        Dim dt As DataTable
        Dim dr As DataRow
        ' Val reads the leading numeric part and CLng rounds it to a whole number. For example,
        ' "00123" becomes "123", "12abc" becomes "12", and non-numeric text becomes "0". The
        ' resulting digits are concatenated into the SQL without quotes.
        Dim lsAssNo As String = CLng(Val(lnAssNoNew)).ToString
        ' Backslashes and single quotes are doubled so the year can sit inside a quoted MySQL
        ' literal; for example, 2020'21 becomes 2020''21. The new row below stores the unescaped
        ' strFY instead.
        Dim lsFY As String = strFY.ToString.Replace("\", "\\").Replace("'", "''")

        ' The existing row for this number and year is removed first. Without this step, each save
        ' would add another row for the same key.
        strsql = "Delete from FinBSCompany where AssesseeNo=" & lsAssNo & " and FY='" & lsFY & "' "
        Call RunSql(strsql)

        ' This uses the same criteria as the delete, so the returned table normally has no rows
        ' and provides the column layout. strsql keeps this text and is later passed to
        ' UpdateDataSet along with the table.
        strsql = "select * from FinBSCompany where AssesseeNo=" & lsAssNo & " and FY='" & lsFY & "' "
        dt = GetTable(strsql)
        ' NewRow takes the table's column set, so every column name assigned below must exist in
        ' FinBSCompany or the assignment throws.
        dr = dt.NewRow
        dr("AssesseeNo") = lnAssNoNew.ToString
        dr("FY") = strFY.ToString
        dr("BusinessName") = ""
        ' Each figure is Val of a grid cell. An empty text cell gives 0, and text such as "1,200"
        ' gives 1 because Val stops at the comma. Rows 3 to 5 feed the three share-capital
        ' columns.
        dr("Authorised") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(3, lnCol).Value)
        dr("issuedsubscribepaidup") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(4, lnCol).Value)
        dr("Subscribed") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(5, lnCol).Value)
        ' The row numbers jump (rows 6, 7 and 16 are not read). If a row is inserted or moved in
        ' the grid, these indexes shift and must be changed here as well.
        dr("CapitalReserve") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(8, lnCol).Value)
        dr("CapitalRedemptionReserve") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(9, lnCol).Value)
        dr("securitypremiumaccount") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(10, lnCol).Value)
        dr("DebenturesRedemptionReserve") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(11, lnCol).Value)
        dr("RevaluationReserve") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(12, lnCol).Value)
        dr("ShareOptAmount") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(13, lnCol).Value)
        dr("OtherReserve") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(14, lnCol).Value)
        dr("Profitlossaccount") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(15, lnCol).Value)
        dr("MoneyShareWarrent") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(17, lnCol).Value)
        dr("SharePendingLessOne") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(20, lnCol).Value)
        dr("SharePendingMoreOne") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(21, lnCol).Value)
        ' Rows 26, 27, 30, 32 and 33 are read individually; rows 28, 29 and 31 between them are
        ' skipped.
        dr("BondsForeignCurrency") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(26, lnCol).Value)
        dr("BondsRupee") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(27, lnCol).Value)
        dr("ForeginCurrencyLoan") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(30, lnCol).Value)
        dr("SecLoanFromBank") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(32, lnCol).Value)
        dr("SecLoanFromOther") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(33, lnCol).Value)
        dr("DeferredPaymentLiability") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(36, lnCol).Value)
        dr("DepositFromParties") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(37, lnCol).Value)
        dr("OtherDeposits") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(38, lnCol).Value)
        dr("LoansAndAdvanceFromParty") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(39, lnCol).Value)
        dr("OtherLoansAndAdvance") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(40, lnCol).Value)
        dr("LTMaturitiesFromParty") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(41, lnCol).Value)
        dr("DeferredtaxLiability") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(43, lnCol).Value)
        dr("OLTTradePayables") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(45, lnCol).Value)
        dr("OLTLiabilityOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(46, lnCol).Value)
        dr("LTPForEmployee") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(49, lnCol).Value)
        dr("LTPFroOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(50, lnCol).Value)
        ' Rows 56 to 59 and 61 to 64 fill the columns prefixed STLoan; row 60 is not read.
        dr("STLoanFromBank") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(56, lnCol).Value)
        dr("STLoanFromNonBank") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(57, lnCol).Value)
        dr("STLoanFromInstitute") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(58, lnCol).Value)
        dr("STLoanFromOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(59, lnCol).Value)
        dr("STLoanPartyDeposits") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(61, lnCol).Value)
        dr("STLoanPartyLaonsAdv") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(62, lnCol).Value)
        dr("STLoanOtherLoansAdv") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(63, lnCol).Value)
        dr("STLoanOtherDeposits") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(64, lnCol).Value)
        dr("TPOutstandingMoreOne") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(67, lnCol).Value)
        dr("TPOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(68, lnCol).Value)
        dr("Unpaidmatured") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(71, lnCol).Value)
        dr("LiabilityForLeasedAsset") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(72, lnCol).Value)
        dr("InterestAccured") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(73, lnCol).Value)
        dr("InterestAccuredDueOnLoan") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(74, lnCol).Value)
        dr("OCLIncomeRecInAdv") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(75, lnCol).Value)
        dr("Unpaiddividend") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(76, lnCol).Value)
        dr("Unpaidcallmoney") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(77, lnCol).Value)
        dr("OCLUnpaidDeposits") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(78, lnCol).Value)
        dr("OCLUnpaidDebenture") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(79, lnCol).Value)
        dr("OCLOtherPayable") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(80, lnCol).Value)
        dr("STPForEmployee") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(83, lnCol).Value)
        dr("ProvisionForIT") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(84, lnCol).Value)
        dr("ProvisionForWT") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(85, lnCol).Value)
        dr("Proposeddividend") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(86, lnCol).Value)
        dr("taxondividend") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(87, lnCol).Value)
        dr("OtherProvision") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(88, lnCol).Value)
        ' From row 96 the mapping continues after a gap, because rows 89 to 95 are not read.
        dr("GrossBlock") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(96, lnCol).Value)
        dr("Depriciation") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(97, lnCol).Value)
        dr("TangibleImpairmentLoss") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(98, lnCol).Value)
        dr("IntangibleGrossBlock") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(101, lnCol).Value)
        dr("IntagibleAmortization") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(102, lnCol).Value)
        dr("IntangibleImpairmentLoss") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(103, lnCol).Value)
        dr("CapitalWorkInProgress") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(105, lnCol).Value)
        dr("FixedIntagibleAssets") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(106, lnCol).Value)
        dr("InvestmentInProperty") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(109, lnCol).Value)
        ' Rows 111 to 119 fill the non-current investment columns, with row 113 skipped.
        dr("EquityShare") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(111, lnCol).Value)
        dr("UnListedEquity") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(112, lnCol).Value)
        dr("PreferenceShare") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(114, lnCol).Value)
        dr("QuotedGovtOthSecurities") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(115, lnCol).Value)
        dr("Debenture") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(116, lnCol).Value)
        dr("MutualFunds") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(117, lnCol).Value)
        dr("Partnership") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(118, lnCol).Value)
        dr("OtherInvestments") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(119, lnCol).Value)
        dr("DeferredTaxAsset") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(121, lnCol).Value)
        dr("LTCapitalAdvance") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(123, lnCol).Value)
        dr("LTSecurityDeposits") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(124, lnCol).Value)
        dr("LTLoansAdvances") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(125, lnCol).Value)
        dr("LTOtherLoansAdvances") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(126, lnCol).Value)
        dr("LTBusinessProfession") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(129, lnCol).Value)
        dr("LTNotBusinessProfession") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(130, lnCol).Value)
        dr("LTGivenToShareholder") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(131, lnCol).Value)
        ' Rows 134 to 136 are contiguous, while rows 137 and 139 are not read.
        dr("ONCASecuredGoods") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(134, lnCol).Value)
        dr("ONCAUnsecuredGoods") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(135, lnCol).Value)
        dr("ONCADoubtful") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(136, lnCol).Value)
        dr("ONCAOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(138, lnCol).Value)
        dr("ONCANonAssets") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(140, lnCol).Value)
        ' Rows 145 to 153 fill the columns prefixed CI and mirror the layout of rows 111 to 119:
        ' row 147 is skipped just as row 113 is above.
        dr("CIListedEquity") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(145, lnCol).Value)
        dr("CIUnListedEquity") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(146, lnCol).Value)
        dr("CIPreferenceShare") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(148, lnCol).Value)
        dr("CIGovnOrTrustSecurity") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(149, lnCol).Value)
        dr("CIDebentureOrBonds") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(150, lnCol).Value)
        dr("CIMutualFunds") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(151, lnCol).Value)
        dr("CIPartnerShipFirm") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(152, lnCol).Value)
        dr("CIOtherInvestments") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(153, lnCol).Value)
        ' Rows 156 to 162 form one unbroken block of seven inventory columns.
        dr("RawMaterial") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(156, lnCol).Value)
        dr("WorkInProcess") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(157, lnCol).Value)
        dr("FinishedGood") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(158, lnCol).Value)
        dr("StockInProcess") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(159, lnCol).Value)
        dr("StoresAndSpares") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(160, lnCol).Value)
        dr("LooseTools") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(161, lnCol).Value)
        dr("InventriesOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(162, lnCol).Value)
        dr("Oversixmonth") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(165, lnCol).Value)
        dr("TradeRecOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(166, lnCol).Value)
        ' Rows 169 to 172 fill the four cash columns, and rows 167 and 168 are skipped before
        ' them.
        dr("BalanceWithBank") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(169, lnCol).Value)
        dr("ChaqueDraftInHands") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(170, lnCol).Value)
        dr("CashInHand") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(171, lnCol).Value)
        dr("CashAndCashEquOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(172, lnCol).Value)
        dr("STLALoansAndAdvance") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(175, lnCol).Value)
        dr("STLAOthers") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(176, lnCol).Value)
        dr("STLAForBusOrProf") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(179, lnCol).Value)
        dr("STLANotForBusOrProf") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(180, lnCol).Value)
        dr("STLAGivenShareHolder") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(181, lnCol).Value)
        ' Row 182 is the last cell read, so anything below it in the grid is not saved.
        dr("OtherCurrentAsset") = Val(frmITR6_20.sprBalanceSheet_Sheet1.Cells(182, lnCol).Value)
        ' Adding the row only changes the in-memory table. Nothing reaches the database until
        ' UpdateDataSet runs.
        dt.Rows.Add(dr)
        ' strsql still holds the select text, which UpdateDataSet receives together with the table
        ' containing the one new row.
        Call UpdateDataSet(strsql, dt)
        ' The table is disposed once it has been handed to UpdateDataSet. dr belongs to this table
        ' and is not used afterwards.
        dt.Dispose()
    End Sub


End Class
