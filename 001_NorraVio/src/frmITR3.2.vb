' Writes the balance sheet section of an XML document by reading one fixed column of the balance
' sheet grid, row by row. Each cell becomes a leaf element inside a tree of nested group elements.
' Every element name is the caller's STRVAR text followed by a fixed name, and every value passes
' through Val, so the XML carries numbers parsed from the cells rather than their raw text. Totals
' are copied from their own grid rows and are never added up here. The caller supplies an open
' XmlTextWriter, and the method leaves it just after the closed balance sheet element.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Imports Microsoft.Office.Interop
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "ITR3 XML Generation"
    'Balance Sheet
    'Part A OR Description Wise
    Private Sub GeneratePartA_BS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        'Start Balance Sheet
        textWriter.WriteStartElement(STRVAR & "PARTA_BS")
        ' Column index shared by every Cells(row, i) read below. All values come from this one
        ' column, so changing it moves the whole section to another column of the grid.
        Dim i As Integer = 6
        'Start Sources of Funds
        textWriter.WriteStartElement(STRVAR & "FundSrc")

        'Start Own Funds
        textWriter.WriteStartElement(STRVAR & "PropFund")
        ' Cells takes the row first and the column second, so this reads row 1 of column 6. Val
        ' turns the cell into a Double, and with Option Strict Off that Double is converted
        ' implicitly to the string WriteElementString needs; for example a cell holding "2500"
        ' yields the text 2500.
        textWriter.WriteElementString(STRVAR & "PropCap", Val(sprBalanceSheet_Sheet1.Cells(1, i).Value))

        'Start Reserve & Surplus
        textWriter.WriteStartElement(STRVAR & "ResrNSurp")
        ' Row 2 is not read, and the reserve rows start at 3. Rows skipped between groups
        ' throughout this method are never written, so only the rows listed here reach the XML.
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(3, i).Value))
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(4, i).Value))
        textWriter.WriteElementString(STRVAR & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(5, i).Value))
        textWriter.WriteElementString(STRVAR & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(6, i).Value))
        ' The total comes straight from row 7 and is not checked against rows 3 to 6. If those
        ' hold 100, 200, 0 and 50 while row 7 holds 300, the XML carries 300 alongside parts that
        ' add to 350, so the sheet must keep its own totals consistent.
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(7, i).Value))
        'End of Reserve & Surplus
        textWriter.WriteEndElement()
        ' Written after ResrNSurp is closed, so the own funds total sits beside the reserves group
        ' inside PropFund, not within it.
        textWriter.WriteElementString(STRVAR & "TotPropFund", Val(sprBalanceSheet_Sheet1.Cells(8, i).Value))
        'End of Own Funds
        textWriter.WriteEndElement()

        'Start Loan Funds
        textWriter.WriteStartElement(STRVAR & "LoanFunds")
        'Start With Description
        'Start Secured Loan
        textWriter.WriteStartElement(STRVAR & "SecrLoan")
        ' Rows 9 and 10 are skipped, and secured loan amounts begin at row 11.
        textWriter.WriteElementString(STRVAR & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(11, i).Value))

        'Start Rupee Loan
        textWriter.WriteStartElement(STRVAR & "RupeeLoan")
        ' FrmBank and FrmOthrs also appear under UnsecrLoan. The two pairs stay distinct only
        ' through their parent element: RupeeLoan here, read from rows 13 and 14, and UnsecrLoan
        ' below, read from rows 18 and 19.
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(13, i).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(14, i).Value))
        textWriter.WriteElementString(STRVAR & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(15, i).Value))
        'End of Rupee Loan
        textWriter.WriteEndElement()

        ' Written after RupeeLoan is closed, so the secured total is a sibling of RupeeLoan within
        ' SecrLoan.
        textWriter.WriteElementString(STRVAR & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(16, i).Value))
        'End of Secured Loan
        textWriter.WriteEndElement()


        'Start Unsecured Loan
        textWriter.WriteStartElement(STRVAR & "UnsecrLoan")
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(18, i).Value))
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(19, i).Value))
        textWriter.WriteElementString(STRVAR & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(20, i).Value))
        'End of Unsecured Loan
        textWriter.WriteEndElement()
        'End of With Description
        textWriter.WriteElementString(STRVAR & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(21, i).Value))
        'End of Loan Funds
        textWriter.WriteEndElement()

        ' These two rows are written directly under FundSrc after LoanFunds closes, finishing the
        ' sources side with row 23 as its total.
        textWriter.WriteElementString(STRVAR & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(22, i).Value))
        textWriter.WriteElementString(STRVAR & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(23, i).Value))
        'End of Source of Funds
        textWriter.WriteEndElement()

        'Start Application of Funds
        textWriter.WriteStartElement(STRVAR & "FundApply")
        'Start Fixed Assets
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        ' Application of funds starts at row 25, after row 24 is skipped. Each subgroup is opened,
        ' filled and closed before the next one starts, because WriteEndElement closes the most
        ' recently opened element.
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(25, i).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(26, i).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(27, i).Value))
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(28, i).Value))
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(29, i).Value))
        'End of Fixed Assets
        textWriter.WriteEndElement()

        'Start Investments
        textWriter.WriteStartElement(STRVAR & "Investments")
        'Start Long Term Investments
        textWriter.WriteStartElement(STRVAR & "LongTermInv")
        ' Rows 30 and 31 are skipped between the fixed asset total and the first long-term
        ' investment row.
        textWriter.WriteElementString(STRVAR & "GovtOthSecQuoted", Val(sprBalanceSheet_Sheet1.Cells(32, i).Value))
        textWriter.WriteElementString(STRVAR & "GovOthSecUnQoted", Val(sprBalanceSheet_Sheet1.Cells(33, i).Value))
        textWriter.WriteElementString(STRVAR & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(34, i).Value))
        'End of Long Term Investments
        textWriter.WriteEndElement()

        'Start Trade Investments
        textWriter.WriteStartElement(STRVAR & "TradeInv")
        textWriter.WriteElementString(STRVAR & "EquityShares", Val(sprBalanceSheet_Sheet1.Cells(36, i).Value))
        textWriter.WriteElementString(STRVAR & "PreferShares", Val(sprBalanceSheet_Sheet1.Cells(37, i).Value))
        textWriter.WriteElementString(STRVAR & "Debenture", Val(sprBalanceSheet_Sheet1.Cells(38, i).Value))
        textWriter.WriteElementString(STRVAR & "TotTradeInv", Val(sprBalanceSheet_Sheet1.Cells(39, i).Value))
        'End of Trade Investments
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(40, i).Value))
        'End of Investments
        textWriter.WriteEndElement()

        'Start Current Assets, Loans & Advances
        textWriter.WriteStartElement(STRVAR & "CurrAssetLoanAdv")
        'Start Current Asset
        textWriter.WriteStartElement(STRVAR & "CurrAsset")
        'Start Inventories
        textWriter.WriteStartElement(STRVAR & "Inventories")
        ' Rows 41 to 43 are skipped. Three groups are open at this point, CurrAssetLoanAdv,
        ' CurrAsset and Inventories, and they are closed in reverse order.
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(44, i).Value))
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(45, i).Value))
        textWriter.WriteElementString(STRVAR & "StkInProcess", Val(sprBalanceSheet_Sheet1.Cells(46, i).Value))
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(47, i).Value))
        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(48, i).Value))
        'End of Inventories
        textWriter.WriteEndElement()

        ' Sundry debtors sit directly under CurrAsset, between the Inventories and CashOrBankBal
        ' groups, so the order of these calls fixes the order in the output.
        textWriter.WriteElementString(STRVAR & "SndryDebtors", Val(sprBalanceSheet_Sheet1.Cells(49, i).Value))
        'Start Cash Balance
        textWriter.WriteStartElement(STRVAR & "CashOrBankBal")
        textWriter.WriteElementString(STRVAR & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(51, i).Value))
        textWriter.WriteElementString(STRVAR & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(52, i).Value))
        textWriter.WriteElementString(STRVAR & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(53, i).Value))
        'End of Cash Balance
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(54, i).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(55, i).Value))
        'End of Current Asset
        textWriter.WriteEndElement()

        'Start Loan Advances
        textWriter.WriteStartElement(STRVAR & "LoanAdv")
        textWriter.WriteElementString(STRVAR & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(57, i).Value))
        textWriter.WriteElementString(STRVAR & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(58, i).Value))
        textWriter.WriteElementString(STRVAR & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(59, i).Value))
        textWriter.WriteElementString(STRVAR & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(60, i).Value))
        'End of Loan Advances
        textWriter.WriteEndElement()

        ' CurrAssetLoanAdv stays open after this total. As a result, the current liabilities and
        ' provisions group that follows is nested inside it rather than placed beside it.
        textWriter.WriteElementString(STRVAR & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(61, i).Value))


        'Start Current Liabilities & Provisions
        textWriter.WriteStartElement(STRVAR & "CurrLiabilitiesProv")
        'Start Current Liabilities
        textWriter.WriteStartElement(STRVAR & "CurrLiabilities")
        ' Rows 62 and 63 are skipped, and liabilities start at row 64.
        textWriter.WriteElementString(STRVAR & "SundryCred", Val(sprBalanceSheet_Sheet1.Cells(64, i).Value))
        textWriter.WriteElementString(STRVAR & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(65, i).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(66, i).Value))
        textWriter.WriteElementString(STRVAR & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(67, i).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(68, i).Value))
        'End of Current Liabilities
        textWriter.WriteEndElement()

        'Start Provisions
        textWriter.WriteStartElement(STRVAR & "Provisions")
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(70, i).Value))
        textWriter.WriteElementString(STRVAR & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(71, i).Value))
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(72, i).Value))
        textWriter.WriteElementString(STRVAR & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(73, i).Value))
        'End of Provisions
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(74, i).Value))
        'End of Current Liabilities & Provisions
        textWriter.WriteEndElement()

        ' Last child of CurrAssetLoanAdv, written after the liabilities group closes. The end call
        ' after it closes CurrAssetLoanAdv, and adding or removing any WriteEndElement above would
        ' move every later element to a different parent.
        textWriter.WriteElementString(STRVAR & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(75, i).Value))
        'End of Current Assets, Loans & Advances
        textWriter.WriteEndElement()

        'Start Miscellaneous Expenditure (not w/off or adjusted)
        textWriter.WriteStartElement(STRVAR & "MiscAdjust")
        ' MiscAdjust is a direct child of FundApply, placed after the current assets group. It
        ' ends with its total from row 79, before the grand total at row 80.
        textWriter.WriteElementString(STRVAR & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(76, i).Value))
        textWriter.WriteElementString(STRVAR & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(77, i).Value))
        textWriter.WriteElementString(STRVAR & "AccumaltedLosses", Val(sprBalanceSheet_Sheet1.Cells(78, i).Value))
        textWriter.WriteElementString(STRVAR & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(79, i).Value))
        'End of Miscellaneous Expenditure (not w/off or adjusted)
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(80, i).Value))
        'End of Application of Funds
        textWriter.WriteEndElement()


        'Start No. of Books of Account Balance Sheet
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccBS")
        ' Row 81 is skipped. These four amounts go into their own group after FundApply closes, as
        ' the last child of PARTA_BS.
        textWriter.WriteElementString(STRVAR & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(82, i).Value))
        textWriter.WriteElementString(STRVAR & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(83, i).Value))
        textWriter.WriteElementString(STRVAR & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(84, i).Value))
        textWriter.WriteElementString(STRVAR & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(85, i).Value))
        'End of No. of Books of Account Balance Sheet
        textWriter.WriteEndElement()


        ' Closes PARTA_BS itself, matching the first start call; at this point every element
        ' opened in this method has been closed.
        textWriter.WriteEndElement()
        'End of Balance Sheet
    End Sub


#End Region
End Class
