' Writes the balance sheet part of the return as nested XML by reading one value column of the
' balance sheet grid row by row and emitting each cell as an element. GeneratePartA_BS opens a
' PARTA_BS element on the writer it is handed and fills it with funding sources, application of
' funds and a block of no-books-of-account figures. It then closes that element, leaving the
' writer at the depth it found it. Every element name gets the same STRVAR prefix and every number
' passes through Val, so the grid's row layout and the element order here must change together.
Imports System.Data.SqlClient
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.Math


Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a complete, balanced subtree, and later writes continue after its closing tag. The
    ''' caller owns the writer and must have it positioned where a PARTA_BS element is allowed. Each
    ''' WriteStartElement pairs with a WriteEndElement further down, so moving or removing one call
    ''' reparents every element that follows.
    ''' </summary>
    Private Sub GeneratePartA_BS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)

        textWriter.WriteStartElement(STRVAR & "PARTA_BS")

        ' All values come from this single column, and each element below has a hard-coded row, so
        ' inserting a row into the grid shifts every later mapping.
        Dim ValueCol As Integer = 6
        textWriter.WriteStartElement(STRVAR & "FundSrc")
        textWriter.WriteStartElement(STRVAR & "PropFund")
        ' Val parses the cell's leading numeric text and stops at the first character it cannot
        ' read, so an entry of "12,500" yields 12 and a non-numeric entry yields 0. The resulting
        ' Double then becomes the element's text.
        textWriter.WriteElementString(STRVAR & "PropCap", Val(sprBalanceSheet_Sheet1.Cells(1, ValueCol).Value))

        ' Row 2 is not read; reserves and surplus start at row 3.
        textWriter.WriteStartElement(STRVAR & "ResrNSurp")
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(3, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(4, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(5, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(6, ValueCol).Value))
        ' The total is copied from the grid, not summed from rows 3 to 6, so the XML total agrees
        ' with its parts only if the grid's does; the same holds for every Tot element below.
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(7, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotPropFund", Val(sprBalanceSheet_Sheet1.Cells(8, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LoanFunds")

        textWriter.WriteStartElement(STRVAR & "SecrLoan")
        ' Rows 9, 10 and 12 are skipped. Secured loans begin with the foreign currency loan at row
        ' 11, and rupee loans are nested one level deeper.
        textWriter.WriteElementString(STRVAR & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(11, ValueCol).Value))

        textWriter.WriteStartElement(STRVAR & "RupeeLoan")
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(13, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(14, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(15, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(16, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "UnsecrLoan")
        ' FrmBank and FrmOthrs reuse the names written under RupeeLoan, and only the enclosing
        ' UnsecrLoan element tells them apart.
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(18, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(19, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(20, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(21, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Deferred tax is written after LoanFunds closes, directly under FundSrc, so it is a
        ' sibling of PropFund and LoanFunds rather than part of loans.
        textWriter.WriteElementString(STRVAR & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(22, ValueCol).Value))

        textWriter.WriteElementString(STRVAR & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(23, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Application of funds starts at row 25; row 24 is not read.
        textWriter.WriteStartElement(STRVAR & "FundApply")
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(25, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(26, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(27, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(28, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(29, ValueCol).Value))

        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Investments")

        textWriter.WriteStartElement(STRVAR & "LongTermInv")
        ' Rows 30, 31 and 35 are not read.
        textWriter.WriteElementString(STRVAR & "GovtOthSecQuoted", Val(sprBalanceSheet_Sheet1.Cells(32, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "GovOthSecUnQoted", Val(sprBalanceSheet_Sheet1.Cells(33, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(34, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "TradeInv")
        textWriter.WriteElementString(STRVAR & "EquityShares", Val(sprBalanceSheet_Sheet1.Cells(36, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "PreferShares", Val(sprBalanceSheet_Sheet1.Cells(37, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "Debenture", Val(sprBalanceSheet_Sheet1.Cells(38, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotTradeInv", Val(sprBalanceSheet_Sheet1.Cells(39, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(40, ValueCol).Value))
        textWriter.WriteEndElement()


        ' This element stays open until after NetCurrAsset. It holds current assets and loans and
        ' advances, and also the current liabilities and provisions block and the net current
        ' asset figure.
        textWriter.WriteStartElement(STRVAR & "CurrAssetLoanAdv")

        textWriter.WriteStartElement(STRVAR & "CurrAsset")

        textWriter.WriteStartElement(STRVAR & "Inventories")
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(44, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(45, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "StkInProcess", Val(sprBalanceSheet_Sheet1.Cells(46, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(47, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(48, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Sundry debtors is a direct child of CurrAsset, written between the Inventories and
        ' CashOrBankBal groups, so its place in the order matters.
        textWriter.WriteElementString(STRVAR & "SndryDebtors", Val(sprBalanceSheet_Sheet1.Cells(49, ValueCol).Value))

        textWriter.WriteStartElement(STRVAR & "CashOrBankBal")
        textWriter.WriteElementString(STRVAR & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(51, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(52, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(53, ValueCol).Value))
        textWriter.WriteEndElement()


        textWriter.WriteElementString(STRVAR & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(54, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(55, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LoanAdv")
        textWriter.WriteElementString(STRVAR & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(57, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(58, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(59, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(60, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Rows 62 and 63 are skipped, and current liabilities start at row 64.
        textWriter.WriteElementString(STRVAR & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(61, ValueCol).Value))


        ' Opened while CurrAssetLoanAdv is still open, so this block is its child rather than a
        ' sibling; row 69 is skipped before provisions.
        textWriter.WriteStartElement(STRVAR & "CurrLiabilitiesProv")

        textWriter.WriteStartElement(STRVAR & "CurrLiabilities")
        textWriter.WriteElementString(STRVAR & "SundryCred", Val(sprBalanceSheet_Sheet1.Cells(64, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(65, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(66, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(67, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(68, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Provisions")
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(70, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(71, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(72, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(73, ValueCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(74, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Written after CurrLiabilitiesProv closes, so it is the last child of CurrAssetLoanAdv,
        ' and the next WriteEndElement closes that element.
        textWriter.WriteElementString(STRVAR & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(75, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Misc adjustments continue at row 76 with no skipped row and stay inside FundApply, which
        ' closes only after TotFundApply.
        textWriter.WriteStartElement(STRVAR & "MiscAdjust")
        textWriter.WriteElementString(STRVAR & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(76, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(77, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "AccumaltedLosses", Val(sprBalanceSheet_Sheet1.Cells(78, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(79, ValueCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(80, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Row 81 is skipped. This last group, rows 82 to 85, is a direct child of PARTA_BS,
        ' outside both FundSrc and FundApply.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccBS")

        textWriter.WriteElementString(STRVAR & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(82, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(83, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(84, ValueCol).Value))
        textWriter.WriteElementString(STRVAR & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(85, ValueCol).Value))
        textWriter.WriteEndElement()

        ' Closes PARTA_BS, returning the writer to the depth it had on entry.
        textWriter.WriteEndElement()

    End Sub

End Class
