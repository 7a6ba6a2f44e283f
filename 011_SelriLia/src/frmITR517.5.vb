' Builds the PARTA_PL section of an XML return from profit-and-loss figures typed into grid
' sheets, writing through the form-level XML writer textWriter. The single routine reads fixed
' rows of column 7 of sprPLAccount_Sheet1 for each summary figure. Between those figures it walks
' four detail sheets row by row and emits a repeated element per row. The order of the write calls
' fixes the order and nesting of elements in the output. Two pieces of shared form state must be
' ready before the call: textWriter must already be open inside its parent element, and strVar is
' prefixed to every element name.
Imports System.IO

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one complete PARTA_PL element, with credits, debits and the no-books block nested in
    ''' that order, as the next child of whatever element textWriter currently has open. Every Val
    ''' call yields a Double that is passed where a string is expected, so the number's text form is
    ''' what lands in the XML. An empty cell gives 0, and text such as "1200abc" gives 1200.
    ''' </summary>
    Private Sub GeneratePARTA_PL()

        ' Any runtime error in the writes jumps to err_Renamed. Whatever elements and closing tags
        ' come after the failing call are then not written at all.
        On Error GoTo err_Renamed
        Dim i As Integer
        Dim C As Integer

        ' Column 7 holds the amounts for every fixed-row read below. The detail sheets do not use
        ' it; they read name and amount from their own columns 0 and 1.
        C = 7 'Col FY

        ' Each WriteStartElement here is matched by a later WriteEndElement, with the trailing
        ' comment naming the element being closed. Moving or dropping one of the pair changes
        ' which element later values are nested under.
        textWriter.WriteStartElement(strVar & "PARTA_PL")
        'Cr PL
        textWriter.WriteStartElement(strVar & "CreditsToPL")

        ' Rows 2 and 3 of the account sheet feed the first two credit figures. The row numbers in
        ' this method are positions in sprPLAccount_Sheet1, so inserting a row in that grid shifts
        ' every later mapping.
        textWriter.WriteElementString(strVar & "SaleOfGoods", Val(sprPLAccount_Sheet1.Cells(2, C).Value))
        textWriter.WriteElementString(strVar & "SaleOfServices", Val(sprPLAccount_Sheet1.Cells(3, C).Value))
        ' Each used row of the first detail sheet becomes one OtherOperatingRevenueDtls element.
        ' NonEmptyRowCount bounds the loop, so with a count of 0 the range 0 To -1 runs no
        ' iterations and no detail element is written.
        For i = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "OtherOperatingRevenueDtls")
            ' The name is trimmed of surrounding spaces. Val reads only the leading number of the
            ' amount text, so "  500 " gives 500.
            textWriter.WriteElementString(strVar & "OperatingRevenueName", Trim(sprPLDetails1_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(strVar & "OperatingRevenueAmt", Val(sprPLDetails1_Sheet1.Cells(i, 1).Text))
            textWriter.WriteEndElement() 'OtherOperatingRevenueDtls
        Next i

        ' The total is read from the grid's own row 5 and is not summed from the detail rows
        ' written just above. Keeping the two consistent is the grid's job.
        textWriter.WriteElementString(strVar & "OperatingRevenueTotAmt", Val(sprPLAccount_Sheet1.Cells(5, C).Value))
        textWriter.WriteElementString(strVar & "BusinessReceipts", Val(sprPLAccount_Sheet1.Cells(6, C).Value))
        textWriter.WriteElementString(strVar & "PLGrossReceipts", Val(sprPLAccount_Sheet1.Cells(7, C).Value))

        ' This first ExciseCustomsVAT group sits inside CreditsToPL. Rows 9 to 13 map to its five
        ' children, with row 13 carrying the group total.
        textWriter.WriteStartElement(strVar & "ExciseCustomsVAT")

        textWriter.WriteElementString(strVar & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(9, C).Value))
        textWriter.WriteElementString(strVar & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(10, C).Value))
        textWriter.WriteElementString(strVar & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(11, C).Value))
        textWriter.WriteElementString(strVar & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(12, C).Value))
        textWriter.WriteElementString(strVar & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(13, C).Value))

        textWriter.WriteEndElement() 'ExciseCustomsVAT
        ' Row 14 is written after the ExciseCustomsVAT group closes, so it is a sibling of that
        ' group rather than a child.
        textWriter.WriteElementString(strVar & "TotRevenueFrmOperations", Val(sprPLAccount_Sheet1.Cells(14, C).Value))

        textWriter.WriteStartElement(strVar & "OthIncome")
        textWriter.WriteElementString(strVar & "RentInc", Val(sprPLAccount_Sheet1.Cells(16, C).Value))
        textWriter.WriteElementString(strVar & "Comissions", Val(sprPLAccount_Sheet1.Cells(17, C).Value))
        textWriter.WriteElementString(strVar & "Dividends", Val(sprPLAccount_Sheet1.Cells(18, C).Value))
        textWriter.WriteElementString(strVar & "InterestInc", Val(sprPLAccount_Sheet1.Cells(19, C).Value))
        textWriter.WriteElementString(strVar & "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(20, C).Value))
        textWriter.WriteElementString(strVar & "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(21, C).Value))
        textWriter.WriteElementString(strVar & "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(22, C).Value))
        textWriter.WriteElementString(strVar & "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(23, C).Value))
        textWriter.WriteElementString(strVar & "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(24, C).Value))

        ' Rows of the second detail sheet become OtherIncDtls elements. They are placed inside
        ' OthIncome after the fixed income lines from rows 16 to 24 and before MiscOthIncome.
        For i = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "OtherIncDtls")
            textWriter.WriteElementString(strVar & "NatureOfIncome", Trim(sprPLDetails2_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(strVar & "Amount", Val(sprPLDetails2_Sheet1.Cells(i, 1).Text))
            textWriter.WriteEndElement() 'OtherIncDtls
        Next i

        ' Rows 26 and 27 close out OthIncome. Row 25 is not read here.
        textWriter.WriteElementString(strVar & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(26, C).Value))

        textWriter.WriteElementString(strVar & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(27, C).Value))
        textWriter.WriteEndElement() 'OthIncome

        ' Closing stock uses rows 29 to 32, with row 32 as the stock total. The element names
        ' RawMaterial, WorkInProgress and FinishedGoods are reused later under OpeningStockDtls
        ' with different rows.
        textWriter.WriteStartElement(strVar & "ClosingStockDtls")
        textWriter.WriteElementString(strVar & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(29, C).Value))
        textWriter.WriteElementString(strVar & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(30, C).Value))
        textWriter.WriteElementString(strVar & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(31, C).Value))
        textWriter.WriteElementString(strVar & "ClosingStock", Val(sprPLAccount_Sheet1.Cells(32, C).Value))
        textWriter.WriteEndElement() 'ClosingStockDtls

        ' Row 33 is the credits total. It is written last inside CreditsToPL, just before that
        ' element is closed.
        textWriter.WriteElementString(strVar & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(33, C).Value))
        textWriter.WriteEndElement() 'CreditsToPL

        'Dr PL
        textWriter.WriteStartElement(strVar & "DebitsToPL")
        ' DebitsToPL wraps two blocks in sequence: DebitPlAcnt for expenses down to profit before
        ' tax, then TaxProvAppr for tax and appropriation lines.
        textWriter.WriteStartElement(strVar & "DebitPlAcnt")

        textWriter.WriteStartElement(strVar & "OpeningStockDtls")
        textWriter.WriteElementString(strVar & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(35, C).Value))
        textWriter.WriteElementString(strVar & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(36, C).Value))
        textWriter.WriteElementString(strVar & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(37, C).Value))
        textWriter.WriteElementString(strVar & "OpeningStock", Val(sprPLAccount_Sheet1.Cells(38, C).Value))
        textWriter.WriteEndElement() 'OpeningStockDtls

        textWriter.WriteElementString(strVar & "Purchases", Val(sprPLAccount_Sheet1.Cells(39, C).Value))

        ' The duties paid on purchases sit two levels deep, DutyTaxPay then ExciseCustomsVAT, and
        ' use rows 41 to 48. This is a separate ExciseCustomsVAT group from the credit-side one
        ' written from rows 9 to 13.
        textWriter.WriteStartElement(strVar & "DutyTaxPay")
        textWriter.WriteStartElement(strVar & "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar & "CustomDuty", Val(sprPLAccount_Sheet1.Cells(41, C).Value))
        textWriter.WriteElementString(strVar & "CounterVailDuty", Val(sprPLAccount_Sheet1.Cells(42, C).Value))
        textWriter.WriteElementString(strVar & "SplAddDuty", Val(sprPLAccount_Sheet1.Cells(43, C).Value))
        textWriter.WriteElementString(strVar & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(44, C).Value))
        textWriter.WriteElementString(strVar & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(45, C).Value))
        textWriter.WriteElementString(strVar & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(46, C).Value))
        textWriter.WriteElementString(strVar & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(47, C).Value))
        textWriter.WriteElementString(strVar & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(48, C).Value))
        textWriter.WriteEndElement() 'ExciseCustomsVAT
        textWriter.WriteEndElement() 'DutyTaxPay

        textWriter.WriteElementString(strVar & "Freight", Val(sprPLAccount_Sheet1.Cells(49, C).Value))
        textWriter.WriteElementString(strVar & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(50, C).Value))
        textWriter.WriteElementString(strVar & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(51, C).Value))
        textWriter.WriteElementString(strVar & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(52, C).Value))
        textWriter.WriteElementString(strVar & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(53, C).Value))
        textWriter.WriteElementString(strVar & "RepairMach", Val(sprPLAccount_Sheet1.Cells(54, C).Value))

        ' Employee compensation takes rows 56 to 68. Most are amounts, and row 66 is the group
        ' total.
        textWriter.WriteStartElement(strVar & "EmployeeComp")
        textWriter.WriteElementString(strVar & "SalsWages", Val(sprPLAccount_Sheet1.Cells(56, C).Value))
        textWriter.WriteElementString(strVar & "Bonus", Val(sprPLAccount_Sheet1.Cells(57, C).Value))
        textWriter.WriteElementString(strVar & "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(58, C).Value))
        textWriter.WriteElementString(strVar & "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(59, C).Value))
        textWriter.WriteElementString(strVar & "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(60, C).Value))
        textWriter.WriteElementString(strVar & "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(61, C).Value))
        textWriter.WriteElementString(strVar & "ContToPF", Val(sprPLAccount_Sheet1.Cells(62, C).Value))
        textWriter.WriteElementString(strVar & "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(63, C).Value))
        textWriter.WriteElementString(strVar & "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(64, C).Value))
        textWriter.WriteElementString(strVar & "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(65, C).Value))
        textWriter.WriteElementString(strVar & "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(66, C).Value))
        ' Row 67 is a yes/no cell read by its displayed text. Only the exact text "Yes" produces
        ' "Y"; anything else, including an empty cell, produces "N".
        textWriter.WriteElementString(strVar & "AnyCompPaidToNonRes", IIf(sprPLAccount_Sheet1.Cells(67, C).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(strVar & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(68, C).Value))
        textWriter.WriteEndElement() 'EmployeeComp

        textWriter.WriteStartElement(strVar & "Insurances")
        textWriter.WriteElementString(strVar & "MedInsur", Val(sprPLAccount_Sheet1.Cells(70, C).Value))
        textWriter.WriteElementString(strVar & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(71, C).Value))
        textWriter.WriteElementString(strVar & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(72, C).Value))
        textWriter.WriteElementString(strVar & "OthInsur", Val(sprPLAccount_Sheet1.Cells(73, C).Value))
        textWriter.WriteElementString(strVar & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(74, C).Value))
        textWriter.WriteEndElement() 'Insurances

        textWriter.WriteElementString(strVar & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(75, C).Value))
        textWriter.WriteElementString(strVar & "Entertainment", Val(sprPLAccount_Sheet1.Cells(76, C).Value))
        textWriter.WriteElementString(strVar & "Hospitality", Val(sprPLAccount_Sheet1.Cells(77, C).Value))
        textWriter.WriteElementString(strVar & "Conference", Val(sprPLAccount_Sheet1.Cells(78, C).Value))
        textWriter.WriteElementString(strVar & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(79, C).Value))
        textWriter.WriteElementString(strVar & "Advertisement", Val(sprPLAccount_Sheet1.Cells(80, C).Value))

        ' CommissionExpdrDtls, RoyalityDtls and ProfessionalConstDtls follow the same three-child
        ' pattern: NonResOtherCompany, Others and Total. Each group uses three consecutive rows
        ' (82 to 84, 86 to 88, 90 to 92), with one header row skipped between groups.
        textWriter.WriteStartElement(strVar & "CommissionExpdrDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(82, C).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(83, C).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprPLAccount_Sheet1.Cells(84, C).Value))
        textWriter.WriteEndElement() 'CommissionExpdrDtls

        textWriter.WriteStartElement(strVar & "RoyalityDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(86, C).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(87, C).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprPLAccount_Sheet1.Cells(88, C).Value))
        textWriter.WriteEndElement() 'RoyalityDtls

        textWriter.WriteStartElement(strVar & "ProfessionalConstDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(90, C).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(91, C).Value))
        textWriter.WriteElementString(strVar & "Total", Val(sprPLAccount_Sheet1.Cells(92, C).Value))
        textWriter.WriteEndElement() 'ProfessionalConstDtls

        textWriter.WriteElementString(strVar & "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(93, C).Value))
        textWriter.WriteElementString(strVar & "TravelExp", Val(sprPLAccount_Sheet1.Cells(94, C).Value))
        textWriter.WriteElementString(strVar & "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(95, C).Value))
        textWriter.WriteElementString(strVar & "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(96, C).Value))
        textWriter.WriteElementString(strVar & "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(97, C).Value))
        textWriter.WriteElementString(strVar & "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(98, C).Value))
        textWriter.WriteElementString(strVar & "ClubExp", Val(sprPLAccount_Sheet1.Cells(99, C).Value))
        textWriter.WriteElementString(strVar & "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(100, C).Value))
        textWriter.WriteElementString(strVar & "Scholarship", Val(sprPLAccount_Sheet1.Cells(101, C).Value))
        textWriter.WriteElementString(strVar & "Gift", Val(sprPLAccount_Sheet1.Cells(102, C).Value))
        textWriter.WriteElementString(strVar & "Donation", Val(sprPLAccount_Sheet1.Cells(103, C).Value))

        ' This third ExciseCustomsVAT group, wrapped in RatesTaxesPays, adds a Cess line and uses
        ' rows 105 to 110, with row 110 as its total.
        textWriter.WriteStartElement(strVar & "RatesTaxesPays")
        textWriter.WriteStartElement(strVar & "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(105, C).Value))
        textWriter.WriteElementString(strVar & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(106, C).Value))
        textWriter.WriteElementString(strVar & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(107, C).Value))
        textWriter.WriteElementString(strVar & "Cess", Val(sprPLAccount_Sheet1.Cells(108, C).Value))
        textWriter.WriteElementString(strVar & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(109, C).Value))
        textWriter.WriteElementString(strVar & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(110, C).Value))
        textWriter.WriteEndElement() 'ExciseCustomsVAT
        textWriter.WriteEndElement() 'RatesTaxesPays

        textWriter.WriteElementString(strVar & "AuditFee", Val(sprPLAccount_Sheet1.Cells(111, C).Value))
        textWriter.WriteElementString(strVar & "SalRemuneration", Val(sprPLAccount_Sheet1.Cells(112, C).Value))

        ' Rows of the third detail sheet become OtherExpensesDtls elements written before the
        ' OtherExpenses total from row 114. The amount here is read from the cell's Value rather
        ' than its Text.
        For i = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "OtherExpensesDtls")
            ' The expense name is written as the cell text exactly as shown, with no trimming
            ' applied.
            textWriter.WriteElementString(strVar & "ExpenseNature", sprPLDetails3_Sheet1.Cells(i, 0).Text)
            textWriter.WriteElementString(strVar & "Amount", Val(sprPLDetails3_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement() 'OtherExpensesDtls
        Next i
        textWriter.WriteElementString(strVar & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(114, C).Value))

        ' BadDebtDtls holds one BadDebtAmtDtls per row of the fourth detail sheet, pairing a
        ' trimmed PAN with an amount. After those rows come three fixed figures from rows 117 to
        ' 119.
        textWriter.WriteStartElement(strVar & "BadDebtDtls")
        For i = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(strVar & "BadDebtAmtDtls")
            textWriter.WriteElementString(strVar & "PAN", Trim(sprPLDetails4_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(strVar & "Amount", Val(sprPLDetails4_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement() 'BadDebtAmtDtls
        Next i
        ' Rows 117 and 118 carry the bad-debt amounts not itemised by PAN. Row 119 is the BadDebt
        ' total written inside the same element.
        textWriter.WriteElementString(strVar & "OthersWherePANNotAvlble", Val(sprPLAccount_Sheet1.Cells(117, C).Value))
        textWriter.WriteElementString(strVar & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(118, C).Value))
        textWriter.WriteElementString(strVar & "BadDebt", Val(sprPLAccount_Sheet1.Cells(119, C).Value))
        textWriter.WriteEndElement() 'BadDebtDtls
        textWriter.WriteElementString(strVar & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(120, C).Value))
        textWriter.WriteElementString(strVar & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(121, C).Value))
        ' Row 122 is written after the provisions from rows 120 and 121 and before the interest
        ' block. It stays inside DebitPlAcnt.
        textWriter.WriteElementString(strVar & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(122, C).Value))

        ' Interest expenditure reads rows 125, 126, 128 and 129 for its parts and row 130 for the
        ' InterestExpdr total. Rows 123, 124 and 127 are not read.
        textWriter.WriteStartElement(strVar & "InterestExpdrtDtls")
        textWriter.WriteElementString(strVar & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(125, C).Value))
        textWriter.WriteElementString(strVar & "Others", Val(sprPLAccount_Sheet1.Cells(126, C).Value))
        textWriter.WriteElementString(strVar & "ResPartners", Val(sprPLAccount_Sheet1.Cells(128, C).Value))
        textWriter.WriteElementString(strVar & "ResOthers", Val(sprPLAccount_Sheet1.Cells(129, C).Value))
        textWriter.WriteElementString(strVar & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(130, C).Value))

        textWriter.WriteEndElement() 'InterestExpdrtDtls

        ' Depreciation from row 131 and PBT from row 132 are the last children of DebitPlAcnt
        ' before it is closed.
        textWriter.WriteElementString(strVar & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(131, C).Value))
        textWriter.WriteElementString(strVar & "PBT", Val(sprPLAccount_Sheet1.Cells(132, C).Value))
        textWriter.WriteEndElement() 'DebitPlAcnt

        ' TaxProvAppr uses rows 133 to 139. TrfToReserves from row 138 is wrapped in its own
        ' Appropriations element, while PartnerAccBalTrf from row 139 follows it at the
        ' TaxProvAppr level.
        textWriter.WriteStartElement(strVar & "TaxProvAppr")
        textWriter.WriteElementString(strVar & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(133, C).Value))
        textWriter.WriteElementString(strVar & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(134, C).Value))
        textWriter.WriteElementString(strVar & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(135, C).Value))
        textWriter.WriteElementString(strVar & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(136, C).Value))
        textWriter.WriteElementString(strVar & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(137, C).Value))
        textWriter.WriteStartElement(strVar & "Appropriations")
        textWriter.WriteElementString(strVar & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(138, C).Value))
        textWriter.WriteEndElement() 'Appropriations
        textWriter.WriteElementString(strVar & "PartnerAccBalTrf", Val(sprPLAccount_Sheet1.Cells(139, C).Value))
        textWriter.WriteEndElement() 'TaxProvAppr

        textWriter.WriteEndElement() 'DebitsToPL

        ' NoBooksOfAccPL is a sibling of DebitsToPL inside PARTA_PL. It reads two runs of four
        ' rows, 141 to 144 and 146 to 149, and then a total from row 150.
        textWriter.WriteStartElement(strVar & "NoBooksOfAccPL")

        textWriter.WriteElementString(strVar & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(141, C).Value))
        textWriter.WriteElementString(strVar & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(142, C).Value))
        textWriter.WriteElementString(strVar & "Expenses", Val(sprPLAccount_Sheet1.Cells(143, C).Value))
        textWriter.WriteElementString(strVar & "NetProfit", Val(sprPLAccount_Sheet1.Cells(144, C).Value))

        ' The second run writes the same four measures with a Prf suffix on each name. Row 145,
        ' between the two runs, is not read.
        textWriter.WriteElementString(strVar & "GrossReceiptPrf", Val(sprPLAccount_Sheet1.Cells(146, C).Value))
        textWriter.WriteElementString(strVar & "GrossProfitPrf", Val(sprPLAccount_Sheet1.Cells(147, C).Value))
        textWriter.WriteElementString(strVar & "ExpensesPrf", Val(sprPLAccount_Sheet1.Cells(148, C).Value))
        textWriter.WriteElementString(strVar & "NetProfitPrf", Val(sprPLAccount_Sheet1.Cells(149, C).Value))
        textWriter.WriteElementString(strVar & "TotBusinessProfession", Val(sprPLAccount_Sheet1.Cells(150, C).Value))
        textWriter.WriteEndElement() 'NoBooksOfAccPL
        ' This closes PARTA_PL. After it, textWriter is back at the parent element it had open on
        ' entry, ready for the caller's next section.
        textWriter.WriteEndElement() 'PARTA_PL

' A normal run falls through to this label and exits. This keeps execution from entering the error
' block below.
Err_Exit:
        Exit Sub

' The error block logs a fixed location string and then reports the collected errors through
' ClsError. The caller gets no signal of failure beyond that reporting.
err_Renamed:
        Call ClsError.LogError("frmITR516 - GeneratePARTA_PL")
        Call ClsError.ReportErrors()
        ' Resume Err_Exit clears the error state and leaves the Sub. Execution does not return to
        ' the write that failed.
        Resume Err_Exit
    End Sub
End Class
