' Turns the form's balance-sheet grid into one nested XML block written through a writer that the
' caller supplies. GeneratePartA_BS reads one fixed column of sprBalanceSheet_Sheet1 at hard-coded
' row numbers and converts each cell with Val. It writes each value as a named element, opening
' and closing containers so that equity and liabilities come first and assets second, both under a
' single root element. The only part whose length varies is a run of OtherResrvDtls elements, one
' for each non-empty row of sprBSDetails_Sheet1. Option Strict Off lets the Double returned by Val
' be passed where WriteElementString takes a string, through implicit conversion.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports System.IO
Imports System.Math
Imports NorraVio.CommonFinction
Imports NorraVio.CommonValidations
Imports NorraVio.CommonConstants

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' textWriter must already be open and positioned where an element may start. The method only
    ''' appends to it and never flushes or closes it, so the caller owns the document around this
    ''' block. STRVAR is prepended unchanged to every element name. Every value is bound to a fixed
    ''' row number, so inserting or removing a row in the balance-sheet grid shifts every later
    ''' mapping.
    ''' </summary>
    Private Sub GeneratePartA_BS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim intCellRefCurrYr As Integer
        ' Every balance-sheet read below uses this one column index, so changing it moves all
        ' reads at once; other columns of the same rows are not read here.
        intCellRefCurrYr = 5
        ' Root of the block, closed by the last WriteEndElement in the method. Its children are
        ' EquityAndLiablities, then Assets, then TotalAssets.
        textWriter.WriteStartElement(STRVAR + "PARTA_BSFor6FrmAY13")
        ' EquityAndLiablities holds ShareHolderFund, ShareAppMoneyAllot, NonCurrLiabilities,
        ' CurrentLiabilities and TotEquityAndLiabilities, in that order, and is closed once that
        ' total is written.
        textWriter.WriteStartElement(STRVAR + "EquityAndLiablities")
        textWriter.WriteStartElement(STRVAR + "ShareHolderFund")
        '1. ShareCapital
        textWriter.WriteStartElement(STRVAR + "ShareCapital")
        ' Val reads the leading numeric characters of the cell and gives 0 for empty or
        ' non-numeric text, so every element is written even for a blank cell. For example, "250"
        ' gives 250, and "1,250" gives 1 because Val stops at the comma.
        textWriter.WriteElementString(STRVAR + "Authorised", Val(sprBalanceSheet_Sheet1.Cells(3, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "IssuedSubsPaidUp", Val(sprBalanceSheet_Sheet1.Cells(4, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "SubscribedNotFullyPaid", Val(sprBalanceSheet_Sheet1.Cells(5, intCellRefCurrYr).Value))
        ' Totals are copied from their own grid rows rather than summed here. TotShareCapital is
        ' row 6 as it stands, whatever rows 3 to 5 hold.
        textWriter.WriteElementString(STRVAR + "TotShareCapital", Val(sprBalanceSheet_Sheet1.Cells(6, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()
        '2.Reserves And Surplus
        textWriter.WriteStartElement(STRVAR + "ResrNSurp")
        ' Row 7 is not read. Reserves run from row 8 to row 16, with the detail rows from the
        ' second grid inserted between ShareOptOSAmount and OtherResrvTotal.
        textWriter.WriteElementString(STRVAR + "CapResr", Val(sprBalanceSheet_Sheet1.Cells(8, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "CapRedempResr", Val(sprBalanceSheet_Sheet1.Cells(9, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "SecurPremResr", Val(sprBalanceSheet_Sheet1.Cells(10, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "DebunRedResr", Val(sprBalanceSheet_Sheet1.Cells(11, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "RevResr", Val(sprBalanceSheet_Sheet1.Cells(12, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ShareOptOSAmount", Val(sprBalanceSheet_Sheet1.Cells(13, intCellRefCurrYr).Value))
        ' With no non-empty detail rows, no OtherResrvDtls element is written and OtherResrvTotal
        ' follows ShareOptOSAmount directly.
        If sprBSDetails_Sheet1.NonEmptyRowCount > 0 Then
            ' Reads rows 0 to NonEmptyRowCount - 1 of the details grid. With 3 non-empty rows it
            ' reads rows 0, 1 and 2, so it relies on those rows starting at the top without gaps.
            For intRow As Integer = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR + "OtherResrvDtls")
                ' Nature takes the displayed Text trimmed of surrounding spaces, while Amount goes
                ' through Val on the cell Value like the other numbers.
                textWriter.WriteElementString(STRVAR + "Nature", Trim(sprBSDetails_Sheet1.Cells(intRow, 0).Text))
                textWriter.WriteElementString(STRVAR + "Amount", Val(sprBSDetails_Sheet1.Cells(intRow, 1).Value))
                textWriter.WriteEndElement()
            Next
        End If
        ' Written after the detail loop, so the total follows the detail elements inside
        ' ResrNSurp. It comes from row 14 of the main grid, not from the detail amounts.
        textWriter.WriteElementString(STRVAR + "OtherResrvTotal", Val(sprBalanceSheet_Sheet1.Cells(14, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "PLAccount", Val(sprBalanceSheet_Sheet1.Cells(15, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(16, intCellRefCurrYr).Value))


        ' Closes ResrNSurp, so the next two values become direct children of ShareHolderFund.
        textWriter.WriteEndElement()
        '3. MoneyRecvd
        textWriter.WriteElementString(STRVAR + "MoneyRecvdAgainstShares", Val(sprBalanceSheet_Sheet1.Cells(17, intCellRefCurrYr).Value))
        '4. Total shareHolder Fund
        textWriter.WriteElementString(STRVAR + "TotShareHolderFund", Val(sprBalanceSheet_Sheet1.Cells(18, intCellRefCurrYr).Value))
        ' Closes ShareHolderFund; ShareAppMoneyAllot below is its sibling under
        ' EquityAndLiablities.
        textWriter.WriteEndElement()
        '5. ShareAppln
        textWriter.WriteStartElement(STRVAR + "ShareAppMoneyAllot")
        ' Row 19 is skipped; this group reads rows 20 to 22.
        textWriter.WriteElementString(STRVAR + "PendingLtOneYr", Val(sprBalanceSheet_Sheet1.Cells(20, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "PendingMtOneYr", Val(sprBalanceSheet_Sheet1.Cells(21, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprBalanceSheet_Sheet1.Cells(22, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' NonCurrLiabilities opens two levels of nesting at once: LongTermBorrowings and then
        ' BondsDebentures. Rows 23 to 25 are not read.
        textWriter.WriteStartElement(STRVAR + "NonCurrLiabilities")
        textWriter.WriteStartElement(STRVAR + "LongTermBorrowings")
        textWriter.WriteStartElement(STRVAR + "BondsDebentures")
        textWriter.WriteElementString(STRVAR + "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(26, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Rupee", Val(sprBalanceSheet_Sheet1.Cells(27, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprBalanceSheet_Sheet1.Cells(28, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "TermLoans")
        ' TermLoans holds the foreign-currency value, then a RupeeLoans subgroup, then
        ' TotalTermLoans, in that order.
        textWriter.WriteElementString(STRVAR + "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(30, intCellRefCurrYr).Value))
        textWriter.WriteStartElement(STRVAR + "RupeeLoans")
        textWriter.WriteElementString(STRVAR + "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(32, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "FromOthers", Val(sprBalanceSheet_Sheet1.Cells(33, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprBalanceSheet_Sheet1.Cells(34, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()
        ' Written after RupeeLoans is closed, so TotalTermLoans is a child of TermLoans, not of
        ' RupeeLoans.
        textWriter.WriteElementString(STRVAR + "TotalTermLoans", Val(sprBalanceSheet_Sheet1.Cells(35, intCellRefCurrYr).Value))
        ' Closes TermLoans; the values that follow belong to LongTermBorrowings.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR + "DeferredPymtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(36, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(37, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OtherDeposits", Val(sprBalanceSheet_Sheet1.Cells(38, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(39, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OthersLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(40, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "LongTermMaturities", Val(sprBalanceSheet_Sheet1.Cells(41, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotalLTBorrowings", Val(sprBalanceSheet_Sheet1.Cells(42, intCellRefCurrYr).Value))

        ' Closes LongTermBorrowings. The deferred tax value and the next two groups are its
        ' siblings inside NonCurrLiabilities.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR + "NetDefferedTaxLiability", Val(sprBalanceSheet_Sheet1.Cells(43, intCellRefCurrYr).Value))
        ' Row 44 is not read; this group reads rows 45 to 47.
        textWriter.WriteStartElement(STRVAR + "OthLongTermLiablities")
        textWriter.WriteElementString(STRVAR + "TradePayables", Val(sprBalanceSheet_Sheet1.Cells(45, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(46, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotalOthLtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(47, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "LongTermProvisions")
        textWriter.WriteElementString(STRVAR + "ProvEmpBenefits", Val(sprBalanceSheet_Sheet1.Cells(49, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(50, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprBalanceSheet_Sheet1.Cells(51, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' TotalNonCurrLiabilites is the last child of NonCurrLiabilities, which the next line
        ' closes.
        textWriter.WriteElementString(STRVAR + "TotalNonCurrLiabilites", Val(sprBalanceSheet_Sheet1.Cells(52, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' CurrentLiabilities opens ShortTrmBorrowings and then LoansRepaybleOnDemand, reading rows
        ' 56 to 60. Rows 53 to 55 are not read.
        textWriter.WriteStartElement(STRVAR + "CurrentLiabilities")
        textWriter.WriteStartElement(STRVAR + "ShortTrmBorrowings")
        textWriter.WriteStartElement(STRVAR + "LoansRepaybleOnDemand")
        textWriter.WriteElementString(STRVAR + "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(56, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "FrmNonBanking", Val(sprBalanceSheet_Sheet1.Cells(57, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OthFinanceInst", Val(sprBalanceSheet_Sheet1.Cells(58, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(59, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotLoansRepaybleOnDemand", Val(sprBalanceSheet_Sheet1.Cells(60, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Back inside ShortTrmBorrowings after LoansRepaybleOnDemand closes. These element names
        ' repeat ones used under LongTermBorrowings but take rows 61 to 65.
        textWriter.WriteElementString(STRVAR + "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(61, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(62, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OthLoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(63, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OthDeposits", Val(sprBalanceSheet_Sheet1.Cells(64, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotShortTrmBorrowings", Val(sprBalanceSheet_Sheet1.Cells(65, intCellRefCurrYr).Value))
        ' Closes ShortTrmBorrowings; TradePayables, OthCurrLiabilities and ShortTermProv follow as
        ' siblings under CurrentLiabilities.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "TradePayables")
        textWriter.WriteElementString(STRVAR + "OSMoreThanOneYr", Val(sprBalanceSheet_Sheet1.Cells(67, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(68, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotalTradePayables", Val(sprBalanceSheet_Sheet1.Cells(69, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "OthCurrLiabilities")
        textWriter.WriteElementString(STRVAR + "CurrMatOnLTDebt", Val(sprBalanceSheet_Sheet1.Cells(71, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "CurrMatFinanceOblg", Val(sprBalanceSheet_Sheet1.Cells(72, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "AccrInterestNotDue", Val(sprBalanceSheet_Sheet1.Cells(73, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "AccrInterest", Val(sprBalanceSheet_Sheet1.Cells(74, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "IncRecvdAdvance", Val(sprBalanceSheet_Sheet1.Cells(75, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "UnpaidDividend", Val(sprBalanceSheet_Sheet1.Cells(76, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "AppMonyRecvdAllotSecurities", Val(sprBalanceSheet_Sheet1.Cells(77, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "UnpaidMatDeposits", Val(sprBalanceSheet_Sheet1.Cells(78, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "UnpaidMatureDebenture", Val(sprBalanceSheet_Sheet1.Cells(79, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OthPayables", Val(sprBalanceSheet_Sheet1.Cells(80, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotOthCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(81, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' ShortTermProv reads rows 83 to 89, except row 85, which nothing here reads.
        textWriter.WriteStartElement(STRVAR + "ShortTermProv")
        textWriter.WriteElementString(STRVAR + "EmpBenefitProv", Val(sprBalanceSheet_Sheet1.Cells(83, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(84, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ProposedDividend", Val(sprBalanceSheet_Sheet1.Cells(86, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TaxOnDividend", Val(sprBalanceSheet_Sheet1.Cells(87, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(88, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotShortTermProvisions", Val(sprBalanceSheet_Sheet1.Cells(89, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()
        ' TotCurrLiabilitiesProvision is written after ShortTermProv closes, so it is a direct
        ' child of CurrentLiabilities.
        textWriter.WriteElementString(STRVAR + "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(90, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' TotEquityAndLiabilities comes from row 91 and is the last child of EquityAndLiablities,
        ' which the next line closes.
        textWriter.WriteElementString(STRVAR + "TotEquityAndLiabilities", Val(sprBalanceSheet_Sheet1.Cells(91, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Assets opens NonCurrAssets, FixedAsset and Tangible in a row, so the first values sit
        ' four levels below the root. Rows 92 to 95 are not read.
        textWriter.WriteStartElement(STRVAR + "Assets")
        textWriter.WriteStartElement(STRVAR + "NonCurrAssets")
        textWriter.WriteStartElement(STRVAR + "FixedAsset")
        textWriter.WriteStartElement(STRVAR + "Tangible")
        textWriter.WriteElementString(STRVAR + "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(96, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(97, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(98, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(99, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' InTangible uses the same four-row layout as Tangible (rows 101 to 104), but its second
        ' element is named Amortization instead of Depreciation.
        textWriter.WriteStartElement(STRVAR + "InTangible")
        textWriter.WriteElementString(STRVAR + "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(101, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Amortization", Val(sprBalanceSheet_Sheet1.Cells(102, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(103, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(104, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Back inside FixedAsset after InTangible closes. These three values close out the
        ' fixed-asset group before FixedAsset itself is closed.
        textWriter.WriteElementString(STRVAR + "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(105, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "IntangibleAssetUnDev", Val(sprBalanceSheet_Sheet1.Cells(106, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(107, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' NonCurrInvstmnts puts an EquityInstruments subgroup (rows 111 to 113) before the other
        ' investment lines.
        textWriter.WriteStartElement(STRVAR + "NonCurrInvstmnts")
        textWriter.WriteElementString(STRVAR + "InvInProperty", Val(sprBalanceSheet_Sheet1.Cells(109, intCellRefCurrYr).Value))
        textWriter.WriteStartElement(STRVAR + "EquityInstruments")
        textWriter.WriteElementString(STRVAR + "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(111, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(112, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprBalanceSheet_Sheet1.Cells(113, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()
        ' Written after EquityInstruments closes, so these lines through TotNonCurrInvstmnts are
        ' direct children of NonCurrInvstmnts.
        textWriter.WriteElementString(STRVAR + "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(114, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(115, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(116, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(117, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(118, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(119, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotNonCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(120, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Sits directly under NonCurrAssets, between the investments group and the long-term loans
        ' group.
        textWriter.WriteElementString(STRVAR + "NetDeferredTaxAssets", Val(sprBalanceSheet_Sheet1.Cells(121, intCellRefCurrYr).Value))

        textWriter.WriteStartElement(STRVAR + "LongTrmLoanAdv")
        textWriter.WriteElementString(STRVAR + "CapitalAdv", Val(sprBalanceSheet_Sheet1.Cells(123, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "SecurityDeposits", Val(sprBalanceSheet_Sheet1.Cells(124, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "LoanAdvRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(125, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OthLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(126, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotLTLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(127, intCellRefCurrYr).Value))

        ' LTLoanAdvDtls is opened after TotLTLoanAdv, so it nests inside LongTrmLoanAdv as its
        ' last child. The two WriteEndElement calls below close LTLoanAdvDtls first and then
        ' LongTrmLoanAdv.
        textWriter.WriteStartElement(STRVAR + "LTLoanAdvDtls")
        textWriter.WriteElementString(STRVAR + "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(129, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(130, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(131, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR + "OthNonCurrAssets")
        ' Secured, Unsecured, Doubtful and TotOthNonCurrAssets are all children of
        ' LTTradeReceivables, because that element is only closed after all four are written.
        textWriter.WriteStartElement(STRVAR + "LTTradeReceivables")
        textWriter.WriteElementString(STRVAR + "Secured", Val(sprBalanceSheet_Sheet1.Cells(134, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Unsecured", Val(sprBalanceSheet_Sheet1.Cells(135, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Doubtful", Val(sprBalanceSheet_Sheet1.Cells(136, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotOthNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(137, intCellRefCurrYr).Value))

        textWriter.WriteEndElement()
        ' After LTTradeReceivables closes, these three values are children of OthNonCurrAssets,
        ' which is closed right after them.
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(138, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprBalanceSheet_Sheet1.Cells(139, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "NonCurrAssetUs2_22", Val(sprBalanceSheet_Sheet1.Cells(140, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()
        ' TotNonCurrAssets comes from row 141 and is the last child of NonCurrAssets, closed on
        ' the next non-blank line.
        textWriter.WriteElementString(STRVAR + "TotNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(141, intCellRefCurrYr).Value))

        textWriter.WriteEndElement()

        ' CurrentAssets repeats the investment layout of the non-current section with every row
        ' shifted by 34. For example, ListedEquities is row 111 there and row 145 here.
        textWriter.WriteStartElement(STRVAR + "CurrentAssets")
        textWriter.WriteStartElement(STRVAR + "CurrInvstmnts")
        textWriter.WriteStartElement(STRVAR + "EquityInstruments")
        textWriter.WriteElementString(STRVAR + "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(145, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(146, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprBalanceSheet_Sheet1.Cells(147, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(148, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(149, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(150, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(151, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(152, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(153, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(154, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Inventories reads seven item rows (156 to 162) plus the total from row 163.
        textWriter.WriteStartElement(STRVAR + "Inventories")
        textWriter.WriteElementString(STRVAR + "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(156, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "WorkInProgress", Val(sprBalanceSheet_Sheet1.Cells(157, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(158, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "StkInTrade", Val(sprBalanceSheet_Sheet1.Cells(159, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(160, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "LooseTools", Val(sprBalanceSheet_Sheet1.Cells(161, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(162, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(163, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Row 164 is not read; trade receivables take rows 165 to 167.
        textWriter.WriteStartElement(STRVAR + "TradeReceivables")
        textWriter.WriteElementString(STRVAR + "OSMoreThanSixMonths", Val(sprBalanceSheet_Sheet1.Cells(165, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(166, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotalTradeReceivables", Val(sprBalanceSheet_Sheet1.Cells(167, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Cash and cash equivalents take rows 169 to 173; row 168 is not read.
        textWriter.WriteStartElement(STRVAR + "CashNCashEquivalents")
        textWriter.WriteElementString(STRVAR + "BalWithBanks", Val(sprBalanceSheet_Sheet1.Cells(169, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ChequesDrafts", Val(sprBalanceSheet_Sheet1.Cells(170, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "CashInHand", Val(sprBalanceSheet_Sheet1.Cells(171, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(172, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotCashNCashEquivalents", Val(sprBalanceSheet_Sheet1.Cells(173, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Mirrors LongTrmLoanAdv: three values, then an STLoanAdvDtls subgroup nested inside, and
        ' two closes afterwards.
        textWriter.WriteStartElement(STRVAR + "TotShortTermLoanAdv")
        textWriter.WriteElementString(STRVAR + "LoanAdv", Val(sprBalanceSheet_Sheet1.Cells(175, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprBalanceSheet_Sheet1.Cells(176, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotShrtTermLoans", Val(sprBalanceSheet_Sheet1.Cells(177, intCellRefCurrYr).Value))

        textWriter.WriteStartElement(STRVAR + "STLoanAdvDtls")
        textWriter.WriteElementString(STRVAR + "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(179, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(180, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(181, intCellRefCurrYr).Value))
        textWriter.WriteEndElement()

        ' Closes TotShortTermLoanAdv; the remaining two values are direct children of
        ' CurrentAssets.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR + "OtherCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(182, intCellRefCurrYr).Value))
        textWriter.WriteElementString(STRVAR + "TotCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(183, intCellRefCurrYr).Value))

        ' Closes CurrentAssets; the next line closes Assets.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' TotalAssets is written after Assets is closed, so it is a direct child of the root, next
        ' to EquityAndLiablities and Assets.
        textWriter.WriteElementString(STRVAR + "TotalAssets", Val(sprBalanceSheet_Sheet1.Cells(184, intCellRefCurrYr).Value))

        ' Closes the root element. The writer closes the most recently opened element, so every
        ' start above needs exactly one matching end in this order; one missing or extra call
        ' would move all later elements to the wrong parent.
        textWriter.WriteEndElement()
    End Sub


End Class
