' Writes a balance sheet into an XML document, reading numbers from one column of the balance
' sheet grid and writing each as a nested element. The method opens a PARTA_BS element and builds
' three blocks inside it: sources of funds, application of funds, and a block for cases with no
' books of account. It then closes everything it opened. The caller must have the writer
' positioned where this section belongs and owns the rest of the document. Every element name gets
' the prefix passed in as STRVAR.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR317
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each cell goes through Val, so a blank cell gives 0 and text with leading digits keeps only
	''' that number, e.g. "12abc" gives 12. With Option Strict Off, the resulting Double becomes the
	''' element text implicitly, so 1500.5 is written as "1500.5". Totals are taken from the grid as
	''' they stand; nothing here adds the parts up or checks them against each other.
	''' </summary>
	Private Sub GeneratePartA_BS(ByRef textWriter As System.xml.XmlTextWriter, ByVal STRVAR As String)
        textWriter.WriteStartElement(STRVAR & "PARTA_BS")
        ' Every value is read from this one column, so changing it moves the whole section to
        ' another column of the grid.
        Dim CNT = 6
        textWriter.WriteStartElement(STRVAR & "FundSrc")
        textWriter.WriteStartElement(STRVAR & "PropFund")
        ' Row numbers are fixed per element and skip rows that are not read (row 2 here, between
        ' capital and the reserve lines), so inserting or removing a grid row shifts every later
        ' element onto the wrong figure.
        textWriter.WriteElementString(STRVAR & "PropCap", Val(sprBalanceSheet_Sheet1.Cells(1, CNT).Value))
        textWriter.WriteStartElement(STRVAR & "ResrNSurp")
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(3, CNT).Value))
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(4, CNT).Value))
        textWriter.WriteElementString(STRVAR & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(5, CNT).Value))
        textWriter.WriteElementString(STRVAR & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(6, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(7, CNT).Value))
        ' Each WriteEndElement closes the most recently opened element, so the opens and closes
        ' must stay paired exactly; this one ends ResrNSurp before the proprietor fund total.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotPropFund", Val(sprBalanceSheet_Sheet1.Cells(8, CNT).Value))
        ' Closes PropFund; TotPropFund was written as its last child, not as a sibling.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LoanFunds")
        textWriter.WriteStartElement(STRVAR & "SecrLoan")
        ' Rows 10 and 12 are not read; the rupee loan block starts at row 13.
        textWriter.WriteElementString(STRVAR & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(11, CNT).Value))
        textWriter.WriteStartElement(STRVAR & "RupeeLoan")
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(13, CNT).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(14, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(15, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(16, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "UnsecrLoan")
        ' FrmBank and FrmOthrs repeat the names used under RupeeLoan; only the parent element and
        ' the rows (18 and 19 instead of 13 and 14) tell them apart.
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(18, CNT).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(19, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(20, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(21, CNT).Value))
        ' After LoanFunds closes, the deferred tax and the funds total are written directly under
        ' FundSrc.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(22, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(23, CNT).Value))
        textWriter.WriteEndElement()
        ' The application of funds block starts at row 25, one row after the last source total at
        ' row 23.
        textWriter.WriteStartElement(STRVAR & "FundApply")
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(25, CNT).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(26, CNT).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(27, CNT).Value))
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(28, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(29, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "Investments")
        textWriter.WriteStartElement(STRVAR & "LongTermInv")
        ' Rows 30 and 31 are not read; the long term investment lines start at row 32.
        textWriter.WriteElementString(STRVAR & "GovtOthSecQuoted", Val(sprBalanceSheet_Sheet1.Cells(32, CNT).Value))
        textWriter.WriteElementString(STRVAR & "GovOthSecUnQoted", Val(sprBalanceSheet_Sheet1.Cells(33, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(34, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "TradeInv")
        textWriter.WriteElementString(STRVAR & "EquityShares", Val(sprBalanceSheet_Sheet1.Cells(36, CNT).Value))
        textWriter.WriteElementString(STRVAR & "PreferShares", Val(sprBalanceSheet_Sheet1.Cells(37, CNT).Value))
        textWriter.WriteElementString(STRVAR & "Debenture", Val(sprBalanceSheet_Sheet1.Cells(38, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotTradeInv", Val(sprBalanceSheet_Sheet1.Cells(39, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(40, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "CurrAssetLoanAdv")
        textWriter.WriteStartElement(STRVAR & "CurrAsset")
        textWriter.WriteStartElement(STRVAR & "Inventories")
        ' Rows 41 to 43 are skipped, so the inventory lines begin at row 44 inside three freshly
        ' opened levels.
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(44, CNT).Value))
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(45, CNT).Value))
        textWriter.WriteElementString(STRVAR & "StkInProcess", Val(sprBalanceSheet_Sheet1.Cells(46, CNT).Value))
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(47, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(48, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "SndryDebtors", Val(sprBalanceSheet_Sheet1.Cells(49, CNT).Value))
        textWriter.WriteStartElement(STRVAR & "CashOrBankBal")
        textWriter.WriteElementString(STRVAR & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(51, CNT).Value))
        textWriter.WriteElementString(STRVAR & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(52, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(53, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(54, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(55, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LoanAdv")
        textWriter.WriteElementString(STRVAR & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(57, CNT).Value))
        textWriter.WriteElementString(STRVAR & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(58, CNT).Value))
        textWriter.WriteElementString(STRVAR & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(59, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(60, CNT).Value))
        textWriter.WriteEndElement()
        ' This total is written while CurrAssetLoanAdv is still open, so the current liabilities
        ' block that follows nests inside the same parent rather than beside it.
        textWriter.WriteElementString(STRVAR & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(61, CNT).Value))
        textWriter.WriteStartElement(STRVAR & "CurrLiabilitiesProv")
        textWriter.WriteStartElement(STRVAR & "CurrLiabilities")
        textWriter.WriteElementString(STRVAR & "SundryCred", Val(sprBalanceSheet_Sheet1.Cells(64, CNT).Value))
        textWriter.WriteElementString(STRVAR & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(65, CNT).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(66, CNT).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(67, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(68, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "Provisions")
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(70, CNT).Value))
        ' Row 71 is skipped between the tax provision and the leave, superannuation and gratuity
        ' provision.
        textWriter.WriteElementString(STRVAR & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(72, CNT).Value))
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(73, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(74, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(75, CNT).Value))
        textWriter.WriteEndElement()
        ' Net current assets come after the liabilities block has closed. The next WriteEndElement
        ' then ends CurrAssetLoanAdv.
        textWriter.WriteElementString(STRVAR & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(76, CNT).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "MiscAdjust")
        ' The miscellaneous adjustment rows (77 to 80) follow row 76 with no gap, unlike the
        ' blocks above.
        textWriter.WriteElementString(STRVAR & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(77, CNT).Value))
        textWriter.WriteElementString(STRVAR & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(78, CNT).Value))
        textWriter.WriteElementString(STRVAR & "AccumaltedLosses", Val(sprBalanceSheet_Sheet1.Cells(79, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(80, CNT).Value))
        textWriter.WriteEndElement()
        ' The last child of FundApply; the following WriteEndElement closes that block.
        textWriter.WriteElementString(STRVAR & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(81, CNT).Value))
        textWriter.WriteEndElement()
        ' Row 82 is skipped. This block is a sibling of FundSrc and FundApply, directly under
        ' PARTA_BS.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccBS")
        textWriter.WriteElementString(STRVAR & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(83, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(84, CNT).Value))
        textWriter.WriteElementString(STRVAR & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(85, CNT).Value))
        textWriter.WriteElementString(STRVAR & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(86, CNT).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_BS, leaving the writer at the same depth it had on entry, so the caller can
        ' continue with its next section.
        textWriter.WriteEndElement()

    End Sub
End Class
