' Loads one company's saved balance-sheet figures into the sprBSComp_Sheet1 grid for the assessee
' in intAssesseeNo and the business chosen in cboBusinessBS. A query against FinBSCompany goes
' through Connect.GetTable, and each returned field is turned into a number with Val and written
' to a fixed row. Column 7 is used when the year asked for is DorraRex.strPreFY and column 6 for
' any other year. The column is kept in the class-level col, and the SQL text in the class-level
' StrSql, which later steps and other members of the class may read. If no row is found, only the
' gross block and depreciation rows are filled, from PopulateGrossBlock and
' PopulateDepreciationValue. Loading a non-previous year then chains into loading the previous
' year, either through LoadPRYearDataCompBS or by calling itself again.
Imports System.Data.OleDb
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf
Imports System.Math
Imports System.Security.Cryptography
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports ElvaTec
Imports HtmlAgilityPack


Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one year's column of the company balance sheet grid from FinBSCompany. When StrFY is
    ''' not the previous year, it then fills the comparison column for DorraRex.strPreFY, so one
    ''' call from outside loads both columns.
    ''' </summary>
    Sub LoadBSCompany(ByVal StrFY As String)

        ' Holds the FinBSCompany rows for the single year being loaded. It is refilled on every
        ' call, including the inner call made at the end for the previous year.
        Dim DtBSComp As DataTable
        ' col is a class-level field, not a local. After an outer call that started at column 6
        ' returns from its inner previous-year call, col is left at 7, and any code that reads col
        ' afterwards sees 7. For example, if StrFY is the current year, col is 6 here; the inner
        ' call for strPreFY then sets it to 7 and nothing resets it.
        If StrFY = DorraRex.strPreFY Then
            col = 7
        Else
            col = 6
        End If

        ' Rows are selected by assessee number, fiscal year and business name. Single quotes in
        ' the year and business name are doubled, so a business named A'B is matched as the SQL
        ' literal 'A''B' instead of ending the string early. The result is also left in the shared
        ' StrSql field.
        StrSql = "select * from FinBSCompany where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & StrFY.ToString.Replace("'", "''") & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "'"
        ' Connect.GetTable runs the query and returns the rows as a DataTable. Every step below
        ' assumes it returns a table and not Nothing.
        DtBSComp = Connect.GetTable(StrSql)

        ' An empty result takes the Else branch, which fills only rows 96 and 97. All other cells
        ' in this column keep whatever they held before the call.
        If DtBSComp.Rows.Count > 0 Then

            ' Each matched row writes to the same cells of column col. If more than one row
            ' matches, the last row's values are the ones left in the grid.
            For i As Integer = 0 To DtBSComp.Rows.Count - 1


                '''''''''''''''''''''''''''''''''''''''''''''''Balance Sheet Company''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(3, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Authorised")), 0, DtBSComp.Rows(i).Item("Authorised").ToString))
                ' Every cell follows the same pattern: a DBNull field becomes 0, and otherwise the
                ' field's text goes through Val, which reads the leading number and stops at the
                ' first character it cannot parse. A stored "1500.50" becomes 1500.5, and "12abc"
                ' becomes 12. IIf evaluates both branches before choosing, so ToString is called
                ' on the field even when it is null.
                sprBSComp_Sheet1.Cells(4, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("issuedsubscribepaidup")), 0, DtBSComp.Rows(i).Item("issuedsubscribepaidup").ToString))
                sprBSComp_Sheet1.Cells(5, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Subscribed")), 0, DtBSComp.Rows(i).Item("Subscribed").ToString))
                sprBSComp_Sheet1.Cells(8, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CapitalReserve")), 0, DtBSComp.Rows(i).Item("CapitalReserve").ToString))
                sprBSComp_Sheet1.Cells(9, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CapitalRedemptionReserve")), 0, DtBSComp.Rows(i).Item("CapitalRedemptionReserve").ToString))
                sprBSComp_Sheet1.Cells(10, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("securitypremiumaccount")), 0, DtBSComp.Rows(i).Item("securitypremiumaccount").ToString))
                sprBSComp_Sheet1.Cells(11, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("DebenturesRedemptionReserve")), 0, DtBSComp.Rows(i).Item("DebenturesRedemptionReserve").ToString))
                sprBSComp_Sheet1.Cells(12, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("RevaluationReserve")), 0, DtBSComp.Rows(i).Item("RevaluationReserve").ToString))
                sprBSComp_Sheet1.Cells(13, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ShareOptAmount")), 0, DtBSComp.Rows(i).Item("ShareOptAmount").ToString))
                sprBSComp_Sheet1.Cells(14, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OtherReserve")), 0, DtBSComp.Rows(i).Item("OtherReserve").ToString))
                sprBSComp_Sheet1.Cells(15, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Profitlossaccount")), 0, DtBSComp.Rows(i).Item("Profitlossaccount").ToString))
                ' These three fields have no IsDBNull guard. Val is applied straight to the
                ' field's text, so a null field still ends up as 0 through the empty text of
                ' DBNull. Rows 18 and 19 are not written by this method.
                sprBSComp_Sheet1.Cells(17, col).Text = Val(DtBSComp.Rows(i).Item("MoneyShareWarrent").ToString)
                ' Row 20 is set through Value, so the cell receives the Double that Val returns.
                ' Its neighbours are set through Text, which receives that number converted to a
                ' string.
                sprBSComp_Sheet1.Cells(20, col).Value = Val(DtBSComp.Rows(i).Item("SharePendingLessOne").ToString)
                sprBSComp_Sheet1.Cells(21, col).Text = Val(DtBSComp.Rows(i).Item("SharePendingMoreOne").ToString)


                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''LONG TERM BORROWING''''''''''''''''''
                sprBSComp_Sheet1.Cells(26, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("BondsForeignCurrency")), 0, DtBSComp.Rows(i).Item("BondsForeignCurrency").ToString))
                ' The long-term borrowing rows are not contiguous. Rows 28, 29, 31, 34, 35 and 42
                ' are skipped, so any content or formula in those cells is left untouched by this
                ' load.
                sprBSComp_Sheet1.Cells(27, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("BondsRupee")), 0, DtBSComp.Rows(i).Item("BondsRupee").ToString))
                sprBSComp_Sheet1.Cells(30, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ForeginCurrencyLoan")), 0, DtBSComp.Rows(i).Item("ForeginCurrencyLoan").ToString))
                sprBSComp_Sheet1.Cells(32, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("SecLoanFromBank")), 0, DtBSComp.Rows(i).Item("SecLoanFromBank").ToString))
                sprBSComp_Sheet1.Cells(33, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("SecLoanFromOther")), 0, DtBSComp.Rows(i).Item("SecLoanFromOther").ToString))
                sprBSComp_Sheet1.Cells(36, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("DeferredPaymentLiability")), 0, DtBSComp.Rows(i).Item("DeferredPaymentLiability").ToString))
                sprBSComp_Sheet1.Cells(37, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("DepositFromParties")), 0, DtBSComp.Rows(i).Item("DepositFromParties").ToString))
                sprBSComp_Sheet1.Cells(38, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OtherDeposits")), 0, DtBSComp.Rows(i).Item("OtherDeposits").ToString))
                sprBSComp_Sheet1.Cells(39, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LoansAndAdvanceFromParty")), 0, DtBSComp.Rows(i).Item("LoansAndAdvanceFromParty").ToString))
                sprBSComp_Sheet1.Cells(40, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OtherLoansAndAdvance")), 0, DtBSComp.Rows(i).Item("OtherLoansAndAdvance").ToString))
                sprBSComp_Sheet1.Cells(41, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTMaturitiesFromParty")), 0, DtBSComp.Rows(i).Item("LTMaturitiesFromParty").ToString))
                sprBSComp_Sheet1.Cells(43, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("DeferredtaxLiability")), 0, DtBSComp.Rows(i).Item("DeferredtaxLiability").ToString))

                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''other long term liabilities
                sprBSComp_Sheet1.Cells(45, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OLTTradePayables")), 0, DtBSComp.Rows(i).Item("OLTTradePayables").ToString))
                ' Rows 45 and 46 take the two other-long-term-liability fields. Row 44 sits
                ' between the deferred tax row and these and is not written here.
                sprBSComp_Sheet1.Cells(46, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OLTLiabilityOthers")), 0, DtBSComp.Rows(i).Item("OLTLiabilityOthers").ToString))

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Long Term Provision
                sprBSComp_Sheet1.Cells(49, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTPForEmployee")), 0, DtBSComp.Rows(i).Item("LTPForEmployee").ToString))
                ' Rows 49 and 50 take the long-term provision fields. The rows from 51 to 55 are
                ' skipped before the short-term borrowing block begins.
                sprBSComp_Sheet1.Cells(50, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTPFroOthers")), 0, DtBSComp.Rows(i).Item("LTPFroOthers").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Short Term Loans and Borrowing

                sprBSComp_Sheet1.Cells(56, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanFromBank")), 0, DtBSComp.Rows(i).Item("STLoanFromBank").ToString))
                ' The short-term borrowing block uses rows 56 to 59 in order, one per lender
                ' field, with row 60 left between it and the party deposits block.
                sprBSComp_Sheet1.Cells(57, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanFromNonBank")), 0, DtBSComp.Rows(i).Item("STLoanFromNonBank").ToString))
                sprBSComp_Sheet1.Cells(58, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanFromInstitute")), 0, DtBSComp.Rows(i).Item("STLoanFromInstitute").ToString))
                sprBSComp_Sheet1.Cells(59, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanFromOthers")), 0, DtBSComp.Rows(i).Item("STLoanFromOthers").ToString))
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Short Term Loan and Parties
                sprBSComp_Sheet1.Cells(61, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanPartyDeposits")), 0, DtBSComp.Rows(i).Item("STLoanPartyDeposits").ToString))
                ' Rows 61 to 64 hold the short-term party and other loan and deposit fields. Rows
                ' 65 and 66 are skipped before trade payables.
                sprBSComp_Sheet1.Cells(62, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanPartyLaonsAdv")), 0, DtBSComp.Rows(i).Item("STLoanPartyLaonsAdv").ToString))
                sprBSComp_Sheet1.Cells(63, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanOtherLoansAdv")), 0, DtBSComp.Rows(i).Item("STLoanOtherLoansAdv").ToString))
                sprBSComp_Sheet1.Cells(64, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLoanOtherDeposits")), 0, DtBSComp.Rows(i).Item("STLoanOtherDeposits").ToString))


                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Trade Payables
                sprBSComp_Sheet1.Cells(67, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("TPOutstandingMoreOne")), 0, DtBSComp.Rows(i).Item("TPOutstandingMoreOne").ToString))
                ' Trade payables fill rows 67 and 68. Rows 69 and 70 are skipped before the
                ' other-current-liabilities block, which runs without gaps from 71 to 80.
                sprBSComp_Sheet1.Cells(68, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("TPOthers")), 0, DtBSComp.Rows(i).Item("TPOthers").ToString))
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Other Current Liabilities
                sprBSComp_Sheet1.Cells(71, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Unpaidmatured")), 0, DtBSComp.Rows(i).Item("Unpaidmatured").ToString))
                ' Rows 72 to 80 continue the other-current-liabilities block, one field per row
                ' with no gaps. Row 80 takes the other-payable field that closes the block.
                sprBSComp_Sheet1.Cells(72, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LiabilityForLeasedAsset")), 0, DtBSComp.Rows(i).Item("LiabilityForLeasedAsset").ToString))
                sprBSComp_Sheet1.Cells(73, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("InterestAccured")), 0, DtBSComp.Rows(i).Item("InterestAccured").ToString))
                sprBSComp_Sheet1.Cells(74, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("InterestAccuredDueOnLoan")), 0, DtBSComp.Rows(i).Item("InterestAccuredDueOnLoan").ToString))
                sprBSComp_Sheet1.Cells(75, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OCLIncomeRecInAdv")), 0, DtBSComp.Rows(i).Item("OCLIncomeRecInAdv").ToString))
                sprBSComp_Sheet1.Cells(76, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Unpaiddividend")), 0, DtBSComp.Rows(i).Item("Unpaiddividend").ToString))
                sprBSComp_Sheet1.Cells(77, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Unpaidcallmoney")), 0, DtBSComp.Rows(i).Item("Unpaidcallmoney").ToString))
                sprBSComp_Sheet1.Cells(78, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OCLUnpaidDeposits")), 0, DtBSComp.Rows(i).Item("OCLUnpaidDeposits").ToString))
                sprBSComp_Sheet1.Cells(79, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OCLUnpaidDebenture")), 0, DtBSComp.Rows(i).Item("OCLUnpaidDebenture").ToString))
                sprBSComp_Sheet1.Cells(80, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OCLOtherPayable")), 0, DtBSComp.Rows(i).Item("OCLOtherPayable").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Short Term Provision''''''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(83, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STPForEmployee")), 0, DtBSComp.Rows(i).Item("STPForEmployee").ToString))
                ' The short-term provision block runs from row 83 to row 88 without gaps. Rows 89
                ' to 95 are not written before the fixed-asset section.
                sprBSComp_Sheet1.Cells(84, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ProvisionForIT")), 0, DtBSComp.Rows(i).Item("ProvisionForIT").ToString))
                sprBSComp_Sheet1.Cells(85, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ProvisionForWT")), 0, DtBSComp.Rows(i).Item("ProvisionForWT").ToString))
                sprBSComp_Sheet1.Cells(86, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Proposeddividend")), 0, DtBSComp.Rows(i).Item("Proposeddividend").ToString))
                sprBSComp_Sheet1.Cells(87, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("taxondividend")), 0, DtBSComp.Rows(i).Item("taxondividend").ToString))
                sprBSComp_Sheet1.Cells(88, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OtherProvision")), 0, DtBSComp.Rows(i).Item("OtherProvision").ToString))


                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Property Plant Equipment Intangible Assets and CWIP'''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(96, col).Value = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("GrossBlock")), 0, DtBSComp.Rows(i).Item("GrossBlock").ToString))
                ' Gross block and depreciation are the only asset rows set through Value. The Else
                ' branch fills the same two cells through Value, so both paths leave a number in
                ' rows 96 and 97.
                sprBSComp_Sheet1.Cells(97, col).Value = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Depriciation")), 0, DtBSComp.Rows(i).Item("Depriciation").ToString))
                sprBSComp_Sheet1.Cells(98, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("TangibleImpairmentLoss")), 0, DtBSComp.Rows(i).Item("TangibleImpairmentLoss").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Intangible Assets
                sprBSComp_Sheet1.Cells(101, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("IntangibleGrossBlock")), 0, DtBSComp.Rows(i).Item("IntangibleGrossBlock").ToString))
                ' Intangible gross block, amortisation and impairment take rows 101 to 103. Rows
                ' 99 and 100 are skipped.
                sprBSComp_Sheet1.Cells(102, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("IntagibleAmortization")), 0, DtBSComp.Rows(i).Item("IntagibleAmortization").ToString))
                sprBSComp_Sheet1.Cells(103, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("IntangibleImpairmentLoss")), 0, DtBSComp.Rows(i).Item("IntangibleImpairmentLoss").ToString))

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(105, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CapitalWorkInProgress")), 0, DtBSComp.Rows(i).Item("CapitalWorkInProgress").ToString))
                ' Rows 105 and 106 take capital work in progress and the fixed intangible field.
                ' Rows 107 and 108 are not written.
                sprBSComp_Sheet1.Cells(106, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("FixedIntagibleAssets")), 0, DtBSComp.Rows(i).Item("FixedIntagibleAssets").ToString))
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Short Term and Long Term Investment''''''''''''''''''''''''''''''

                '''''''''''''''''''''''''''''''''''''''''''''''''''Long TERM investment'''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(109, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("InvestmentInProperty")), 0, DtBSComp.Rows(i).Item("InvestmentInProperty").ToString))


                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''investnment in quoted Securities''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(111, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("EquityShare")), 0, DtBSComp.Rows(i).Item("EquityShare").ToString))
                ' Listed and unlisted equity take rows 111 and 112, and row 113 is skipped before
                ' the preference-share row.
                sprBSComp_Sheet1.Cells(112, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("UnListedEquity")), 0, DtBSComp.Rows(i).Item("UnListedEquity").ToString))

                ' Rows 114 to 119 are written in a contiguous run, ending with other investments
                ' in row 119.
                sprBSComp_Sheet1.Cells(114, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("PreferenceShare")), 0, DtBSComp.Rows(i).Item("PreferenceShare").ToString))
                sprBSComp_Sheet1.Cells(115, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("QuotedGovtOthSecurities")), 0, DtBSComp.Rows(i).Item("QuotedGovtOthSecurities").ToString))
                sprBSComp_Sheet1.Cells(116, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Debenture")), 0, DtBSComp.Rows(i).Item("Debenture").ToString))
                sprBSComp_Sheet1.Cells(117, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("MutualFunds")), 0, DtBSComp.Rows(i).Item("MutualFunds").ToString))
                sprBSComp_Sheet1.Cells(118, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Partnership")), 0, DtBSComp.Rows(i).Item("Partnership").ToString))
                sprBSComp_Sheet1.Cells(119, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OtherInvestments")), 0, DtBSComp.Rows(i).Item("OtherInvestments").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Deferred Tax Asset''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(121, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("DeferredTaxAsset")), 0, DtBSComp.Rows(i).Item("DeferredTaxAsset").ToString))
                '''''''''''''''''''''''''''''''''''''''''''''''''Long Term loans and Advances'''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(123, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTCapitalAdvance")), 0, DtBSComp.Rows(i).Item("LTCapitalAdvance").ToString))
                ' This block starts at row 145 and reads the CI-prefixed fields. Rows 141 to 144
                ' and row 147 are not written.
                sprBSComp_Sheet1.Cells(124, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTSecurityDeposits")), 0, DtBSComp.Rows(i).Item("LTSecurityDeposits").ToString))
                sprBSComp_Sheet1.Cells(125, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTLoansAdvances")), 0, DtBSComp.Rows(i).Item("LTLoansAdvances").ToString))
                sprBSComp_Sheet1.Cells(126, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTOtherLoansAdvances")), 0, DtBSComp.Rows(i).Item("LTOtherLoansAdvances").ToString))

                ' Rows 129 to 131 follow the long-term loan block at 123 to 126, with rows 127 and
                ' 128 skipped between them.
                sprBSComp_Sheet1.Cells(129, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTBusinessProfession")), 0, DtBSComp.Rows(i).Item("LTBusinessProfession").ToString))
                sprBSComp_Sheet1.Cells(130, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTNotBusinessProfession")), 0, DtBSComp.Rows(i).Item("LTNotBusinessProfession").ToString))
                sprBSComp_Sheet1.Cells(131, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LTGivenToShareholder")), 0, DtBSComp.Rows(i).Item("LTGivenToShareholder").ToString))

                '''''''''''''''''''''''''''''''''''''''''''''''Other Non Current Assets'''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(134, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ONCASecuredGoods")), 0, DtBSComp.Rows(i).Item("ONCASecuredGoods").ToString))
                ' Rows 134 to 136 take the secured, unsecured and doubtful fields. Row 137 is
                ' skipped before the others row at 138.
                sprBSComp_Sheet1.Cells(135, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ONCAUnsecuredGoods")), 0, DtBSComp.Rows(i).Item("ONCAUnsecuredGoods").ToString))
                sprBSComp_Sheet1.Cells(136, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ONCADoubtful")), 0, DtBSComp.Rows(i).Item("ONCADoubtful").ToString))
                ' Row 139 is not written, so the others value in row 138 and the field in row 140
                ' are separated by a cell this method leaves as it was.
                sprBSComp_Sheet1.Cells(138, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ONCAOthers")), 0, DtBSComp.Rows(i).Item("ONCAOthers").ToString))

                ' Row 140 is the last row filled before the CI-prefixed block that starts at row
                ' 145.
                sprBSComp_Sheet1.Cells(140, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ONCANonAssets")), 0, DtBSComp.Rows(i).Item("ONCANonAssets").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''Non Current Investment''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(145, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIListedEquity")), 0, DtBSComp.Rows(i).Item("CIListedEquity").ToString))
                ' Rows 145 and 146 hold listed and unlisted equity, and the block continues from
                ' 148 to 153 with row 147 skipped.
                sprBSComp_Sheet1.Cells(146, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIUnListedEquity")), 0, DtBSComp.Rows(i).Item("CIUnListedEquity").ToString))

                sprBSComp_Sheet1.Cells(148, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIPreferenceShare")), 0, DtBSComp.Rows(i).Item("CIPreferenceShare").ToString))
                sprBSComp_Sheet1.Cells(149, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIGovnOrTrustSecurity")), 0, DtBSComp.Rows(i).Item("CIGovnOrTrustSecurity").ToString))
                sprBSComp_Sheet1.Cells(150, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIDebentureOrBonds")), 0, DtBSComp.Rows(i).Item("CIDebentureOrBonds").ToString))
                sprBSComp_Sheet1.Cells(151, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIMutualFunds")), 0, DtBSComp.Rows(i).Item("CIMutualFunds").ToString))
                sprBSComp_Sheet1.Cells(152, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIPartnerShipFirm")), 0, DtBSComp.Rows(i).Item("CIPartnerShipFirm").ToString))
                sprBSComp_Sheet1.Cells(153, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CIOtherInvestments")), 0, DtBSComp.Rows(i).Item("CIOtherInvestments").ToString))

                ''''''''''''''''''''''''''''''''''''''''''Current Assets loans and Advances''''''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(156, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("RawMaterial")), 0, DtBSComp.Rows(i).Item("RawMaterial").ToString))
                ' Inventory fields fill rows 156 to 162 in order, with no gaps. Rows 163 and 164
                ' are not written.
                sprBSComp_Sheet1.Cells(157, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("WorkInProcess")), 0, DtBSComp.Rows(i).Item("WorkInProcess").ToString))
                sprBSComp_Sheet1.Cells(158, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("FinishedGood")), 0, DtBSComp.Rows(i).Item("FinishedGood").ToString))
                sprBSComp_Sheet1.Cells(159, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("StockInProcess")), 0, DtBSComp.Rows(i).Item("StockInProcess").ToString))
                sprBSComp_Sheet1.Cells(160, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("StoresAndSpares")), 0, DtBSComp.Rows(i).Item("StoresAndSpares").ToString))
                sprBSComp_Sheet1.Cells(161, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("LooseTools")), 0, DtBSComp.Rows(i).Item("LooseTools").ToString))
                sprBSComp_Sheet1.Cells(162, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("InventriesOthers")), 0, DtBSComp.Rows(i).Item("InventriesOthers").ToString))

                ' Trade receivables use rows 165 and 166. Rows 167 and 168 are skipped before the
                ' cash block.
                sprBSComp_Sheet1.Cells(165, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("Oversixmonth")), 0, DtBSComp.Rows(i).Item("Oversixmonth").ToString))
                sprBSComp_Sheet1.Cells(166, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("TradeRecOthers")), 0, DtBSComp.Rows(i).Item("TradeRecOthers").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(169, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("BalanceWithBank")), 0, DtBSComp.Rows(i).Item("BalanceWithBank").ToString))
                ' The cash block fills rows 169 to 172 in order, and rows 173 and 174 are skipped.
                sprBSComp_Sheet1.Cells(170, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("ChaqueDraftInHands")), 0, DtBSComp.Rows(i).Item("ChaqueDraftInHands").ToString))
                sprBSComp_Sheet1.Cells(171, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CashInHand")), 0, DtBSComp.Rows(i).Item("CashInHand").ToString))
                sprBSComp_Sheet1.Cells(172, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("CashAndCashEquOthers")), 0, DtBSComp.Rows(i).Item("CashAndCashEquOthers").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                sprBSComp_Sheet1.Cells(175, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLALoansAndAdvance")), 0, DtBSComp.Rows(i).Item("STLALoansAndAdvance").ToString))
                ' Rows 175 and 176 take the short-term loan fields. Rows 177 and 178 are skipped
                ' before the business, non-business and shareholder split at 179 to 181.
                sprBSComp_Sheet1.Cells(176, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLAOthers")), 0, DtBSComp.Rows(i).Item("STLAOthers").ToString))
                ' Rows 179 to 181 sit directly above row 182, which takes the other-current-asset
                ' field as the last cell this loop writes.
                sprBSComp_Sheet1.Cells(179, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLAForBusOrProf")), 0, DtBSComp.Rows(i).Item("STLAForBusOrProf").ToString))
                sprBSComp_Sheet1.Cells(180, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLANotForBusOrProf")), 0, DtBSComp.Rows(i).Item("STLANotForBusOrProf").ToString))
                sprBSComp_Sheet1.Cells(181, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("STLAGivenShareHolder")), 0, DtBSComp.Rows(i).Item("STLAGivenShareHolder").ToString))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''10----Other Current Asset
                sprBSComp_Sheet1.Cells(182, col).Text = Val(IIf(IsDBNull(DtBSComp.Rows(i).Item("OtherCurrentAsset")), 0, DtBSComp.Rows(i).Item("OtherCurrentAsset").ToString))


            Next

        Else
            ' This is reached only when no FinBSCompany row matched. PopulateGrossBlock's result
            ' for the same year is converted through Val, so text that does not start with a
            ' number gives 0.
            sprBSComp_Sheet1.Cells(96, col).Value = Val(PopulateGrossBlock(StrFY.ToString))
            ' The depreciation value for the same year goes through Val in the same way. All other
            ' rows of the column are left unchanged.
            sprBSComp_Sheet1.Cells(97, col).Value = Val(PopulateDepreciationValue(StrFY.ToString))


        End If
        ' Each call that is not for the previous year ends by loading the previous-year column.
        ' The inner call passes strPreFY as StrFY, so in that call this test is False and the
        ' chain stops after one extra level.
        If StrFY <> DorraRex.strPreFY Then
            ' When strPreFY equals this specific year string, the previous-year column is filled
            ' by LoadPRYearDataCompBS instead of by a second query against FinBSCompany.
            If DorraRex.strPreFY = "2013-14" Then
                LoadPRYearDataCompBS()
            Else
                ' This recursive call re-enters the method with the previous year. It sets col to
                ' 7, fills that column, and returns without recursing again because its StrFY
                ' equals strPreFY.
                LoadBSCompany(DorraRex.strPreFY)

            End If
        End If

    End Sub

End Class
