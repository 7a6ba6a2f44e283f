' Writes a company balance sheet as one nested XML block by reading fixed cells of the on-screen
' balance-sheet grid and emitting each value as a leaf element. GeneratePartA_BS receives an
' XmlTextWriter already opened by the caller and adds a PARTA_BS subtree at the writer's current
' position. Every value comes from column 6 of sprBalanceSheet_Sheet1 at a hard-coded row, so the
' grid layout and the element order are tied together. Start and end calls must stay balanced,
' because each WriteEndElement closes whichever element was opened most recently.
Imports System.Xml
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient


Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller passes the writer ByRef and keeps ownership of it, so this method only appends
    ''' elements and neither flushes nor closes it. STRVAR is joined to the front of every element
    ''' name, so a single argument sets the prefix for the whole subtree.
    ''' </summary>
    Private Sub GeneratePartA_BS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' If any call fails, control jumps to ERR1 and the rest of the block is skipped. Elements
        ' opened before the failing line are then left unclosed in the caller's writer.
        On Error GoTo ERR1
        textWriter.WriteStartElement(STRVAR & "PARTA_BS")
        ' The single column index used for every cell read below, so changing it moves all values
        ' to another grid column at once.
        Dim lngSNo As Integer = 6
        textWriter.WriteStartElement(STRVAR & "FundSrc")
        textWriter.WriteStartElement(STRVAR & "PropFund")
        ' Val reads only the leading numeric part of the cell text and returns 0 for empty or
        ' non-numeric text. For example "1,200" gives 1, because Val stops at the comma. The
        ' resulting Double is then converted to the string written into the element.
        textWriter.WriteElementString(STRVAR & "PropCap", Val(sprBalanceSheet_Sheet1.Cells(1, lngSNo).Value))
        textWriter.WriteStartElement(STRVAR & "ResrNSurp")
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(3, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(4, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(5, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(6, lngSNo).Value))
        ' Totals are copied from the grid rather than summed here, so TotResrNSurp equals rows 3
        ' to 6 only if the grid has already computed it that way.
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(7, lngSNo).Value))
        textWriter.WriteEndElement()
        ' Written after ResrNSurp has been closed, so TotPropFund is a sibling of PropCap inside
        ' PropFund, not a child of the reserves.
        textWriter.WriteElementString(STRVAR & "TotPropFund", Val(sprBalanceSheet_Sheet1.Cells(8, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LoanFunds")
        textWriter.WriteStartElement(STRVAR & "SecrLoan")
        ' Rows with no value element, such as 9, 10 and 12 around here, are never read. Inserting
        ' a grid row shifts every later hard-coded index.
        textWriter.WriteElementString(STRVAR & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(11, lngSNo).Value))
        textWriter.WriteStartElement(STRVAR & "RupeeLoan")
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(13, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(14, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(15, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(16, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "UnsecrLoan")
        ' FrmBank and FrmOthrs reuse the names written under RupeeLoan. Only the parent element,
        ' UnsecrLoan here, tells the two pairs apart.
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(18, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(19, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(20, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(21, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(22, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(23, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "FundApply")
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(25, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(26, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(27, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(28, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(29, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "Investments")
        textWriter.WriteStartElement(STRVAR & "LongTermInv")
        textWriter.WriteElementString(STRVAR & "GovtOthSecQuoted", Val(sprBalanceSheet_Sheet1.Cells(32, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "GovOthSecUnQoted", Val(sprBalanceSheet_Sheet1.Cells(33, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(34, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "TradeInv")
        textWriter.WriteElementString(STRVAR & "EquityShares", Val(sprBalanceSheet_Sheet1.Cells(36, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "PreferShares", Val(sprBalanceSheet_Sheet1.Cells(37, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "Debenture", Val(sprBalanceSheet_Sheet1.Cells(38, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotTradeInv", Val(sprBalanceSheet_Sheet1.Cells(39, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(40, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "CurrAssetLoanAdv")
        textWriter.WriteStartElement(STRVAR & "CurrAsset")
        textWriter.WriteStartElement(STRVAR & "Inventories")
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(44, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(45, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "StkInProcess", Val(sprBalanceSheet_Sheet1.Cells(46, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(47, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(48, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "SndryDebtors", Val(sprBalanceSheet_Sheet1.Cells(49, lngSNo).Value))
        textWriter.WriteStartElement(STRVAR & "CashOrBankBal")
        textWriter.WriteElementString(STRVAR & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(51, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(52, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(53, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(54, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(55, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LoanAdv")
        textWriter.WriteElementString(STRVAR & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(57, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(58, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(59, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(60, lngSNo).Value))
        textWriter.WriteEndElement()
        ' LoanAdv is closed, but CurrAssetLoanAdv is still open. So this total, and the
        ' CurrLiabilitiesProv group that follows, are both nested inside CurrAssetLoanAdv.
        textWriter.WriteElementString(STRVAR & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(61, lngSNo).Value))
        textWriter.WriteStartElement(STRVAR & "CurrLiabilitiesProv")
        textWriter.WriteStartElement(STRVAR & "CurrLiabilities")
        textWriter.WriteElementString(STRVAR & "SundryCred", Val(sprBalanceSheet_Sheet1.Cells(64, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(65, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(66, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(67, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(68, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "Provisions")
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(70, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "WTProvision", Val(sprBalanceSheet_Sheet1.Cells(71, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(72, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(73, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(74, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(75, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(76, lngSNo).Value))
        textWriter.WriteEndElement()
        ' MiscAdjust opens directly under FundApply, because CurrAssetLoanAdv was closed on the
        ' previous line.
        textWriter.WriteStartElement(STRVAR & "MiscAdjust")
        textWriter.WriteElementString(STRVAR & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(77, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(78, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "AccumaltedLosses", Val(sprBalanceSheet_Sheet1.Cells(79, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(80, lngSNo).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(81, lngSNo).Value))
        textWriter.WriteEndElement()
        ' Opened after FundApply has closed, so this group is a direct child of PARTA_BS. It reads
        ' rows 83 to 86, past the last FundApply row, 81.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccBS")
        textWriter.WriteElementString(STRVAR & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(83, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(84, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(85, lngSNo).Value))
        textWriter.WriteElementString(STRVAR & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(86, lngSNo).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_BS, leaving the writer at the same depth as when the method was called.
        ' This only holds while every start element above has a matching end.
        textWriter.WriteEndElement()

' The success path falls through to here, and the error path resumes here, so both leave through
' one exit.
ExitPart:
        Exit Sub
ERR1:
        ' Records the failure under the form and method name, and ReportErrors then surfaces it.
        ' Neither call rethrows, so the caller gets no exception and keeps writing.
        Call ClsError.LogError("frmITR416 - GeneratePartA_BS")
        Call ClsError.ReportErrors()
        ' Resume clears the active error before leaving, so the caller carries on with a writer
        ' holding a partly written PARTA_BS.
        Resume ExitPart
    End Sub

End Class
