' Turns one fixed column of the balance-sheet grid into the balance-sheet part of an XML document,
' written through the form-level textWriter with each element name prefixed by strVar.
' GeneratePARTA_BS reads only column 7 and takes a hard-coded row for each element, so the grid
' layout and the XML shape must stay in step. The writer must already be open and positioned where
' PARTA_BS belongs, since the method only appends elements. Every start element is paired with an
' end element in strict nesting order, and any runtime error is routed to the shared error logger.
Option Strict Off
Option Explicit On


Imports System.Math
Imports System.Object
Imports System.Activator
Imports VB = Microsoft.VisualBasic
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Interactions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports SBUtil

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes PARTA_BS with four children in order (FundSrc, FundApply, NoBooksOfAccBS, and the
    ''' closing of the root), each leaf value taken from a grid cell.
    ''' </summary>
    Private Sub GeneratePARTA_BS()
        ' Any error raised by the grid or the writer jumps to ErrorHandler, which logs and reports
        ' it and then leaves the method. Elements already started are not closed there.
        On Error GoTo ErrorHandler
        ' strVar is prefixed to every element name, so whatever it holds applies to each tag
        ' written below.
        textWriter.WriteStartElement(strVar & "PARTA_BS")

        textWriter.WriteStartElement(strVar & "FundSrc")
        textWriter.WriteStartElement(strVar & "PartnerOrMemberFund")
        ' Column 7 is the only column read. Moving the amounts to another grid column means
        ' changing this single value.
        Dim j As Integer = 7
        ' Val converts the cell to a Double by reading leading numeric text and stopping at the
        ' first character it cannot parse. "12,500" gives 12 and "abc" gives 0. Option Strict Off
        ' lets that Double pass into WriteElementString as text.
        textWriter.WriteElementString(strVar & "PartnerOrMemberCap", Val(sprBalanceSheet_Sheet1.Cells(2, j).Value))

        textWriter.WriteStartElement(strVar & "ResrNSurp")
        textWriter.WriteElementString(strVar & "RevResr", Val(sprBalanceSheet_Sheet1.Cells(4, j).Value))
        textWriter.WriteElementString(strVar & "CapResr", Val(sprBalanceSheet_Sheet1.Cells(5, j).Value))
        textWriter.WriteElementString(strVar & "StatResr", Val(sprBalanceSheet_Sheet1.Cells(6, j).Value))
        textWriter.WriteElementString(strVar & "OthResr", Val(sprBalanceSheet_Sheet1.Cells(7, j).Value))
        textWriter.WriteElementString(strVar & "CreditBalOfPLAccount", Val(sprBalanceSheet_Sheet1.Cells(8, j).Value))
        ' The total is copied from its own row (9) rather than summed from rows 4 to 8. The XML
        ' therefore carries whatever the grid shows, even when the parts do not add up to it.
        textWriter.WriteElementString(strVar & "TotResrNSurp", Val(sprBalanceSheet_Sheet1.Cells(9, j).Value))
        textWriter.WriteEndElement()

        ' Written after ResrNSurp closes, so it is a sibling of ResrNSurp inside
        ' PartnerOrMemberFund. The next line closes PartnerOrMemberFund.
        textWriter.WriteElementString(strVar & "TotPartnerOrMemberFund", Val(sprBalanceSheet_Sheet1.Cells(10, j).Value))
        textWriter.WriteEndElement()

        'Loan Funds
        textWriter.WriteStartElement(strVar & "LoanFunds")
        ' SecrLoan sits inside LoanFunds. Rows 11, 12 and 14 are skipped here, so only value rows
        ' are read.
        textWriter.WriteStartElement(strVar & "SecrLoan")
        textWriter.WriteElementString(strVar & "ForeignCurrLoan", Val(sprBalanceSheet_Sheet1.Cells(13, j).Value))

        ' If rows 15 and 16 hold 500 and 300, TotRupeeLoan still gets whatever row 17 holds. No
        ' sum is checked.
        textWriter.WriteStartElement(strVar & "RupeeLoan")
        textWriter.WriteElementString(strVar & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(15, j).Value))
        textWriter.WriteElementString(strVar & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(16, j).Value))
        textWriter.WriteElementString(strVar & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(17, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "TotSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(18, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "UnsecrLoan")
        textWriter.WriteElementString(strVar & "ForeignCurrencyLoans", Val(sprBalanceSheet_Sheet1.Cells(20, j).Value))

        ' A second RupeeLoan element with the same tag as the secured one, but nested under
        ' UnsecrLoan and fed from rows 22 to 25.
        textWriter.WriteStartElement(strVar & "RupeeLoan")
        textWriter.WriteElementString(strVar & "FrmBank", Val(sprBalanceSheet_Sheet1.Cells(22, j).Value))
        textWriter.WriteElementString(strVar & "FrmPersonSpcfdUs40A2b", Val(sprBalanceSheet_Sheet1.Cells(23, j).Value))
        textWriter.WriteElementString(strVar & "FrmOthrs", Val(sprBalanceSheet_Sheet1.Cells(24, j).Value))
        textWriter.WriteElementString(strVar & "TotRupeeLoan", Val(sprBalanceSheet_Sheet1.Cells(25, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "TotUnSecrLoan", Val(sprBalanceSheet_Sheet1.Cells(26, j).Value))
        textWriter.WriteEndElement()
        ' Written after UnsecrLoan closes, as the last child of LoanFunds. The following
        ' WriteEndElement closes LoanFunds itself.
        textWriter.WriteElementString(strVar & "TotLoanFund", Val(sprBalanceSheet_Sheet1.Cells(27, j).Value))
        textWriter.WriteEndElement()

        ' DeferredTax and Advances are direct children of FundSrc, placed after LoanFunds.
        textWriter.WriteElementString(strVar & "DeferredTax", Val(sprBalanceSheet_Sheet1.Cells(28, j).Value))

        textWriter.WriteStartElement(strVar & "Advances")
        textWriter.WriteElementString(strVar & "FrmPersonSpcfdUs40A2b", Val(sprBalanceSheet_Sheet1.Cells(30, j).Value))
        textWriter.WriteElementString(strVar & "FrmOthers", Val(sprBalanceSheet_Sheet1.Cells(31, j).Value))
        textWriter.WriteElementString(strVar & "TotalAdvances", Val(sprBalanceSheet_Sheet1.Cells(32, j).Value))
        textWriter.WriteEndElement()

        ' The next WriteEndElement closes FundSrc. FundApply then opens as its sibling under
        ' PARTA_BS.
        textWriter.WriteElementString(strVar & "TotFundSrc", Val(sprBalanceSheet_Sheet1.Cells(33, j).Value))
        textWriter.WriteEndElement()

        'Fund Application
        textWriter.WriteStartElement(strVar & "FundApply")
        ' FixedAsset takes its values from rows 36 to 40, with NetBlock and TotFixedAsset read as
        ' given rather than derived from GrossBlock and Depreciation.
        textWriter.WriteStartElement(strVar & "FixedAsset")
        textWriter.WriteElementString(strVar & "GrossBlock", Val(sprBalanceSheet_Sheet1.Cells(36, j).Value))
        textWriter.WriteElementString(strVar & "Depreciation", Val(sprBalanceSheet_Sheet1.Cells(37, j).Value))
        textWriter.WriteElementString(strVar & "NetBlock", Val(sprBalanceSheet_Sheet1.Cells(38, j).Value))
        textWriter.WriteElementString(strVar & "CapWrkProg", Val(sprBalanceSheet_Sheet1.Cells(39, j).Value))
        textWriter.WriteElementString(strVar & "TotFixedAsset", Val(sprBalanceSheet_Sheet1.Cells(40, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "Investments")
        ' LongTermInv and ShortTermInv both contain an EquityInstruments child with the same tag
        ' names. Only their parent and source rows (45–47 versus 56–58) tell them apart.
        textWriter.WriteStartElement(strVar & "LongTermInv")
        textWriter.WriteElementString(strVar & "InvInProperty", Val(sprBalanceSheet_Sheet1.Cells(43, j).Value))

        textWriter.WriteStartElement(strVar & "EquityInstruments")
        textWriter.WriteElementString(strVar & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(45, j).Value))
        textWriter.WriteElementString(strVar & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(46, j).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprBalanceSheet_Sheet1.Cells(47, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(48, j).Value))
        textWriter.WriteElementString(strVar & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(49, j).Value))
        textWriter.WriteElementString(strVar & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(50, j).Value))
        textWriter.WriteElementString(strVar & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(51, j).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(52, j).Value))
        textWriter.WriteElementString(strVar & "TotLongTermInv", Val(sprBalanceSheet_Sheet1.Cells(53, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "ShortTermInv")
        ' The short-term block mirrors the long-term one, 11 rows further down the grid.
        textWriter.WriteStartElement(strVar & "EquityInstruments")
        textWriter.WriteElementString(strVar & "ListedEquities", Val(sprBalanceSheet_Sheet1.Cells(56, j).Value))
        textWriter.WriteElementString(strVar & "UnListedEquities", Val(sprBalanceSheet_Sheet1.Cells(57, j).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprBalanceSheet_Sheet1.Cells(58, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "PreferenceShares", Val(sprBalanceSheet_Sheet1.Cells(59, j).Value))
        textWriter.WriteElementString(strVar & "GovtOrTrustSecurities", Val(sprBalanceSheet_Sheet1.Cells(60, j).Value))
        textWriter.WriteElementString(strVar & "DebenturesOrBonds", Val(sprBalanceSheet_Sheet1.Cells(61, j).Value))
        textWriter.WriteElementString(strVar & "MutualFunds", Val(sprBalanceSheet_Sheet1.Cells(62, j).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(63, j).Value))
        textWriter.WriteElementString(strVar & "TotShortTermInv", Val(sprBalanceSheet_Sheet1.Cells(64, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "TotInvestments", Val(sprBalanceSheet_Sheet1.Cells(65, j).Value))
        textWriter.WriteEndElement()

        ' CurrAssetLoanAdv stays open until after NetCurrAsset. CurrAsset, LoanAdv,
        ' TotCurrAssetLoanAdv, CurrLiabilitiesProv and NetCurrAsset are therefore all its
        ' children.
        textWriter.WriteStartElement(strVar & "CurrAssetLoanAdv")
        textWriter.WriteStartElement(strVar & "CurrAsset")
        textWriter.WriteStartElement(strVar & "Inventories")
        textWriter.WriteElementString(strVar & "RawMatl", Val(sprBalanceSheet_Sheet1.Cells(69, j).Value))
        textWriter.WriteElementString(strVar & "WorkInProgress", Val(sprBalanceSheet_Sheet1.Cells(70, j).Value))
        textWriter.WriteElementString(strVar & "FinOrTradGood", Val(sprBalanceSheet_Sheet1.Cells(71, j).Value))
        textWriter.WriteElementString(strVar & "StkInTrade", Val(sprBalanceSheet_Sheet1.Cells(72, j).Value))
        textWriter.WriteElementString(strVar & "StoresConsumables", Val(sprBalanceSheet_Sheet1.Cells(73, j).Value))
        textWriter.WriteElementString(strVar & "LooseTools", Val(sprBalanceSheet_Sheet1.Cells(74, j).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(75, j).Value))
        textWriter.WriteElementString(strVar & "TotInventries", Val(sprBalanceSheet_Sheet1.Cells(76, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "SundryDebtorDtls")
        textWriter.WriteElementString(strVar & "OutstandindMorethanOneYr", Val(sprBalanceSheet_Sheet1.Cells(78, j).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(79, j).Value))
        textWriter.WriteElementString(strVar & "TotalSundryDebtors", Val(sprBalanceSheet_Sheet1.Cells(80, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "CashOrBankBal")
        textWriter.WriteElementString(strVar & "CashinHand", Val(sprBalanceSheet_Sheet1.Cells(83, j).Value))
        ' CashinHand is read from row 83 and BankBal from row 82, so element order and row order
        ' differ here. Moving either row means checking both lines.
        textWriter.WriteElementString(strVar & "BankBal", Val(sprBalanceSheet_Sheet1.Cells(82, j).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(84, j).Value))
        textWriter.WriteElementString(strVar & "TotCashOrBankBal", Val(sprBalanceSheet_Sheet1.Cells(85, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "OthCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(86, j).Value))
        textWriter.WriteElementString(strVar & "TotCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(87, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "LoanAdv")
        textWriter.WriteElementString(strVar & "AdvRecoverable", Val(sprBalanceSheet_Sheet1.Cells(89, j).Value))
        textWriter.WriteElementString(strVar & "Deposits", Val(sprBalanceSheet_Sheet1.Cells(90, j).Value))
        textWriter.WriteElementString(strVar & "BalWithRevAuth", Val(sprBalanceSheet_Sheet1.Cells(91, j).Value))
        textWriter.WriteElementString(strVar & "TotLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(92, j).Value))

        ' LoanAdvIncluded is nested inside LoanAdv, after TotLoanAdv.
        textWriter.WriteStartElement(strVar & "LoanAdvIncluded")
        textWriter.WriteElementString(strVar & "PurposeOFBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(94, j).Value))
        textWriter.WriteElementString(strVar & "NotForPurposeOFBusOrProf", Val(sprBalanceSheet_Sheet1.Cells(95, j).Value))
        textWriter.WriteEndElement()

        ' Closes LoanAdv. The total on the next line belongs to CurrAssetLoanAdv.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "TotCurrAssetLoanAdv", Val(sprBalanceSheet_Sheet1.Cells(96, j).Value))

        ' Liabilities are written inside CurrAssetLoanAdv, not as a sibling of it, because that
        ' element has not yet been closed.
        textWriter.WriteStartElement(strVar & "CurrLiabilitiesProv")
        textWriter.WriteStartElement(strVar & "CurrLiabilities")
        textWriter.WriteStartElement(strVar & "SundryCreditorDtls")
        textWriter.WriteElementString(strVar & "OutstandindMorethanOneYr", Val(sprBalanceSheet_Sheet1.Cells(100, j).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprBalanceSheet_Sheet1.Cells(101, j).Value))
        textWriter.WriteElementString(strVar & "TotalSundryCreditors", Val(sprBalanceSheet_Sheet1.Cells(102, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "LiabForLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(103, j).Value))
        textWriter.WriteElementString(strVar & "AccrIntonLeasedAsset", Val(sprBalanceSheet_Sheet1.Cells(104, j).Value))
        textWriter.WriteElementString(strVar & "AccrIntNotDue", Val(sprBalanceSheet_Sheet1.Cells(105, j).Value))
        textWriter.WriteElementString(strVar & "IncRecvdInAdv", Val(sprBalanceSheet_Sheet1.Cells(106, j).Value))
        textWriter.WriteElementString(strVar & "OtherPayables", Val(sprBalanceSheet_Sheet1.Cells(107, j).Value))
        textWriter.WriteElementString(strVar & "TotCurrLiabilities", Val(sprBalanceSheet_Sheet1.Cells(108, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "Provisions")
        textWriter.WriteElementString(strVar & "ITProvision", Val(sprBalanceSheet_Sheet1.Cells(110, j).Value))
        ' Row 111 is not read. Provisions takes rows 110, 112, 113 and 114.
        textWriter.WriteElementString(strVar & "ELSuperAnnGratProvision", Val(sprBalanceSheet_Sheet1.Cells(112, j).Value))
        textWriter.WriteElementString(strVar & "OthProvision", Val(sprBalanceSheet_Sheet1.Cells(113, j).Value))
        textWriter.WriteElementString(strVar & "TotProvisions", Val(sprBalanceSheet_Sheet1.Cells(114, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "TotCurrLiabilitiesProvision", Val(sprBalanceSheet_Sheet1.Cells(115, j).Value))
        ' Closes CurrLiabilitiesProv after its total, so NetCurrAsset lands directly under
        ' CurrAssetLoanAdv.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "NetCurrAsset", Val(sprBalanceSheet_Sheet1.Cells(116, j).Value))
        ' Closes CurrAssetLoanAdv. MiscAdjust opens next as a sibling inside FundApply.
        textWriter.WriteEndElement()

        'Miscellaneous Adjustments
        textWriter.WriteStartElement(strVar & "MiscAdjust")
        ' Rows 117 to 120 follow on directly from NetCurrAsset at row 116.
        textWriter.WriteElementString(strVar & "MiscExpndr", Val(sprBalanceSheet_Sheet1.Cells(117, j).Value))
        textWriter.WriteElementString(strVar & "DefTaxAsset", Val(sprBalanceSheet_Sheet1.Cells(118, j).Value))
        textWriter.WriteElementString(strVar & "AccumultedLosses", Val(sprBalanceSheet_Sheet1.Cells(119, j).Value))
        textWriter.WriteElementString(strVar & "TotMiscAdjust", Val(sprBalanceSheet_Sheet1.Cells(120, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "TotFundApply", Val(sprBalanceSheet_Sheet1.Cells(121, j).Value))
        ' Closes FundApply. TotFundApply on row 121 is its last child. Row 122 and row 123 are not
        ' read.
        textWriter.WriteEndElement()

        ' NoBooksOfAccBS is a child of PARTA_BS and takes rows 124 to 127.
        textWriter.WriteStartElement(strVar & "NoBooksOfAccBS")
        textWriter.WriteElementString(strVar & "TotSundryDbtAmt", Val(sprBalanceSheet_Sheet1.Cells(124, j).Value))
        textWriter.WriteElementString(strVar & "TotSundryCrdAmt", Val(sprBalanceSheet_Sheet1.Cells(125, j).Value))
        textWriter.WriteElementString(strVar & "TotStkInTradAmt", Val(sprBalanceSheet_Sheet1.Cells(126, j).Value))
        textWriter.WriteElementString(strVar & "CashBalAmt", Val(sprBalanceSheet_Sheet1.Cells(127, j).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_BS. After this the writer is back at the depth it had on entry, ready for
        ' the caller's next section.
        textWriter.WriteEndElement()

ExitHandler:
        Exit Sub
ErrorHandler:
        ' The logged label is the only context recorded. Because the handler resumes to
        ' ExitHandler, the caller gets no signal that the section stopped part way.
        ClsError.LogError("frmITR516 - GeneratePARTA_BS")
        ClsError.ReportErrors()
        ' Resume clears the error state before leaving, so the caller's own error handling is not
        ' triggered by this failure.
        Resume ExitHandler
    End Sub
End Class
