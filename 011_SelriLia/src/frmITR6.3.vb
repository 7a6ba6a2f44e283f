' Serializes the form's balance-sheet grid into one nested PARTA_BSFor6FrmAY13 XML element. Every
' figure comes from a fixed cell of sprBalanceSheet_Sheet1, and a variable list of other reserves
' comes from sprBSDetails_Sheet1. GeneratePartA_BS writes onto a writer the caller has already
' opened and positioned, and it leaves the writer just after the closing PARTA element, so the
' caller decides where in the document the block lands. Every element name is STRVAR followed by a
' fixed local name, and every numeric cell passes through Val before it is written. Runtime errors
' go to the shared ClsError routines, and the method then returns without raising anything.
Imports MySql.Data.MySqlClient
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Walks the balance-sheet layout top to bottom in one fixed sequence. Each WriteStartElement
    ''' here is matched by exactly one WriteEndElement, counting one per detail row, so on normal
    ''' return the PARTA element is closed. WriteEndElement always closes the innermost open
    ''' element, so adding, removing or moving a single start or end call moves every later field
    ''' into a different parent. textWriter is passed ByRef but is never reassigned here, so the
    ''' caller's writer is written to in place. STRVAR is concatenated verbatim in front of every
    ''' element name.
    ''' </summary>
    Private Sub GeneratePartA_BS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' From here on, any runtime error jumps to L1. There a Resume L0 ends the method normally,
        ' so the caller gets neither a return value nor an exception and cannot tell a complete
        ' block from a partial one.
        On Error GoTo L1

        ' Row of the Authorised share-capital figure; the other share-capital fields are read from
        ' ShareCapRow + 1 to ShareCapRow + 3, that is rows 4, 5 and 6.
        Const ShareCapRow = 3
        ' Base row for every field from reserves onward. Each later read is ResrNSurpRow plus a
        ' fixed offset, so TotEquityAndLiabilities at offset 83 comes from row 91 and TotalAssets
        ' at offset 176 from row 184. Row 7 lies between the two bases and is not read.
        Const ResrNSurpRow = 8

        ' Index for the other-reserves detail loop below; it has no other use in this method.
        Dim ctr As Int32

        ' The single value column for every balance-sheet figure in this method, not only
        ' authorised capital. Changing it moves all the reads at once.
        Const ShareCapAuthCol = 5

        'EquityAndLiabilities - ShareHolderFund - ShareCapital
        textWriter.WriteStartElement(STRVAR & "PARTA_BSFor6FrmAY13")
        ' EquityAndLiablities stays open until TotEquityAndLiabilities is written, so
        ' ShareHolderFund, ShareAppMoneyAllot, NonCurrLiabilities and CurrentLiabilities all nest
        ' inside it.
        textWriter.WriteStartElement(STRVAR & "EquityAndLiablities")
        textWriter.WriteStartElement(STRVAR & "ShareHolderFund")
        textWriter.WriteStartElement(STRVAR & "ShareCapital")


        ' Val takes a Double from the leading numeric characters of the cell's value, so text with
        ' no leading digits becomes 0. The Double is then converted back to a string for
        ' WriteElementString, so a cell holding 1500.50 is written as 1500.5.
        textWriter.WriteElementString(STRVAR & "Authorised", Val(sprBalanceSheet_Sheet1.Cells(ShareCapRow, ShareCapAuthCol).Value))

        ' TotShareCapital, at row 6, is read from its own cell rather than summed from rows 3 to
        ' 5, so the XML carries whatever total the grid holds.
        textWriter.WriteElementString(STRVAR & "IssuedSubsPaidUp", Val(sprBalanceSheet_Sheet1.Cells(ShareCapRow + 1, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "SubscribedNotFullyPaid", Val(sprBalanceSheet_Sheet1.Cells(ShareCapRow + 2, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotShareCapital", Val(sprBalanceSheet_Sheet1.Cells(ShareCapRow + 3, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'End ShareCapital
        'EquityAndLiabilities - ShareHolderFund - ResrNSurp
        textWriter.WriteStartElement(STRVAR & "ResrNSurp")

        ' Reserve fields CapResr through ShareOptOSAmount occupy rows 8 to 13, in the order
        ' written.
        textWriter.WriteElementString(STRVAR & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "CapRedempResr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 1, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "SecurPremResr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 2, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "DebunRedResr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 3, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 4, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareOptOSAmount", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 5, ShareCapAuthCol).Value))

        ' The detail elements are emitted between ShareOptOSAmount and OtherResrvTotal, so their
        ' place inside ResrNSurp depends on this block staying here. With a count of 0 the block
        ' is skipped and ResrNSurp carries no OtherResrvDtls. With a count of 2, rows 0 and 1
        ' produce two OtherResrvDtls elements.
        If sprBSDetails_Sheet1.NonEmptyRowCount > 0 Then
            ' Only rows 0 through NonEmptyRowCount - 1 of the detail grid are read, in grid order,
            ' one element per row.
            For ctr = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1

                textWriter.WriteStartElement(STRVAR & "OtherResrvDtls")

                ' Nature is the cell's display text with surrounding spaces trimmed. XmlTextWriter
                ' escapes characters such as & and < in element text, so free text here does not
                ' break the markup.
                textWriter.WriteElementString(STRVAR & "Nature", Trim(sprBSDetails_Sheet1.Cells(ctr, 0).Text))
                ' Amount comes from column 1 through Val, so a non-numeric entry is written as 0
                ' rather than rejected.
                textWriter.WriteElementString(STRVAR & "Amount", Val(sprBSDetails_Sheet1.Cells(ctr, 1).Value))

                ' Closes this row's OtherResrvDtls so that the next row opens a sibling, not a
                ' child.
                textWriter.WriteEndElement()
            Next

        End If
        ' The fixed rows resume at offset 6 (row 14), whatever the number of detail rows written
        ' above. OtherResrvTotal is read from the grid, not computed from the detail amounts.
        textWriter.WriteElementString(STRVAR & "OtherResrvTotal", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 6, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "PLAccount", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 7, ShareCapAuthCol).Value))

        ' TotResrNSurp is offset 8, row 16, and is the last child of ResrNSurp.
        textWriter.WriteElementString(STRVAR & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 8, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'End ResrNSurp
        ' Written after ResrNSurp closes, so this field and TotShareHolderFund are direct children
        ' of ShareHolderFund, alongside ShareCapital and ResrNSurp.
        textWriter.WriteElementString(STRVAR & "MoneyRecvdAgainstShares", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 9, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotShareHolderFund", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 10, ShareCapAuthCol).Value))

        ' Closing ShareHolderFund here makes ShareAppMoneyAllot its sibling under
        ' EquityAndLiablities. Offset 11 (row 19) is not read.
        textWriter.WriteEndElement() 'End ShareHolderFund

        textWriter.WriteStartElement(STRVAR & "ShareAppMoneyAllot")

        ' ShareAppMoneyAllot reads offsets 12 to 14, rows 20 to 22.
        textWriter.WriteElementString(STRVAR & "PendingLtOneYr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 12, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "PendingMtOneYr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 13, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 14, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'End ShareAppMoneyAllot


        'EquityAndLiabilities - NonCurrLiabilities
        textWriter.WriteStartElement(STRVAR & "NonCurrLiabilities")
        'EquityAndLiabilities - NonCurrLiabilities - LongTermBorrowings
        textWriter.WriteStartElement(STRVAR & "LongTermBorrowings")

        'EquityAndLiabilities - NonCurrLiabilities - LongTermBorrowings - BondsDebentures
        textWriter.WriteStartElement(STRVAR & "BondsDebentures")

        ' Offsets 15 to 17 (rows 23 to 25) are not read; BondsDebentures starts at offset 18, row
        ' 26.
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 18, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Rupee", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 19, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 20, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'BondsDebentures

        ' Offset 21 is skipped. TermLoans holds ForeignCurrency directly and nests RupeeLoans
        ' beneath it.
        textWriter.WriteStartElement(STRVAR & "TermLoans")
        textWriter.WriteElementString(STRVAR & "ForeignCurrency", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 22, ShareCapAuthCol).Value))

        textWriter.WriteStartElement(STRVAR & "RupeeLoans")
        ' Offset 23 is skipped; RupeeLoans reads offsets 24 to 26.
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 24, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "FromOthers", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 25, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 26, ShareCapAuthCol).Value))
        textWriter.WriteEndElement() 'End RupeeLoans
        ' Written after RupeeLoans closes, so TotalTermLoans belongs to TermLoans and not to
        ' RupeeLoans.
        textWriter.WriteElementString(STRVAR & "TotalTermLoans", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 27, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'End TermLoans

        ' After TermLoans closes, the six fields at offsets 28 to 33 and the total at 34 are
        ' direct children of LongTermBorrowings.
        textWriter.WriteElementString(STRVAR & "DeferredPymtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 28, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 29, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OtherDeposits", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 30, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 31, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OthersLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 32, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "LongTermMaturities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 33, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotalLTBorrowings", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 34, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'End LongTermBorrowings 

        ' Written after LongTermBorrowings closes, so NetDefferedTaxLiability is a direct child of
        ' NonCurrLiabilities.
        textWriter.WriteElementString(STRVAR & "NetDefferedTaxLiability", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 35, ShareCapAuthCol).Value))

        'OthLongTermLiablities
        textWriter.WriteStartElement(STRVAR & "OthLongTermLiablities")

        ' Offset 36 is not read; OthLongTermLiablities takes offsets 37 to 39.
        textWriter.WriteElementString(STRVAR & "TradePayables", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 37, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 38, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotalOthLtLiabilities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 39, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'OthLongTermLiablities


        'LongTermProvisions
        textWriter.WriteStartElement(STRVAR & "LongTermProvisions")

        ' Offset 40 is not read; LongTermProvisions takes offsets 41 to 43.
        textWriter.WriteElementString(STRVAR & "ProvEmpBenefits", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 41, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 42, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 43, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'LongTermProvisions


        ' Written after LongTermProvisions closes, so this total is the last child of
        ' NonCurrLiabilities.
        textWriter.WriteElementString(STRVAR & "TotalNonCurrLiabilites", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 44, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'NonCurrLiabilities

        'CurrentLiabilities
        textWriter.WriteStartElement(STRVAR & "CurrentLiabilities")

        'CurrentLiabilities - ShortTrmBorrowings
        textWriter.WriteStartElement(STRVAR & "ShortTrmBorrowings")

        'CurrentLiabilities - ShortTrmBorrowings - LoansRepaybleOnDemand
        textWriter.WriteStartElement(STRVAR & "LoansRepaybleOnDemand")

        ' Offsets 45 to 47 are not read. LoansRepaybleOnDemand is two levels deep, inside
        ' CurrentLiabilities and ShortTrmBorrowings, and takes offsets 48 to 52.
        textWriter.WriteElementString(STRVAR & "FromBanks", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 48, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "FrmNonBanking", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 49, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OthFinanceInst", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 50, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 51, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotLoansRepaybleOnDemand", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 52, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'LoansRepaybleOnDemand

        ' After LoansRepaybleOnDemand closes, offsets 53 to 57 are direct children of
        ' ShortTrmBorrowings, ending with its total.
        textWriter.WriteElementString(STRVAR & "DepositsFrmRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 53, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "LoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 54, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OthLoansAndAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 55, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OthDeposits", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 56, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotShortTrmBorrowings", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 57, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'ShortTrmBorrowings

        'CurrentLiabilities - TradePayables
        textWriter.WriteStartElement(STRVAR & "TradePayables")

        ' Offset 58 is not read; TradePayables takes offsets 59 to 61.
        textWriter.WriteElementString(STRVAR & "OSMoreThanOneYr", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 59, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 60, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotalTradePayables", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 61, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'TradePayables

        'CurrentLiabilities - OthCurrLiabilities
        textWriter.WriteStartElement(STRVAR & "OthCurrLiabilities")

        ' Offset 62 is not read; OthCurrLiabilities takes offsets 63 to 73.
        textWriter.WriteElementString(STRVAR & "CurrMatOnLTDebt", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 63, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "CurrMatFinanceOblg", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 64, ShareCapAuthCol).Value))

        ' AccrInterest reads offset 66 while the next field, AccrInterestNotDue, reads offset 65,
        ' so element order in this group does not follow row order. Keep each name paired with its
        ' own offset when editing.
        textWriter.WriteElementString(STRVAR & "AccrInterest", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 66, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "AccrInterestNotDue", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 65, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "IncRecvdAdvance", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 67, ShareCapAuthCol).Value))

        ' UnpaidDividend through OthPayables continue in row order at offsets 68 to 72.
        textWriter.WriteElementString(STRVAR & "UnpaidDividend", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 68, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "AppMonyRecvdAllotSecurities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 69, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidMatDeposits", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 70, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "UnpaidMatureDebenture", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 71, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "OthPayables", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 72, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotOthCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 73, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'OthCurrLiabilities

        'CurrentLiabilities - ShortTermProv
        textWriter.WriteStartElement(STRVAR & "ShortTermProv")

        ' Offset 74 is not read; ShortTermProv takes offsets 75 to 81.
        textWriter.WriteElementString(STRVAR & "EmpBenefitProv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 75, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 76, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "WTProvision", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 77, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 78, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 79, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 80, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotShortTermProvisions", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 81, ShareCapAuthCol).Value))
        textWriter.WriteEndElement() 'ShortTermProv
        ' Written after ShortTermProv closes, so TotCurrLiabilitiesProvision is a child of
        ' CurrentLiabilities.
        textWriter.WriteElementString(STRVAR & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 82, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'End CurrentLiabilities
        ' Written after CurrentLiabilities closes, so this field (offset 83, row 91) is the last
        ' child of EquityAndLiablities. It must come before the end call below.
        textWriter.WriteElementString(STRVAR & "TotEquityAndLiabilities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 83, ShareCapAuthCol).Value))


        textWriter.WriteEndElement() 'EquityAndLiabilities

        'Assets from here onwards
        textWriter.WriteStartElement(STRVAR & "Assets")

        'Assets - NonCurrAssets
        textWriter.WriteStartElement(STRVAR & "NonCurrAssets")

        ' Offsets 84 to 87 are not read. Fixed assets begin at offset 88 (row 96), nested as
        ' Assets, NonCurrAssets, FixedAsset and then Tangible.
        textWriter.WriteStartElement(STRVAR & "FixedAsset")
        textWriter.WriteStartElement(STRVAR & "Tangible")

        ' Tangible reads offsets 88 to 91, and NetBlock is read from the grid rather than derived
        ' from the three figures above it.
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 88, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 89, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 90, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 91, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'Tangible

        textWriter.WriteStartElement(STRVAR & "InTangible")
        ' Offset 92 is not read; InTangible reads offsets 93 to 96 in the same pattern as
        ' Tangible.
        textWriter.WriteElementString(STRVAR & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 93, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Amortization", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 94, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ImpairmentLosses", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 95, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 96, ShareCapAuthCol).Value))
        textWriter.WriteEndElement() 'InTangible

        ' These three fields follow the InTangible close, so they belong directly to FixedAsset.
        textWriter.WriteElementString(STRVAR & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 97, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "IntangibleAssetUnDev", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 98, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 99, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'FixedAsset

        textWriter.WriteStartElement(STRVAR & "NonCurrInvstmnts")

        ' Offset 100 is not read; InvInProperty is the first child of NonCurrInvstmnts.
        textWriter.WriteElementString(STRVAR & "InvInProperty", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 101, ShareCapAuthCol).Value))

        'NonCurrInvstmnts - EquityInstruments
        textWriter.WriteStartElement(STRVAR & "EquityInstruments")

        ' Offset 102 is not read; EquityInstruments takes offsets 103 to 105.
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 103, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 104, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 105, ShareCapAuthCol).Value))
        textWriter.WriteEndElement() 'EquityInstruments

        ' Written after EquityInstruments closes, so offsets 106 to 112 are direct children of
        ' NonCurrInvstmnts.
        textWriter.WriteElementString(STRVAR & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 106, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 107, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 108, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 109, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 110, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 111, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotNonCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 112, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'NonCurrInvstmnts

        ' Written after NonCurrInvstmnts closes, so this field is a direct child of NonCurrAssets.
        textWriter.WriteElementString(STRVAR & "NetDeferredTaxAssets", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 113, ShareCapAuthCol).Value))

        textWriter.WriteStartElement(STRVAR & "LongTrmLoanAdv")

        ' Offset 114 is not read; LongTrmLoanAdv takes offsets 115 to 119 and then nests
        ' LTLoanAdvDtls.
        textWriter.WriteElementString(STRVAR & "CapitalAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 115, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "SecurityDeposits", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 116, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "LoanAdvRelatedParties", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 117, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "OthLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 118, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotLTLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 119, ShareCapAuthCol).Value))

        ' Offset 120 is not read. LTLoanAdvDtls opens after TotLTLoanAdv, so it is the last child
        ' of LongTrmLoanAdv.
        textWriter.WriteStartElement(STRVAR & "LTLoanAdvDtls")
        textWriter.WriteElementString(STRVAR & "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 121, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 122, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 123, ShareCapAuthCol).Value))
        ' Closes LTLoanAdvDtls; the next call closes LongTrmLoanAdv, and both are needed before
        ' OthNonCurrAssets opens.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement() 'LongTrmLoanAdv
        'Assets - NonCurrAssets - OthNonCurrAssets
        textWriter.WriteStartElement(STRVAR & "OthNonCurrAssets")

        ' Offsets 124 and 125 are not read; LTTradeReceivables takes offsets 126 to 129.
        textWriter.WriteStartElement(STRVAR & "LTTradeReceivables")
        textWriter.WriteElementString(STRVAR & "Secured", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 126, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Unsecured", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 127, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Doubtful", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 128, ShareCapAuthCol).Value))

        ' Written before LTTradeReceivables closes, so TotOthNonCurrAssets is a child of
        ' LTTradeReceivables rather than of OthNonCurrAssets.
        textWriter.WriteElementString(STRVAR & "TotOthNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 129, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'LTTradeReceivables
        ' Written after LTTradeReceivables closes, so offsets 130 to 132 are direct children of
        ' OthNonCurrAssets.
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 130, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 131, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "NonCurrAssetUs2_22", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 132, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'OthNonCurrAssets
        ' Written after OthNonCurrAssets closes, so this is the last child of NonCurrAssets.
        textWriter.WriteElementString(STRVAR & "TotNonCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 133, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'NonCurrAssets

        'Assets - CurrentAssets
        textWriter.WriteStartElement(STRVAR & "CurrentAssets")

        'Assets - CurrentAssets - CurrInvstmnts
        textWriter.WriteStartElement(STRVAR & "CurrInvstmnts")

        'Assets - CurrentAssets - CurrInvstmnts - EquityInstruments
        textWriter.WriteStartElement(STRVAR & "EquityInstruments")

        ' Offsets 134 to 136 are not read; current equity instruments start at offset 137. Their
        ' element names repeat those under NonCurrInvstmnts, so only the enclosing element tells
        ' the two sets apart.
        textWriter.WriteElementString(STRVAR & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 137, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 138, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 139, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'EquityInstruments

        ' Written after EquityInstruments closes, so offsets 140 to 146 are direct children of
        ' CurrInvstmnts.
        textWriter.WriteElementString(STRVAR & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 140, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 141, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 142, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 143, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "InvstmntInPrtnrShipFirm", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 144, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "OtherInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 145, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrInvstmnts", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 146, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'CurrInvstmnts

        'Assets - CurrentAssets - Inventories
        textWriter.WriteStartElement(STRVAR & "Inventories")

        ' Offset 147 is not read; Inventories takes offsets 148 to 155.
        textWriter.WriteElementString(STRVAR & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 148, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 149, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 150, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "StkInTrade", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 151, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 152, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "LooseTools", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 153, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 154, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 155, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'Inventories

        'Assets - CurrentAssets - TradeReceivables
        textWriter.WriteStartElement(STRVAR & "TradeReceivables")
        ' Offset 156 is not read; TradeReceivables takes offsets 157 to 159.
        textWriter.WriteElementString(STRVAR & "OSMoreThanSixMonths", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 157, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 158, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotalTradeReceivables", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 159, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'TradeReceivables

        'Assets - CurrentAssets - CashNCashEquivalents
        textWriter.WriteStartElement(STRVAR & "CashNCashEquivalents")

        ' Offset 160 is not read; CashNCashEquivalents takes offsets 161 to 165.
        textWriter.WriteElementString(STRVAR & "BalWithBanks", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 161, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ChequesDrafts", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 162, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "CashInHand", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 163, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 164, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCashNCashEquivalents", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 165, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'CashNCashEquivalents

        textWriter.WriteStartElement(STRVAR & "TotShortTermLoanAdv")
        ' Offset 166 is not read. TotShortTermLoanAdv wraps the two loan figures, their total and
        ' then STLoanAdvDtls.
        textWriter.WriteElementString(STRVAR & "LoanAdv", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 167, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 168, ShareCapAuthCol).Value))

        textWriter.WriteElementString(STRVAR & "TotShrtTermLoans", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 169, ShareCapAuthCol).Value))

        'Assets - CurrentAssets - TotShortTermLoanAdv - STLoanAdvDtls
        textWriter.WriteStartElement(STRVAR & "STLoanAdvDtls")
        ' Offset 170 is not read; STLoanAdvDtls takes offsets 171 to 173 and is the last child of
        ' TotShortTermLoanAdv.
        textWriter.WriteElementString(STRVAR & "BusOrProf", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 171, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "NotForBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 172, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareHolderUs2_22", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 173, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'STLoanAdvDtls

        textWriter.WriteEndElement() 'TotShortTermLoanAdv

        ' Written after TotShortTermLoanAdv closes, so OtherCurrAssets and TotCurrAssets are
        ' direct children of CurrentAssets.
        textWriter.WriteElementString(STRVAR & "OtherCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 174, ShareCapAuthCol).Value))
        textWriter.WriteElementString(STRVAR & "TotCurrAssets", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 175, ShareCapAuthCol).Value))

        textWriter.WriteEndElement() 'End CurrentAssets

        textWriter.WriteEndElement() 'Assets

        ' Written after Assets closes, so TotalAssets is a sibling of Assets and
        ' EquityAndLiablities under PARTA, not a child of Assets.
        textWriter.WriteElementString(STRVAR & "TotalAssets", Val(sprBalanceSheet_Sheet1.Cells(ResrNSurpRow + 176, ShareCapAuthCol).Value))

        ' Closes the PARTA element opened first. On the normal path the writer is back at the
        ' nesting depth it had when the caller passed it in.
        textWriter.WriteEndElement() 'PARTA_BS

L0:
        ' Shared exit for both the normal path and the error path via Resume L0.
        Exit Sub

L1:
        ' Logs the error under the tag frmITR6 - GeneratePARTA_BS. The tag's casing differs from
        ' the method name, so search for it exactly as written.
        ClsError.LogError("frmITR6 - GeneratePARTA_BS")
        ClsError.ReportErrors()
        ' Resume L0 clears the error and leaves through the normal exit. The XML written before
        ' the failing call stays on the writer, and any elements opened by then are left open for
        ' the caller to handle.
        Resume L0

    End Sub

End Class
