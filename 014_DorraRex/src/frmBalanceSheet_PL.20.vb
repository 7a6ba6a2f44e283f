' Copies the previous financial year's company balance sheet for the current assessee into column
' 7 of the sprBSComp_Sheet1 spreadsheet. It reads a single row of CompBalanceSheet and writes each
' field's text into a fixed row of that column. Three values are shared with the rest of the form:
' the connection cnOleFinDeskTop, the current year string strFY and the first row of dtAssessee.
' The method creates or opens the connection itself if needed. A null field is shown as 0. Error
' number 5 ends the method quietly, and any other runtime error is logged and reported before it
' leaves.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports FarPoint.Win.Spread.CellType
Imports System.Math
Imports FarPoint.Win
Imports System.Drawing.Color
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread

Partial Public Class frmBalanceSheet_PL
    Inherits Form

    ''' <summary>
    ''' Has no parameters and returns nothing; it only writes sheet cells. For this to work, strFY
    ''' must start with a four-digit year and end with a two-digit year, and dtAssessee must already
    ''' hold at least one row. If no matching row is found, column 7 keeps whatever it held before.
    ''' </summary>
    Private Sub LoadPRYearDataCompBS()
        ' Any runtime error from here on jumps to ErrHandler, including a failed connection, a
        ' missing dtAssessee row or a column name absent from the table.
        On Error GoTo ErrHandler
        ' The shared connection is created only when it does not exist yet. The next line opens it
        ' when it exists but is closed, so the adapter below always gets an open connection.
        If cnOleFinDeskTop Is Nothing Then OledbMakeConnection()
        If cnOleFinDeskTop.State <> ConnectionState.Open Then cnOleFinDeskTop.Open()
        Dim da As OleDbDataAdapter
        Dim dt1 As DataTable

        ' Builds the previous year's label from the current one. For strFY "2023-24", Left gives
        ' "2023" and 2023 - 1 = 2022; Right gives "24" and 24 - 1 = 23. The result is "2022" +
        ' "-20" + "23" = "2022-2023", and it must match the format stored in the FY column.
        Dim PRFY As String = Int(Strings.Left(strFY, 4) - 1).ToString + "-20" + Int(Strings.Right(strFY, 2) - 1).ToString

        ' The row is looked up by the assessee's OldAssesseeNo, not the current number. Val turns
        ' the text into a number, so it goes into the SQL without quotes, while the year label is
        ' quoted. Text that is not numeric makes Val return 0.
        StrSql = "Select * FROM CompBalanceSheet Where AssesseeNo=" & Val(dtAssessee.Rows(0)("OldAssesseeNo").ToString) & " AND FY='" & PRFY.ToString & "'"
        da = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        dt1 = New DataTable
        ' The connection was opened above, so Fill leaves it open after filling dt1.
        da.Fill(dt1)
        ' col is a form-level field, not a local. After this call it stays at 7 for any other code
        ' on the form that reads it.
        col = 7
        ' With no row for the previous year, nothing in the sheet is touched, not even cleared.
        If dt1.Rows.Count > 0 Then
            ' Only dt1.Rows(0) is read. If several rows match the assessee and year, the rest are
            ' ignored.
            With sprBSComp_Sheet1
                'SHARE CAPITAL
                '---------------
                .Cells(3, col).Text = IIf(IsDBNull(dt1.Rows(0)("Authorised")), 0, dt1.Rows(0)("Authorised").ToString)
                ' Every cell uses the same rule: a DBNull field becomes the number 0, which the
                ' Text property shows as "0", and any other value is written as its ToString text.
                ' A column name that does not exist in the table raises an error. The handler is
                ' then reached, and cells after that point stay unfilled.
                .Cells(4, col).Text = IIf(IsDBNull(dt1.Rows(0)("issuedsubscribepaidup")), 0, dt1.Rows(0)("issuedsubscribepaidup").ToString)
                .Cells(5, col).Text = IIf(IsDBNull(dt1.Rows(0)("Subscribed")), 0, dt1.Rows(0)("Subscribed").ToString)
                'RESERVE & SURPLUS
                '-------------------
                .Cells(8, col).Text = IIf(IsDBNull(dt1.Rows(0)("CapitalReserve")), 0, dt1.Rows(0)("CapitalReserve").ToString)
                ' Rows 8 to 15 of column 7 are filled one after another from the reserve fields.
                ' Rows 6 and 7 are not written by this method.
                .Cells(9, col).Text = IIf(IsDBNull(dt1.Rows(0)("CapitalRedemptionReserve")), 0, dt1.Rows(0)("CapitalRedemptionReserve").ToString)
                .Cells(10, col).Text = IIf(IsDBNull(dt1.Rows(0)("securitypremiumaccount")), 0, dt1.Rows(0)("securitypremiumaccount").ToString)
                .Cells(11, col).Text = IIf(IsDBNull(dt1.Rows(0)("DebenturesRedemptionReserve")), 0, dt1.Rows(0)("DebenturesRedemptionReserve").ToString)
                .Cells(12, col).Text = IIf(IsDBNull(dt1.Rows(0)("RevaluationReserve")), 0, dt1.Rows(0)("RevaluationReserve").ToString)
                .Cells(13, col).Text = IIf(IsDBNull(dt1.Rows(0)("ShareOptAmount")), 0, dt1.Rows(0)("ShareOptAmount").ToString)
                .Cells(14, col).Text = IIf(IsDBNull(dt1.Rows(0)("OtherReserve")), 0, dt1.Rows(0)("OtherReserve").ToString)
                .Cells(15, col).Text = IIf(IsDBNull(dt1.Rows(0)("Profitlossaccount")), 0, dt1.Rows(0)("Profitlossaccount").ToString)
                'MONEY SHARE
                '-------------
                .Cells(17, col).Text = IIf(IsDBNull(dt1.Rows(0)("MoneyShareWarrent")), 0, dt1.Rows(0)("MoneyShareWarrent").ToString)
                'SHARE APPLICATION
                '----------------
                .Cells(20, col).Text = IIf(IsDBNull(dt1.Rows(0)("SharePendingLessOne")), 0, dt1.Rows(0)("SharePendingLessOne").ToString)
                ' Rows 18 and 19 are skipped. Only rows 20 and 21 get the two pending-share
                ' fields.
                .Cells(21, col).Text = IIf(IsDBNull(dt1.Rows(0)("SharePendingMoreOne")), 0, dt1.Rows(0)("SharePendingMoreOne").ToString)
                'SECURED LOANS
                '---------------
                .Cells(26, col).Text = IIf(IsDBNull(dt1.Rows(0)("BondsForeignCurrency")), 0, dt1.Rows(0)("BondsForeignCurrency").ToString)
                .Cells(27, col).Text = IIf(IsDBNull(dt1.Rows(0)("BondsRupee")), 0, dt1.Rows(0)("BondsRupee").ToString)
                'LONG LOANS BANK
                '----------------
                .Cells(30, col).Text = IIf(IsDBNull(dt1.Rows(0)("ForeginCurrencyLoan")), 0, dt1.Rows(0)("ForeginCurrencyLoan").ToString)
                ' LONG LOANS PARTY
                '-----------------
                .Cells(32, col).Text = IIf(IsDBNull(dt1.Rows(0)("SecLoanFromBank")), 0, dt1.Rows(0)("SecLoanFromBank").ToString)
                ' Rows 32 and 33 take the fields named SecLoanFromBank and SecLoanFromOther. Row
                ' 30 takes ForeginCurrencyLoan, and row 31 is not written.
                .Cells(33, col).Text = IIf(IsDBNull(dt1.Rows(0)("SecLoanFromOther")), 0, dt1.Rows(0)("SecLoanFromOther").ToString)
                'UNSECURED LOANS 
                '----------------
                .Cells(36, col).Text = IIf(IsDBNull(dt1.Rows(0)("DeferredPaymentLiability")), 0, dt1.Rows(0)("DeferredPaymentLiability").ToString)
                .Cells(37, col).Text = IIf(IsDBNull(dt1.Rows(0)("DepositFromParties")), 0, dt1.Rows(0)("DepositFromParties").ToString)
                .Cells(38, col).Text = IIf(IsDBNull(dt1.Rows(0)("OtherDeposits")), 0, dt1.Rows(0)("OtherDeposits").ToString)
                .Cells(39, col).Text = IIf(IsDBNull(dt1.Rows(0)("LoansAndAdvanceFromParty")), 0, dt1.Rows(0)("LoansAndAdvanceFromParty").ToString)
                .Cells(40, col).Text = IIf(IsDBNull(dt1.Rows(0)("OtherLoansAndAdvance")), 0, dt1.Rows(0)("OtherLoansAndAdvance").ToString)
                ' Rows 36 to 41 form a continuous block of six fields. Rows 42, 44 and 47 to 48
                ' are not written here.
                .Cells(41, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTMaturitiesFromParty")), 0, dt1.Rows(0)("LTMaturitiesFromParty").ToString)
                'DEFERRED TAX LIABILITY
                '-----------------------
                .Cells(43, col).Text = IIf(IsDBNull(dt1.Rows(0)("DeferredtaxLiability")), 0, dt1.Rows(0)("DeferredtaxLiability").ToString)
                'OTHER LONG TERM LIABILITIES
                '--------------------------
                .Cells(45, col).Text = IIf(IsDBNull(dt1.Rows(0)("OLTTradePayables")), 0, dt1.Rows(0)("OLTTradePayables").ToString)
                .Cells(46, col).Text = IIf(IsDBNull(dt1.Rows(0)("OLTLiabilityOthers")), 0, dt1.Rows(0)("OLTLiabilityOthers").ToString)
                'LONG TERM PROVISIONS
                '------------------
                .Cells(49, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTPForEmployee")), 0, dt1.Rows(0)("LTPForEmployee").ToString)
                .Cells(50, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTPFroOthers")), 0, dt1.Rows(0)("LTPFroOthers").ToString)
                'SHORT TERM BORROWING
                '------------------
                .Cells(56, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanFromBank")), 0, dt1.Rows(0)("STLoanFromBank").ToString)
                ' Rows 51 to 55 are skipped. This block of short-term loan fields starts at row
                ' 56.
                .Cells(57, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanFromNonBank")), 0, dt1.Rows(0)("STLoanFromNonBank").ToString)
                .Cells(58, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanFromInstitute")), 0, dt1.Rows(0)("STLoanFromInstitute").ToString)
                .Cells(59, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanFromOthers")), 0, dt1.Rows(0)("STLoanFromOthers").ToString)
                ' Row 60 is skipped between the two groups of short-term loan fields, so this
                ' group runs from row 61 to row 64.
                .Cells(61, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanPartyDeposits")), 0, dt1.Rows(0)("STLoanPartyDeposits").ToString)
                .Cells(62, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanPartyLaonsAdv")), 0, dt1.Rows(0)("STLoanPartyLaonsAdv").ToString)
                .Cells(63, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanOtherLoansAdv")), 0, dt1.Rows(0)("STLoanOtherLoansAdv").ToString)
                .Cells(64, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLoanOtherDeposits")), 0, dt1.Rows(0)("STLoanOtherDeposits").ToString)
                'TRADE PAYABLE
                '------------------
                .Cells(67, col).Text = IIf(IsDBNull(dt1.Rows(0)("TPOutstandingMoreOne")), 0, dt1.Rows(0)("TPOutstandingMoreOne").ToString)
                .Cells(68, col).Text = IIf(IsDBNull(dt1.Rows(0)("TPOthers")), 0, dt1.Rows(0)("TPOthers").ToString)
                'OTHER CURRENT LIABILITY
                '-------------------
                .Cells(71, col).Text = IIf(IsDBNull(dt1.Rows(0)("Unpaidmatured")), 0, dt1.Rows(0)("Unpaidmatured").ToString)
                ' Rows 71 to 80 are written as a continuous run of ten other-current-liability
                ' fields.
                .Cells(72, col).Text = IIf(IsDBNull(dt1.Rows(0)("LiabilityForLeasedAsset")), 0, dt1.Rows(0)("LiabilityForLeasedAsset").ToString)
                .Cells(73, col).Text = IIf(IsDBNull(dt1.Rows(0)("InterestAccured")), 0, dt1.Rows(0)("InterestAccured").ToString)
                .Cells(74, col).Text = IIf(IsDBNull(dt1.Rows(0)("InterestAccuredDueOnLoan")), 0, dt1.Rows(0)("InterestAccuredDueOnLoan").ToString)
                .Cells(75, col).Text = IIf(IsDBNull(dt1.Rows(0)("OCLIncomeRecInAdv")), 0, dt1.Rows(0)("OCLIncomeRecInAdv").ToString)
                .Cells(76, col).Text = IIf(IsDBNull(dt1.Rows(0)("Unpaiddividend")), 0, dt1.Rows(0)("Unpaiddividend").ToString)
                .Cells(77, col).Text = IIf(IsDBNull(dt1.Rows(0)("Unpaidcallmoney")), 0, dt1.Rows(0)("Unpaidcallmoney").ToString)
                .Cells(78, col).Text = IIf(IsDBNull(dt1.Rows(0)("OCLUnpaidDeposits")), 0, dt1.Rows(0)("OCLUnpaidDeposits").ToString)
                .Cells(79, col).Text = IIf(IsDBNull(dt1.Rows(0)("OCLUnpaidDebenture")), 0, dt1.Rows(0)("OCLUnpaidDebenture").ToString)
                .Cells(80, col).Text = IIf(IsDBNull(dt1.Rows(0)("OCLOtherPayable")), 0, dt1.Rows(0)("OCLOtherPayable").ToString)
                'SHORT TERM PROVISIONS
                '-------------------
                .Cells(83, col).Text = IIf(IsDBNull(dt1.Rows(0)("STPForEmployee")), 0, dt1.Rows(0)("STPForEmployee").ToString)
                ' Rows 83 to 88 receive the six short-term provision fields. Rows 89 to 95 are
                ' left untouched before the asset rows begin at 96.
                .Cells(84, col).Text = IIf(IsDBNull(dt1.Rows(0)("ProvisionForIT")), 0, dt1.Rows(0)("ProvisionForIT").ToString)
                .Cells(85, col).Text = IIf(IsDBNull(dt1.Rows(0)("ProvisionForWT")), 0, dt1.Rows(0)("ProvisionForWT").ToString)
                .Cells(86, col).Text = IIf(IsDBNull(dt1.Rows(0)("Proposeddividend")), 0, dt1.Rows(0)("Proposeddividend").ToString)
                .Cells(87, col).Text = IIf(IsDBNull(dt1.Rows(0)("taxondividend")), 0, dt1.Rows(0)("taxondividend").ToString)
                .Cells(88, col).Text = IIf(IsDBNull(dt1.Rows(0)("OtherProvision")), 0, dt1.Rows(0)("OtherProvision").ToString)

                'TANGIBLE ASSETS
                '------------------
                .Cells(96, col).Text = IIf(IsDBNull(dt1.Rows(0)("GrossBlock")), 0, dt1.Rows(0)("GrossBlock").ToString)
                ' Gross block, depreciation and impairment loss are written as three separate
                ' stored figures. No net value is computed in this method.
                .Cells(97, col).Text = IIf(IsDBNull(dt1.Rows(0)("Depriciation")), 0, dt1.Rows(0)("Depriciation").ToString)
                .Cells(98, col).Text = IIf(IsDBNull(dt1.Rows(0)("TangibleImpairmentLoss")), 0, dt1.Rows(0)("TangibleImpairmentLoss").ToString)
                'INTAGIBLE ASSETS
                '----------------------
                .Cells(101, col).Text = IIf(IsDBNull(dt1.Rows(0)("IntangibleGrossBlock")), 0, dt1.Rows(0)("IntangibleGrossBlock").ToString)
                ' The intangible figures in rows 101 to 103 match the tangible ones in rows 96 to
                ' 98, one field per row.
                .Cells(102, col).Text = IIf(IsDBNull(dt1.Rows(0)("IntagibleAmortization")), 0, dt1.Rows(0)("IntagibleAmortization").ToString)
                .Cells(103, col).Text = IIf(IsDBNull(dt1.Rows(0)("IntangibleImpairmentLoss")), 0, dt1.Rows(0)("IntangibleImpairmentLoss").ToString)
                'CAPITAL WIP & FIXED INTAGIBLE
                '------------------
                .Cells(105, col).Text = IIf(IsDBNull(dt1.Rows(0)("CapitalWorkInProgress")), 0, dt1.Rows(0)("CapitalWorkInProgress").ToString)
                .Cells(106, col).Text = IIf(IsDBNull(dt1.Rows(0)("FixedIntagibleAssets")), 0, dt1.Rows(0)("FixedIntagibleAssets").ToString)
                'NON CURRENT ASSETS
                '------------------
                .Cells(109, col).Text = IIf(IsDBNull(dt1.Rows(0)("InvestmentInProperty")), 0, dt1.Rows(0)("InvestmentInProperty").ToString)
                'LONG TERM INVESTMENTS
                '---------------------
                .Cells(111, col).Text = IIf(IsDBNull(dt1.Rows(0)("EquityShare")), 0, dt1.Rows(0)("EquityShare").ToString)
                .Cells(112, col).Text = IIf(IsDBNull(dt1.Rows(0)("UnListedEquity")), 0, dt1.Rows(0)("UnListedEquity").ToString)
                ' Row 113 is skipped, so the long-term investment fields occupy rows 111 to 112
                ' and 114 to 119.
                .Cells(114, col).Text = IIf(IsDBNull(dt1.Rows(0)("PreferenceShare")), 0, dt1.Rows(0)("PreferenceShare").ToString)
                .Cells(115, col).Text = IIf(IsDBNull(dt1.Rows(0)("QuotedGovtOthSecurities")), 0, dt1.Rows(0)("QuotedGovtOthSecurities").ToString)
                .Cells(116, col).Text = IIf(IsDBNull(dt1.Rows(0)("Debenture")), 0, dt1.Rows(0)("Debenture").ToString)
                .Cells(117, col).Text = IIf(IsDBNull(dt1.Rows(0)("MutualFunds")), 0, dt1.Rows(0)("MutualFunds").ToString)
                .Cells(118, col).Text = IIf(IsDBNull(dt1.Rows(0)("Partnership")), 0, dt1.Rows(0)("Partnership").ToString)
                .Cells(119, col).Text = IIf(IsDBNull(dt1.Rows(0)("OtherInvestments")), 0, dt1.Rows(0)("OtherInvestments").ToString)
                'DEFFERED TAX ASSETS
                '-----------------
                .Cells(121, col).Text = IIf(IsDBNull(dt1.Rows(0)("DeferredTaxAsset")), 0, dt1.Rows(0)("DeferredTaxAsset").ToString)
                'LONG TERM LOANS ,ADVANCE & DEPOSITS
                '-----------------------------
                .Cells(123, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTCapitalAdvance")), 0, dt1.Rows(0)("LTCapitalAdvance").ToString)
                ' Rows 123 to 126 take the four long-term loan and deposit fields. Rows 127 and
                ' 128 are skipped.
                .Cells(124, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTSecurityDeposits")), 0, dt1.Rows(0)("LTSecurityDeposits").ToString)
                .Cells(125, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTLoansAdvances")), 0, dt1.Rows(0)("LTLoansAdvances").ToString)
                .Cells(126, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTOtherLoansAdvances")), 0, dt1.Rows(0)("LTOtherLoansAdvances").ToString)
                'OTHER NON CURRENT ASSETS
                '-------------------
                .Cells(129, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTBusinessProfession")), 0, dt1.Rows(0)("LTBusinessProfession").ToString)
                .Cells(130, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTNotBusinessProfession")), 0, dt1.Rows(0)("LTNotBusinessProfession").ToString)
                .Cells(131, col).Text = IIf(IsDBNull(dt1.Rows(0)("LTGivenToShareholder")), 0, dt1.Rows(0)("LTGivenToShareholder").ToString)
                'OVER DUE
                '------------------
                .Cells(134, col).Text = IIf(IsDBNull(dt1.Rows(0)("ONCASecuredGoods")), 0, dt1.Rows(0)("ONCASecuredGoods").ToString)
                ' The overdue fields are spread out: rows 134 to 136, then 138, then 140. Rows 137
                ' and 139 are never written.
                .Cells(135, col).Text = IIf(IsDBNull(dt1.Rows(0)("ONCAUnsecuredGoods")), 0, dt1.Rows(0)("ONCAUnsecuredGoods").ToString)
                .Cells(136, col).Text = IIf(IsDBNull(dt1.Rows(0)("ONCADoubtful")), 0, dt1.Rows(0)("ONCADoubtful").ToString)
                .Cells(138, col).Text = IIf(IsDBNull(dt1.Rows(0)("ONCAOthers")), 0, dt1.Rows(0)("ONCAOthers").ToString)
                .Cells(140, col).Text = IIf(IsDBNull(dt1.Rows(0)("ONCANonAssets")), 0, dt1.Rows(0)("ONCANonAssets").ToString)
                'CURRENT INVESTMENT
                '--------------------
                .Cells(145, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIListedEquity")), 0, dt1.Rows(0)("CIListedEquity").ToString)
                .Cells(146, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIUnListedEquity")), 0, dt1.Rows(0)("CIUnListedEquity").ToString)
                ' Row 147 is skipped, so the current investment fields occupy rows 145 to 146 and
                ' 148 to 153, in the same order as the long-term investments.
                .Cells(148, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIPreferenceShare")), 0, dt1.Rows(0)("CIPreferenceShare").ToString)
                .Cells(149, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIGovnOrTrustSecurity")), 0, dt1.Rows(0)("CIGovnOrTrustSecurity").ToString)
                .Cells(150, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIDebentureOrBonds")), 0, dt1.Rows(0)("CIDebentureOrBonds").ToString)
                .Cells(151, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIMutualFunds")), 0, dt1.Rows(0)("CIMutualFunds").ToString)
                .Cells(152, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIPartnerShipFirm")), 0, dt1.Rows(0)("CIPartnerShipFirm").ToString)
                .Cells(153, col).Text = IIf(IsDBNull(dt1.Rows(0)("CIOtherInvestments")), 0, dt1.Rows(0)("CIOtherInvestments").ToString)
                'INVENTRIES
                '-------------
                .Cells(156, col).Text = IIf(IsDBNull(dt1.Rows(0)("RawMaterial")), 0, dt1.Rows(0)("RawMaterial").ToString)
                ' The seven inventory fields fill rows 156 to 162 without gaps.
                .Cells(157, col).Text = IIf(IsDBNull(dt1.Rows(0)("WorkInProcess")), 0, dt1.Rows(0)("WorkInProcess").ToString)
                .Cells(158, col).Text = IIf(IsDBNull(dt1.Rows(0)("FinishedGood")), 0, dt1.Rows(0)("FinishedGood").ToString)
                .Cells(159, col).Text = IIf(IsDBNull(dt1.Rows(0)("StockInProcess")), 0, dt1.Rows(0)("StockInProcess").ToString)
                .Cells(160, col).Text = IIf(IsDBNull(dt1.Rows(0)("StoresAndSpares")), 0, dt1.Rows(0)("StoresAndSpares").ToString)
                .Cells(161, col).Text = IIf(IsDBNull(dt1.Rows(0)("LooseTools")), 0, dt1.Rows(0)("LooseTools").ToString)
                .Cells(162, col).Text = IIf(IsDBNull(dt1.Rows(0)("InventriesOthers")), 0, dt1.Rows(0)("InventriesOthers").ToString)
                'TRADE RECEIVABLE
                '---------------------
                .Cells(165, col).Text = IIf(IsDBNull(dt1.Rows(0)("Oversixmonth")), 0, dt1.Rows(0)("Oversixmonth").ToString)
                .Cells(166, col).Text = IIf(IsDBNull(dt1.Rows(0)("TradeRecOthers")), 0, dt1.Rows(0)("TradeRecOthers").ToString)
                'CASH & CASH EQUIVALENTS
                '--------------------------------
                .Cells(169, col).Text = IIf(IsDBNull(dt1.Rows(0)("BalanceWithBank")), 0, dt1.Rows(0)("BalanceWithBank").ToString)
                ' Rows 169 to 172 take the four cash and cash-equivalent fields.
                .Cells(170, col).Text = IIf(IsDBNull(dt1.Rows(0)("ChaqueDraftInHands")), 0, dt1.Rows(0)("ChaqueDraftInHands").ToString)
                .Cells(171, col).Text = IIf(IsDBNull(dt1.Rows(0)("CashInHand")), 0, dt1.Rows(0)("CashInHand").ToString)
                .Cells(172, col).Text = IIf(IsDBNull(dt1.Rows(0)("CashAndCashEquOthers")), 0, dt1.Rows(0)("CashAndCashEquOthers").ToString)
                'SHORT LOANS & ADVANCES
                '-----------------------
                .Cells(175, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLALoansAndAdvance")), 0, dt1.Rows(0)("STLALoansAndAdvance").ToString)
                .Cells(176, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLAOthers")), 0, dt1.Rows(0)("STLAOthers").ToString)
                'OTHER CURRENT ASSETS
                '------------------------
                .Cells(179, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLAForBusOrProf")), 0, dt1.Rows(0)("STLAForBusOrProf").ToString)
                .Cells(180, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLANotForBusOrProf")), 0, dt1.Rows(0)("STLANotForBusOrProf").ToString)
                .Cells(181, col).Text = IIf(IsDBNull(dt1.Rows(0)("STLAGivenShareHolder")), 0, dt1.Rows(0)("STLAGivenShareHolder").ToString)
                ' Row 182 is the last row this method writes.
                .Cells(182, col).Text = IIf(IsDBNull(dt1.Rows(0)("OtherCurrentAsset")), 0, dt1.Rows(0)("OtherCurrentAsset").ToString)
            End With
        End If
' Both the normal path and the error path finish here.
ExitHandler:
        Exit Sub
ErrHandler:
        ' VB run-time error 5 (invalid procedure call or argument) leaves without logging or any
        ' report to the user. Cells written before it stay filled.
        If Err.Number = 5 Then GoTo ExitHandler
        ' Log entries from this method carry this literal text, so that is the string to search
        ' for in the error log.
        LogError("frmFinancialDesktop - LoadPRYearDataCompBS()")
        ReportErrors()
        ' Resume clears the pending error and continues at ExitHandler, so the method returns
        ' normally to its caller instead of passing the error on.
        Resume ExitHandler
    End Sub
End Class
