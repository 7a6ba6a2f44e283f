' Copies the company balance sheet entered on the ITR-6 form's spreadsheet into the FinBSCompany
' table, replacing any earlier record for the same assessee and financial year. SaveBSCompany19
' first deletes the existing row with RunSql, then loads the now-empty result of the matching
' select with GetTable so that a new DataRow has the table's columns. It fills each stored column
' from a fixed row of one spreadsheet column and writes the row back through UpdateDataSet, which
' gets the same select text. strsql is reused to hold each statement in turn, and strFY supplies
' the year for both the filter and the stored row.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Imports System.Security.Cryptography




Imports System.Runtime.CompilerServices

Imports System.Convert


Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Replaces the balance sheet record for one assessee and the current strFY with the figures
    ''' now on the sheet, so repeated saves leave a single row per assessee and year. lnAssNoNew is
    ''' put into the SQL without quotes, so it must hold a numeric assessee number for the
    ''' statements to parse.
    ''' </summary>
    Public Sub SaveBSCompany19(ByVal lnAssNoNew As String)
        ' Despite its name, this is the column index: it is passed as the second argument to
        ' Cells(row, column), so every figure is read from column 5 of the sheet, zero-based as
        ' FarPoint counts.
        Dim lnRowYear As Integer = 5
        ' The old row is removed first so the insert below cannot duplicate it. A first-time save
        ' simply deletes nothing.
        strsql = "Delete from FinBSCompany where AssesseeNo=" & lnAssNoNew.ToString & " and FY='" & strFY.ToString & "' "
        RunSql(strsql)

        ' The same filter is reused on purpose. Right after the delete it returns no rows, so
        ' GetTable yields an empty table that still carries the FinBSCompany schema. UpdateDataSet
        ' later receives this text as the shape of the insert.
        strsql = "select * from FinBSCompany where AssesseeNo=" & lnAssNoNew.ToString & " and FY='" & strFY.ToString & "' "
        Dim tbnew As DataTable = GetTable(strsql)
        ' NewRow only builds a detached row with the table's columns. Nothing reaches the table
        ' until Rows.Add.
        Dim rownew As DataRow = tbnew.NewRow
        rownew("AssesseeNo") = lnAssNoNew.ToString
        rownew("FY") = strFY.ToString
        rownew("BusinessName") = ""

        ' Each figure goes through Val, which reads the leading number from the cell's text and
        ' returns 0 when no number is found. A blank cell therefore stores 0, and text such as
        ' "1,200" stores 1, because Val stops at the comma.
        rownew("Authorised") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(3, lnRowYear).Value)
        rownew("issuedsubscribepaidup") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(4, lnRowYear).Value)
        rownew("Subscribed") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(5, lnRowYear).Value)


        ' Sheet rows not read here, such as 6, 7 and 16, are skipped, so the row numbers in these
        ' calls must match the sheet's layout exactly. Inserting or removing a sheet row shifts
        ' every value after it into the wrong column.
        rownew("CapitalReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(8, lnRowYear).Value)
        rownew("CapitalRedemptionReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(9, lnRowYear).Value)
        rownew("securitypremiumaccount") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(10, lnRowYear).Value)
        rownew("DebenturesRedemptionReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(11, lnRowYear).Value)
        rownew("RevaluationReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(12, lnRowYear).Value)
        rownew("ShareOptAmount") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(13, lnRowYear).Value)
        rownew("OtherReserve") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(14, lnRowYear).Value)
        rownew("Profitlossaccount") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(15, lnRowYear).Value)


        ' Rows 18 and 19 are passed over, so the two pending-allotment fields come from rows 20
        ' and 21.
        rownew("MoneyShareWarrent") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(17, lnRowYear).Value)
        rownew("SharePendingLessOne") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(20, lnRowYear).Value)
        rownew("SharePendingMoreOne") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(21, lnRowYear).Value)

        ' The non-current liability figures start at row 26. Rows 28, 29, 31, 34 and 35 are not
        ' stored.
        rownew("BondsForeignCurrency") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(26, lnRowYear).Value)
        rownew("BondsRupee") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(27, lnRowYear).Value)
        rownew("ForeginCurrencyLoan") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(30, lnRowYear).Value)
        rownew("SecLoanFromBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(32, lnRowYear).Value)
        rownew("SecLoanFromOther") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(33, lnRowYear).Value)
        rownew("DeferredPaymentLiability") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(36, lnRowYear).Value)
        rownew("DepositFromParties") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(37, lnRowYear).Value)
        rownew("OtherDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(38, lnRowYear).Value)
        rownew("LoansAndAdvanceFromParty") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(39, lnRowYear).Value)
        rownew("OtherLoansAndAdvance") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(40, lnRowYear).Value)
        rownew("LTMaturitiesFromParty") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(41, lnRowYear).Value)


        ' Row 42 lies between the last loan figure and the deferred tax liability and is not
        ' saved.
        rownew("DeferredtaxLiability") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(43, lnRowYear).Value)
        rownew("OLTTradePayables") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(45, lnRowYear).Value)
        rownew("OLTLiabilityOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(46, lnRowYear).Value)

        rownew("LTPForEmployee") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(49, lnRowYear).Value)
        rownew("LTPFroOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(50, lnRowYear).Value)

        ' The short-term borrowings start at row 56. Rows 51 to 55 are not read by this method.
        rownew("STLoanFromBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(56, lnRowYear).Value)
        rownew("STLoanFromNonBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(57, lnRowYear).Value)
        rownew("STLoanFromInstitute") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(58, lnRowYear).Value)
        rownew("STLoanFromOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(59, lnRowYear).Value)
        rownew("STLoanPartyDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(61, lnRowYear).Value)
        rownew("STLoanPartyLaonsAdv") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(62, lnRowYear).Value)
        rownew("STLoanOtherLoansAdv") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(63, lnRowYear).Value)

        rownew("STLoanOtherDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(64, lnRowYear).Value)

        ' Rows 65 and 66 are passed over before the trade payables.
        rownew("TPOutstandingMoreOne") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(67, lnRowYear).Value)
        rownew("TPOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(68, lnRowYear).Value)

        rownew("Unpaidmatured") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(71, lnRowYear).Value)
        rownew("LiabilityForLeasedAsset") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(72, lnRowYear).Value)
        rownew("InterestAccured") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(73, lnRowYear).Value)
        rownew("InterestAccuredDueOnLoan") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(74, lnRowYear).Value)
        rownew("OCLIncomeRecInAdv") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(75, lnRowYear).Value)
        rownew("Unpaiddividend") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(76, lnRowYear).Value)
        rownew("Unpaidcallmoney") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(77, lnRowYear).Value)
        rownew("OCLUnpaidDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(78, lnRowYear).Value)
        rownew("OCLUnpaidDebenture") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(79, lnRowYear).Value)
        rownew("OCLOtherPayable") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(80, lnRowYear).Value)
        ' Rows 81 and 82 are passed over before the short-term provisions.
        rownew("STPForEmployee") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(83, lnRowYear).Value)
        rownew("ProvisionForIT") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(84, lnRowYear).Value)
        rownew("ProvisionForWT") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(85, lnRowYear).Value)
        rownew("Proposeddividend") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(86, lnRowYear).Value)
        rownew("taxondividend") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(87, lnRowYear).Value)
        rownew("OtherProvision") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(88, lnRowYear).Value)

        ' The asset side begins at row 96 with the tangible asset block. Rows 89 to 95 are not
        ' stored.
        rownew("GrossBlock") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(96, lnRowYear).Value)
        rownew("Depriciation") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(97, lnRowYear).Value)
        rownew("TangibleImpairmentLoss") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(98, lnRowYear).Value)
        rownew("IntangibleGrossBlock") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(101, lnRowYear).Value)
        rownew("IntagibleAmortization") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(102, lnRowYear).Value)
        rownew("IntangibleImpairmentLoss") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(103, lnRowYear).Value)

        rownew("CapitalWorkInProgress") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(105, lnRowYear).Value)
        rownew("FixedIntagibleAssets") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(106, lnRowYear).Value)

        rownew("InvestmentInProperty") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(109, lnRowYear).Value)

        ' The non-current investments run from row 111 to 119, with row 113 left out.
        rownew("EquityShare") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(111, lnRowYear).Value)
        rownew("UnListedEquity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(112, lnRowYear).Value)
        rownew("PreferenceShare") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(114, lnRowYear).Value)
        rownew("QuotedGovtOthSecurities") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(115, lnRowYear).Value)
        rownew("Debenture") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(116, lnRowYear).Value)
        rownew("MutualFunds") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(117, lnRowYear).Value)
        rownew("Partnership") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(118, lnRowYear).Value)
        rownew("OtherInvestments") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(119, lnRowYear).Value)

        rownew("DeferredTaxAsset") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(121, lnRowYear).Value)

        rownew("LTCapitalAdvance") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(123, lnRowYear).Value)
        rownew("LTSecurityDeposits") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(124, lnRowYear).Value)
        rownew("LTLoansAdvances") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(125, lnRowYear).Value)
        rownew("LTOtherLoansAdvances") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(126, lnRowYear).Value)

        rownew("LTBusinessProfession") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(129, lnRowYear).Value)
        rownew("LTNotBusinessProfession") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(130, lnRowYear).Value)
        rownew("LTGivenToShareholder") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(131, lnRowYear).Value)

        ' Rows 137 and 139 are skipped, so the last two fields in this group come from rows 138
        ' and 140.
        rownew("ONCASecuredGoods") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(134, lnRowYear).Value)
        rownew("ONCAUnsecuredGoods") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(135, lnRowYear).Value)
        rownew("ONCADoubtful") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(136, lnRowYear).Value)
        rownew("ONCAOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(138, lnRowYear).Value)
        rownew("ONCANonAssets") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(140, lnRowYear).Value)

        ' The current investments use rows 145 to 153, with row 147 left out. This mirrors the
        ' layout of the non-current investments above.
        rownew("CIListedEquity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(145, lnRowYear).Value)
        rownew("CIUnListedEquity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(146, lnRowYear).Value)
        rownew("CIPreferenceShare") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(148, lnRowYear).Value)
        rownew("CIGovnOrTrustSecurity") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(149, lnRowYear).Value)
        rownew("CIDebentureOrBonds") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(150, lnRowYear).Value)
        rownew("CIMutualFunds") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(151, lnRowYear).Value)
        rownew("CIPartnerShipFirm") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(152, lnRowYear).Value)
        rownew("CIOtherInvestments") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(153, lnRowYear).Value)


        ' The inventories occupy the consecutive rows 156 to 162.
        rownew("RawMaterial") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(156, lnRowYear).Value)
        rownew("WorkInProcess") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(157, lnRowYear).Value)
        rownew("FinishedGood") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(158, lnRowYear).Value)
        rownew("StockInProcess") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(159, lnRowYear).Value)
        rownew("StoresAndSpares") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(160, lnRowYear).Value)
        rownew("LooseTools") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(161, lnRowYear).Value)
        rownew("InventriesOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(162, lnRowYear).Value)

        ' Trade receivables, cash and short-term loan figures follow. Rows 167, 168, 173, 174, 177
        ' and 178 lie between them and are not stored.
        rownew("Oversixmonth") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(165, lnRowYear).Value)
        rownew("TradeRecOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(166, lnRowYear).Value)
        rownew("BalanceWithBank") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(169, lnRowYear).Value)
        rownew("ChaqueDraftInHands") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(170, lnRowYear).Value)
        rownew("CashInHand") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(171, lnRowYear).Value)
        rownew("CashAndCashEquOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(172, lnRowYear).Value)
        rownew("STLALoansAndAdvance") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(175, lnRowYear).Value)
        rownew("STLAOthers") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(176, lnRowYear).Value)
        rownew("STLAForBusOrProf") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(179, lnRowYear).Value)
        rownew("STLANotForBusOrProf") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(180, lnRowYear).Value)
        rownew("STLAGivenShareHolder") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(181, lnRowYear).Value)
        ' Row 182 is the last sheet row read. Any sheet content below it is not saved by this
        ' method.
        rownew("OtherCurrentAsset") = Val(frmITR6_19.sprBalanceSheet_Sheet1.Cells(182, lnRowYear).Value)

        ' Adding the row marks it as new, so the update that follows issues an insert rather than
        ' an update.
        tbnew.Rows.Add(rownew)
        ' The select text is passed along with the table, which now holds exactly one added row.
        UpdateDataSet(strsql, tbnew)
        ' The table is disposed only after UpdateDataSet returns. If any earlier step throws, this
        ' line is not reached, and the delete above has already run.
        tbnew.Dispose()
    End Sub

End Class
