Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub GeneratePARTA_BS()
        ' Any runtime error below jumps to L1, so elements opened before the failing line are
        ' never closed here and the PARTA_BS output can be left partial.
        On Error GoTo L1
        'PARTA_BS
        textWriter.WriteStartElement(strVar & "PARTA_BS") ' <PARTA_BS>
        'FundSrc
        textWriter.WriteStartElement(strVar & "FundSrc") ' <FundSrc>
        'PartnerOrMemberFund
        textWriter.WriteStartElement(strVar & "PartnerOrMemberFund") ' <PartnerOrMemberFund>
        ' All figures come from column 7 and their rows are hard-coded to the sheet layout, so
        ' inserting or moving a sheet row shifts every later index in this method.
        Dim intCol As Integer = 7

        ' Val reads the leading number of the cell text and returns a Double. A blank or
        ' non-numeric cell becomes 0, and "1,000" becomes 1 because the comma ends the number. The
        ' Double is turned into text implicitly when passed to WriteElementString.
        textWriter.WriteElementString(strVar & "PartnerOrMemberCap", Val(sprBalanceSheet_Sheet1.Cells(2, intCol).Value)) 'Partner or Member Capital

        ' Row 3 is not read; only rows 4 to 9 feed ResrNSurp.
        textWriter.WriteStartElement(strVar & "ResrNSurp") ' <ResrNSurp>
        textWriter.WriteElementString(strVar & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(4, intCol).Value)) 'Revaluation Reserve
        textWriter.WriteElementString(strVar & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(5, intCol).Value)) 'Capital Reserve
        textWriter.WriteElementString(strVar & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(6, intCol).Value)) 'Statutory Reserve
        textWriter.WriteElementString(strVar & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(7, intCol).Value)) 'Other Reserves and Surplus 
        textWriter.WriteElementString(strVar & "CreditBalOfPLAccount", Val(sprBalanceSheet_Sheet1.Cells(8, intCol).Value)) 'Credit balance of Profit and Loss account
        ' Totals are copied from their own cells, not summed here, so nothing checks that they
        ' agree with the rows above them.
        textWriter.WriteElementString(strVar & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(9, intCol).Value)) 'Total Reserves and Surplus
        textWriter.WriteEndElement() '</ResrNSurp>
        ' TotPartnerOrMemberFund is written after ResrNSurp is closed, so it is a sibling of
        ' ResrNSurp inside PartnerOrMemberFund.
        textWriter.WriteElementString(strVar & "TotPartnerOrMemberFund", Val(sprBalanceSheet_Sheet1.Cells(10, intCol).Value)) 'Total Partner's / Member's Fund
        textWriter.WriteEndElement() '</PartnerOrMemberFund>
        'LoanFunds
        textWriter.WriteStartElement(strVar & "LoanFunds") '<LoanFunds>
        'SecrLoan
        textWriter.WriteStartElement(strVar & "SecrLoan") '<SecrLoan>
        textWriter.WriteElementString(strVar & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(13, intCol).Value)) 'Foreign Currency Loans
        ' RupeeLoan and FrmBank also appear under UnsecrLoan below. Only the parent element and
        ' the source row tell them apart.
        textWriter.WriteStartElement(strVar & "RupeeLoan") '<RupeeLoan>
        textWriter.WriteElementString(strVar & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(15, intCol).Value)) 'From Banks
        textWriter.WriteElementString(strVar & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(16, intCol).Value)) 'From Others
        textWriter.WriteElementString(strVar & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(17, intCol).Value)) 'Total-Rupee Loans
        textWriter.WriteEndElement() '</RupeeLoan>
        textWriter.WriteElementString(strVar & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(18, intCol).Value)) 'Total-Loans Secured
        textWriter.WriteEndElement() '</SecrLoan>
        'UnSecrLoan
        textWriter.WriteStartElement(strVar & "UnsecrLoan") '<UnsecrLoan>
        ' The unsecured block uses ForeignCurrencyLoans while the secured block uses
        ' ForeignCurrLoan. Element names are emitted exactly as spelled, so editing either one
        ' changes the output.
        textWriter.WriteElementString(strVar & "ForeignCurrencyLoans", Val(sprBalanceSheet_Sheet1.Cells(20, intCol).Value)) 'Foreign Currency Loans
        textWriter.WriteStartElement(strVar & "RupeeLoan") '<RupeeLoan>
        textWriter.WriteElementString(strVar & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(22, intCol).Value)) 'From Banks
        textWriter.WriteElementString(strVar & "FrmPersonSpcfdUs40A2b", Val(sprBalanceSheet_Sheet1.Cells(23, intCol).Value)) 'From Persons referred to in clause (b) of section 40A(2)
        textWriter.WriteElementString(strVar & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(24, intCol).Value)) 'From Others
        textWriter.WriteElementString(strVar & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(25, intCol).Value)) 'Total - Rupee Loans
        textWriter.WriteEndElement() '</RupeeLoan>
        textWriter.WriteElementString(strVar & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(26, intCol).Value)) 'Total-Loans Unsecured
        textWriter.WriteEndElement() '</UnsecrLoan>
        textWriter.WriteElementString(strVar & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(27, intCol).Value)) 'Total Loan Funds
        textWriter.WriteEndElement() '</LoanFunds>
        ' DeferredTax is written after LoanFunds is closed, so it sits directly under FundSrc.
        textWriter.WriteElementString(strVar & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(28, intCol).Value)) 'Deferred Tax Liability(Net)
        'Advances
        textWriter.WriteStartElement(strVar & "Advances") '<Advances>
        textWriter.WriteElementString(strVar & "FrmPersonSpcfdUs40A2b", Val(sprBalanceSheet_Sheet1.Cells(30, intCol).Value)) 'From persons referred to in clause (b) of Section 40A(2)
        textWriter.WriteElementString(strVar & "FrmOthers", Val(sprBalanceSheet_Sheet1.Cells(31, intCol).Value)) 'From Others
        textWriter.WriteElementString(strVar & "TotalAdvances", Val(sprBalanceSheet_Sheet1.Cells(32, intCol).Value)) 'Total Advances
        textWriter.WriteEndElement() '</Advances>
        ' TotFundSrc must come after Advances is closed so that it lands in FundSrc, not in
        ' Advances.
        textWriter.WriteElementString(strVar & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(33, intCol).Value)) 'TotalSources of Funds
        textWriter.WriteEndElement() '</FundSrc>
        'FundApply
        textWriter.WriteStartElement(strVar & "FundApply") '<FundApply>
        'FixedAsset
        textWriter.WriteStartElement(strVar & "FixedAsset") '<FixedAsset>
        textWriter.WriteElementString(strVar & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(36, intCol).Value)) 'Gross Block
        textWriter.WriteElementString(strVar & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(37, intCol).Value)) 'Depreciation
        textWriter.WriteElementString(strVar & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(38, intCol).Value)) 'Net Block(gross block - depr)
        textWriter.WriteElementString(strVar & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(39, intCol).Value)) 'Capital Work - in - Progress
        textWriter.WriteElementString(strVar & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(40, intCol).Value)) 'Total-Fixed Assets
        textWriter.WriteEndElement() '</FixedAsset>
        'Investments
        textWriter.WriteStartElement(strVar & "Investments") '<Investments>
        'LongTermInv
        textWriter.WriteStartElement(strVar & "LongTermInv") '<LongTermInv>
        textWriter.WriteElementString(strVar & "InvInProperty", Val(sprBalanceSheet_Sheet1.Cells(43, intCol).Value)) 'Investment in immovable property
        ' The EquityInstruments element is repeated under ShortTermInv with the same child names.
        ' Rows 45 to 47 belong to long-term and rows 56 to 58 to short-term.
        textWriter.WriteStartElement(strVar & "EquityInstruments") '<EquityInstruments>
        textWriter.WriteElementString(strVar & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(45, intCol).Value)) 'Listed equities
        textWriter.WriteElementString(strVar & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(46, intCol).Value)) 'Unlisted equities
        textWriter.WriteElementString(strVar & "Total", Val(sprBalanceSheet_Sheet1.Cells(47, intCol).Value)) 'Total
        textWriter.WriteEndElement() '</EquityInstruments>
        textWriter.WriteElementString(strVar & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(48, intCol).Value)) 'Preference Shares
        textWriter.WriteElementString(strVar & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(49, intCol).Value)) 'Govt. or Trust securities
        textWriter.WriteElementString(strVar & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(50, intCol).Value)) 'Debentures or Bonds
        textWriter.WriteElementString(strVar & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(51, intCol).Value)) 'Mutual Funds
        ' The two Others elements read rows 52 and 63. Because they share a name, only their
        ' position separates long-term from short-term.
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(52, intCol).Value))
        textWriter.WriteElementString(strVar & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(53, intCol).Value)) 'Total Long Term Investments
        textWriter.WriteEndElement() '</LongTermInv>
        'ShortTermInv
        textWriter.WriteStartElement(strVar & "ShortTermInv") '<ShortTermInv>
        textWriter.WriteStartElement(strVar & "EquityInstruments") '<EquityInstruments>
        textWriter.WriteElementString(strVar & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(56, intCol).Value)) 'Listed equities
        textWriter.WriteElementString(strVar & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(57, intCol).Value)) 'Unlisted equities
        textWriter.WriteElementString(strVar & "Total", Val(sprBalanceSheet_Sheet1.Cells(58, intCol).Value)) 'Total
        textWriter.WriteEndElement() '</EquityInstruments>
        textWriter.WriteElementString(strVar & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(59, intCol).Value)) 'Preference Shares
        textWriter.WriteElementString(strVar & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(60, intCol).Value)) 'Govt. or Trust securities
        textWriter.WriteElementString(strVar & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(61, intCol).Value)) 'Debentures or Bonds
        textWriter.WriteElementString(strVar & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(62, intCol).Value)) 'Mutual Funds
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(63, intCol).Value))
        textWriter.WriteElementString(strVar & "TotShortTermInv", Val(sprBalanceSheet_Sheet1.Cells(64, intCol).Value)) 'Total Short Term Investments
        textWriter.WriteEndElement() '</ShortTermInv>
        ' Rows 54 and 55 are not read between the long-term total and the short-term block.
        textWriter.WriteElementString(strVar & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(65, intCol).Value)) 'Total Investments
        textWriter.WriteEndElement() '</Investments>
        'CurrAssetLoanAdv
        textWriter.WriteStartElement(strVar & "CurrAssetLoanAdv") '<CurrAssetLoanAdv>
        'CurrAsset
        textWriter.WriteStartElement(strVar & "CurrAsset") '<CurrAsset>
        'Inventories
        textWriter.WriteStartElement(strVar & "Inventories") '<Inventories>
        textWriter.WriteElementString(strVar & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(69, intCol).Value)) 'Raw Materials
        textWriter.WriteElementString(strVar & "WorkInProgress", Val(sprBalanceSheet_Sheet1.Cells(70, intCol).Value)) 'Work - in - Progress
        textWriter.WriteElementString(strVar & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(71, intCol).Value)) 'Finished or Traded Goods
        textWriter.WriteElementString(strVar & "StkInTrade", Val(sprBalanceSheet_Sheet1.Cells(72, intCol).Value)) 'Stock - in - Trade
        textWriter.WriteElementString(strVar & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(73, intCol).Value)) 'Stores and Consumables
        textWriter.WriteElementString(strVar & "LooseTools", Val(sprBalanceSheet_Sheet1.Cells(74, intCol).Value)) 'Loose Tools
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(75, intCol).Value)) 'Others
        ' The TotInventries and OutstandindMorethanOneYr names are written as they stand. Element
        ' names here are output, not labels.
        textWriter.WriteElementString(strVar & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(76, intCol).Value)) 'Total Inventories
        textWriter.WriteEndElement() '</Inventories>
        'SundryDebtorDtls
        textWriter.WriteStartElement(strVar & "SundryDebtorDtls") '<SundryDebtorDtls>
        textWriter.WriteElementString(strVar & "OutstandindMorethanOneYr", Val(sprBalanceSheet_Sheet1.Cells(78, intCol).Value)) 'Outstanding for period exceeding one year
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(79, intCol).Value)) 'Others
        textWriter.WriteElementString(strVar & "TotalSundryDebtors", Val(sprBalanceSheet_Sheet1.Cells(80, intCol).Value)) 'Total Sundry Debtors
        textWriter.WriteEndElement() '</SundryDebtorDtls>
        'CashOrBankBal
        textWriter.WriteStartElement(strVar & "CashOrBankBal") '<CashOrBankBal>
        ' Element order follows the output layout, not the row order. CashinHand is written first
        ' from row 83, and BankBal follows from row 82.
        textWriter.WriteElementString(strVar & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(83, intCol).Value)) 'Cash in Hand
        textWriter.WriteElementString(strVar & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(82, intCol).Value)) 'Bank Balances
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(84, intCol).Value)) 'Others
        textWriter.WriteElementString(strVar & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(85, intCol).Value)) 'Total - Cash or Bank Balances
        textWriter.WriteEndElement() '</CashOrBankBal>
        textWriter.WriteElementString(strVar & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(86, intCol).Value)) 'Other Current Assets
        textWriter.WriteElementString(strVar & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(87, intCol).Value)) 'Total - Current Assets
        textWriter.WriteEndElement() '</CurrAsset>
        'LoanAdv
        textWriter.WriteStartElement(strVar & "LoanAdv") '<LoanAdv>
        textWriter.WriteElementString(strVar & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(89, intCol).Value)) 'Advances recoverable in cash or in kind or for value to be received
        textWriter.WriteElementString(strVar & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(90, intCol).Value)) 'Deposits
        textWriter.WriteElementString(strVar & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(91, intCol).Value)) 'Balance with Revenue Authorities
        ' TotLoanAdv is written before the LoanAdvIncluded breakdown. The two must stay in this
        ' order inside LoanAdv.
        textWriter.WriteElementString(strVar & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(92, intCol).Value)) 'Total-Loans and advances
        'LoanAdvIncluded
        textWriter.WriteStartElement(strVar & "LoanAdvIncluded") '<LoanAdvIncluded>
        textWriter.WriteElementString(strVar & "PurposeOFBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(94, intCol).Value)) 'Loans and Advances for which purpose of Business or profession
        textWriter.WriteElementString(strVar & "NotForPurposeOFBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(95, intCol).Value)) 'Loans and Advances for which not purpose of Business or profession
        textWriter.WriteEndElement() '</LoanAdvIncluded>
        textWriter.WriteEndElement() '</LoanAdv>
        ' After LoanAdv closes, CurrAssetLoanAdv is still open. TotCurrAssetLoanAdv and the
        ' following CurrLiabilitiesProv block therefore nest inside it, not inside CurrAsset.
        textWriter.WriteElementString(strVar & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(96, intCol).Value)) 'Total - Current Assets and Loans and Advances
        'CurrLiabilitiesProv
        textWriter.WriteStartElement(strVar & "CurrLiabilitiesProv") '<CurrLiabilitiesProv>
        'CurrLiabilities
        textWriter.WriteStartElement(strVar & "CurrLiabilities") '<CurrLiabilities>
        'SundryCreditorDtls
        textWriter.WriteStartElement(strVar & "SundryCreditorDtls") '<SundryCreditorDtls>
        textWriter.WriteElementString(strVar & "OutstandindMorethanOneYr", Val(sprBalanceSheet_Sheet1.Cells(100, intCol).Value)) 'Outstanding for period exceeding one year
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(101, intCol).Value)) 'Others
        textWriter.WriteElementString(strVar & "TotalSundryCreditors", Val(sprBalanceSheet_Sheet1.Cells(102, intCol).Value)) 'Total Sundry Creditors
        textWriter.WriteEndElement() '</SundryCreditorDtls>
        textWriter.WriteElementString(strVar & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(103, intCol).Value)) 'Liability for asset purchased under finance lease
        textWriter.WriteElementString(strVar & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(104, intCol).Value)) 'Add: Accrued interest payable on above
        textWriter.WriteElementString(strVar & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(105, intCol).Value)) 'Accrued interest but not due on loans
        textWriter.WriteElementString(strVar & "IncRecvdInAdv", Val(sprBalanceSheet_Sheet1.Cells(106, intCol).Value)) 'Income received in advance
        textWriter.WriteElementString(strVar & "OtherPayables", Val(sprBalanceSheet_Sheet1.Cells(107, intCol).Value)) 'Other payables
        textWriter.WriteElementString(strVar & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(108, intCol).Value)) 'Total - Current Liabilities
        textWriter.WriteEndElement() '</CurrLiabilities>
        'Provisions
        textWriter.WriteStartElement(strVar & "Provisions") '<Provisions>
        textWriter.WriteElementString(strVar & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(110, intCol).Value)) 'Income tax
        textWriter.WriteElementString(strVar & "WTProvision", Val(sprBalanceSheet_Sheet1.Cells(111, intCol).Value)) 'Wealth tax
        textWriter.WriteElementString(strVar & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(112, intCol).Value)) 'Leave encashment, superannuation and gratuity
        textWriter.WriteElementString(strVar & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(113, intCol).Value)) 'Others
        textWriter.WriteElementString(strVar & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(114, intCol).Value)) 'Total - Provisions
        textWriter.WriteEndElement() '</Provisions>
        textWriter.WriteElementString(strVar & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(115, intCol).Value)) 'Total - Current Liabilities and Provisions
        textWriter.WriteEndElement() '</CurrLiabilitiesProv>
        ' NetCurrAsset is the last child of CurrAssetLoanAdv, and the end element that follows
        ' closes that block.
        textWriter.WriteElementString(strVar & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(116, intCol).Value)) 'Net Current Assets
        textWriter.WriteEndElement() '</CurrAssetLoanAdv>
        'MiscAdjust
        textWriter.WriteStartElement(strVar & "MiscAdjust") '<MiscAdjust>
        ' Row 117 follows row 116 directly, so MiscAdjust uses the rows right after Net Current
        ' Assets.
        textWriter.WriteElementString(strVar & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(117, intCol).Value)) 'Miscellaneous Expenditure
        textWriter.WriteElementString(strVar & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(118, intCol).Value)) 'Deferred tax asset
        textWriter.WriteElementString(strVar & "AccumultedLosses", Val(sprBalanceSheet_Sheet1.Cells(119, intCol).Value)) 'Accumulated Losses
        textWriter.WriteElementString(strVar & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(120, intCol).Value)) 'Total-Extent to which not written off or adjusted
        textWriter.WriteEndElement() '</MiscAdjust>
        textWriter.WriteElementString(strVar & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(121, intCol).Value)) 'Total Application of Funds
        textWriter.WriteEndElement() '</FundApply>
        'NoBooksOfAccBS
        textWriter.WriteStartElement(strVar & "NoBooksOfAccBS") '<NoBooksOfAccBS>
        textWriter.WriteElementString(strVar & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(124, intCol).Value)) 'Total sundry debtors amount
        textWriter.WriteElementString(strVar & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(125, intCol).Value)) 'Total sundry creditors amount
        textWriter.WriteElementString(strVar & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(126, intCol).Value)) 'Total stock-in-trade amount
        textWriter.WriteElementString(strVar & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(127, intCol).Value)) 'Cash balance amount
        textWriter.WriteEndElement() '</NoBooksOfAccBS>
        ' This closes PARTA_BS only. Elements opened by the caller stay open for it to finish.
        textWriter.WriteEndElement()  '</PARTA_BS>
' Both the normal path and the error path leave through this label.
L0:
        Exit Sub
L1:
        ' The text passed here names the form and method so that the log entry can be traced to
        ' this section.
        ClsError.LogError("frmITR516 - GeneratePARTA_BS")
        ClsError.ReportErrors()
        ' Resume L0 clears the pending error and exits normally, so the caller gets no exception
        ' and continues writing after a partial section.
        Resume L0
    End Sub
End Class
