' Writes one PARTA_PLIndAS XML element from the sprIndPL_Sheet1 grid and a DataTable of itemized
' entries. Most element values are read from fixed rows of grid column 6 and passed through Val.
' At six points the method scans every row of the table and writes a detail element for each row
' whose Header matches the Tag of a column-5 grid cell and whose AccountType is "IASPL"; it then
' writes the grid's own value for that same row. The shape of the output tree comes only from the
' order of WriteStartElement and WriteEndElement calls.
Imports System.Xml
Imports System.IO
Imports System.Data.OleDb
Partial Public Class frmITR6

    ''' <summary>
    ''' The caller owns textWriter and must have it positioned where this element may be written;
    ''' every element opened here is closed again before returning. STRVAR is joined directly to the
    ''' front of each element name, with no separator added. dtBSIAS must have the columns Header,
    ''' AccountType, Discription and Amount, because a DataRow lookup by a missing column name
    ''' raises an ArgumentException.
    ''' </summary>
    Private Sub GeneratePARTA_PL_IAS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal dtBSIAS As DataTable)
        Dim I As Short
        ' Every scalar value comes from column 6. Column 5 is read only for the Tag values that
        ' select rows from dtBSIAS.
        Dim intCol As Integer = 6
        textWriter.WriteStartElement(STRVAR & "PARTA_PLIndAS")
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' Val reads only the leading numeric part of the cell's value, so an empty or non-numeric
        ' cell is written as 0 instead of failing.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(sprIndPL_Sheet1.Cells(2, intCol).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(sprIndPL_Sheet1.Cells(3, intCol).Value))
        ' This scan runs over the whole table and keeps the table's row order. If no row matches,
        ' no OtherOperatingRevenueDtls elements are written and the total below still appears.
        For I = 0 To dtBSIAS.Rows.Count - 1
            ' The row's Header is compared with the Tag object of grid cell (4,5), and its
            ' AccountType must be exactly "IASPL". VB's And evaluates both comparisons for every
            ' row.
            If dtBSIAS.Rows(I)("Header").ToString() = sprIndPL_Sheet1.Cells(4, 5).Tag And dtBSIAS.Rows(I)("AccountType").ToString() = "IASPL" Then
                textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(I)("Discription").ToString())
                ' Amount goes through ToString before Val, so a DBNull amount becomes an empty
                ' string and is written as 0. Val stops at the first character it cannot read as
                ' part of a number, so "1,500" is written as 1.
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(I)("Amount").ToString()))
                textWriter.WriteEndElement()
            End If
        Next
        ' The total is taken from grid row 4, the same row whose Tag chose the details above. It
        ' is not summed from those details. For example, two matching rows with amounts "1500" and
        ' "" produce detail amounts 1500 and 0, while this element carries whatever cell (4,6)
        ' holds.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotAmt", Val(sprIndPL_Sheet1.Cells(4, intCol).Value))
        textWriter.WriteElementString(STRVAR & "IntrstIncaseOfFinanceComp", Val(sprIndPL_Sheet1.Cells(5, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OtherFinanceServices", Val(sprIndPL_Sheet1.Cells(6, intCol).Value))
        textWriter.WriteElementString(STRVAR & "BusinessReceipts", Val(sprIndPL_Sheet1.Cells(7, intCol).Value))
        ' This opens a group filled from grid rows 9 to 17. Row 8 is not read. The group is closed
        ' at the WriteEndElement after TotExciseCustomsVAT.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprIndPL_Sheet1.Cells(9, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprIndPL_Sheet1.Cells(10, intCol).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprIndPL_Sheet1.Cells(11, intCol).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprIndPL_Sheet1.Cells(12, intCol).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprIndPL_Sheet1.Cells(13, intCol).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprIndPL_Sheet1.Cells(14, intCol).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprIndPL_Sheet1.Cells(15, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprIndPL_Sheet1.Cells(16, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprIndPL_Sheet1.Cells(17, intCol).Value))
        textWriter.WriteEndElement()
        ' Written after the ExciseCustomsVAT group is closed, so it is a sibling of that group
        ' under CreditsToPL.
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(sprIndPL_Sheet1.Cells(18, intCol).Value))
        ' OthIncome stays open through the OtherIncDtls scan, so those detail elements are nested
        ' inside it. Row 19 is not read.
        textWriter.WriteStartElement(STRVAR & "OthIncome")
        textWriter.WriteElementString(STRVAR & "InterestInc", Val(sprIndPL_Sheet1.Cells(20, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", Val(sprIndPL_Sheet1.Cells(21, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", Val(sprIndPL_Sheet1.Cells(22, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", Val(sprIndPL_Sheet1.Cells(23, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", Val(sprIndPL_Sheet1.Cells(24, intCol).Value))
        textWriter.WriteElementString(STRVAR & "RentInc", Val(sprIndPL_Sheet1.Cells(25, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", Val(sprIndPL_Sheet1.Cells(26, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", Val(sprIndPL_Sheet1.Cells(27, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", Val(sprIndPL_Sheet1.Cells(28, intCol).Value))
        For I = 0 To dtBSIAS.Rows.Count - 1
            ' Grid row 29 serves two purposes: its column-5 Tag selects the OtherIncDtls rows, and
            ' its column-6 value is written as MiscOthIncome just after them.
            If dtBSIAS.Rows(I)("Header").ToString() = sprIndPL_Sheet1.Cells(29, 5).Tag And dtBSIAS.Rows(I)("AccountType").ToString() = "IASPL" Then
                textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(I)("Discription").ToString())
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(I)("Amount").ToString()))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprIndPL_Sheet1.Cells(29, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprIndPL_Sheet1.Cells(30, intCol).Value))
        ' Closes OthIncome. ClosingStockDtls, which follows, is therefore a sibling of it inside
        ' CreditsToPL.
        textWriter.WriteEndElement()
        ' Fills ClosingStockDtls from rows 32 to 35. Row 31 is not read.
        textWriter.WriteStartElement(STRVAR & "ClosingStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprIndPL_Sheet1.Cells(32, intCol).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprIndPL_Sheet1.Cells(33, intCol).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprIndPL_Sheet1.Cells(34, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ClosingStock", Val(sprIndPL_Sheet1.Cells(35, intCol).Value))
        textWriter.WriteEndElement()
        ' The credits total is read from cell (36,6). The component values written above are not
        ' added up here.
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprIndPL_Sheet1.Cells(36, intCol).Value))
        ' Closes CreditsToPL. Everything written since the second WriteStartElement belongs to it.
        textWriter.WriteEndElement()
        ' DebitsToPL holds two children: DebitPlAcnt, which stays open until after PBT, and
        ' TaxProvAppr.
        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        textWriter.WriteStartElement(STRVAR & "DebitPlAcnt")
        ' Opening stock uses the same child names as ClosingStockDtls but reads rows 38 to 41.
        textWriter.WriteStartElement(STRVAR & "OpeningStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprIndPL_Sheet1.Cells(38, intCol).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprIndPL_Sheet1.Cells(39, intCol).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprIndPL_Sheet1.Cells(40, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OpeningStock", Val(sprIndPL_Sheet1.Cells(41, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprIndPL_Sheet1.Cells(42, intCol).Value))
        ' Two elements open here, and the two WriteEndElement calls after TotExciseCustomsVAT
        ' close them in reverse order. This ExciseCustomsVAT sits under DutyTaxPay, with a
        ' different set of children from the one under CreditsToPL.
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", Val(sprIndPL_Sheet1.Cells(44, intCol).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", Val(sprIndPL_Sheet1.Cells(45, intCol).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", Val(sprIndPL_Sheet1.Cells(46, intCol).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprIndPL_Sheet1.Cells(47, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprIndPL_Sheet1.Cells(48, intCol).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprIndPL_Sheet1.Cells(49, intCol).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprIndPL_Sheet1.Cells(50, intCol).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprIndPL_Sheet1.Cells(51, intCol).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprIndPL_Sheet1.Cells(52, intCol).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprIndPL_Sheet1.Cells(53, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprIndPL_Sheet1.Cells(54, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprIndPL_Sheet1.Cells(55, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' The nested duty groups are closed by now, so Freight and the lines after it are direct
        ' children of DebitPlAcnt.
        textWriter.WriteElementString(STRVAR & "Freight", Val(sprIndPL_Sheet1.Cells(56, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprIndPL_Sheet1.Cells(57, intCol).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprIndPL_Sheet1.Cells(58, intCol).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprIndPL_Sheet1.Cells(59, intCol).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprIndPL_Sheet1.Cells(60, intCol).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprIndPL_Sheet1.Cells(61, intCol).Value))
        ' Employee compensation reads rows 63 to 75. Row 62 is not read.
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", Val(sprIndPL_Sheet1.Cells(63, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", Val(sprIndPL_Sheet1.Cells(64, intCol).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", Val(sprIndPL_Sheet1.Cells(65, intCol).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", Val(sprIndPL_Sheet1.Cells(66, intCol).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", Val(sprIndPL_Sheet1.Cells(67, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", Val(sprIndPL_Sheet1.Cells(68, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", Val(sprIndPL_Sheet1.Cells(69, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", Val(sprIndPL_Sheet1.Cells(70, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", Val(sprIndPL_Sheet1.Cells(71, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", Val(sprIndPL_Sheet1.Cells(72, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", Val(sprIndPL_Sheet1.Cells(73, intCol).Value))
        ' Only a cell whose displayed Text is exactly "Yes" writes "Y"; any other text, including
        ' an empty cell, writes "N". This reads .Text, while the other cells read .Value.
        textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", IIf(sprIndPL_Sheet1.Cells(74, intCol).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprIndPL_Sheet1.Cells(75, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprIndPL_Sheet1.Cells(77, intCol).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprIndPL_Sheet1.Cells(78, intCol).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprIndPL_Sheet1.Cells(79, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprIndPL_Sheet1.Cells(80, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprIndPL_Sheet1.Cells(81, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprIndPL_Sheet1.Cells(82, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprIndPL_Sheet1.Cells(83, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprIndPL_Sheet1.Cells(84, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprIndPL_Sheet1.Cells(85, intCol).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprIndPL_Sheet1.Cells(86, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprIndPL_Sheet1.Cells(87, intCol).Value))
        ' Commission, royalty and professional fees are three groups with the same three children.
        ' Each Total is read from its own grid row rather than computed from the other two.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(89, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(90, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprIndPL_Sheet1.Cells(91, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(93, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(94, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprIndPL_Sheet1.Cells(95, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(97, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(98, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprIndPL_Sheet1.Cells(99, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", Val(sprIndPL_Sheet1.Cells(100, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TravelExp", Val(sprIndPL_Sheet1.Cells(101, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", Val(sprIndPL_Sheet1.Cells(102, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", Val(sprIndPL_Sheet1.Cells(103, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", Val(sprIndPL_Sheet1.Cells(104, intCol).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", Val(sprIndPL_Sheet1.Cells(105, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", Val(sprIndPL_Sheet1.Cells(106, intCol).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", Val(sprIndPL_Sheet1.Cells(107, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", Val(sprIndPL_Sheet1.Cells(108, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Gift", Val(sprIndPL_Sheet1.Cells(109, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Donation", Val(sprIndPL_Sheet1.Cells(110, intCol).Value))
        ' Rates and taxes again nest ExciseCustomsVAT inside a parent, this time with an extra
        ' Cess child. The pair of WriteEndElement calls after TotExciseCustomsVAT closes both
        ' elements.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprIndPL_Sheet1.Cells(112, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprIndPL_Sheet1.Cells(113, intCol).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprIndPL_Sheet1.Cells(114, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Cess", Val(sprIndPL_Sheet1.Cells(115, intCol).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprIndPL_Sheet1.Cells(116, intCol).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprIndPL_Sheet1.Cells(117, intCol).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprIndPL_Sheet1.Cells(118, intCol).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprIndPL_Sheet1.Cells(119, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprIndPL_Sheet1.Cells(120, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprIndPL_Sheet1.Cells(121, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "AuditFee", Val(sprIndPL_Sheet1.Cells(122, intCol).Value))
        ' These detail elements are written directly inside DebitPlAcnt, using ExpenseNature and
        ' Amount rather than the OthersDesc and OthersAmount names used elsewhere. They are keyed
        ' on the Tag of cell (123,5).
        For I = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(I)("Header").ToString() = sprIndPL_Sheet1.Cells(123, 5).Tag And dtBSIAS.Rows(I)("AccountType").ToString() = "IASPL" Then
                textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
                textWriter.WriteElementString(STRVAR & "ExpenseNature", dtBSIAS.Rows(I)("Discription").ToString())
                textWriter.WriteElementString(STRVAR & "Amount", Val(dtBSIAS.Rows(I)("Amount").ToString()))
                textWriter.WriteEndElement()
            End If
        Next
        ' Row 123 holds the Tag for the scan above and the value for OtherExpenses.
        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprIndPL_Sheet1.Cells(123, intCol).Value))
        ' BadDebtDtls is opened before the scan so that each BadDebtAmtDtls element is nested
        ' inside it. The group is closed after BadDebt.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For I = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(I)("Header").ToString() = sprIndPL_Sheet1.Cells(124, 5).Tag And dtBSIAS.Rows(I)("AccountType").ToString() = "IASPL" Then
                textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
                ' For bad-debt rows, the table's Discription column is written as the PAN element.
                textWriter.WriteElementString(STRVAR & "PAN", dtBSIAS.Rows(I)("Discription").ToString())
                textWriter.WriteElementString(STRVAR & "Amount", Val(dtBSIAS.Rows(I)("Amount").ToString()))
                textWriter.WriteEndElement()
            End If
        Next
        ' The scan is keyed on the Tag of row 124, but the totals that follow come from rows 125
        ' to 127; the value in cell (124,6) is not written.
        textWriter.WriteElementString(STRVAR & "OthersWherePANNotAvlble", Val(sprIndPL_Sheet1.Cells(125, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprIndPL_Sheet1.Cells(126, intCol).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprIndPL_Sheet1.Cells(127, intCol).Value))
        ' Closes BadDebtDtls. The provision lines that follow return to DebitPlAcnt.
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprIndPL_Sheet1.Cells(128, intCol).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprIndPL_Sheet1.Cells(129, intCol).Value))
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprIndPL_Sheet1.Cells(130, intCol).Value))
        ' Interest details read rows 132 to 134. Row 131 is not read, and InterestExpdr is taken
        ' from the grid rather than summed.
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(132, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(133, intCol).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprIndPL_Sheet1.Cells(134, intCol).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprIndPL_Sheet1.Cells(135, intCol).Value))
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprIndPL_Sheet1.Cells(136, intCol).Value))
        ' Closes DebitPlAcnt. TaxProvAppr, which follows, is a sibling of it inside DebitsToPL.
        textWriter.WriteEndElement()
        ' The tax, profit-after-tax and appropriation lines continue reading column 6 from row 137
        ' without a gap after PBT in row 136.
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprIndPL_Sheet1.Cells(137, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprIndPL_Sheet1.Cells(138, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprIndPL_Sheet1.Cells(139, intCol).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprIndPL_Sheet1.Cells(140, intCol).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprIndPL_Sheet1.Cells(141, intCol).Value))
        ' Appropriations reads rows 143 to 148. Row 142 is not read.
        textWriter.WriteStartElement(STRVAR & "Appropriations")
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprIndPL_Sheet1.Cells(143, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprIndPL_Sheet1.Cells(144, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprIndPL_Sheet1.Cells(145, intCol).Value))
        textWriter.WriteElementString(STRVAR & "AppropriationsCSR", Val(sprIndPL_Sheet1.Cells(146, intCol).Value))
        textWriter.WriteElementString(STRVAR & "AnyOtherAppr", Val(sprIndPL_Sheet1.Cells(147, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotAppropriations", Val(sprIndPL_Sheet1.Cells(148, intCol).Value))
        textWriter.WriteEndElement()
        ' PartnerAccBalTrf is written after Appropriations is closed, so it belongs to TaxProvAppr
        ' directly.
        textWriter.WriteElementString(STRVAR & "PartnerAccBalTrf", Val(sprIndPL_Sheet1.Cells(149, intCol).Value))
        ' The first call closes TaxProvAppr and the second closes DebitsToPL; removing either
        ' shifts every later element into the wrong parent.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' OtherComprnsvInc holds two groups with the same layout. Each group writes fixed grid
        ' lines, then table-selected OtherIncDtls entries, then grid values for the others total,
        ' income tax and group total.
        textWriter.WriteStartElement(STRVAR & "OtherComprnsvInc")
        textWriter.WriteStartElement(STRVAR & "ItemsNotReclsfdPnL")
        textWriter.WriteElementString(STRVAR & "ChangesInSurplus", Val(sprIndPL_Sheet1.Cells(152, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ReMesDefinedBenftPlans", Val(sprIndPL_Sheet1.Cells(153, intCol).Value))
        textWriter.WriteElementString(STRVAR & "EquityOCI", Val(sprIndPL_Sheet1.Cells(154, intCol).Value))
        textWriter.WriteElementString(STRVAR & "FairValFVTPl", Val(sprIndPL_Sheet1.Cells(155, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareOfOtherComprInc", Val(sprIndPL_Sheet1.Cells(156, intCol).Value))
        ' These detail elements reuse the OtherIncDtls name from the OthIncome group. Their parent
        ' differs, and they are selected by the Tag of cell (157,5).
        For I = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(I)("Header").ToString() = sprIndPL_Sheet1.Cells(157, 5).Tag And dtBSIAS.Rows(I)("AccountType").ToString() = "IASPL" Then
                textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(I)("Discription").ToString())
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(I)("Amount").ToString()))
                textWriter.WriteEndElement()
            End If
        Next
        ' The row that keys the detail scan also supplies OthersTotal. The grid value is written
        ' as it is, whatever the detail amounts add up to.
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(sprIndPL_Sheet1.Cells(157, intCol).Value))
        textWriter.WriteElementString(STRVAR & "IncomeTaxNotPnL", Val(sprIndPL_Sheet1.Cells(158, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotalNotPnL", Val(sprIndPL_Sheet1.Cells(159, intCol).Value))
        textWriter.WriteEndElement()
        ' Rows 152 to 159 fill the first group. Row 160 is not read, and this second group reads
        ' rows 161 to 167.
        textWriter.WriteStartElement(STRVAR & "ItemsReclsfdPnL")
        textWriter.WriteElementString(STRVAR & "ExchangeDiff", Val(sprIndPL_Sheet1.Cells(161, intCol).Value))
        textWriter.WriteElementString(STRVAR & "DebtsOCI", Val(sprIndPL_Sheet1.Cells(162, intCol).Value))
        textWriter.WriteElementString(STRVAR & "EffecPortionGainnLoss", Val(sprIndPL_Sheet1.Cells(163, intCol).Value))
        textWriter.WriteElementString(STRVAR & "ShareOCI", Val(sprIndPL_Sheet1.Cells(164, intCol).Value))
        ' The same pattern as the previous scan, keyed on the Tag of cell (165,5). A table row
        ' appears in both scans only if the two Tags compare equal.
        For I = 0 To dtBSIAS.Rows.Count - 1
            If dtBSIAS.Rows(I)("Header").ToString() = sprIndPL_Sheet1.Cells(165, 5).Tag And dtBSIAS.Rows(I)("AccountType").ToString() = "IASPL" Then
                textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
                textWriter.WriteElementString(STRVAR & "OthersDesc", dtBSIAS.Rows(I)("Discription").ToString())
                textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtBSIAS.Rows(I)("Amount").ToString()))
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(sprIndPL_Sheet1.Cells(165, intCol).Value))
        textWriter.WriteElementString(STRVAR & "IncomeTaxReclsPnL", Val(sprIndPL_Sheet1.Cells(166, intCol).Value))
        textWriter.WriteElementString(STRVAR & "TotalPnL", Val(sprIndPL_Sheet1.Cells(167, intCol).Value))
        textWriter.WriteEndElement()
        ' TotalComprIncome is written after ItemsReclsfdPnL is closed, making it a direct child of
        ' OtherComprnsvInc.
        textWriter.WriteElementString(STRVAR & "TotalComprIncome", Val(sprIndPL_Sheet1.Cells(168, intCol).Value))
        textWriter.WriteEndElement()
        ' NoBooksOfAccPL is a sibling of OtherComprnsvInc and reads rows 170 to 173. Row 169 is
        ' not read.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprIndPL_Sheet1.Cells(170, intCol).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprIndPL_Sheet1.Cells(171, intCol).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", Val(sprIndPL_Sheet1.Cells(172, intCol).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprIndPL_Sheet1.Cells(173, intCol).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_PLIndAS. At this point every start element in the method has been matched,
        ' so the writer is back at the depth the caller left it.
        textWriter.WriteEndElement()
    End Sub
End Class
