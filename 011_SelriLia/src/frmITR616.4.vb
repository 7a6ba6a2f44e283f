' Writes the profit-and-loss part of an XML return as a PARTA_PL element through an XmlTextWriter
' supplied by the caller. Fixed amounts are read by row from column 5 of sprPLAccount_Sheet1. Four
' detail grids, sprPLDetails1 to sprPLDetails4, each add a repeated child element per filled row.
' Element order and nesting follow a fixed sequence of WriteStartElement and WriteEndElement
' pairs, so the caller must already be positioned where PARTA_PL belongs. Option Strict Off is
' what lets the Double returned by Val be passed directly as the string value of
' WriteElementString.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.ControlChars
Imports System.IO
Imports System.Math
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Function to GeneratePARTA_PL XML file Data"
    ''' <summary>
    ''' Every element name is STRVAR followed by the tag, so a prefix such as "ITRForm:" is repeated
    ''' on each tag. The writer is shared with the caller, and this routine leaves it just after the
    ''' closing PARTA_PL tag. It does no arithmetic: totals are copied from the grid, not summed
    ''' from detail rows.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error jumps to ErrHandler, which logs it and returns normally. Elements
        ' already started before the failure are not closed here, and the caller receives no
        ' exception.
        On Error GoTo ErrHandler
        ' Single loop index reused by all four detail-grid loops. Each loop resets it from 0, so
        ' reuse carries no state between them.
        Dim newvar As Integer
        Dim frow As Integer
        ' frow is used as the column argument of Cells(row, column), so every fixed amount comes
        ' from column 5 of sprPLAccount_Sheet1. Only the row numbers differ.
        frow = 5

        '<part A-PL>
        textWriter.WriteStartElement(STRVAR & "PARTA_PL")
        '<Credit to PL>
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")

        ' Val returns the leading number of a cell, so a blank or non-numeric cell is written as 0
        ' rather than raising an error.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(sprPLAccount_Sheet1.Cells(2, frow).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(sprPLAccount_Sheet1.Cells(3, frow).Value))

        ' Writes one OtherOperatingRevenueDtls element for each row from 0 to NonEmptyRowCount -
        ' 1, taking the name from column 0 and the amount from column 1. If the grid is empty the
        ' upper bound is -1, the body never runs and no detail element is written.
        For newvar = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            ' Text is trimmed so stray spaces typed into the grid do not reach the XML value.
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", Trim(sprPLDetails1_Sheet1.Cells(newvar, 0).Text))
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", Val(sprPLDetails1_Sheet1.Cells(newvar, 1).Value))
            textWriter.WriteEndElement()
        Next
        ' Written after the detail rows because the total follows them inside CreditsToPL. The
        ' total comes from row 4, not from adding the detail amounts.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotAmt", Val(sprPLAccount_Sheet1.Cells(4, frow).Value))

        textWriter.WriteElementString(STRVAR & "IntrstIncaseOfForeignComp", Val(sprPLAccount_Sheet1.Cells(5, frow).Value))
        textWriter.WriteElementString(STRVAR & "OtherFinanceServices", Val(sprPLAccount_Sheet1.Cells(6, frow).Value))
        textWriter.WriteElementString(STRVAR & "BusinessReceipts", Val(sprPLAccount_Sheet1.Cells(7, frow).Value))

        ' Duties on the credit side use rows 9 to 13; row 13 is taken as the block total as it
        ' stands in the grid.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(9, frow).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(10, frow).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(11, frow).Value))
        ' Cess is always written as the literal "0" here, with no grid row read. The debit-side
        ' RatesTaxesPays block, by contrast, reads Cess from row 107.
        textWriter.WriteElementString(STRVAR & "Cess", "0")
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(12, frow).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(13, frow).Value))
        textWriter.WriteEndElement()

        ' Row 14 is written after ExciseCustomsVAT closes, so it sits directly under CreditsToPL.
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(sprPLAccount_Sheet1.Cells(14, frow).Value))
        '<OtherIncome>
        textWriter.WriteStartElement(STRVAR & "OthIncome")
        ' Output order is fixed by the tag sequence, not by grid order. Rent comes from row 21 and
        ' commissions from row 22, then dividends from row 17 and interest from row 16, so
        ' reordering these lines changes the XML even when the values stay the same.
        textWriter.WriteElementString(STRVAR & "RentInc", Val(sprPLAccount_Sheet1.Cells(21, frow).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", Val(sprPLAccount_Sheet1.Cells(22, frow).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", Val(sprPLAccount_Sheet1.Cells(17, frow).Value))
        textWriter.WriteElementString(STRVAR & "InterestInc", Val(sprPLAccount_Sheet1.Cells(16, frow).Value))

        ' Rows 18, 19, 20, 23 and 24 follow, again in tag order rather than row order.
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(18, frow).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(19, frow).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(20, frow).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(23, frow).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(24, frow).Value))

        ' Second detail grid: each filled row becomes an OtherIncDtls element with a nature and an
        ' amount. These elements sit inside OthIncome, ahead of the miscellaneous and total
        ' values.
        For newvar = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", Trim(sprPLDetails2_Sheet1.Cells(newvar, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails2_Sheet1.Cells(newvar, 1).Value))
            textWriter.WriteEndElement()
        Next

        ' Rows 25 and 26 come after the detail rows. The following WriteEndElement closes
        ' OthIncome.
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(25, frow).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(26, frow).Value))
        textWriter.WriteEndElement()

        '<ClosingStockDtls>
        textWriter.WriteStartElement(STRVAR & "ClosingStockDtls")
        ' Closing stock uses rows 28 to 31, with row 31 as the stock total.
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(28, frow).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(29, frow).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(30, frow).Value))
        textWriter.WriteElementString(STRVAR & "ClosingStock", Val(sprPLAccount_Sheet1.Cells(31, frow).Value))
        textWriter.WriteEndElement()

        ' Row 32 is the overall credit total. The end element after it closes CreditsToPL, so the
        ' debit side starts as its sibling.
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(32, frow).Value))
        textWriter.WriteEndElement()
        '</Credit to PL>

        '<Debit to PL>
        textWriter.WriteStartElement(STRVAR & "DebitsToPL")

        ' DebitPlAcnt stays open through all expense items and is closed only after PBT.
        ' OpeningStockDtls nests inside it and covers rows 34 to 37.
        textWriter.WriteStartElement(STRVAR & "DebitPlAcnt")
        textWriter.WriteStartElement(STRVAR & "OpeningStockDtls")

        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(34, frow).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(35, frow).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(36, frow).Value))
        textWriter.WriteElementString(STRVAR & "OpeningStock", Val(sprPLAccount_Sheet1.Cells(37, frow).Value))
        textWriter.WriteEndElement()

        ' Purchases from row 38 sits between the stock and duty blocks.
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprPLAccount_Sheet1.Cells(38, frow).Value))

        ' Two nested elements open here, DutyTaxPay holding ExciseCustomsVAT, so two
        ' WriteEndElement calls are needed after row 47.
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", Val(sprPLAccount_Sheet1.Cells(40, frow).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", Val(sprPLAccount_Sheet1.Cells(41, frow).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", Val(sprPLAccount_Sheet1.Cells(42, frow).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(43, frow).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(44, frow).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(45, frow).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(46, frow).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(47, frow).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Direct expense rows 48 to 53 are written as plain children of DebitPlAcnt.
        textWriter.WriteElementString(STRVAR & "Freight", Val(sprPLAccount_Sheet1.Cells(48, frow).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(49, frow).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(50, frow).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(51, frow).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(52, frow).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprPLAccount_Sheet1.Cells(53, frow).Value))

        ' Employee compensation covers rows 55 to 67. Row 65 is the copied total, and the two rows
        ' after it cover payments to non-residents.
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", Val(sprPLAccount_Sheet1.Cells(55, frow).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", Val(sprPLAccount_Sheet1.Cells(56, frow).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(57, frow).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(58, frow).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(59, frow).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(60, frow).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", Val(sprPLAccount_Sheet1.Cells(61, frow).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(62, frow).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(63, frow).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(64, frow).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(65, frow).Value))
        ' Writes "Y" only when the cell's display text is exactly "Yes"; a blank cell or any other
        ' text gives "N".
        textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", IIf(sprPLAccount_Sheet1.Cells(66, frow).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(67, frow).Value))
        textWriter.WriteEndElement()

        ' Insurance rows 69 to 73, with row 73 as the total.
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprPLAccount_Sheet1.Cells(69, frow).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(70, frow).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(71, frow).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprPLAccount_Sheet1.Cells(72, frow).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(73, frow).Value))
        textWriter.WriteEndElement()

        ' Rows 74 to 79 are single values written straight under DebitPlAcnt.
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(74, frow).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprPLAccount_Sheet1.Cells(75, frow).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprPLAccount_Sheet1.Cells(76, frow).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprPLAccount_Sheet1.Cells(77, frow).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(78, frow).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprPLAccount_Sheet1.Cells(79, frow).Value))

        ' Commission, royalty and professional fees share one shape: a non-resident amount, other
        ' amounts, then a total. They use rows 81 to 83, 85 to 87 and 89 to 91, leaving one row
        ' before each group.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(81, frow).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(82, frow).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(83, frow).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(85, frow).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(86, frow).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(87, frow).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(89, frow).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(90, frow).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(91, frow).Value))
        textWriter.WriteEndElement()

        ' Rows 92 to 102 are written one element per row in sequence.
        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(92, frow).Value))
        textWriter.WriteElementString(STRVAR & "TravelExp", Val(sprPLAccount_Sheet1.Cells(93, frow).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(94, frow).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(95, frow).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(96, frow).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(97, frow).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", Val(sprPLAccount_Sheet1.Cells(98, frow).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(99, frow).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", Val(sprPLAccount_Sheet1.Cells(100, frow).Value))
        textWriter.WriteElementString(STRVAR & "Gift", Val(sprPLAccount_Sheet1.Cells(101, frow).Value))
        textWriter.WriteElementString(STRVAR & "Donation", Val(sprPLAccount_Sheet1.Cells(102, frow).Value))

        ' RatesTaxesPays wraps its own ExciseCustomsVAT, so two end elements close both. Unlike
        ' the credit side, Cess here is read from row 107.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(104, frow).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(105, frow).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(106, frow).Value))
        textWriter.WriteElementString(STRVAR & "Cess", Val(sprPLAccount_Sheet1.Cells(107, frow).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(108, frow).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(109, frow).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' AuditFee comes from row 110. Row 111 is read only after the detail loop that follows.
        textWriter.WriteElementString(STRVAR & "AuditFee", Val(sprPLAccount_Sheet1.Cells(110, frow).Value))

        ' Third detail grid: each filled row becomes an OtherExpensesDtls element. These come
        ' before the OtherExpenses total from row 111.
        For newvar = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", Trim(sprPLDetails3_Sheet1.Cells(newvar, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails3_Sheet1.Cells(newvar, 1).Value))
            textWriter.WriteEndElement()
        Next

        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(111, frow).Value))

        ' BadDebtDtls is opened before the fourth grid's loop and closed only after the BadDebt
        ' total, so the per-row entries and the three summary values from rows 113 to 115 all sit
        ' inside it.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For newvar = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            ' Column 0 of the fourth grid holds the PAN text, trimmed; column 1 holds the amount.
            textWriter.WriteElementString(STRVAR & "PAN", Trim(sprPLDetails4_Sheet1.Cells(newvar, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails4_Sheet1.Cells(newvar, 1).Value))
            textWriter.WriteEndElement()
        Next

        textWriter.WriteElementString(STRVAR & "OthersWherePANNotAvlble", Val(sprPLAccount_Sheet1.Cells(113, frow).Value))
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(114, frow).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprPLAccount_Sheet1.Cells(115, frow).Value))
        textWriter.WriteEndElement()

        ' Rows 116 to 118 follow, with PBIDTA taken as it stands in row 118.
        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(116, frow).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(117, frow).Value))
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(118, frow).Value))

        ' Interest uses rows 120 to 122; its total element is named InterestExpdr rather than
        ' Total.
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(120, frow).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(121, frow).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(122, frow).Value))
        textWriter.WriteEndElement()

        ' PBT from row 124 is the last item in DebitPlAcnt. The end element after it closes that
        ' block.
        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(123, frow).Value))
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprPLAccount_Sheet1.Cells(124, frow).Value))
        textWriter.WriteEndElement()

        '<Tax provision appropriations>
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        ' TaxProvAppr opens as a sibling of DebitPlAcnt, still inside DebitsToPL, and reads rows
        ' 125 to 129.
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(125, frow).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(126, frow).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(127, frow).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(128, frow).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(129, frow).Value))

        ' Appropriations nest inside TaxProvAppr and use rows 131 to 135.
        textWriter.WriteStartElement(STRVAR & "Appropriations")
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(131, frow).Value))
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprPLAccount_Sheet1.Cells(132, frow).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprPLAccount_Sheet1.Cells(133, frow).Value))
        textWriter.WriteElementString(STRVAR & "AnyOtherAppr", Val(sprPLAccount_Sheet1.Cells(134, frow).Value))
        textWriter.WriteElementString(STRVAR & "TotAppropriations", Val(sprPLAccount_Sheet1.Cells(135, frow).Value))

        ' Closes Appropriations only, so PartnerAccBalTrf from row 136 becomes a child of
        ' TaxProvAppr. The next end element then closes TaxProvAppr.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PartnerAccBalTrf", Val(sprPLAccount_Sheet1.Cells(136, frow).Value))
        textWriter.WriteEndElement()
        '</Tax provision appropriations>
        textWriter.WriteEndElement()
        '</Debit to PL>

        '<no books of accounts>
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        ' NoBooksOfAccPL uses rows 138 to 141 and is a sibling of DebitsToPL. The final end
        ' element after it closes PARTA_PL.
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(138, frow).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(139, frow).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", Val(sprPLAccount_Sheet1.Cells(140, frow).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprPLAccount_Sheet1.Cells(141, frow).Value))
        textWriter.WriteEndElement()
        '</no books of accounts>
        textWriter.WriteEndElement()
        '</part A-PL>

Out:
        ' Exit Sub keeps the normal path from running into the error handler below it.
        Exit Sub
ErrHandler:
        Dim strFunName As String
        ' Label passed to ClsError.LogError to identify where the failure happened, followed by
        ' ClsError.ReportErrors.
        strFunName = "frmITR616 - GeneratePARTA_PL"
        ClsError.LogError(strFunName)
        ClsError.ReportErrors()

        ' Resume Out clears the active error and leaves through Exit Sub, so the caller continues
        ' as if the call had returned normally.
        Resume Out
    End Sub
#End Region

End Class
