' Builds the PARTA_PL profit-and-loss section of an XML document from grid controls on the form. A
' single sub reads amounts by fixed row index from column 6 of the main account sheet. It also
' emits one repeating child element per row of four detail sheets: other operating revenue, other
' income, other expenses and bad debts. Every amount goes through Val, so blank or non-numeric
' cells become 0. The caller supplies a writer already positioned where PARTA_PL belongs. Each
' start element here is closed before the sub returns, so the writer is left just after PARTA_PL.
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one complete PARTA_PL element through textWriter, which is only advanced and never
    ''' replaced. STRVAR is prepended verbatim to every element name, so passing "x:" yields names
    ''' such as "x:PARTA_PL". The sequence of WriteStartElement and WriteEndElement calls must stay
    ''' balanced and in this order, because XmlTextWriter closes whichever element is innermost.
    ''' Moving a line therefore changes the nesting of every element after it.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        Dim j As Integer
        Dim lcounter As Integer

        'PartA_PL
        textWriter.WriteStartElement(STRVAR & "PARTA_PL")
     
        ' Every value from the main sheet is taken from column 6. The rows are fixed, so inserting
        ' or removing a row in that sheet shifts every mapping below it.
        j = 6
        ' Rows 3 to 7 feed the first items, and the duty block starts at row 9, so row 8 is never
        ' read.
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' Val parses leading numeric text and yields 0 when there is none, for example "1250.75"
        ' gives 1250.75 and "12abc" gives 12. The resulting Double is converted implicitly to the
        ' string argument.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(sprPLAccount_Sheet1.Cells(3, j).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(sprPLAccount_Sheet1.Cells(4, j).Value))
        'other Operating Revenue
        For lcounter = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            ' One OtherOperatingRevenueDtls element is written per counted row of the first detail
            ' sheet. Column 0 supplies the name as display text and column 1 the amount. If the
            ' count is 0, no such element is written.
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", sprPLDetails1_Sheet1.Cells(lcounter, 0).Text)
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", Val(sprPLDetails1_Sheet1.Cells(lcounter, 1).Value))
            textWriter.WriteEndElement()
        Next
        ' The total comes from row 5 of the main sheet and is not summed from the detail rows
        ' above. The two agree only as far as the sheet keeps them in step.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotAmt", Val(sprPLAccount_Sheet1.Cells(5, j).Value))
        textWriter.WriteElementString(STRVAR & "BusinessReceipts", Val(sprPLAccount_Sheet1.Cells(6, j).Value))
        textWriter.WriteElementString(STRVAR & "GrossFromProfession", Val(sprPLAccount_Sheet1.Cells(7, j).Value))
        ' This is the first of three ExciseCustomsVAT blocks, and each has a different set of
        ' children. The one under credits reads rows 9 to 13.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(9, j).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(10, j).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(11, j).Value))
        ' Cess is always written as the literal "0" here and is not read from any cell. The
        ' RatesTaxesPays block further down does read its Cess from row 107.
        textWriter.WriteElementString(STRVAR & "Cess", "0")
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(12, j).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(13, j).Value))
        ' Closes ExciseCustomsVAT, so TotRevenueFrmOperations becomes a direct child of
        ' CreditsToPL.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(sprPLAccount_Sheet1.Cells(14, j).Value))
        'Other Income
        textWriter.WriteStartElement(STRVAR & "OthIncome")
        ' Rows 16 to 24 map one to one onto the fixed other-income items. Row 15 is skipped
        ' between the operating total and this block.
        textWriter.WriteElementString(STRVAR & "RentInc", Val(sprPLAccount_Sheet1.Cells(16, j).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", Val(sprPLAccount_Sheet1.Cells(17, j).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", Val(sprPLAccount_Sheet1.Cells(18, j).Value))
        textWriter.WriteElementString(STRVAR & "InterestInc", Val(sprPLAccount_Sheet1.Cells(19, j).Value))
        'Profit on sale of fixed asset
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(20, j).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(21, j).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(22, j).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(23, j).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(24, j).Value))
        'Other Income Dtls
        For lcounter = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            ' Free-form other-income rows from the second detail sheet are placed inside
            ' OthIncome, after the fixed items and before MiscOthIncome. Their position among the
            ' sibling elements depends on this order.
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", sprPLDetails2_Sheet1.Cells(lcounter, 0).Text)
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails2_Sheet1.Cells(lcounter, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(25, j).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(26, j).Value))
        ' Closes OthIncome. Closing stock that follows is a sibling of it under CreditsToPL.
        textWriter.WriteEndElement()
        ' Rows 28 to 31 are raw material, work in progress, finished goods and the closing stock
        ' figure. Row 27 is not read.
        textWriter.WriteStartElement(STRVAR & "ClosingStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(28, j).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(29, j).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(30, j).Value))
        textWriter.WriteElementString(STRVAR & "ClosingStock", Val(sprPLAccount_Sheet1.Cells(31, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(32, j).Value))
        ' Closes CreditsToPL after TotCreditsToPL from row 32. Everything from here until the
        ' matching close below belongs to DebitsToPL.
        textWriter.WriteEndElement() 'Credits to P&L

        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        textWriter.WriteStartElement(STRVAR & "OpeningStockDtls")
        ' Opening stock mirrors the closing stock layout, rows 34 to 37 against 28 to 31, using
        ' the same child names.
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(34, j).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(35, j).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(36, j).Value))
        textWriter.WriteElementString(STRVAR & "OpeningStock", Val(sprPLAccount_Sheet1.Cells(37, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprPLAccount_Sheet1.Cells(38, j).Value))
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        ' Two elements are opened here, DutyTaxPay and then ExciseCustomsVAT inside it. Two closes
        ' are therefore needed after row 47 before Freight can sit directly under DebitsToPL.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", Val(sprPLAccount_Sheet1.Cells(40, j).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", Val(sprPLAccount_Sheet1.Cells(41, j).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", Val(sprPLAccount_Sheet1.Cells(42, j).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(43, j).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(44, j).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(45, j).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(46, j).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(47, j).Value))
        textWriter.WriteEndElement()
        ' The second of the paired closes, which ends DutyTaxPay.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Freight", Val(sprPLAccount_Sheet1.Cells(48, j).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(49, j).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(50, j).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(51, j).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(52, j).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprPLAccount_Sheet1.Cells(53, j).Value))
        ' The employee compensation block reads rows 55 to 67, and row 54 is skipped. It includes
        ' a yes/no flag as well as the amounts.
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", Val(sprPLAccount_Sheet1.Cells(55, j).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", Val(sprPLAccount_Sheet1.Cells(56, j).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(57, j).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(58, j).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(59, j).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(60, j).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", Val(sprPLAccount_Sheet1.Cells(61, j).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(62, j).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(63, j).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(64, j).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(65, j).Value))
        ' The flag is "Y" only when the cell's display text is exactly "Yes". The comparison is
        ' case-sensitive, so "yes", a blank cell or any other text produces "N".
        If sprPLAccount_Sheet1.Cells(66, j).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "N")
        End If
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(67, j).Value))
        ' Closes EmployeeComp. The insurance block that follows starts at row 69, so row 68 is
        ' skipped.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprPLAccount_Sheet1.Cells(69, j).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(70, j).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(71, j).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprPLAccount_Sheet1.Cells(72, j).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(73, j).Value))
        textWriter.WriteEndElement()

        ' Rows 74 to 79 are single amounts written directly under DebitsToPL.
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(74, j).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprPLAccount_Sheet1.Cells(75, j).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprPLAccount_Sheet1.Cells(76, j).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprPLAccount_Sheet1.Cells(77, j).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(78, j).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprPLAccount_Sheet1.Cells(79, j).Value))
        ' Commission, royalty and professional fees share one shape: NonResOtherCompany, Others
        ' and Total taken from three consecutive rows. The blocks begin at rows 81, 85 and 89, so
        ' the rows 80, 84 and 88 before them are not read.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(81, j).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(82, j).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(83, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(85, j).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(86, j).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(87, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(89, j).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(90, j).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(91, j).Value))
        textWriter.WriteEndElement()
        ' Rows 92 to 102 follow as plain amounts with no nesting.
        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(92, j).Value))
        textWriter.WriteElementString(STRVAR & "TravelExp", Val(sprPLAccount_Sheet1.Cells(93, j).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(94, j).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(95, j).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(96, j).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(97, j).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", Val(sprPLAccount_Sheet1.Cells(98, j).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(99, j).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", Val(sprPLAccount_Sheet1.Cells(100, j).Value))
        textWriter.WriteElementString(STRVAR & "Gift", Val(sprPLAccount_Sheet1.Cells(101, j).Value))
        textWriter.WriteElementString(STRVAR & "Donation", Val(sprPLAccount_Sheet1.Cells(102, j).Value))
        ' RatesTaxesPays wraps its own ExciseCustomsVAT, which reads rows 104 to 109 and, unlike
        ' the credits block, takes Cess from a cell. The two closes after it must both stay.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(104, j).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(105, j).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(106, j).Value))
        textWriter.WriteElementString(STRVAR & "Cess", Val(sprPLAccount_Sheet1.Cells(107, j).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(108, j).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(109, j).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' AuditFee comes from row 110. The detail rows for other expenses are written next, before
        ' the OtherExpenses total from row 111.
        textWriter.WriteElementString(STRVAR & "AuditFee", Val(sprPLAccount_Sheet1.Cells(110, j).Value))

        ''OtherExpenses
        For lcounter = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            ' One OtherExpensesDtls element is written per counted row of the third detail sheet.
            ' Column 0 supplies the nature text and column 1 the amount.
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", sprPLDetails3_Sheet1.Cells(lcounter, 0).Text)
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails3_Sheet1.Cells(lcounter, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(111, j).Value))

        ''Bad debts
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For lcounter = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            ' Each bad-debt row from the fourth detail sheet becomes a BadDebtAmtDtls element
            ' inside BadDebtDtls.
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            ' PAN is written only when the cell text is exactly ten characters long. Otherwise the
            ' element is omitted and the row still emits its Amount, so "ABCDE1234F" is kept while
            ' a nine- or eleven-character entry is dropped.
            If Len(sprPLDetails4_Sheet1.Cells(lcounter, 0).Text) = 10 Then textWriter.WriteElementString(STRVAR & "PAN", sprPLDetails4_Sheet1.Cells(lcounter, 0).Text)
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails4_Sheet1.Cells(lcounter, 1).Value))
            textWriter.WriteEndElement()
        Next
        ' These three amounts are read from rows 114 to 116, so rows 112 and 113 are not read.
        ' They stay inside BadDebtDtls until the close that follows them.
        textWriter.WriteElementString(STRVAR & "OthersWherePANNotAvlble", Val(sprPLAccount_Sheet1.Cells(114, j).Value))
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(115, j).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprPLAccount_Sheet1.Cells(116, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(117, j).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(118, j).Value))
        ' PBIDTA is read directly from row 119 and not derived here from the amounts before it.
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(119, j).Value))

        ' The interest block reads rows 121 to 123, and row 120 is skipped. Its total is named
        ' InterestExpdr rather than Total as in the earlier three-row blocks.
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(121, j).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(122, j).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(123, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(124, j).Value))
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprPLAccount_Sheet1.Cells(125, j).Value))
        ' Closes DebitsToPL after PBT from row 125. TaxProvAppr and NoBooksOfAccPL that follow are
        ' siblings of CreditsToPL and DebitsToPL inside PARTA_PL.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        ' Rows 126 to 132 supply the tax provisions and appropriations in order.
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(126, j).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(127, j).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(128, j).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(129, j).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(130, j).Value))
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(131, j).Value))
        textWriter.WriteElementString(STRVAR & "ProprietorAccBalTrf", Val(sprPLAccount_Sheet1.Cells(132, j).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        ' The business figures come from rows 134 to 137. The profession figures start at row 139,
        ' so row 138 is not read. TotBusinessProfession is taken from row 143 and not added up
        ' here.
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(134, j).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(135, j).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", Val(sprPLAccount_Sheet1.Cells(136, j).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprPLAccount_Sheet1.Cells(137, j).Value))
        textWriter.WriteElementString(STRVAR & "GrossReceiptPrf", Val(sprPLAccount_Sheet1.Cells(139, j).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfitPrf", Val(sprPLAccount_Sheet1.Cells(140, j).Value))
        textWriter.WriteElementString(STRVAR & "ExpensesPrf", Val(sprPLAccount_Sheet1.Cells(141, j).Value))
        textWriter.WriteElementString(STRVAR & "NetProfitPrf", Val(sprPLAccount_Sheet1.Cells(142, j).Value))
        textWriter.WriteElementString(STRVAR & "TotBusinessProfession", Val(sprPLAccount_Sheet1.Cells(143, j).Value))
        textWriter.WriteEndElement()

        ' Closes PARTA_PL itself. Any unbalanced start or end above would make this call close the
        ' wrong element.
        textWriter.WriteEndElement()
    End Sub

End Class
