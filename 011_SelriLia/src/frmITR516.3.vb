' Writes the profit and loss part of an XML document by reading fixed rows of column 7 of the main
' grid, sprPLAccount_Sheet1, and interleaving repeated detail entries from four side grids,
' sprPLDetails1 to sprPLDetails4. It relies on two pieces of form state set up elsewhere:
' textWriter, which must already be positioned inside the parent element, and strVar, which is
' prefixed to every element name. Each start element opened here is closed in the same method, so
' a normal run leaves the writer at the depth it found it. Totals are copied from grid cells as
' they stand, never recomputed from the values written beside them. An error anywhere is logged
' and reported, and the method then returns normally to its caller.
Imports System.IO

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Element order here is the output order, so moving a block changes the XML structure. Each
    ''' StartElement is paired with a later EndElement, and the nesting comments below mark where
    ''' each one closes.
    ''' </summary>
    Private Sub GeneratePARTA_PL()
        ' On any runtime error, control jumps to ErrHandler. Elements already written stay in the
        ' output, and the elements still open at that moment are not closed here.
        On Error GoTo ErrHandler
        ' Row index shared by the four detail-grid loops. Each loop restarts it at 0.
        Dim intCtr As Integer
        ' Every single figure in this method comes from this column of the main grid. Row numbers
        ' vary, but the column never does.
        Dim intColCtr As Integer = 7
        ' Root of this section. It stays open until the final EndElement, after the no-books
        ' block.
        textWriter.WriteStartElement(strVar & "PARTA_PL")

        ' CreditsToPL holds everything from sales down to TotCreditsToPL and closes after row 32.
        textWriter.WriteStartElement(strVar & "CreditsToPL")
        ' Val takes the leading numeric part of the cell's content, so a blank cell becomes 0. The
        ' Double result is passed to WriteElementString, which takes a string.
        textWriter.WriteElementString(strVar & "SaleOfGoods", Val(sprPLAccount_Sheet1.Cells(2, intColCtr).Value))
        textWriter.WriteElementString(strVar & "SaleOfServices", Val(sprPLAccount_Sheet1.Cells(3, intColCtr).Value))

        ' Rows of the first detail grid become repeated OtherOperatingRevenueDtls elements. They
        ' sit between SaleOfServices (row 3) and OperatingRevenueTotAmt (row 5), and main-grid row
        ' 4 is not read. A count of 3 writes rows 0, 1 and 2. A count of 0 makes the range 0 to
        ' -1, so no element is written.
        For intCtr = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "OtherOperatingRevenueDtls")
            ' The name is trimmed of surrounding spaces. The amount on the next line is read from
            ' the cell's Text rather than its Value.
            textWriter.WriteElementString(strVar & "OperatingRevenueName", Trim(sprPLDetails1_Sheet1.Cells(intCtr, 0).Text))
            ' Val stops at the first character it cannot read as part of a number. The text
            ' "1,500" therefore yields 1, and empty text yields 0.
            textWriter.WriteElementString(strVar & "OperatingRevenueAmt", Val(sprPLDetails1_Sheet1.Cells(intCtr, 1).Text))
            textWriter.WriteEndElement()
        Next

        ' The total is taken from row 5 as stored, not summed from the detail rows above. The grid
        ' itself must keep it consistent with them.
        textWriter.WriteElementString(strVar & "OperatingRevenueTotAmt", Val(sprPLAccount_Sheet1.Cells(5, intColCtr).Value))
        textWriter.WriteElementString(strVar & "BusinessReceipts", Val(sprPLAccount_Sheet1.Cells(6, intColCtr).Value))

        ' First of three ExciseCustomsVAT blocks in this method. This one is under CreditsToPL,
        ' and the other two are under DutyTaxPay and RatesTaxesPays. Each reads a different row
        ' range, so their children are not interchangeable.
        textWriter.WriteStartElement(strVar & "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(8, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(9, intColCtr).Value))
        textWriter.WriteElementString(strVar & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(10, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(11, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(12, intColCtr).Value))
        textWriter.WriteEndElement()

        ' Row 13 follows directly after the ExciseCustomsVAT group. Row 7 and row 14 are not read.
        textWriter.WriteElementString(strVar & "TotRevenueFrmOperations", Val(sprPLAccount_Sheet1.Cells(13, intColCtr).Value))

        ' OthIncome stays open through the detail rows and the two summary figures, and closes
        ' after TotOthIncome.
        textWriter.WriteStartElement(strVar & "OthIncome")
        textWriter.WriteElementString(strVar & "RentInc", Val(sprPLAccount_Sheet1.Cells(15, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Comissions", Val(sprPLAccount_Sheet1.Cells(16, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Dividends", Val(sprPLAccount_Sheet1.Cells(17, intColCtr).Value))
        textWriter.WriteElementString(strVar & "InterestInc", Val(sprPLAccount_Sheet1.Cells(18, intColCtr).Value))

        textWriter.WriteElementString(strVar & "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(19, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(20, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(21, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(22, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(23, intColCtr).Value))

        ' Second detail grid: each non-empty row becomes an OtherIncDtls element inside OthIncome.
        ' The rows are written after the profit figures from rows 19 to 23 and before row 25.
        ' Main-grid row 24 is not read.
        For intCtr = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "OtherIncDtls")
            textWriter.WriteElementString(strVar & "NatureOfIncome", Trim(sprPLDetails2_Sheet1.Cells(intCtr, 0).Text))
            textWriter.WriteElementString(strVar & "Amount", Val(sprPLDetails2_Sheet1.Cells(intCtr, 1).Text))
            textWriter.WriteEndElement()
        Next

        ' Rows 25 and 26 close out the other-income group. TotOthIncome is copied from the grid,
        ' like the other totals.
        textWriter.WriteElementString(strVar & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(25, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(26, intColCtr).Value))
        ' Closes OthIncome.
        textWriter.WriteEndElement()

        ' Closing stock reads rows 28 to 31, with row 31 holding the stored total.
        textWriter.WriteStartElement(strVar & "ClosingStockDtls")
        textWriter.WriteElementString(strVar & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(28, intColCtr).Value))
        textWriter.WriteElementString(strVar & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(29, intColCtr).Value))
        textWriter.WriteElementString(strVar & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(30, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ClosingStock", Val(sprPLAccount_Sheet1.Cells(31, intColCtr).Value))
        textWriter.WriteEndElement()

        ' Row 32 is the stored total of all credits. The EndElement that follows closes
        ' CreditsToPL.
        textWriter.WriteElementString(strVar & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(32, intColCtr).Value))
        textWriter.WriteEndElement()

        ' Opens DebitsToPL and, inside it, DebitPlAcnt. DebitPlAcnt closes after PBT, and
        ' DebitsToPL closes only after the TaxProvAppr block.
        textWriter.WriteStartElement(strVar & "DebitsToPL")
        textWriter.WriteStartElement(strVar & "DebitPlAcnt")
        ' Opening stock mirrors the closing stock layout, reading rows 34 to 37.
        textWriter.WriteStartElement(strVar & "OpeningStockDtls")
        textWriter.WriteElementString(strVar & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(34, intColCtr).Value))
        textWriter.WriteElementString(strVar & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(35, intColCtr).Value))
        textWriter.WriteElementString(strVar & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(36, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OpeningStock", Val(sprPLAccount_Sheet1.Cells(37, intColCtr).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar & "Purchases", Val(sprPLAccount_Sheet1.Cells(38, intColCtr).Value))

        ' DutyTaxPay wraps an inner ExciseCustomsVAT for rows 40 to 47. The two EndElements that
        ' follow close the inner block first, then DutyTaxPay.
        textWriter.WriteStartElement(strVar & "DutyTaxPay")
        textWriter.WriteStartElement(strVar & "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar & "CustomDuty", Val(sprPLAccount_Sheet1.Cells(40, intColCtr).Value))
        textWriter.WriteElementString(strVar & "CounterVailDuty", Val(sprPLAccount_Sheet1.Cells(41, intColCtr).Value))
        textWriter.WriteElementString(strVar & "SplAddDuty", Val(sprPLAccount_Sheet1.Cells(42, intColCtr).Value))
        textWriter.WriteElementString(strVar & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(43, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(44, intColCtr).Value))
        textWriter.WriteElementString(strVar & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(45, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(46, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(47, intColCtr).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Rows 48 to 53 are written as flat siblings directly under DebitPlAcnt.
        textWriter.WriteElementString(strVar & "Freight", Val(sprPLAccount_Sheet1.Cells(48, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(49, intColCtr).Value))
        textWriter.WriteElementString(strVar & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(50, intColCtr).Value))
        textWriter.WriteElementString(strVar & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(51, intColCtr).Value))
        textWriter.WriteElementString(strVar & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(52, intColCtr).Value))
        textWriter.WriteElementString(strVar & "RepairMach", Val(sprPLAccount_Sheet1.Cells(53, intColCtr).Value))

        ' The employee compensation group reads rows 55 to 67. Row 54 is skipped, and row 65 is
        ' the stored total, written before the non-resident flag and amount.
        textWriter.WriteStartElement(strVar & "EmployeeComp")
        textWriter.WriteElementString(strVar & "SalsWages", Val(sprPLAccount_Sheet1.Cells(55, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Bonus", Val(sprPLAccount_Sheet1.Cells(56, intColCtr).Value))
        textWriter.WriteElementString(strVar & "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(57, intColCtr).Value))
        textWriter.WriteElementString(strVar & "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(58, intColCtr).Value))
        textWriter.WriteElementString(strVar & "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(59, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(60, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ContToPF", Val(sprPLAccount_Sheet1.Cells(61, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(62, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(63, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(64, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(65, intColCtr).Value))
        ' The flag is "Y" only when the cell's displayed text equals "Yes". Any other text,
        ' including "No" or an empty cell, writes "N".
        textWriter.WriteElementString(strVar & "AnyCompPaidToNonRes", IIf(sprPLAccount_Sheet1.Cells(66, intColCtr).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(strVar & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(67, intColCtr).Value))
        textWriter.WriteEndElement()

        ' The insurance group reads rows 69 to 73, with row 73 as the stored total. Row 68 is not
        ' read.
        textWriter.WriteStartElement(strVar & "Insurances")
        textWriter.WriteElementString(strVar & "MedInsur", Val(sprPLAccount_Sheet1.Cells(69, intColCtr).Value))
        textWriter.WriteElementString(strVar & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(70, intColCtr).Value))
        textWriter.WriteElementString(strVar & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(71, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OthInsur", Val(sprPLAccount_Sheet1.Cells(72, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(73, intColCtr).Value))
        textWriter.WriteEndElement()

        ' Rows 74 to 79 are flat siblings. The next read is row 81, so row 80 is skipped.
        textWriter.WriteElementString(strVar & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(74, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Entertainment", Val(sprPLAccount_Sheet1.Cells(75, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Hospitality", Val(sprPLAccount_Sheet1.Cells(76, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Conference", Val(sprPLAccount_Sheet1.Cells(77, intColCtr).Value))
        textWriter.WriteElementString(strVar & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(78, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Advertisement", Val(sprPLAccount_Sheet1.Cells(79, intColCtr).Value))


        ' The commission, royalty and professional groups share one shape: NonResOtherCompany,
        ' Others and Total from three consecutive rows. The blocks take rows 81 to 83, 85 to 87
        ' and 89 to 91.
        textWriter.WriteStartElement(strVar & "CommissionExpdrDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(81, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(82, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprPLAccount_Sheet1.Cells(83, intColCtr).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "RoyalityDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(85, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(86, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprPLAccount_Sheet1.Cells(87, intColCtr).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar & "ProfessionalConstDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(89, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(90, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprPLAccount_Sheet1.Cells(91, intColCtr).Value))
        textWriter.WriteEndElement()

        ' Rows 92 to 102 are flat siblings written in grid order.
        textWriter.WriteElementString(strVar & "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(92, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TravelExp", Val(sprPLAccount_Sheet1.Cells(93, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(94, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(95, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(96, intColCtr).Value))
        textWriter.WriteElementString(strVar & "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(97, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ClubExp", Val(sprPLAccount_Sheet1.Cells(98, intColCtr).Value))
        textWriter.WriteElementString(strVar & "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(99, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Scholarship", Val(sprPLAccount_Sheet1.Cells(100, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Gift", Val(sprPLAccount_Sheet1.Cells(101, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Donation", Val(sprPLAccount_Sheet1.Cells(102, intColCtr).Value))

        ' RatesTaxesPays wraps another ExciseCustomsVAT. This one has an extra Cess element and
        ' reads rows 104 to 109. The two EndElements close the inner block, then RatesTaxesPays.
        textWriter.WriteStartElement(strVar & "RatesTaxesPays")
        textWriter.WriteStartElement(strVar & "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(104, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(105, intColCtr).Value))
        textWriter.WriteElementString(strVar & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(106, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Cess", Val(sprPLAccount_Sheet1.Cells(107, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(108, intColCtr).Value))
        textWriter.WriteElementString(strVar & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(109, intColCtr).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        ' Rows 110 and 111 are read, and main-grid row 112 is skipped. The third detail grid is
        ' written in its place, before OtherExpenses from row 113.
        textWriter.WriteElementString(strVar & "AuditFee", Val(sprPLAccount_Sheet1.Cells(110, intColCtr).Value))
        textWriter.WriteElementString(strVar & "SalRemuneration", Val(sprPLAccount_Sheet1.Cells(111, intColCtr).Value))

        For intCtr = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "OtherExpensesDtls")
            ' Unlike the other detail loops, the nature text is written without Trim, and the
            ' amount is read from the cell's Value rather than its Text.
            textWriter.WriteElementString(strVar & "ExpenseNature", sprPLDetails3_Sheet1.Cells(intCtr, 0).Text)
            textWriter.WriteElementString(strVar & "Amount", Val(sprPLDetails3_Sheet1.Cells(intCtr, 1).Value))
            textWriter.WriteEndElement()
        Next
        ' OtherExpenses is the stored figure from row 113, not the sum of the detail amounts just
        ' written.
        textWriter.WriteElementString(strVar & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(113, intColCtr).Value))

        ' BadDebtDtls holds one BadDebtAmtDtls per non-empty row of the fourth grid, keyed by the
        ' trimmed text in column 0. After those come the two remainder amounts from rows 116 and
        ' 117 and the stored total from row 118. Rows 114 and 115 are not read.
        textWriter.WriteStartElement(strVar & "BadDebtDtls")
        For intCtr = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "BadDebtAmtDtls")
            textWriter.WriteElementString(strVar & "PAN", Trim(sprPLDetails4_Sheet1.Cells(intCtr, 0).Text))
            textWriter.WriteElementString(strVar & "Amount", Val(sprPLDetails4_Sheet1.Cells(intCtr, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(strVar & "OthersWherePANNotAvlble", Val(sprPLAccount_Sheet1.Cells(116, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(117, intColCtr).Value))
        textWriter.WriteElementString(strVar & "BadDebt", Val(sprPLAccount_Sheet1.Cells(118, intColCtr).Value))
        textWriter.WriteEndElement()

        ' Rows 119 to 121 follow the bad debt block. PBIDTA is copied from row 121, not derived
        ' from the lines above it.
        textWriter.WriteElementString(strVar & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(119, intColCtr).Value))
        textWriter.WriteElementString(strVar & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(120, intColCtr).Value))
        textWriter.WriteElementString(strVar & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(121, intColCtr).Value))

        ' Interest reads rows 124, 125, 127, 128 and 129, while rows 122, 123 and 126 are not
        ' read. InterestExpdr, from row 129, is the stored total for the group.
        textWriter.WriteStartElement(strVar & "InterestExpdrtDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(124, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(125, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ResPartners", Val(sprPLAccount_Sheet1.Cells(127, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ResOthers", Val(sprPLAccount_Sheet1.Cells(128, intColCtr).Value))
        textWriter.WriteElementString(strVar & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(129, intColCtr).Value))
        textWriter.WriteEndElement()

        ' After DepreciationAmort and PBT, the EndElement closes DebitPlAcnt. DebitsToPL stays
        ' open for the tax block.
        textWriter.WriteElementString(strVar & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(130, intColCtr).Value))
        textWriter.WriteElementString(strVar & "PBT", Val(sprPLAccount_Sheet1.Cells(131, intColCtr).Value))
        textWriter.WriteEndElement()

        ' TaxProvAppr reads rows 132 to 138 in order, all inside DebitsToPL.
        textWriter.WriteStartElement(strVar & "TaxProvAppr")
        textWriter.WriteElementString(strVar & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(132, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(133, intColCtr).Value))
        textWriter.WriteElementString(strVar & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(134, intColCtr).Value))
        textWriter.WriteElementString(strVar & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(135, intColCtr).Value))
        textWriter.WriteElementString(strVar & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(136, intColCtr).Value))

        ' Appropriations contains only TrfToReserves. It closes before PartnerAccBalTrf, so the
        ' partner balance is a sibling under TaxProvAppr, not a child of Appropriations.
        textWriter.WriteStartElement(strVar & "Appropriations")
        textWriter.WriteElementString(strVar & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(137, intColCtr).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar & "PartnerAccBalTrf", Val(sprPLAccount_Sheet1.Cells(138, intColCtr).Value))
        ' This EndElement closes TaxProvAppr, and the next one closes DebitsToPL.
        textWriter.WriteEndElement()

        textWriter.WriteEndElement()

        ' NoBooksOfAccPL is a sibling of CreditsToPL and DebitsToPL. It reads rows 140 to 143,
        ' skipping row 139, and is always written, even when the book figures above are filled in.
        textWriter.WriteStartElement(strVar & "NoBooksOfAccPL")
        textWriter.WriteElementString(strVar & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(140, intColCtr).Value))
        textWriter.WriteElementString(strVar & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(141, intColCtr).Value))
        textWriter.WriteElementString(strVar & "Expenses", Val(sprPLAccount_Sheet1.Cells(142, intColCtr).Value))
        textWriter.WriteElementString(strVar & "NetProfit", Val(sprPLAccount_Sheet1.Cells(143, intColCtr).Value))
        textWriter.WriteEndElement()

        ' Closes PARTA_PL. This is the last element this method opened.
        textWriter.WriteEndElement()

' Normal completion falls through to here. ErrHandler also resumes here, so the caller continues
' in both cases.
ExitHandler:
        Exit Sub
ErrHandler:
        ' The label passed to the logger names this form and method. ReportErrors then surfaces
        ' what was logged.
        ClsError.LogError("frmITR516 - GeneratePARTA_PL")
        ClsError.ReportErrors()
        ' Resume clears the error state and leaves through ExitHandler. No exception reaches the
        ' caller, so a partly written section gives the caller no other signal.
        Resume ExitHandler
    End Sub

End Class
