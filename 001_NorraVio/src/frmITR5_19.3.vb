' Serializes the balance-sheet grid into a PARTA_BS XML fragment by reading a fixed list of rows
' from one column of the sheet and writing each value as a child element. The method shares the
' form's textWriter and strVar with the rest of the partial class. The writer must already be open
' and positioned where PARTA_BS belongs before GeneratePARTA_BS runs. The method opens and closes
' thirty elements in matched pairs, so the writer ends at the depth where it started. Every cell
' passes through Val, and totals are copied from the sheet as they are, not summed here.
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms.DataGridView
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits the whole PARTA_BS tree in a single pass, and the XML order is the order of the calls
    ''' below. Each WriteEndElement closes the element opened most recently, so the position of
    ''' every write decides its parent. Moving a line above or below an end call moves that value
    ''' into a different block.
    ''' </summary>
    Private Sub GeneratePARTA_BS()
        Dim intlndx As Integer
        ' This is the one column index used for every read below, so changing it shifts all values
        ' together, while the row numbers stay fixed. Any row not listed here is never read, so a
        ' sheet row that gets a value but has no matching line is left out of the XML.
        intlndx = 7
        ' Each element name is strVar joined to the tag name. The caller must set strVar before
        ' this runs, because the same prefix goes on every element the method writes.
        textWriter.WriteStartElement(strVar & "PARTA_BS")    'Start PARTA_BS
        textWriter.WriteStartElement(strVar & "FundSrc")    'Start FundSrc
        textWriter.WriteStartElement(strVar & "PartnerOrMemberFund")    'Start PartnerOrMemberFund
        ' Val reads digits from the start of the cell text, skips blanks and stops at the first
        ' character it cannot parse. So " 12 34" gives 1234, "1,200" gives 1, and empty or
        ' non-numeric text gives 0, and the XML always gets a number. The Double result is turned
        ' into the string written as the element text.
        textWriter.WriteElementString(strVar & "PartnerOrMemberCap", Val(sprBalanceSheet_Sheet1.Cells(2, intlndx).Value))
        textWriter.WriteStartElement(strVar & "ResrNSurp")    'Start ResrNSurp
        textWriter.WriteElementString(strVar & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(4, intlndx).Value))
        textWriter.WriteElementString(strVar & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(5, intlndx).Value))
        textWriter.WriteElementString(strVar & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(6, intlndx).Value))
        textWriter.WriteElementString(strVar & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(7, intlndx).Value))
        textWriter.WriteElementString(strVar & "CreditBalOfPLAccount", Val(sprBalanceSheet_Sheet1.Cells(8, intlndx).Value))
        ' TotResrNSurp is taken from row 9 and not computed from rows 4 to 8. It matches its parts
        ' only if the sheet's own values agree, and the same holds for every Tot element below.
        textWriter.WriteElementString(strVar & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(9, intlndx).Value))
        textWriter.WriteEndElement()    'End ResrNSurp
        ' This is written after ResrNSurp closes, so the total sits beside ResrNSurp inside
        ' PartnerOrMemberFund, not inside it.
        textWriter.WriteElementString(strVar & "TotPartnerOrMemberFund", Val(sprBalanceSheet_Sheet1.Cells(10, intlndx).Value))
        textWriter.WriteEndElement()    'End PartnerOrMemberFund

        textWriter.WriteStartElement(strVar & "LoanFunds")    'Start LoanFunds
        textWriter.WriteStartElement(strVar & "SecrLoan")    'Start SecrLoan
        textWriter.WriteElementString(strVar & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(13, intlndx).Value))
        textWriter.WriteStartElement(strVar & "RupeeLoan")    'Start RupeeLoan
        textWriter.WriteElementString(strVar & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(15, intlndx).Value))
        textWriter.WriteElementString(strVar & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(16, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(17, intlndx).Value))
        textWriter.WriteEndElement()    'End RupeeLoan
        textWriter.WriteElementString(strVar & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(18, intlndx).Value))
        textWriter.WriteEndElement()    'End SecrLoan
        textWriter.WriteStartElement(strVar & "UnsecrLoan")    'Start UnsecrLoan
        textWriter.WriteElementString(strVar & "ForeignCurrencyLoans", Val(sprBalanceSheet_Sheet1.Cells(20, intlndx).Value))
        ' This second RupeeLoan reads rows 22 to 25 and has one more child than the first,
        ' FrmPersonSpcfdUs40A2b, placed between FrmBank and FrmOthrs.
        textWriter.WriteStartElement(strVar & "RupeeLoan")    'Start RupeeLoan
        textWriter.WriteElementString(strVar & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(22, intlndx).Value))
        textWriter.WriteElementString(strVar & "FrmPersonSpcfdUs40A2b", Val(sprBalanceSheet_Sheet1.Cells(23, intlndx).Value))
        textWriter.WriteElementString(strVar & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(24, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(25, intlndx).Value))
        textWriter.WriteEndElement()    'End RupeeLoan
        textWriter.WriteElementString(strVar & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(26, intlndx).Value))
        textWriter.WriteEndElement()    'End UnsecrLoan
        ' TotLoanFund is written only after UnsecrLoan is closed and before LoanFunds is closed,
        ' so it is the last child of LoanFunds.
        textWriter.WriteElementString(strVar & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(27, intlndx).Value))
        textWriter.WriteEndElement()    'End LoanFunds
        ' DeferredTax comes after LoanFunds is closed, so it is a direct child of FundSrc, placed
        ' between LoanFunds and Advances.
        textWriter.WriteElementString(strVar & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(28, intlndx).Value))

        textWriter.WriteStartElement(strVar & "Advances")  'Start Advances
        textWriter.WriteElementString(strVar & "FrmPersonSpcfdUs40A2b", Val(sprBalanceSheet_Sheet1.Cells(30, intlndx).Value))
        textWriter.WriteElementString(strVar & "FrmOthers", Val(sprBalanceSheet_Sheet1.Cells(31, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotalAdvances", Val(sprBalanceSheet_Sheet1.Cells(32, intlndx).Value))
        textWriter.WriteEndElement()    'End Advances

        textWriter.WriteElementString(strVar & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(33, intlndx).Value))
        textWriter.WriteEndElement()    'End FundSrc

        textWriter.WriteStartElement(strVar & "FundApply")    'Start FundApply

        textWriter.WriteStartElement(strVar & "FixedAsset")    'Start FixedAsset

        ' The FundApply values start at row 36. Rows 34 and 35 are not read.
        textWriter.WriteElementString(strVar & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(36, intlndx).Value))
        textWriter.WriteElementString(strVar & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(37, intlndx).Value))
        textWriter.WriteElementString(strVar & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(38, intlndx).Value))
        textWriter.WriteElementString(strVar & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(39, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(40, intlndx).Value))
        textWriter.WriteEndElement()    'End FixedAsset
        textWriter.WriteStartElement(strVar & "Investments")    'Start Investments
        textWriter.WriteStartElement(strVar & "LongTermInv")    'Start LongTermInv
        textWriter.WriteElementString(strVar & "InvInProperty", Val(sprBalanceSheet_Sheet1.Cells(43, intlndx).Value))
        textWriter.WriteStartElement(strVar & "EquityInstruments")    'Start EquityInstruments

        textWriter.WriteElementString(strVar & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(45, intlndx).Value))
        textWriter.WriteElementString(strVar & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(46, intlndx).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprBalanceSheet_Sheet1.Cells(47, intlndx).Value))

        textWriter.WriteEndElement()    'End EquityInstruments
        ' PreferenceShares and the lines after it are written once EquityInstruments is closed, so
        ' they are siblings of it inside LongTermInv.
        textWriter.WriteElementString(strVar & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(48, intlndx).Value))
        textWriter.WriteElementString(strVar & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(49, intlndx).Value))
        textWriter.WriteElementString(strVar & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(50, intlndx).Value))
        textWriter.WriteElementString(strVar & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(51, intlndx).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(52, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(53, intlndx).Value))

        textWriter.WriteEndElement()    'End LongTermInv
        textWriter.WriteStartElement(strVar & "ShortTermInv")    'Start ShortTermInv
        textWriter.WriteStartElement(strVar & "EquityInstruments")    'Start EquityInstruments

        textWriter.WriteElementString(strVar & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(56, intlndx).Value))
        textWriter.WriteElementString(strVar & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(57, intlndx).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprBalanceSheet_Sheet1.Cells(58, intlndx).Value))

        textWriter.WriteEndElement()    'End EquityInstruments
        textWriter.WriteElementString(strVar & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(59, intlndx).Value))
        textWriter.WriteElementString(strVar & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(60, intlndx).Value))
        textWriter.WriteElementString(strVar & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(61, intlndx).Value))
        textWriter.WriteElementString(strVar & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(62, intlndx).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(63, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotShortTermInv", Val(sprBalanceSheet_Sheet1.Cells(64, intlndx).Value))

        textWriter.WriteEndElement()    'End ShortTermInv
        ' TotInvestments is written between the close of ShortTermInv and the close of
        ' Investments, so it ends up as the last child of Investments.
        textWriter.WriteElementString(strVar & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(65, intlndx).Value))
        textWriter.WriteEndElement()    'End Investments
        ' CurrAssetLoanAdv holds several parts in this order: CurrAsset, LoanAdv,
        ' TotCurrAssetLoanAdv, CurrLiabilitiesProv and NetCurrAsset. The liabilities block
        ' therefore lives inside this element and is not a sibling of it.
        textWriter.WriteStartElement(strVar & "CurrAssetLoanAdv")  'Start CurrAssetLoanAdv
        textWriter.WriteStartElement(strVar & "CurrAsset")    'Start CurrAsset
        textWriter.WriteStartElement(strVar & "Inventories")    'Start Inventories
        textWriter.WriteElementString(strVar & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(69, intlndx).Value))
        textWriter.WriteElementString(strVar & "WorkInProgress", Val(sprBalanceSheet_Sheet1.Cells(70, intlndx).Value))
        textWriter.WriteElementString(strVar & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(71, intlndx).Value))
        textWriter.WriteElementString(strVar & "StkInTrade", Val(sprBalanceSheet_Sheet1.Cells(72, intlndx).Value))
        textWriter.WriteElementString(strVar & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(73, intlndx).Value))
        textWriter.WriteElementString(strVar & "LooseTools", Val(sprBalanceSheet_Sheet1.Cells(74, intlndx).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(75, intlndx).Value))
        ' TotInventries is spelled as it stands. The tag text is exactly what goes into the XML,
        ' so changing the spelling changes the output element name.
        textWriter.WriteElementString(strVar & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(76, intlndx).Value))
        textWriter.WriteEndElement()    'End Inventories
        textWriter.WriteStartElement(strVar & "SundryDebtorDtls")    'Start SundryDebtorDtls
        textWriter.WriteElementString(strVar & "OutstandindMorethanOneYr", Val(sprBalanceSheet_Sheet1.Cells(78, intlndx).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(79, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotalSundryDebtors", Val(sprBalanceSheet_Sheet1.Cells(80, intlndx).Value))
        textWriter.WriteEndElement()    'End SundryDebtorDtls

        textWriter.WriteStartElement(strVar & "CashOrBankBal")    'Start CashOrBankBal
        textWriter.WriteElementString(strVar & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(82, intlndx).Value))
        textWriter.WriteElementString(strVar & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(83, intlndx).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(84, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(85, intlndx).Value))
        textWriter.WriteEndElement()    'End CashOrBankBal
        ' OthCurrAsset and TotCurrAsset are written after CashOrBankBal closes, so they are direct
        ' children of CurrAsset.
        textWriter.WriteElementString(strVar & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(86, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(87, intlndx).Value))
        textWriter.WriteEndElement()    'End CurrAsset

        textWriter.WriteStartElement(strVar & "LoanAdv")    'Start LoanAdv
        textWriter.WriteElementString(strVar & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(89, intlndx).Value))
        textWriter.WriteElementString(strVar & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(90, intlndx).Value))
        textWriter.WriteElementString(strVar & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(91, intlndx).Value))
        ' TotLoanAdv is written before the LoanAdvIncluded block opens. In the output, the total
        ' therefore comes before the two-way breakdown in rows 94 and 95.
        textWriter.WriteElementString(strVar & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(92, intlndx).Value))

        textWriter.WriteStartElement(strVar & "LoanAdvIncluded")    'Start LoanAdvIncluded
        textWriter.WriteElementString(strVar & "PurposeOFBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(94, intlndx).Value))
        textWriter.WriteElementString(strVar & "NotForPurposeOFBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(95, intlndx).Value))
        textWriter.WriteEndElement()    'End LoanAdvIncluded

        textWriter.WriteEndElement()    'End LoanAdv
        ' This total sits between LoanAdv and CurrLiabilitiesProv, inside CurrAssetLoanAdv. It is
        ' read from row 96, after the breakdown rows.
        textWriter.WriteElementString(strVar & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(96, intlndx).Value))
        textWriter.WriteStartElement(strVar & "CurrLiabilitiesProv")    'Start CurrLiabilitiesProv
        textWriter.WriteStartElement(strVar & "CurrLiabilities")    'Start CurrLiabilities
        textWriter.WriteStartElement(strVar & "SundryCreditorDtls")    'Start SundryCreditorDtls
        textWriter.WriteElementString(strVar & "OutstandindMorethanOneYr", Val(sprBalanceSheet_Sheet1.Cells(100, intlndx).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(101, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotalSundryCreditors", Val(sprBalanceSheet_Sheet1.Cells(102, intlndx).Value))
        textWriter.WriteEndElement()    'End SundryCreditorDtls
        ' The five lease, interest, advance-income and payables values are direct children of
        ' CurrLiabilities. They follow the SundryCreditorDtls block and come before
        ' TotCurrLiabilities.
        textWriter.WriteElementString(strVar & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(103, intlndx).Value))
        textWriter.WriteElementString(strVar & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(104, intlndx).Value))
        textWriter.WriteElementString(strVar & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(105, intlndx).Value))
        textWriter.WriteElementString(strVar & "IncRecvdInAdv", Val(sprBalanceSheet_Sheet1.Cells(106, intlndx).Value))
        textWriter.WriteElementString(strVar & "OtherPayables", Val(sprBalanceSheet_Sheet1.Cells(107, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(108, intlndx).Value))
        textWriter.WriteEndElement()    'End CurrLiabilities
        textWriter.WriteStartElement(strVar & "Provisions")    'Start Provisions
        ' Provisions reads rows 110, 112, 113 and 114, so row 111 is not written anywhere.
        textWriter.WriteElementString(strVar & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(110, intlndx).Value))
        textWriter.WriteElementString(strVar & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(112, intlndx).Value))
        textWriter.WriteElementString(strVar & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(113, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(114, intlndx).Value))
        textWriter.WriteEndElement()    'End Provisions
        textWriter.WriteElementString(strVar & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(115, intlndx).Value))
        textWriter.WriteEndElement()    'End CurrLiabilitiesProv
        ' NetCurrAsset is written after CurrLiabilitiesProv closes, so it is the last child of
        ' CurrAssetLoanAdv. Like the totals, it is taken as read from row 116.
        textWriter.WriteElementString(strVar & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(116, intlndx).Value))
        textWriter.WriteEndElement()    'End CurrAssetLoanAdv
        textWriter.WriteStartElement(strVar & "MiscAdjust")    'Start MiscAdjust
        textWriter.WriteElementString(strVar & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(117, intlndx).Value))
        textWriter.WriteElementString(strVar & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(118, intlndx).Value))
        textWriter.WriteElementString(strVar & "AccumultedLosses", Val(sprBalanceSheet_Sheet1.Cells(119, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(120, intlndx).Value))
        textWriter.WriteEndElement()    'End MiscAdjust
        textWriter.WriteElementString(strVar & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(121, intlndx).Value))
        textWriter.WriteEndElement()    'End FundApply

        ' NoBooksOfAccBS is a sibling of FundSrc and FundApply inside PARTA_BS. It reads rows 124
        ' to 127 in the same column, and rows 122 and 123 are skipped.
        textWriter.WriteStartElement(strVar & "NoBooksOfAccBS")    'Start NoBooksOfAccBS
        textWriter.WriteElementString(strVar & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(124, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(125, intlndx).Value))
        textWriter.WriteElementString(strVar & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(126, intlndx).Value))
        textWriter.WriteElementString(strVar & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(127, intlndx).Value))
        textWriter.WriteEndElement()    'End NoBooksOfAccBS

        textWriter.WriteEndElement()    'End PARTA_BS
    End Sub
End Class
