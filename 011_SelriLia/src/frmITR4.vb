' Writes the balance-sheet section of an XML document by reading one column of the balance-sheet
' grid row by row and writing each cell as a numeric element. The caller passes in an
' XmlTextWriter it has already positioned, and the routine adds one PARTA_BS element. How its
' children nest depends only on the order of its WriteStartElement and WriteEndElement calls. Each
' value passes through Val before it is written, so the XML carries a number even when a cell is
' blank or holds text. Errors go to the shared ClsError logging and reporting calls instead of
' reaching the caller.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Data.Odbc
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the whole PARTA_BS subtree onto the caller's writer and puts STRVAR, exactly as
    ''' given, in front of every element name; the caller opens and closes any enclosing elements.
    ''' Subtotals such as TotResrNSurp or TotFundApply are read from their own grid rows and not
    ''' summed here, so whatever those rows hold is written even if it differs from the sum of the
    ''' detail rows above them.
    ''' </summary>
    Private Sub GeneratePartA_BS(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Any exception from the grid or the writer jumps to PROC_ERR, which logs and reports it
        ' and then leaves the routine without rethrowing.
        On Error GoTo PROC_ERR

        'PartA_BS
        textWriter.WriteStartElement(STRVAR & "PARTA_BS")


        ' Column index used for every value below; all rows come from this one column, so changing
        ' it moves the whole section to another grid column at once.
        Dim intCtr As Integer
        ' Each cell then goes through Val, which reads leading digits and stops at the first
        ' character it cannot parse: "12abc" gives 12, "1,500" gives 1 because the comma ends
        ' parsing, and text with no leading number gives 0.
        intCtr = 6


        'FundSrc
        textWriter.WriteStartElement(STRVAR & "FundSrc")

        'PropFund
        textWriter.WriteStartElement(STRVAR & "PropFund")

        'PropCap
        textWriter.WriteElementString(STRVAR & "PropCap", Val(sprBalanceSheet_Sheet1.Cells(1, intCtr).Value))

        'ResrNSurp
        textWriter.WriteStartElement(STRVAR & "ResrNSurp")
        'RevResr
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(3, intCtr).Value))
        'CapResr
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(4, intCtr).Value))
        'StatResr
        textWriter.WriteElementString(STRVAR & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(5, intCtr).Value))
        'OthResr
        textWriter.WriteElementString(STRVAR & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(6, intCtr).Value))
        'TotResrNSurp
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(7, intCtr).Value))
        ' Closes ResrNSurp, so TotPropFund next is a sibling of ResrNSurp under PropFund; moving
        ' this call would put the total inside the reserves element.
        textWriter.WriteEndElement()

        'TotPropFund
        textWriter.WriteElementString(STRVAR & "TotPropFund", Val(sprBalanceSheet_Sheet1.Cells(8, intCtr).Value))
        ' Closes PropFund, so the LoanFunds element that follows sits directly under FundSrc.
        textWriter.WriteEndElement()

        'LoanFunds
        textWriter.WriteStartElement(STRVAR & "LoanFunds")

        'SecrLoan
        textWriter.WriteStartElement(STRVAR & "SecrLoan")

        'ForeignCurrLoan
        textWriter.WriteElementString(STRVAR & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(11, intCtr).Value))

        'RupeeLoan
        textWriter.WriteStartElement(STRVAR & "RupeeLoan")
        'FrmBank
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(13, intCtr).Value))
        'FrmOthrs
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(14, intCtr).Value))
        'TotRupeeLoan
        textWriter.WriteElementString(STRVAR & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(15, intCtr).Value))
        ' Closes RupeeLoan, leaving TotSecrLoan inside SecrLoan beside ForeignCurrLoan and
        ' RupeeLoan.
        textWriter.WriteEndElement()

        'TotSecrLoan
        textWriter.WriteElementString(STRVAR & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(16, intCtr).Value))
        ' Closes SecrLoan so that UnsecrLoan becomes its sibling under LoanFunds rather than its
        ' child.
        textWriter.WriteEndElement()

        'UnsecrLoan
        textWriter.WriteStartElement(STRVAR & "UnsecrLoan")
        'FrmBank
        textWriter.WriteElementString(STRVAR & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(18, intCtr).Value))
        'FrmOthrs
        textWriter.WriteElementString(STRVAR & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(19, intCtr).Value))
        'TotUnSecrLoan
        textWriter.WriteElementString(STRVAR & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(20, intCtr).Value))
        ' Closes UnsecrLoan, whose three children come from rows 18 to 20.
        textWriter.WriteEndElement()

        'TotLoanFund
        textWriter.WriteElementString(STRVAR & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(21, intCtr).Value))
        ' Closes LoanFunds after TotLoanFund, so DeferredTax and TotFundSrc are written as direct
        ' children of FundSrc.
        textWriter.WriteEndElement()

        'DeferredTax
        textWriter.WriteElementString(STRVAR & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(22, intCtr).Value))

        'TotFundSrc
        textWriter.WriteElementString(STRVAR & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(23, intCtr).Value))
        ' Closes FundSrc and ends the sources side; by this point rows 1 to 23 have been handled,
        ' and rows 2, 9, 10, 12 and 17 were never read.
        textWriter.WriteEndElement()

        'FundApply
        textWriter.WriteStartElement(STRVAR & "FundApply")

        'FixedAsset
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        'GrossBlock
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(25, intCtr).Value))
        'Depreciation
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(26, intCtr).Value))
        'NetBlock
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(27, intCtr).Value))
        'CapWrkProg
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(28, intCtr).Value))
        'TotFixedAsset
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(29, intCtr).Value))
        ' Closes FixedAsset after rows 25 to 29; row 24 is not read.
        textWriter.WriteEndElement()

        'Investments
        textWriter.WriteStartElement(STRVAR & "Investments")

        'LongTermInv
        textWriter.WriteStartElement(STRVAR & "LongTermInv")
        'GovtOthSecQuoted
        textWriter.WriteElementString(STRVAR & "GovtOthSecQuoted", Val(sprBalanceSheet_Sheet1.Cells(32, intCtr).Value))
        'GovOthSecUnQoted
        textWriter.WriteElementString(STRVAR & "GovOthSecUnQoted", Val(sprBalanceSheet_Sheet1.Cells(33, intCtr).Value))
        'TotLongTermInv
        textWriter.WriteElementString(STRVAR & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(34, intCtr).Value))
        ' Closes LongTermInv (rows 32 to 34), so the TradeInv element opened next is its sibling
        ' within Investments; rows 30 and 31 are not read.
        textWriter.WriteEndElement()

        'TradeInv
        textWriter.WriteStartElement(STRVAR & "TradeInv")
        'EquityShares
        textWriter.WriteElementString(STRVAR & "EquityShares", Val(sprBalanceSheet_Sheet1.Cells(36, intCtr).Value))
        'PreferShares
        textWriter.WriteElementString(STRVAR & "PreferShares", Val(sprBalanceSheet_Sheet1.Cells(37, intCtr).Value))
        'Debenture
        textWriter.WriteElementString(STRVAR & "Debenture", Val(sprBalanceSheet_Sheet1.Cells(38, intCtr).Value))
        'TotTradeInv
        textWriter.WriteElementString(STRVAR & "TotTradeInv", Val(sprBalanceSheet_Sheet1.Cells(39, intCtr).Value))
        ' Closes TradeInv after rows 36 to 39; row 35, between the two investment groups, is not
        ' read.
        textWriter.WriteEndElement()

        'TotInvestments
        textWriter.WriteElementString(STRVAR & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(40, intCtr).Value))
        ' Closes Investments, with TotInvestments from row 40 as its last child.
        textWriter.WriteEndElement()

        'CurrAssetLoanAdv
        textWriter.WriteStartElement(STRVAR & "CurrAssetLoanAdv")

        'CurrAsset
        textWriter.WriteStartElement(STRVAR & "CurrAsset")
        'Inventories
        textWriter.WriteStartElement(STRVAR & "Inventories")
        'StoresConsumables
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(44, intCtr).Value))
        'RawMatl
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(45, intCtr).Value))
        'StkInProcess
        textWriter.WriteElementString(STRVAR & "StkInProcess", Val(sprBalanceSheet_Sheet1.Cells(46, intCtr).Value))
        'FinOrTradGood
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(47, intCtr).Value))
        'TotInventries
        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(48, intCtr).Value))
        ' Closes Inventories after rows 44 to 48, so SndryDebtors from row 49 is a child of
        ' CurrAsset and not of Inventories.
        textWriter.WriteEndElement()

        'SndryDebtors
        textWriter.WriteElementString(STRVAR & "SndryDebtors", Val(sprBalanceSheet_Sheet1.Cells(49, intCtr).Value))

        'CashOrBankBal
        textWriter.WriteStartElement(STRVAR & "CashOrBankBal")
        'CashinHand
        textWriter.WriteElementString(STRVAR & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(51, intCtr).Value))
        'BankBal
        textWriter.WriteElementString(STRVAR & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(52, intCtr).Value))
        'TotCashOrBankBal
        textWriter.WriteElementString(STRVAR & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(53, intCtr).Value))
        ' Closes CashOrBankBal after rows 51 to 53; row 50 is not read.
        textWriter.WriteEndElement()

        'OthCurrAsset
        textWriter.WriteElementString(STRVAR & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(54, intCtr).Value))

        'TotCurrAsset
        textWriter.WriteElementString(STRVAR & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(55, intCtr).Value))
        ' Closes CurrAsset; LoanAdv follows as its sibling inside CurrAssetLoanAdv.
        textWriter.WriteEndElement()

        'LoanAdv
        textWriter.WriteStartElement(STRVAR & "LoanAdv")
        'AdvRecoverable
        textWriter.WriteElementString(STRVAR & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(57, intCtr).Value))
        'Deposits
        textWriter.WriteElementString(STRVAR & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(58, intCtr).Value))
        'BalWithRevAuth
        textWriter.WriteElementString(STRVAR & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(59, intCtr).Value))
        'TotLoanAdv
        textWriter.WriteElementString(STRVAR & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(60, intCtr).Value))
        ' Closes only LoanAdv; CurrAssetLoanAdv stays open, so TotCurrAssetLoanAdv,
        ' CurrLiabilitiesProv and NetCurrAsset below all land inside it.
        textWriter.WriteEndElement()

        'TotCurrAssetLoanAdv
        textWriter.WriteElementString(STRVAR & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(61, intCtr).Value))

        'CurrLiabilitiesProv
        textWriter.WriteStartElement(STRVAR & "CurrLiabilitiesProv")

        'CurrLiabilities
        textWriter.WriteStartElement(STRVAR & "CurrLiabilities")
        'SundryCred
        textWriter.WriteElementString(STRVAR & "SundryCred", Val(sprBalanceSheet_Sheet1.Cells(64, intCtr).Value))
        'LiabForLeasedAsset
        textWriter.WriteElementString(STRVAR & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(65, intCtr).Value))
        'AccrIntonLeasedAsset
        textWriter.WriteElementString(STRVAR & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(66, intCtr).Value))
        'AccrIntNotDue
        textWriter.WriteElementString(STRVAR & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(67, intCtr).Value))
        'TotCurrLiabilities
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(68, intCtr).Value))
        ' Closes CurrLiabilities after rows 64 to 68; rows 62 and 63 are not read.
        textWriter.WriteEndElement()

        'Provisions
        textWriter.WriteStartElement(STRVAR & "Provisions")
        'ITProvision
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(70, intCtr).Value))
        'WTProvision
        textWriter.WriteElementString(STRVAR & "WTProvision", Val(sprBalanceSheet_Sheet1.Cells(71, intCtr).Value))
        'ELSuperAnnGratProvision
        textWriter.WriteElementString(STRVAR & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(72, intCtr).Value))
        'OthProvision
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(73, intCtr).Value))
        'TotProvisions
        textWriter.WriteElementString(STRVAR & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(74, intCtr).Value))
        ' Closes Provisions after rows 70 to 74, so TotCurrLiabilitiesProvision sits beside
        ' Provisions and CurrLiabilities.
        textWriter.WriteEndElement()

        'TotCurrLiabilitiesProvision
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(75, intCtr).Value))
        ' Closes CurrLiabilitiesProv, not CurrAssetLoanAdv, so NetCurrAsset from row 76 is still
        ' written under CurrAssetLoanAdv.
        textWriter.WriteEndElement()

        'NetCurrAsset
        textWriter.WriteElementString(STRVAR & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(76, intCtr).Value))
        ' This call closes the CurrAssetLoanAdv element opened before the current-asset group, so
        ' MiscAdjust and TotFundApply become direct children of FundApply.
        textWriter.WriteEndElement()

        'MiscAdjust
        textWriter.WriteStartElement(STRVAR & "MiscAdjust")
        'MiscExpndr
        textWriter.WriteElementString(STRVAR & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(77, intCtr).Value))
        'DefTaxAsset
        textWriter.WriteElementString(STRVAR & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(78, intCtr).Value))
        'AccumaltedLosses
        textWriter.WriteElementString(STRVAR & "AccumaltedLosses", Val(sprBalanceSheet_Sheet1.Cells(79, intCtr).Value))
        'TotMiscAdjust
        textWriter.WriteElementString(STRVAR & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(80, intCtr).Value))
        ' Closes MiscAdjust; its rows 77 to 80 run straight on from row 76 with no row skipped.
        textWriter.WriteEndElement()

        'TotFundApply        ' ***************** FundApply.TotFundApply ************************
        textWriter.WriteElementString(STRVAR & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(81, intCtr).Value))
        ' Closes FundApply; row 82 is not read before NoBooksOfAccBS starts at row 83.
        textWriter.WriteEndElement()

        'NoBooksOfAccBS
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccBS")

        'TotSundryDbtAmt
        textWriter.WriteElementString(STRVAR & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(83, intCtr).Value))
        'TotSundryCrdAmt
        textWriter.WriteElementString(STRVAR & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(84, intCtr).Value))
        'TotStkInTradAmt
        textWriter.WriteElementString(STRVAR & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(85, intCtr).Value))
        'CashBalAmt
        textWriter.WriteElementString(STRVAR & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(86, intCtr).Value))
        ' Closes NoBooksOfAccBS; the WriteEndElement after it then closes PARTA_BS itself and
        ' returns the writer to the depth the caller left it at.
        textWriter.WriteEndElement()
        'NoBooksOfAccBS

        textWriter.WriteEndElement()
        'PartA_BS

        Exit Sub
' Reached only through the error handler; the normal path leaves at Exit Sub first.
PROC_ERR:
        ' Logs the form and routine name so the entry shows which section failed.
        ClsError.LogError("frmITR4 - GeneratePartA_BS")
        ClsError.ReportErrors()
        ' Resume clears the error state and jumps to PROC_EXIT, so the routine returns to its
        ' caller normally after an error.
        Resume PROC_EXIT
PROC_EXIT:
    End Sub
End Class
