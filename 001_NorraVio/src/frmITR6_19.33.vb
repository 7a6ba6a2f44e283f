' Writes the balance-sheet schedule of the return as nested XML. Every figure comes from one fixed
' column of the balance-sheet grid on this form, and the free-text other-reserve rows come from
' dtBS_OthReserve. The method walks the grid from top to bottom: it opens an element for each
' group, writes one leaf per grid row and closes the group before the next one begins, so the XML
' order follows the grid's row order. Every element name gets the prefix the caller supplies. The
' caller owns the XmlTextWriter and must have it where this schedule element may start.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Security.Cryptography.X509Certificates
Imports NorraVio.clsGlobal

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one complete PARTA_BSFor6FrmAY13 element and leaves the writer just after its end
    ''' tag, so the caller can go on writing siblings. The string in STRVAR goes in front of each
    ''' element name exactly as given, with no check. Each start tag opened here is closed here, so
    ''' the caller must not close any of them again.
    ''' </summary>
    Private Sub GeneratePartA_BS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)

        ' The one column index for all grid reads. The first index changes on each line and this
        ' one stays fixed, so changing k moves every figure to another column at once.
        Dim k As Integer = 5

        '*************************************
        '***** Schedule BS START FOR NORMAL ITR
        '*************************************
        textWriter.WriteStartElement(STRVAR & "PARTA_BSFor6FrmAY13")
        textWriter.WriteStartElement(STRVAR & "EquityAndLiablities")

        '3 Equity and Liabilities 
        textWriter.WriteStartElement(STRVAR & "ShareHolderFund")

        ' Leaf values go through Val, which reads a leading number and stops at the first
        ' character it can't use. A cell holding the text "1,250" gives 1, "1 250" gives 1250
        ' because Val skips spaces, and an empty text cell gives 0. So each leaf is always
        ' written, with 0 when the cell holds nothing numeric.
        textWriter.WriteStartElement(STRVAR & "ShareCapital")
        textWriter.WriteElementString(STRVAR & "Authorised", Val(sprBalanceSheet_Sheet1.Cells(3, k).Value))
        textWriter.WriteElementString(STRVAR & "IssuedSubsPaidUp", Val(sprBalanceSheet_Sheet1.Cells(4, k).Value))
        textWriter.WriteElementString(STRVAR & "SubscribedNotFullyPaid", Val(sprBalanceSheet_Sheet1.Cells(5, k).Value))
        ' Totals like this one come from their own grid row (row 6 here) and are not added up from
        ' rows 3 to 5. The output is only as consistent as the grid, and nothing here compares the
        ' figures.
        textWriter.WriteElementString(STRVAR & "TotShareCapital", Val(sprBalanceSheet_Sheet1.Cells(6, k).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ResrNSurp")
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(8, k).Value))
        textWriter.WriteElementString(STRVAR & "CapRedempResr", Val(sprBalanceSheet_Sheet1.Cells(9, k).Value))
        textWriter.WriteElementString(STRVAR & "SecurPremResr", Val(sprBalanceSheet_Sheet1.Cells(10, k).Value))
        textWriter.WriteElementString(STRVAR & "DebunRedResr", Val(sprBalanceSheet_Sheet1.Cells(11, k).Value))
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(12, k).Value))
        textWriter.WriteElementString(STRVAR & "ShareOptOSAmount", Val(sprBalanceSheet_Sheet1.Cells(13, k).Value))

        ' One OtherResrvDtls element is written per table row, inside ResrNSurp between
        ' ShareOptOSAmount and OtherResrvTotal. An empty table writes none, and the elements
        ' around it are still written.
        If dtBS_OthReserve.Rows.Count > 0 Then
            For I As Integer = 0 To dtBS_OthReserve.Rows.Count - 1
                textWriter.WriteStartElement(STRVAR & "OtherResrvDtls")
                ' Col1 is written as trimmed text, so " General " becomes "General". Col2 goes
                ' through Val like the grid figures, so "2500" is written as 2500 and a blank
                ' amount as 0.
                textWriter.WriteElementString(STRVAR & "Nature", Trim(dtBS_OthReserve.Rows(I).Item("Col1").ToString))
                textWriter.WriteElementString(STRVAR & "Amount", Val(dtBS_OthReserve.Rows(I).Item("Col2").ToString))
                textWriter.WriteEndElement()
            Next
        End If
        ' This total is read from grid row 14, not summed from the table. With table amounts of
        ' 2500 and 1000, the element still holds whatever row 14 contains.
        textWriter.WriteElementString(STRVAR & "OtherResrvTotal", Val(sprBalanceSheet_Sheet1.Cells(14, k).Value))
        textWriter.WriteElementString(STRVAR & "PLAccount", Val(sprBalanceSheet_Sheet1.Cells(15, k).Value))
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(16, k).Value))
        ' Closes ResrNSurp. The next two leaves are its siblings inside ShareHolderFund.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "MoneyRecvdAgainstShares", Val(sprBalanceSheet_Sheet1.Cells(17, k).Value))
        textWriter.WriteElementString(STRVAR & "TotShareHolderFund", Val(sprBalanceSheet_Sheet1.Cells(18, k).Value))
        textWriter.WriteEndElement()

        ' Grid row 19 is skipped here, and rows 23 to 25 are skipped before the borrowings, so
        ' values typed there never reach the output.
        textWriter.WriteStartElement(STRVAR & "ShareAppMoneyAllot")
        textWriter.WriteElementString(STRVAR & "PendingLtOneYr", Val(sprBalanceSheet_Sheet1.Cells(20, k).Value))
        textWriter.WriteElementString(STRVAR & "PendingMtOneYr", Val(sprBalanceSheet_Sheet1.Cells(21, k).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(22, k).Value))
        textWriter.WriteEndElement()

        ' This group nests three levels deep: LongTermBorrowings holds BondsDebentures and
        ' TermLoans, and TermLoans holds RupeeLoans. The end calls that follow close
        ' BondsDebentures, then RupeeLoans, then TermLoans, then LongTermBorrowings. Moving or
        ' dropping any of them would attach later leaves to the wrong parent.
        textWriter.WriteStartElement(STRVAR & "NonCurrLiabilities")
        textWriter.WriteStartElement(STRVAR & "LongTermBorrowings")
        textWriter.WriteStartElement(STRVAR & "BondsDebentures")
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(26, k).Value))
        textWriter.WriteElementString(STRVAR & "Rupee", Val(sprBalanceSheet_Sheet1.Cells(27, k).Value))
        ' Names such as Total, Others and FromBanks appear under several parents. Only the
        ' enclosing element tells them apart, so anything reading this output has to match on the
        ' full path.
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(28, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "TermLoans")
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(30, k).Value))
        ' RupeeLoans is opened inside TermLoans after the ForeignCurrency leaf from row 30. It
        ' reads rows 32 to 34, and row 31 is not read.
        textWriter.WriteStartElement(STRVAR & "RupeeLoans")
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(32, k).Value))
        textWriter.WriteElementString(STRVAR & "FromOthers", Val(sprBalanceSheet_Sheet1.Cells(33, k).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(34, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotalTermLoans", Val(sprBalanceSheet_Sheet1.Cells(35, k).Value))
        ' Closes TermLoans. TotalTermLoans was written inside it, after RupeeLoans closed, and the
        ' leaves from here to TotalLTBorrowings belong directly to LongTermBorrowings.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DeferredPymtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(36, k).Value))
        textWriter.WriteElementString(STRVAR & "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(37, k).Value))
        textWriter.WriteElementString(STRVAR & "OtherDeposits", Val(sprBalanceSheet_Sheet1.Cells(38, k).Value))
        textWriter.WriteElementString(STRVAR & "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(39, k).Value))
        textWriter.WriteElementString(STRVAR & "OthersLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(40, k).Value))
        textWriter.WriteElementString(STRVAR & "LongTermMaturities", Val(sprBalanceSheet_Sheet1.Cells(41, k).Value))
        textWriter.WriteElementString(STRVAR & "TotalLTBorrowings", Val(sprBalanceSheet_Sheet1.Cells(42, k).Value))
        ' Closes LongTermBorrowings, so NetDefferedTaxLiability is a direct child of
        ' NonCurrLiabilities.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "NetDefferedTaxLiability", Val(sprBalanceSheet_Sheet1.Cells(43, k).Value))
        textWriter.WriteStartElement(STRVAR & "OthLongTermLiablities")
        textWriter.WriteElementString(STRVAR & "TradePayables", Val(sprBalanceSheet_Sheet1.Cells(45, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(46, k).Value))
        textWriter.WriteElementString(STRVAR & "TotalOthLtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(47, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "LongTermProvisions")
        textWriter.WriteElementString(STRVAR & "ProvEmpBenefits", Val(sprBalanceSheet_Sheet1.Cells(49, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(50, k).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(51, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotalNonCurrLiabilites", Val(sprBalanceSheet_Sheet1.Cells(52, k).Value))
        ' Closes NonCurrLiabilities after its total from row 52. The next group starts reading at
        ' row 56.
        textWriter.WriteEndElement()

        ' CurrentLiabilities follows the same pattern as the non-current block: it holds
        ' ShortTrmBorrowings, TradePayables, OthCurrLiabilities and ShortTermProv, then its own
        ' total leaf.
        textWriter.WriteStartElement(STRVAR & "CurrentLiabilities")
        textWriter.WriteStartElement(STRVAR & "ShortTrmBorrowings")
        textWriter.WriteStartElement(STRVAR & "LoansRepaybleOnDemand")
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(56, k).Value))
        textWriter.WriteElementString(STRVAR & "FrmNonBanking", Val(sprBalanceSheet_Sheet1.Cells(57, k).Value))
        textWriter.WriteElementString(STRVAR & "OthFinanceInst", Val(sprBalanceSheet_Sheet1.Cells(58, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(59, k).Value))
        textWriter.WriteElementString(STRVAR & "TotLoansRepaybleOnDemand", Val(sprBalanceSheet_Sheet1.Cells(60, k).Value))
        textWriter.WriteEndElement()
        ' This DepositsFrmRelatedParties reads row 61. The leaf with the same name under
        ' LongTermBorrowings reads row 37.
        textWriter.WriteElementString(STRVAR & "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(61, k).Value))
        textWriter.WriteElementString(STRVAR & "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(62, k).Value))
        textWriter.WriteElementString(STRVAR & "OthLoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(63, k).Value))
        textWriter.WriteElementString(STRVAR & "OthDeposits", Val(sprBalanceSheet_Sheet1.Cells(64, k).Value))
        textWriter.WriteElementString(STRVAR & "TotShortTrmBorrowings", Val(sprBalanceSheet_Sheet1.Cells(65, k).Value))
        textWriter.WriteEndElement()
        ' TradePayables is a container element here, but under OthLongTermLiablities the same name
        ' is a single leaf filled from row 45.
        textWriter.WriteStartElement(STRVAR & "TradePayables")
        textWriter.WriteElementString(STRVAR & "OSMoreThanOneYr", Val(sprBalanceSheet_Sheet1.Cells(67, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(68, k).Value))
        textWriter.WriteElementString(STRVAR & "TotalTradePayables", Val(sprBalanceSheet_Sheet1.Cells(69, k).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "OthCurrLiabilities")
        textWriter.WriteElementString(STRVAR & "CurrMatOnLTDebt", Val(sprBalanceSheet_Sheet1.Cells(71, k).Value))
        textWriter.WriteElementString(STRVAR & "CurrMatFinanceOblg", Val(sprBalanceSheet_Sheet1.Cells(72, k).Value))
        textWriter.WriteElementString(STRVAR & "AccrInterestNotDue", Val(sprBalanceSheet_Sheet1.Cells(73, k).Value))
        textWriter.WriteElementString(STRVAR & "AccrInterest", Val(sprBalanceSheet_Sheet1.Cells(74, k).Value))
        textWriter.WriteElementString(STRVAR & "IncRecvdAdvance", Val(sprBalanceSheet_Sheet1.Cells(75, k).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidDividend", Val(sprBalanceSheet_Sheet1.Cells(76, k).Value))
        textWriter.WriteElementString(STRVAR & "AppMonyRecvdAllotSecurities", Val(sprBalanceSheet_Sheet1.Cells(77, k).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidMatDeposits", Val(sprBalanceSheet_Sheet1.Cells(78, k).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidMatureDebenture", Val(sprBalanceSheet_Sheet1.Cells(79, k).Value))
        textWriter.WriteElementString(STRVAR & "OthPayables", Val(sprBalanceSheet_Sheet1.Cells(80, k).Value))
        textWriter.WriteElementString(STRVAR & "TotOthCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(81, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ShortTermProv")
        textWriter.WriteElementString(STRVAR & "EmpBenefitProv", Val(sprBalanceSheet_Sheet1.Cells(83, k).Value))
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(84, k).Value))
        ' Row 85 is not read: ProposedDividend comes from row 86, right after ITProvision at row
        ' 84.
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprBalanceSheet_Sheet1.Cells(86, k).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprBalanceSheet_Sheet1.Cells(87, k).Value))
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(88, k).Value))
        textWriter.WriteElementString(STRVAR & "TotShortTermProvisions", Val(sprBalanceSheet_Sheet1.Cells(89, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(90, k).Value))
        textWriter.WriteEndElement()

        ' This total is written inside EquityAndLiablities, just before that element is closed.
        textWriter.WriteElementString(STRVAR & "TotEquityAndLiabilities", Val(sprBalanceSheet_Sheet1.Cells(91, k).Value))

        ' Closes EquityAndLiablities, putting the writer back inside the root, ready for the
        ' Assets group.
        textWriter.WriteEndElement()

        '4 Assets
        textWriter.WriteStartElement(STRVAR & "Assets")

        ' The assets side uses the same pattern: NonCurrAssets, then CurrentAssets, each ending
        ' with a total leaf copied from the grid.
        textWriter.WriteStartElement(STRVAR & "NonCurrAssets")
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        ' Tangible reads rows 96 to 99 and InTangible reads rows 101 to 104. In both, NetBlock is
        ' copied from the grid, not worked out from the gross block less depreciation or
        ' amortization and impairment.
        textWriter.WriteStartElement(STRVAR & "Tangible")
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(96, k).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(97, k).Value))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(98, k).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(99, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "InTangible")
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(101, k).Value))
        textWriter.WriteElementString(STRVAR & "Amortization", Val(sprBalanceSheet_Sheet1.Cells(102, k).Value))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(103, k).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(104, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(105, k).Value))
        textWriter.WriteElementString(STRVAR & "IntangibleAssetUnDev", Val(sprBalanceSheet_Sheet1.Cells(106, k).Value))
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(107, k).Value))
        textWriter.WriteEndElement()
        ' EquityInstruments opens inside NonCurrInvstmnts after InvInProperty. The same group and
        ' leaf names appear again under CurrInvstmnts, filled from rows 145 onward.
        textWriter.WriteStartElement(STRVAR & "NonCurrInvstmnts")
        textWriter.WriteElementString(STRVAR & "InvInProperty", Val(sprBalanceSheet_Sheet1.Cells(109, k).Value))
        textWriter.WriteStartElement(STRVAR & "EquityInstruments")
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(111, k).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(112, k).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(113, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(114, k).Value))
        textWriter.WriteElementString(STRVAR & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(115, k).Value))
        textWriter.WriteElementString(STRVAR & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(116, k).Value))
        textWriter.WriteElementString(STRVAR & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(117, k).Value))
        textWriter.WriteElementString(STRVAR & "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(118, k).Value))
        textWriter.WriteElementString(STRVAR & "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(119, k).Value))
        textWriter.WriteElementString(STRVAR & "TotNonCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(120, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "NetDeferredTaxAssets", Val(sprBalanceSheet_Sheet1.Cells(121, k).Value))
        textWriter.WriteStartElement(STRVAR & "LongTrmLoanAdv")
        textWriter.WriteElementString(STRVAR & "CapitalAdv", Val(sprBalanceSheet_Sheet1.Cells(123, k).Value))
        textWriter.WriteElementString(STRVAR & "SecurityDeposits", Val(sprBalanceSheet_Sheet1.Cells(124, k).Value))
        textWriter.WriteElementString(STRVAR & "LoanAdvRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(125, k).Value))
        textWriter.WriteElementString(STRVAR & "OthLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(126, k).Value))
        textWriter.WriteElementString(STRVAR & "TotLTLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(127, k).Value))
        ' LTLoanAdvDtls is nested inside LongTrmLoanAdv after TotLTLoanAdv. The two end calls that
        ' follow close the details first and then the loans-and-advances group.
        textWriter.WriteStartElement(STRVAR & "LTLoanAdvDtls")
        textWriter.WriteElementString(STRVAR & "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(129, k).Value))
        textWriter.WriteElementString(STRVAR & "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(130, k).Value))
        textWriter.WriteElementString(STRVAR & "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(131, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' TotOthNonCurrAssets is written inside LTTradeReceivables. Others, Total and
        ' NonCurrAssetUs2_22 come after it as children of OthNonCurrAssets.
        textWriter.WriteStartElement(STRVAR & "OthNonCurrAssets")
        textWriter.WriteStartElement(STRVAR & "LTTradeReceivables")
        textWriter.WriteElementString(STRVAR & "Secured", Val(sprBalanceSheet_Sheet1.Cells(134, k).Value))
        textWriter.WriteElementString(STRVAR & "Unsecured", Val(sprBalanceSheet_Sheet1.Cells(135, k).Value))
        textWriter.WriteElementString(STRVAR & "Doubtful", Val(sprBalanceSheet_Sheet1.Cells(136, k).Value))
        textWriter.WriteElementString(STRVAR & "TotOthNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(137, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(138, k).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(139, k).Value))
        textWriter.WriteElementString(STRVAR & "NonCurrAssetUs2_22", Val(sprBalanceSheet_Sheet1.Cells(140, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(141, k).Value))
        textWriter.WriteEndElement()

        ' CurrentAssets holds, in grid order, investments, inventories, trade receivables, cash
        ' and short-term loans, then two leaves of its own.
        textWriter.WriteStartElement(STRVAR & "CurrentAssets")
        textWriter.WriteStartElement(STRVAR & "CurrInvstmnts")
        textWriter.WriteStartElement(STRVAR & "EquityInstruments")
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(145, k).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(146, k).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(147, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(148, k).Value))
        textWriter.WriteElementString(STRVAR & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(149, k).Value))
        textWriter.WriteElementString(STRVAR & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(150, k).Value))
        textWriter.WriteElementString(STRVAR & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(151, k).Value))
        textWriter.WriteElementString(STRVAR & "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(152, k).Value))
        textWriter.WriteElementString(STRVAR & "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(153, k).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(154, k).Value))
        textWriter.WriteEndElement()
        ' Reads rows 156 to 163 in sequence. TotInventries is copied from row 163, not summed.
        textWriter.WriteStartElement(STRVAR & "Inventories")
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(156, k).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprBalanceSheet_Sheet1.Cells(157, k).Value))
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(158, k).Value))
        textWriter.WriteElementString(STRVAR & "StkInTrade", Val(sprBalanceSheet_Sheet1.Cells(159, k).Value))
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(160, k).Value))
        textWriter.WriteElementString(STRVAR & "LooseTools", Val(sprBalanceSheet_Sheet1.Cells(161, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(162, k).Value))
        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(163, k).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "TradeReceivables")
        textWriter.WriteElementString(STRVAR & "OSMoreThanSixMonths", Val(sprBalanceSheet_Sheet1.Cells(165, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(166, k).Value))
        textWriter.WriteElementString(STRVAR & "TotalTradeReceivables", Val(sprBalanceSheet_Sheet1.Cells(167, k).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "CashNCashEquivalents")
        textWriter.WriteElementString(STRVAR & "BalWithBanks", Val(sprBalanceSheet_Sheet1.Cells(169, k).Value))
        textWriter.WriteElementString(STRVAR & "ChequesDrafts", Val(sprBalanceSheet_Sheet1.Cells(170, k).Value))
        textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprBalanceSheet_Sheet1.Cells(171, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(172, k).Value))
        textWriter.WriteElementString(STRVAR & "TotCashNCashEquivalents", Val(sprBalanceSheet_Sheet1.Cells(173, k).Value))
        textWriter.WriteEndElement()

        ' Despite its name, this is a container element. It holds LoanAdv, Others,
        ' TotShrtTermLoans and the STLoanAdvDtls group.
        textWriter.WriteStartElement(STRVAR & "TotShortTermLoanAdv")
        textWriter.WriteElementString(STRVAR & "LoanAdv", Val(sprBalanceSheet_Sheet1.Cells(175, k).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(176, k).Value))
        textWriter.WriteElementString(STRVAR & "TotShrtTermLoans", Val(sprBalanceSheet_Sheet1.Cells(177, k).Value))

        textWriter.WriteStartElement(STRVAR & "STLoanAdvDtls")
        textWriter.WriteElementString(STRVAR & "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(179, k).Value))
        textWriter.WriteElementString(STRVAR & "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(180, k).Value))
        textWriter.WriteElementString(STRVAR & "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(181, k).Value))
        textWriter.WriteEndElement()
        ' Closes TotShortTermLoanAdv after its detail group, back to CurrentAssets.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "OtherCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(182, k).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(183, k).Value))
        textWriter.WriteEndElement()

        ' Closes Assets. The TotalAssets leaf below therefore sits beside Assets in the root,
        ' while TotEquityAndLiabilities sits inside its own group.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotalAssets", Val(sprBalanceSheet_Sheet1.Cells(184, k).Value))

        ' Closes the root element. Nothing here ends the document or flushes the writer; that is
        ' left to the caller.
        textWriter.WriteEndElement()
        '*************************************
        '***** Schedule BS END
        ' *************************************

    End Sub

End Class
