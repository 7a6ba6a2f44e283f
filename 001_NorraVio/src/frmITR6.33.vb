' Turns a profit-and-loss statement held in spreadsheet grids into XML through an XmlTextWriter,
' as one PARTA_PL element holding a credits section, a debits section and a no-books section.
' Single amounts come from fixed rows of sprPLAccount_Sheet1, all read at the same second index.
' Four detail sheets, sprPLDetails1_Sheet1 to sprPLDetails4_Sheet1, supply repeating
' name-and-amount pairs that are spliced in at set points. The caller owns the writer and must
' already have it inside a document that can take an element. Every element the method starts is
' also ended, so the writer's nesting depth on return equals its depth on entry.
Imports System.Xml
Partial Public Class frmITR6

    ''' <summary>
    ''' Every element name is STRVAR joined to a fixed local name, so a caller passing "p:" gets
    ''' p:PARTA_PL, p:CreditsToPL and so on; the prefix is concatenated, not checked. Values are
    ''' copied as they stand, and no totals are computed or cross-checked here, so each total
    ''' element equals only what its cell holds. The order of the write calls is the order of the
    ''' output. Each WriteEndElement closes the most recently opened element, so adding or dropping
    ''' one start or end call moves every later element under the wrong parent.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim RowIndex, ctr As Integer
        ' RowIndex goes in the second index of Cells, the position the detail loops use for
        ' columns 0 and 1. Every single amount here is therefore read from column 5 of
        ' sprPLAccount_Sheet1, and the first index picks the row.
        RowIndex = 5
        textWriter.WriteStartElement(STRVAR & "PARTA_PL")
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' Val turns the cell's Value into a number, which is written as the element's text.
        ' Non-numeric text gives 0, and a leading number is kept, so "12abc" is written as 12. The
        ' write is unconditional, so every amount element appears in the output whatever its cell
        ' holds.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(sprPLAccount_Sheet1.Cells(2, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(sprPLAccount_Sheet1.Cells(3, RowIndex).Value))

        ' Each row counted by NonEmptyRowCount on sprPLDetails1_Sheet1 becomes one
        ' OtherOperatingRevenueDtls element. It sits directly inside CreditsToPL, with no wrapper,
        ' between SaleOfServices and OperatingRevenueTotAmt. Column 0 gives the trimmed name and
        ' column 1 the amount. A count of 3 writes rows 0, 1 and 2; a count of 0 runs the loop no
        ' times and writes no such element.
        For ctr = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", Trim(sprPLDetails1_Sheet1.Cells(ctr, 0).Text))
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", Val(sprPLDetails1_Sheet1.Cells(ctr, 1).Value))
            textWriter.WriteEndElement()
        Next
        ' OperatingRevenueTotAmt comes from row 4, not from adding the detail rows above, so it
        ' matches them only if the sheet keeps the two in step.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotAmt", Val(sprPLAccount_Sheet1.Cells(4, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "IntrstIncaseOfFinanceComp", Val(sprPLAccount_Sheet1.Cells(5, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OtherFinanceServices", Val(sprPLAccount_Sheet1.Cells(6, RowIndex).Value))

        textWriter.WriteElementString(STRVAR & "BusinessReceipts", Val(sprPLAccount_Sheet1.Cells(7, RowIndex).Value))
        ' Row 8 is not read; the nine ExciseCustomsVAT children come from rows 9 to 17, ending
        ' with the group total at row 17.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(9, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(10, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(11, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(12, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(13, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(14, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(15, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(16, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(17, RowIndex).Value))
        textWriter.WriteEndElement()

        ' Row 19 is skipped before the other-income rows 20 to 28.
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(sprPLAccount_Sheet1.Cells(18, RowIndex).Value))
        textWriter.WriteStartElement(STRVAR & "OthIncome")
        textWriter.WriteElementString(STRVAR & "InterestInc", Val(sprPLAccount_Sheet1.Cells(20, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", Val(sprPLAccount_Sheet1.Cells(21, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(22, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(23, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(24, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "RentInc", Val(sprPLAccount_Sheet1.Cells(25, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", Val(sprPLAccount_Sheet1.Cells(26, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(27, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(28, RowIndex).Value))

        ' Free-form other-income lines from sprPLDetails2_Sheet1 go inside OthIncome, after the
        ' fixed rows and before MiscOthIncome. As with the revenue loop, a row count of zero
        ' writes none.
        For ctr = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", Trim(sprPLDetails2_Sheet1.Cells(ctr, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails2_Sheet1.Cells(ctr, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(29, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(30, RowIndex).Value))
        ' This closes OthIncome; the closing stock group then starts at row 32, leaving row 31
        ' unread.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ClosingStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(32, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(33, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(34, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ClosingStock", Val(sprPLAccount_Sheet1.Cells(35, RowIndex).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(36, RowIndex).Value))
        ' This closes CreditsToPL. The next two calls open both DebitsToPL and DebitPlAcnt, and
        ' the debit items below stay inside DebitPlAcnt until it is closed after PBT.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        textWriter.WriteStartElement(STRVAR & "DebitPlAcnt")
        textWriter.WriteStartElement(STRVAR & "OpeningStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(38, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(39, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(40, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OpeningStock", Val(sprPLAccount_Sheet1.Cells(41, RowIndex).Value))
        textWriter.WriteEndElement()

        ' Purchases is a single amount from row 42, placed between the opening stock group (rows
        ' 38 to 41) and the duty group.
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprPLAccount_Sheet1.Cells(42, RowIndex).Value))
        ' DutyTaxPay wraps its own ExciseCustomsVAT element, separate from the one under
        ' CreditsToPL, filled from rows 44 to 55. Both elements must be closed, inner first.
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", Val(sprPLAccount_Sheet1.Cells(44, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", Val(sprPLAccount_Sheet1.Cells(45, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", Val(sprPLAccount_Sheet1.Cells(46, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(47, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(48, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(49, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(50, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(51, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(52, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(53, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(54, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(55, RowIndex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "Freight", Val(sprPLAccount_Sheet1.Cells(56, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(57, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(58, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(59, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(60, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprPLAccount_Sheet1.Cells(61, RowIndex).Value))
        ' Employee compensation reads rows 63 to 75 after leaving row 62 unread, and mixes amounts
        ' with one yes/no flag.
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", Val(sprPLAccount_Sheet1.Cells(63, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", Val(sprPLAccount_Sheet1.Cells(64, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(65, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(66, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(67, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(68, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", Val(sprPLAccount_Sheet1.Cells(69, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(70, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(71, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(72, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(73, RowIndex).Value))
        ' Unlike the amounts, this flag reads the cell's display Text rather than its Value.
        ' Exactly "Yes" writes Y, and any other text, blank included, writes N.
        textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", IIf(sprPLAccount_Sheet1.Cells(74, RowIndex).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(75, RowIndex).Value))
        textWriter.WriteEndElement()

        ' The insurance group reads rows 77 to 81 after an unread row 76, and single expense
        ' amounts follow from rows 82 to 87.
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprPLAccount_Sheet1.Cells(77, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(78, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(79, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprPLAccount_Sheet1.Cells(80, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(81, RowIndex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(82, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprPLAccount_Sheet1.Cells(83, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprPLAccount_Sheet1.Cells(84, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprPLAccount_Sheet1.Cells(85, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(86, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprPLAccount_Sheet1.Cells(87, RowIndex).Value))
        ' The commission, royalty and professional groups each read three consecutive rows, with
        ' one unread row before each: 89 to 91, 93 to 95 and 97 to 99. The third value is the
        ' group's Total as stored in the sheet. All three groups use the names NonResOtherCompany,
        ' Others and Total, so only the parent element tells them apart.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(89, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(90, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(91, RowIndex).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(93, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(94, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(95, RowIndex).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(97, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(98, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(99, RowIndex).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(100, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TravelExp", Val(sprPLAccount_Sheet1.Cells(101, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(102, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(103, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(104, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(105, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", Val(sprPLAccount_Sheet1.Cells(106, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(107, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", Val(sprPLAccount_Sheet1.Cells(108, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Gift", Val(sprPLAccount_Sheet1.Cells(109, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Donation", Val(sprPLAccount_Sheet1.Cells(110, RowIndex).Value))

        ' RatesTaxesPays repeats the nested ExciseCustomsVAT pattern from rows 112 to 121, after
        ' an unread row 111. Its children differ from the DutyTaxPay group: it has Cess at row 115
        ' and no customs duties, so row numbers cannot be carried across from the other group.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(112, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(113, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(114, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Cess", Val(sprPLAccount_Sheet1.Cells(115, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(116, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(117, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(118, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(119, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(120, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(121, RowIndex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "AuditFee", Val(sprPLAccount_Sheet1.Cells(122, RowIndex).Value))

        ' Other expense lines from sprPLDetails3_Sheet1 follow AuditFee and come before the
        ' OtherExpenses amount at row 123, again with no wrapper element.
        For ctr = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", Trim(sprPLDetails3_Sheet1.Cells(ctr, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails3_Sheet1.Cells(ctr, 1).Value))
            textWriter.WriteEndElement()
        Next

        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(123, RowIndex).Value))

        ' Unlike the other detail loops, these bad-debt lines sit under a BadDebtDtls wrapper that
        ' is written even when sprPLDetails4_Sheet1 has no rows. An empty sheet still yields
        ' BadDebtDtls, holding only the three amounts from rows 125 to 127. Column 0 supplies the
        ' PAN text, trimmed.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For ctr = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            textWriter.WriteElementString(STRVAR & "PAN", Trim(sprPLDetails4_Sheet1.Cells(ctr, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails4_Sheet1.Cells(ctr, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "OthersWherePANNotAvlble", Val(sprPLAccount_Sheet1.Cells(125, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(126, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprPLAccount_Sheet1.Cells(127, RowIndex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(128, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(129, RowIndex).Value))
        ' PBIDTA comes from row 130. The interest group then reads rows 132 to 134 after an unread
        ' row 131, and its third child, InterestExpdr, is the group figure.
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(130, RowIndex).Value))

        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(132, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(133, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(134, RowIndex).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(135, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprPLAccount_Sheet1.Cells(136, RowIndex).Value))
        ' This closes DebitPlAcnt, so TaxProvAppr opens as its sibling inside DebitsToPL.
        textWriter.WriteEndElement()

        ' Rows 137 to 141 follow straight on from PBT at row 136, with no row skipped.
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(137, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(138, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(139, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(140, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(141, RowIndex).Value))

        ' The appropriations rows 143 to 148 come after an unread row 142.
        textWriter.WriteStartElement(STRVAR & "Appropriations")
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(143, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprPLAccount_Sheet1.Cells(144, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprPLAccount_Sheet1.Cells(145, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "AppropriationsCSR", Val(sprPLAccount_Sheet1.Cells(146, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "AnyOtherAppr", Val(sprPLAccount_Sheet1.Cells(147, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "TotAppropriations", Val(sprPLAccount_Sheet1.Cells(148, RowIndex).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PartnerAccBalTrf", Val(sprPLAccount_Sheet1.Cells(149, RowIndex).Value))
        ' These two calls close TaxProvAppr and then DebitsToPL, in that order.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' NoBooksOfAccPL is a child of PARTA_PL beside CreditsToPL and DebitsToPL, read from rows
        ' 151 to 154 after an unread row 150. It is written unconditionally, whatever the earlier
        ' sections hold.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(151, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(152, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", Val(sprPLAccount_Sheet1.Cells(153, RowIndex).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprPLAccount_Sheet1.Cells(154, RowIndex).Value))
        textWriter.WriteEndElement()
        ' The last call closes PARTA_PL, the first element opened, returning the writer to the
        ' depth the caller handed over.
        textWriter.WriteEndElement()
    End Sub

End Class
