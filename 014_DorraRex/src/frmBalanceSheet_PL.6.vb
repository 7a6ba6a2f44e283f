' Fills the firm balance-sheet grid from stored FinBSFirm records for one financial year, with the
' requested year's figures in column 6 and the previous year's figures in column 7. LoadFirmBS
' queries the table by assessee number, year and the business chosen in cboBusinessBS. It copies
' each field of the record into a fixed row of sprBSFirm_Sheet1. When no record exists, it fills
' only gross block and depreciation from computed values. After loading any year other than
' DorraRex.strPreFY, it loads the previous year too, either by calling itself once or, for
' "2013-14", through LoadPRYearDataFirmBS. The class-level StrSql and col are reused as scratch
' state by every call.
Imports System.Math

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called with any year other than DorraRex.strPreFY, it fills column 6 and then column 7.
    ''' Called with strPreFY itself, it fills only column 7 and returns.
    ''' </summary>
    Public Sub LoadFirmBS(ByVal StrFY As String)
        ' Single quotes in the business name are doubled so that a name containing an apostrophe
        ' stays inside the quoted SQL literal. The filter takes the combo's current text, so
        ' cboBusinessBS must already show the business to load before this is called.
        StrSql = "select * from FinBSFirm where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & StrFY.ToString & "' and BusinessName='" & cboBusinessBS.Text.Replace("'", "''") & "'"
        Dim dtPartner As DataTable
        ' An empty result means nothing is stored for this assessee, year and business, which
        ' sends control to the Else branch below instead of the copy loop.
        dtPartner = Connect.GetTable(StrSql)
        ' col is a class-level field, not a local. The nested call further down resets it to 7.
        ' That is harmless only because this call writes no cells after making that call.
        If StrFY = DorraRex.strPreFY Then
            col = 7
        Else
            col = 6
        End If
        If dtPartner.Rows.Count > 0 Then
            ' Every record writes to the same cells of the same column. With more than one
            ' matching record, the figures of the last one are what stay on screen. With a single
            ' record the loop runs once.
            For i As Integer = 0 To dtPartner.Rows.Count - 1
                ' IIf evaluates both of its arms, so ToString runs even when the field is DBNull.
                ' DBNull gives an empty string there, so no exception arises. A null field becomes
                ' 0. Val parses the text to a Double, and that Double is assigned to Text in its
                ' string form, so a stored "2500.00" shows as "2500" and a null shows as "0".
                sprBSFirm_Sheet1.Cells(2, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("PartenerCapital")), 0, dtPartner.Rows(i)("PartenerCapital").ToString))                              'Partners Capital account
                sprBSFirm_Sheet1.Cells(4, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("RevaluationReserve")), 0, dtPartner.Rows(i)("RevaluationReserve").ToString))                    'Revaluation reserve
                sprBSFirm_Sheet1.Cells(5, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CapitalReserve")), 0, dtPartner.Rows(i)("CapitalReserve").ToString))                              'Capital reserve
                sprBSFirm_Sheet1.Cells(6, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("StatutoryReserve")), 0, dtPartner.Rows(i)("StatutoryReserve").ToString))                        'Statutory reserve 
                sprBSFirm_Sheet1.Cells(7, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("AnyOtherReserve")), 0, dtPartner.Rows(i)("AnyOtherReserve").ToString))                        'Any other reserve
                sprBSFirm_Sheet1.Cells(8, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CreditBalPLAccount")), 0, dtPartner.Rows(i)("CreditBalPLAccount").ToString))                  'Credit Balance of p&l account
                sprBSFirm_Sheet1.Cells(13, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("SecForeignCurrencyLoan")), 0, dtPartner.Rows(i)("SecForeignCurrencyLoan").ToString))              'Secured loans Foreign currency loan
                sprBSFirm_Sheet1.Cells(15, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("SecBankLoan")), 0, dtPartner.Rows(i)("SecBankLoan").ToString))                              'Secured loan from banks
                sprBSFirm_Sheet1.Cells(16, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("SecOthLoan")), 0, dtPartner.Rows(i)("SecOthLoan").ToString))                                 'Secured loans from others
                sprBSFirm_Sheet1.Cells(20, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("UnSecForeignCurrencyLoan")), 0, dtPartner.Rows(i)("UnSecForeignCurrencyLoan").ToString))              'Unsecured loans-Foreign currency loan
                sprBSFirm_Sheet1.Cells(22, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("UnSecBankLoan")), 0, dtPartner.Rows(i)("UnSecBankLoan").ToString))                              'Unsecured loans-Bank account
                ' Row 23 holds unsecured loans from persons specified under section 40A(2)(b),
                ' placed between bank loans in row 22 and other loans in row 24. It follows the
                ' same null-to-zero rule as the other rows.
                sprBSFirm_Sheet1.Cells(23, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("UnSecFrmPersonSpecUS40A2b")), 0, dtPartner.Rows(i)("UnSecFrmPersonSpecUS40A2b").ToString))
                sprBSFirm_Sheet1.Cells(24, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("UnSecOthLoan")), 0, dtPartner.Rows(i)("UnSecOthLoan").ToString))                                 'Unsecured loans-other account
                sprBSFirm_Sheet1.Cells(28, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("DeferredTaxLiability")), 0, dtPartner.Rows(i)("DeferredTaxLiability").ToString))                    'Deferred Tax Liability
                sprBSFirm_Sheet1.Cells(30, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("AdvFrmPersonSpecUS40A2b")), 0, dtPartner.Rows(i)("AdvFrmPersonSpecUS40A2b").ToString))                   'Advances from the person specified
                sprBSFirm_Sheet1.Cells(31, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("AdvFrmOther")), 0, dtPartner.Rows(i)("AdvFrmOther").ToString))                                    'Advances from other
                ' Rows 36 and 37 are the same cells that the no-record branch fills from
                ' PopulateGrossBlock and PopulateDepreciationValue. Whenever a record exists, the
                ' stored figures are used instead of the computed ones.
                sprBSFirm_Sheet1.Cells(36, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("FAGrossBlock")), 0, dtPartner.Rows(i)("FAGrossBlock").ToString))                                 'Gross Block
                sprBSFirm_Sheet1.Cells(37, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("FADepreciation")), 0, dtPartner.Rows(i)("FADepreciation").ToString))                           'Depreciation
                sprBSFirm_Sheet1.Cells(39, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("FACapWorkInProgress")), 0, dtPartner.Rows(i)("FACapWorkInProgress").ToString))                  'Capital work in progress
                ' Rows 43, 46, 56 and 57 carry no trailing note but are handled exactly like their
                ' neighbours. Rows that are skipped between the written ones, such as 3 and 9 to
                ' 12, are never touched by this method.
                sprBSFirm_Sheet1.Cells(43, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTInvestInProperty")), 0, dtPartner.Rows(i)("LTInvestInProperty").ToString))
                sprBSFirm_Sheet1.Cells(45, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTListedEquity")), 0, dtPartner.Rows(i)("LTListedEquity").ToString))                        'Investment in long term equity share
                sprBSFirm_Sheet1.Cells(46, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTUnlistedEquity")), 0, dtPartner.Rows(i)("LTUnlistedEquity").ToString))
                sprBSFirm_Sheet1.Cells(48, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTPreferenceShares")), 0, dtPartner.Rows(i)("LTPreferenceShares").ToString))                  'Investment in  long term preference shares
                sprBSFirm_Sheet1.Cells(49, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTGovtSecurities")), 0, dtPartner.Rows(i)("LTGovtSecurities").ToString))                     'Investment in government or Trust securities
                sprBSFirm_Sheet1.Cells(50, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTDebuntureBonds")), 0, dtPartner.Rows(i)("LTDebuntureBonds").ToString))                     'Investment in securities Issued by body corporate
                sprBSFirm_Sheet1.Cells(51, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTMutualFund")), 0, dtPartner.Rows(i)("LTMutualFund").ToString))                               'Investment in units of mutual fund
                sprBSFirm_Sheet1.Cells(52, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("LTOther")), 0, dtPartner.Rows(i)("LTOther").ToString))                                      'Other long term investments
                sprBSFirm_Sheet1.Cells(56, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("STListedEquity")), 0, dtPartner.Rows(i)("STListedEquity").ToString))
                sprBSFirm_Sheet1.Cells(57, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("STUnlistedEquity")), 0, dtPartner.Rows(i)("STUnlistedEquity").ToString))
                sprBSFirm_Sheet1.Cells(59, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("STPreferenceShares")), 0, dtPartner.Rows(i)("STPreferenceShares").ToString))                  'Investment in Short term preference shares
                sprBSFirm_Sheet1.Cells(60, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("STGovtSecurities")), 0, dtPartner.Rows(i)("STGovtSecurities").ToString))                     'Investment in Short term Government or Trust Security
                sprBSFirm_Sheet1.Cells(61, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("STDebuntureBonds")), 0, dtPartner.Rows(i)("STDebuntureBonds").ToString))                     'Investment in Short term securities issued by body corporate
                sprBSFirm_Sheet1.Cells(62, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("STMutualFunds")), 0, dtPartner.Rows(i)("STMutualFunds").ToString))                               'Investment in Short term units of mutual fund
                sprBSFirm_Sheet1.Cells(63, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("STOthers")), 0, dtPartner.Rows(i)("STOthers").ToString))                                      'Other short term investments
                sprBSFirm_Sheet1.Cells(69, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CARawMaterial")), 0, dtPartner.Rows(i)("CARawMaterial").ToString))                           'Current Assets RawMaterials
                sprBSFirm_Sheet1.Cells(70, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAWorkInProgress")), 0, dtPartner.Rows(i)("CAWorkInProgress").ToString))                     'Current Assets WorkInProgress
                sprBSFirm_Sheet1.Cells(71, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAFinishedGoods")), 0, dtPartner.Rows(i)("CAFinishedGoods").ToString))                        'Current Assets Finish Goods
                sprBSFirm_Sheet1.Cells(72, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAStockInTrade")), 0, dtPartner.Rows(i)("CAStockInTrade").ToString))                            'Current Assets Stock in Trade
                sprBSFirm_Sheet1.Cells(73, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAStoreConsumable")), 0, dtPartner.Rows(i)("CAStoreConsumable").ToString))                     'Current Assets Store and Consumable Goods
                sprBSFirm_Sheet1.Cells(74, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CALooseTools")), 0, dtPartner.Rows(i)("CALooseTools").ToString))                              'Current Assets Other Loose Tools
                sprBSFirm_Sheet1.Cells(75, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAOthers")), 0, dtPartner.Rows(i)("CAOthers").ToString))                                      'Current Assets Other 
                sprBSFirm_Sheet1.Cells(78, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CASDOutstandingMoreThanYr")), 0, dtPartner.Rows(i)("CASDOutstandingMoreThanYr").ToString))    'Sundry Debtors outstanding more than one year
                sprBSFirm_Sheet1.Cells(79, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CASDOthers")), 0, dtPartner.Rows(i)("CASDOthers").ToString))                              'Sundry Debtors other
                sprBSFirm_Sheet1.Cells(82, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CABalanceWithBank")), 0, dtPartner.Rows(i)("CABalanceWithBank").ToString))                  'Current Assets Cash and Bank Balances Balance with Bank
                sprBSFirm_Sheet1.Cells(83, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CACashInHand")), 0, dtPartner.Rows(i)("CACashInHand").ToString))                              'Current Assets Cash and Bank Balances Cash in Hand
                ' Row 84 sits after bank balance in row 82 and cash in hand in row 83, and row 86
                ' receives CAOthCurAssets. The mixed casing of dtpartner and IIF here refers to
                ' the same variable and function, because Visual Basic identifiers are
                ' case-insensitive.
                sprBSFirm_Sheet1.Cells(84, col).Text = Val(IIF(IsDBNull(dtpartner.Rows(i)("CACBBOthers")), 0, dtpartner.Rows(i)("CACBBOthers").ToString))
                sprBSFirm_Sheet1.Cells(86, col).Text = Val(IIF(IsDBNull(dtPartner.Rows(i)("CAOthCurAssets")), 0, dtpartner.Rows(i)("CAOthCurAssets").ToString))
                sprBSFirm_Sheet1.Cells(89, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAAdvanceRecoverable")), 0, dtPartner.Rows(i)("CAAdvanceRecoverable").ToString))              ' Advance recoverable in Cash
                sprBSFirm_Sheet1.Cells(90, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CADeposits")), 0, dtPartner.Rows(i)("CADeposits").ToString))                                 ' Advances Others Deposit
                sprBSFirm_Sheet1.Cells(91, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CABalWithRevenueAuth")), 0, dtPartner.Rows(i)("CABalWithRevenueAuth").ToString))            ' Advances Others Balance with Revenue authorities
                sprBSFirm_Sheet1.Cells(94, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAForBussPurpose")), 0, dtPartner.Rows(i)("CAForBussPurpose").ToString))                     'Loans and advances Considered good for business purpose
                sprBSFirm_Sheet1.Cells(95, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CANotForBussPurpose")), 0, dtPartner.Rows(i)("CANotForBussPurpose").ToString))                 'Loans and advances Considered good Not for business purpose
                sprBSFirm_Sheet1.Cells(100, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAOutstandingMoreThanYr")), 0, dtPartner.Rows(i)("CAOutstandingMoreThanYr").ToString))     'Outstanding for more than one year
                sprBSFirm_Sheet1.Cells(101, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CACurrentLiabilityOthers")), 0, dtPartner.Rows(i)("CACurrentLiabilityOthers").ToString))       'Current liabilities Others
                sprBSFirm_Sheet1.Cells(103, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CALeasedLiabilityAssets")), 0, dtPartner.Rows(i)("CALeasedLiabilityAssets").ToString))         'Liability for leased assets
                sprBSFirm_Sheet1.Cells(104, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAInterestAccured")), 0, dtPartner.Rows(i)("CAInterestAccured").ToString))                  'Interest accrued
                sprBSFirm_Sheet1.Cells(105, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAIntrAccuredNotDueLoan")), 0, dtPartner.Rows(i)("CAIntrAccuredNotDueLoan").ToString))                  'Interest accrued but not due on loans
                sprBSFirm_Sheet1.Cells(106, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAIncomeRcvdInAdvance")), 0, dtPartner.Rows(i)("CAIncomeRcvdInAdvance").ToString))         'Income received in advance
                ' Row 107 follows income received in advance in row 106 and closes the block of
                ' current-liability rows before the provisions, which start at row 110.
                sprBSFirm_Sheet1.Cells(107, col).Text = Val(IIF(IsDBNull(dtPartner.Rows(i)("CAOTHERPayable")), 0, dtpartner.Rows(i)("CAOTHERPayable").ToString))
                sprBSFirm_Sheet1.Cells(110, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAIncomeTaxProvision")), 0, dtPartner.Rows(i)("CAIncomeTaxProvision").ToString))           'Income Tax Provision
                sprBSFirm_Sheet1.Cells(111, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAWealthTaxProvision")), 0, dtPartner.Rows(i)("CAWealthTaxProvision").ToString))              'Wealth Tax Provision
                sprBSFirm_Sheet1.Cells(112, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CALeaveEncashmentProvision")), 0, dtPartner.Rows(i)("CALeaveEncashmentProvision").ToString))    'Leave Encashment Provision
                sprBSFirm_Sheet1.Cells(113, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("CAOtherProvision")), 0, dtPartner.Rows(i)("CAOtherProvision").ToString))                    'Other Provision
                sprBSFirm_Sheet1.Cells(117, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("MiscExpendNotWrittenOFF")), 0, dtPartner.Rows(i)("MiscExpendNotWrittenOFF").ToString))    'Misc. Expenditure not written off
                sprBSFirm_Sheet1.Cells(118, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("DeferredTaxAssets")), 0, dtPartner.Rows(i)("DeferredTaxAssets").ToString))
                sprBSFirm_Sheet1.Cells(119, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("ProfitLossAccount")), 0, dtPartner.Rows(i)("ProfitLossAccount").ToString))                   'Balance as per profit and loss account
                ' Rows 123 to 126 take their totals directly from the stored record rather than
                ' adding up the rows above. If the detail rows change, these totals change only
                ' when the record itself is updated.
                sprBSFirm_Sheet1.Cells(123, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("TotalSundryDebtor")), 0, dtPartner.Rows(i)("TotalSundryDebtor").ToString))                  'Total Sundry Debtor
                sprBSFirm_Sheet1.Cells(124, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("TotalSundryCreditor")), 0, dtPartner.Rows(i)("TotalSundryCreditor").ToString))            'Total Sundry Creditor
                sprBSFirm_Sheet1.Cells(125, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("TotalStockInTrade")), 0, dtPartner.Rows(i)("TotalStockInTrade").ToString))               'Total Stock in Trade
                sprBSFirm_Sheet1.Cells(126, col).Text = Val(IIf(IsDBNull(dtPartner.Rows(i)("TotalCashBalance")), 0, dtPartner.Rows(i)("TotalCashBalance").ToString))                           'Total Cash Balance
            Next
        Else
            ' With no stored record, only gross block and depreciation are filled, by calling the
            ' two Populate functions with the same year. These results go to Value rather than
            ' Text. Every other cell in this column keeps whatever it held before the call, so
            ' stale figures from an earlier load can remain.
            sprBSFirm_Sheet1.Cells(36, col).Value = Val(PopulateGrossBlock(StrFY.ToString))
            ' Val requires the returned depreciation to convert to a string it can parse. Anything
            ' without leading digits ends up as 0 in row 37.
            sprBSFirm_Sheet1.Cells(37, col).Value = Val(PopulateDepreciationValue(StrFY.ToString))
        End If
        ' Stops the recursion. The nested call below passes strPreFY, so it reaches this line and
        ' returns, which limits the depth to one extra call. A top-level call made with strPreFY
        ' also ends here, after filling column 7.
        If StrFY = DorraRex.strPreFY Then Exit Sub
        ' When the previous year is "2013-14", its column is filled by LoadPRYearDataFirmBS
        ' instead of by another FinBSFirm query through this method.
        If DorraRex.strPreFY = "2013-14" Then
            LoadPRYearDataFirmBS()
        Else
            ' The nested call overwrites the shared StrSql and sets col to 7. dtPartner is local,
            ' so this call's table is not affected. The previous year then goes through the same
            ' copy-or-fallback path before stopping at the exit check.
            LoadFirmBS(DorraRex.strPreFY)
        End If
    End Sub

End Class
