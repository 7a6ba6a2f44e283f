' Writes the form's balance-sheet grid into the Part A balance-sheet section of an XML return,
' with one leaf element per grid row. GeneratePartA_BS reads fixed row indices of one column of
' sprBalanceSheet_Sheet1, turns each value into a number with Val, and writes it into a nested
' element tree on the caller's XmlTextWriter. Only the free-form other-reserve lines come from a
' second grid, sprBSDetails_Sheet1. Subtotals and totals are copied from the grid as they stand
' and are never summed here. When it succeeds, the method opens and closes PARTA_BSFor6FrmAY13
' itself, so the caller must have the writer positioned where that section belongs.
Partial Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every element name is STRVAR followed by the literal tag, so the caller's prefix text is
    ''' placed verbatim in front of each tag. Each WriteStartElement below has a matching
    ''' WriteEndElement further down. Adding or removing a field inside a group must keep that
    ''' pairing, or every later element lands in the wrong parent.
    ''' </summary>
    Private Sub GeneratePartA_BS(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error, from a cell access or a writer call, jumps to L1. That handler logs
        ' and reports the error and then leaves through L0. Elements opened before the failure are
        ' not closed by this method.
        On Error GoTo L1
        Dim I As Integer, lintCol As Integer
        ' Column index that holds the amounts. The details grid below is addressed from index 0,
        ' so 5 is the sixth column. Every amount taken from the main grid uses this column.
        lintCol = 5
        ' Four groups open in a row: the root section, the equity-and-liabilities half,
        ' shareholder funds and share capital. They close at different points further down,
        ' innermost first.
        textWriter.WriteStartElement(STRVAR & "PARTA_BSFor6FrmAY13")
        textWriter.WriteStartElement(STRVAR & "EquityAndLiablities")
        textWriter.WriteStartElement(STRVAR & "ShareHolderFund")
        textWriter.WriteStartElement(STRVAR & "ShareCapital")

        ' Val turns the cell value into a Double. Blank or non-numeric content gives 0 and
        ' surrounding spaces are ignored, so a cell holding " 2500 " writes 2500 and an empty cell
        ' writes 0. The Double is then converted to text for WriteElementString.
        textWriter.WriteElementString(STRVAR & "Authorised", Val(sprBalanceSheet_Sheet1.Cells(3, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "IssuedSubsPaidUp", Val(sprBalanceSheet_Sheet1.Cells(4, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "SubscribedNotFullyPaid", Val(sprBalanceSheet_Sheet1.Cells(5, lintCol).Value))
        ' The share-capital total is read from row 6 as entered, not summed from rows 3 to 5, so
        ' the output repeats whatever the grid holds. Row 7 is not read.
        textWriter.WriteElementString(STRVAR & "TotShareCapital", Val(sprBalanceSheet_Sheet1.Cells(6, lintCol).Value))
        ' Closes ShareCapital only; ShareHolderFund stays open, so the reserves group becomes a
        ' sibling of share capital.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ResrNSurp")
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(8, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "CapRedempResr", Val(sprBalanceSheet_Sheet1.Cells(9, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "SecurPremResr", Val(sprBalanceSheet_Sheet1.Cells(10, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "DebunRedResr", Val(sprBalanceSheet_Sheet1.Cells(11, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(12, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareOptOSAmount", Val(sprBalanceSheet_Sheet1.Cells(13, lintCol).Value))
        ' Each details row becomes one OtherResrvDtls element, placed after ShareOptOSAmount and
        ' before OtherResrvTotal. Rows are read from index 0 up to NonEmptyRowCount minus 1; a
        ' count of 3 reads rows 0, 1 and 2. With a count of 0 nothing is written here, and
        ' OtherResrvTotal from row 14 is still emitted.
        If sprBSDetails_Sheet1.NonEmptyRowCount > 0 Then
            For I = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "OtherResrvDtls")
                ' Nature is the displayed text with leading and trailing spaces trimmed. Amount
                ' goes through Val like the main grid, so non-numeric text in column 1 becomes 0.
                textWriter.WriteElementString(STRVAR & "Nature", Trim(sprBSDetails_Sheet1.Cells(I, 0).Text))
                textWriter.WriteElementString(STRVAR & "Amount", Val(sprBSDetails_Sheet1.Cells(I, 1).Value))
                textWriter.WriteEndElement()
            Next I
        End If
        textWriter.WriteElementString(STRVAR & "OtherResrvTotal", Val(sprBalanceSheet_Sheet1.Cells(14, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "PLAccount", Val(sprBalanceSheet_Sheet1.Cells(15, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(16, lintCol).Value))
        ' Closes ResrNSurp; the next two leaves are still written inside ShareHolderFund.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "MoneyRecvdAgainstShares", Val(sprBalanceSheet_Sheet1.Cells(17, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "TotShareHolderFund", Val(sprBalanceSheet_Sheet1.Cells(18, lintCol).Value))
        ' Closes ShareHolderFund, so ShareAppMoneyAllot opens as its sibling under
        ' EquityAndLiablities.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ShareAppMoneyAllot")

        ' This group reads rows 20 to 22; row 19 is not read.
        textWriter.WriteElementString(STRVAR & "PendingLtOneYr", Val(sprBalanceSheet_Sheet1.Cells(20, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "PendingMtOneYr", Val(sprBalanceSheet_Sheet1.Cells(21, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(22, lintCol).Value))
        textWriter.WriteEndElement()

        ' Non-current liabilities start at row 26; rows 23 to 25 are not read. At its deepest
        ' point this group nests LongTermBorrowings, then TermLoans, then RupeeLoans.
        textWriter.WriteStartElement(STRVAR & "NonCurrLiabilities")
        textWriter.WriteStartElement(STRVAR & "LongTermBorrowings")
        textWriter.WriteStartElement(STRVAR & "BondsDebentures")
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(26, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Rupee", Val(sprBalanceSheet_Sheet1.Cells(27, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(28, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "TermLoans")
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(30, lintCol).Value))
        textWriter.WriteStartElement(STRVAR & "RupeeLoans")
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(32, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "FromOthers", Val(sprBalanceSheet_Sheet1.Cells(33, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(34, lintCol).Value))
        ' Closes RupeeLoans; TotalTermLoans is written inside TermLoans, which the next end call
        ' closes.
        textWriter.WriteEndElement()


        textWriter.WriteElementString(STRVAR & "TotalTermLoans", Val(sprBalanceSheet_Sheet1.Cells(35, lintCol).Value))
        ' Closes TermLoans; the deposit, loan and maturity leaves below stay inside
        ' LongTermBorrowings until it closes after TotalLTBorrowings.
        textWriter.WriteEndElement()


        textWriter.WriteElementString(STRVAR & "DeferredPymtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(36, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(37, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OtherDeposits", Val(sprBalanceSheet_Sheet1.Cells(38, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(39, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OthersLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(40, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "LongTermMaturities", Val(sprBalanceSheet_Sheet1.Cells(41, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotalLTBorrowings", Val(sprBalanceSheet_Sheet1.Cells(42, lintCol).Value))
        textWriter.WriteEndElement()


        ' This leaf sits directly in NonCurrLiabilities, between LongTermBorrowings and
        ' OthLongTermLiablities; row 44 is not read.
        textWriter.WriteElementString(STRVAR & "NetDefferedTaxLiability", Val(sprBalanceSheet_Sheet1.Cells(43, lintCol).Value))

        textWriter.WriteStartElement(STRVAR & "OthLongTermLiablities")
        textWriter.WriteElementString(STRVAR & "TradePayables", Val(sprBalanceSheet_Sheet1.Cells(45, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(46, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotalOthLtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(47, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "LongTermProvisions")
        textWriter.WriteElementString(STRVAR & "ProvEmpBenefits", Val(sprBalanceSheet_Sheet1.Cells(49, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(50, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(51, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotalNonCurrLiabilites", Val(sprBalanceSheet_Sheet1.Cells(52, lintCol).Value))
        ' Closes NonCurrLiabilities; CurrentLiabilities follows as its sibling.
        textWriter.WriteEndElement()


        ' Current liabilities start at row 56; rows 53 to 55 are not read.
        textWriter.WriteStartElement(STRVAR & "CurrentLiabilities")

        textWriter.WriteStartElement(STRVAR & "ShortTrmBorrowings")
        textWriter.WriteStartElement(STRVAR & "LoansRepaybleOnDemand")
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(56, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "FrmNonBanking", Val(sprBalanceSheet_Sheet1.Cells(57, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OthFinanceInst", Val(sprBalanceSheet_Sheet1.Cells(58, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(59, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "TotLoansRepaybleOnDemand", Val(sprBalanceSheet_Sheet1.Cells(60, lintCol).Value))
        ' Closes LoansRepaybleOnDemand only; the leaves that follow stay inside
        ' ShortTrmBorrowings.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(61, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(62, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OthLoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(63, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OthDeposits", Val(sprBalanceSheet_Sheet1.Cells(64, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotShortTrmBorrowings", Val(sprBalanceSheet_Sheet1.Cells(65, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "TradePayables")
        textWriter.WriteElementString(STRVAR & "OSMoreThanOneYr", Val(sprBalanceSheet_Sheet1.Cells(67, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(68, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotalTradePayables", Val(sprBalanceSheet_Sheet1.Cells(69, lintCol).Value))
        textWriter.WriteEndElement()


        textWriter.WriteStartElement(STRVAR & "OthCurrLiabilities")
        textWriter.WriteElementString(STRVAR & "CurrMatOnLTDebt", Val(sprBalanceSheet_Sheet1.Cells(71, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "CurrMatFinanceOblg", Val(sprBalanceSheet_Sheet1.Cells(72, lintCol).Value))

        ' Element order does not follow row order here. AccrInterest takes row 74 and is written
        ' first; AccrInterestNotDue takes row 73 and is written second.
        textWriter.WriteElementString(STRVAR & "AccrInterest", Val(sprBalanceSheet_Sheet1.Cells(74, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "AccrInterestNotDue", Val(sprBalanceSheet_Sheet1.Cells(73, lintCol).Value))


        textWriter.WriteElementString(STRVAR & "IncRecvdAdvance", Val(sprBalanceSheet_Sheet1.Cells(75, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidDividend", Val(sprBalanceSheet_Sheet1.Cells(76, lintCol).Value))


        textWriter.WriteElementString(STRVAR & "AppMonyRecvdAllotSecurities", Val(sprBalanceSheet_Sheet1.Cells(77, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidMatDeposits", Val(sprBalanceSheet_Sheet1.Cells(78, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "UnpaidMatureDebenture", Val(sprBalanceSheet_Sheet1.Cells(79, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OthPayables", Val(sprBalanceSheet_Sheet1.Cells(80, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotOthCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(81, lintCol).Value))
        textWriter.WriteEndElement()


        textWriter.WriteStartElement(STRVAR & "ShortTermProv")


        textWriter.WriteElementString(STRVAR & "EmpBenefitProv", Val(sprBalanceSheet_Sheet1.Cells(83, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(84, lintCol).Value))
        ' WTProvision is written only when strAY is exactly "2016-17". For any other value, row 85
        ' is not read and the element is absent, while the neighbouring provisions are written as
        ' usual. The test is a plain string match, so "2016-2017" does not count.
        If strAY = "2016-17" Then
            textWriter.WriteElementString(STRVAR & "WTProvision", Val(sprBalanceSheet_Sheet1.Cells(85, lintCol).Value))
        End If
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprBalanceSheet_Sheet1.Cells(86, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprBalanceSheet_Sheet1.Cells(87, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(88, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotShortTermProvisions", Val(sprBalanceSheet_Sheet1.Cells(89, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(90, lintCol).Value))
        ' Closes CurrentLiabilities, so TotEquityAndLiabilities lands inside EquityAndLiablities,
        ' which the next end call closes.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotEquityAndLiabilities", Val(sprBalanceSheet_Sheet1.Cells(91, lintCol).Value))
        textWriter.WriteEndElement()

        ' Assets opens as a sibling of EquityAndLiablities under the root. Its amounts start at
        ' row 96; rows 92 to 95 are not read.
        textWriter.WriteStartElement(STRVAR & "Assets")

        textWriter.WriteStartElement(STRVAR & "NonCurrAssets")
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        textWriter.WriteStartElement(STRVAR & "Tangible")

        ' Gross block, depreciation, impairment and net block are written as four independent
        ' values. NetBlock comes from row 99 and is not derived from the other three here.
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(96, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(97, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(98, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(99, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "InTangible")
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(101, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Amortization", Val(sprBalanceSheet_Sheet1.Cells(102, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(103, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(104, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(105, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "IntangibleAssetUnDev", Val(sprBalanceSheet_Sheet1.Cells(106, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(107, lintCol).Value))
        ' Closes FixedAsset; capital work in progress and undeveloped intangibles sit inside it
        ' after Tangible and InTangible.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "NonCurrInvstmnts")
        textWriter.WriteElementString(STRVAR & "InvInProperty", Val(sprBalanceSheet_Sheet1.Cells(109, lintCol).Value))


        ' This EquityInstruments is a child of NonCurrInvstmnts. The same tag appears again under
        ' CurrInvstmnts with rows 145 to 147, so the two are told apart only by their parent.
        textWriter.WriteStartElement(STRVAR & "EquityInstruments")
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(111, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(112, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(113, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(114, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(115, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(116, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(117, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(118, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(119, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotNonCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(120, lintCol).Value))
        textWriter.WriteEndElement()

        ' This leaf sits directly in NonCurrAssets, between NonCurrInvstmnts and LongTrmLoanAdv;
        ' row 122 is not read.
        textWriter.WriteElementString(STRVAR & "NetDeferredTaxAssets", Val(sprBalanceSheet_Sheet1.Cells(121, lintCol).Value))

        textWriter.WriteStartElement(STRVAR & "LongTrmLoanAdv")
        textWriter.WriteElementString(STRVAR & "CapitalAdv", Val(sprBalanceSheet_Sheet1.Cells(123, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "SecurityDeposits", Val(sprBalanceSheet_Sheet1.Cells(124, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "LoanAdvRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(125, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OthLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(126, lintCol).Value))
        ' TotLTLoanAdv is written before the LTLoanAdvDtls child, so inside LongTrmLoanAdv the
        ' breakdown follows the total. Row 128 is not read.
        textWriter.WriteElementString(STRVAR & "TotLTLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(127, lintCol).Value))
        textWriter.WriteStartElement(STRVAR & "LTLoanAdvDtls")
        textWriter.WriteElementString(STRVAR & "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(129, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(130, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(131, lintCol).Value))
        textWriter.WriteEndElement()
        ' The first end call closes LTLoanAdvDtls; this second one closes LongTrmLoanAdv.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "OthNonCurrAssets")
        textWriter.WriteStartElement(STRVAR & "LTTradeReceivables")
        textWriter.WriteElementString(STRVAR & "Secured", Val(sprBalanceSheet_Sheet1.Cells(134, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Unsecured", Val(sprBalanceSheet_Sheet1.Cells(135, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Doubtful", Val(sprBalanceSheet_Sheet1.Cells(136, lintCol).Value))
        ' TotOthNonCurrAssets, from row 137, is written inside LTTradeReceivables before that
        ' group closes.
        textWriter.WriteElementString(STRVAR & "TotOthNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(137, lintCol).Value))
        textWriter.WriteEndElement()


        ' Others, Total and NonCurrAssetUs2_22 go directly in OthNonCurrAssets, after
        ' LTTradeReceivables has closed.
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(138, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(139, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "NonCurrAssetUs2_22", Val(sprBalanceSheet_Sheet1.Cells(140, lintCol).Value))
        textWriter.WriteEndElement()


        textWriter.WriteElementString(STRVAR & "TotNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(141, lintCol).Value))
        ' Closes NonCurrAssets; CurrentAssets follows as its sibling under Assets.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "CurrentAssets")

        ' Current-asset amounts start at row 145; rows 142 to 144 are not read.
        textWriter.WriteStartElement(STRVAR & "CurrInvstmnts")

        textWriter.WriteStartElement(STRVAR & "EquityInstruments")
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(145, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(146, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(147, lintCol).Value))
        textWriter.WriteEndElement()


        textWriter.WriteElementString(STRVAR & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(148, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(149, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(150, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(151, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(152, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(153, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(154, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Inventories")
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(156, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprBalanceSheet_Sheet1.Cells(157, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(158, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "StkInTrade", Val(sprBalanceSheet_Sheet1.Cells(159, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(160, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "LooseTools", Val(sprBalanceSheet_Sheet1.Cells(161, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(162, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(163, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "TradeReceivables")
        textWriter.WriteElementString(STRVAR & "OSMoreThanSixMonths", Val(sprBalanceSheet_Sheet1.Cells(165, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(166, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotalTradeReceivables", Val(sprBalanceSheet_Sheet1.Cells(167, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "CashNCashEquivalents")
        textWriter.WriteElementString(STRVAR & "BalWithBanks", Val(sprBalanceSheet_Sheet1.Cells(169, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "ChequesDrafts", Val(sprBalanceSheet_Sheet1.Cells(170, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprBalanceSheet_Sheet1.Cells(171, lintCol).Value))

        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(172, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCashNCashEquivalents", Val(sprBalanceSheet_Sheet1.Cells(173, lintCol).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "TotShortTermLoanAdv")
        textWriter.WriteElementString(STRVAR & "LoanAdv", Val(sprBalanceSheet_Sheet1.Cells(175, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(176, lintCol).Value))
        ' As in the long-term group, the total comes before the STLoanAdvDtls breakdown; row 178
        ' is not read.
        textWriter.WriteElementString(STRVAR & "TotShrtTermLoans", Val(sprBalanceSheet_Sheet1.Cells(177, lintCol).Value))

        textWriter.WriteStartElement(STRVAR & "STLoanAdvDtls")
        textWriter.WriteElementString(STRVAR & "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(179, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(180, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(181, lintCol).Value))
        textWriter.WriteEndElement()


        ' Closes TotShortTermLoanAdv, which holds both the short-term amounts and the
        ' STLoanAdvDtls child closed just above.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "OtherCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(182, lintCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(183, lintCol).Value))
        ' Closes CurrentAssets; the following end call closes Assets.
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()

        ' TotalAssets is written after Assets has closed, so it is a direct child of
        ' PARTA_BSFor6FrmAY13. TotEquityAndLiabilities, by contrast, sits inside
        ' EquityAndLiablities. Moving either one changes the shape of the output.
        textWriter.WriteElementString(STRVAR & "TotalAssets", Val(sprBalanceSheet_Sheet1.Cells(184, lintCol).Value))

        ' Closes PARTA_BSFor6FrmAY13, returning the writer to the depth it had on entry.
        textWriter.WriteEndElement()
' Shared exit point, reached after the last element and, through Resume, after an error has been
' handled.
L0:
        Exit Sub
L1:
        ' The error is logged under this label and then reported. Resume L0 clears it and leaves
        ' the method, so the caller sees no exception and continues with the writer in whatever
        ' state it reached.
        ClsError.LogError("frmITR616 - GeneratePARTA_BS")
        ClsError.ReportErrors()
        Resume L0
    End Sub


End Class
