' Writes a profit-and-loss block into an XML document from spreadsheet grids on the form. Most
' values come from fixed rows of column 5 on sprPLAccount_Sheet1. Four detail sheets
' (sprPLDetails1 to 4) add one repeated element per row, inserted at set points in the block.
' Every element name gets the caller's STRVAR prefix, and the start and end calls are nested by
' hand, so each group must stay balanced. A runtime error is logged and reported through ClsError
' and the method then exits without closing what it had opened.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.Xml
Imports VB = Microsoft.VisualBasic
Imports System.Web
Imports MySql.Data.MySqlClient

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Appends one PARTA_PL element to a writer the caller has already started and will finish.
    ''' STRVAR is joined directly in front of every local name, so it must already include any
    ''' separator the caller wants. Element order is fixed by the sequence of calls, not by sheet
    ''' layout. Numeric cells pass through Val, which returns a Double, and Option Strict Off lets
    ''' that Double convert implicitly to the String argument WriteElementString expects.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As System.Xml.XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error below jumps to LineNoHandler. Elements already written, and any still
        ' open, stay in the writer as they are.
        On Error GoTo LineNoHandler
        Dim c As Integer
        Dim i As Integer
        ' Single column index for every fixed-row lookup on sprPLAccount_Sheet1. Rows are
        ' hard-coded positions, so inserting or removing a sheet row shifts every mapping after
        ' it. Rows that head a group, such as 8, 27, 33 and 39, are skipped and never read.
        c = 5
        ' Root of the section; it is closed by the final WriteEndElement before ErrHandler.
        textWriter.WriteStartElement(STRVAR & "PARTA_PL")

        ' Credits group, covering rows 2 to 32; it closes just after TotCreditsToPL.
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' Val reads only the leading numeric part of the cell value. For example, "250 Rs" gives
        ' 250 and written text "250", while a cell with no leading number gives 0.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(sprPLAccount_Sheet1.Cells(2, c).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(sprPLAccount_Sheet1.Cells(3, c).Value))
        ' Emits one OtherOperatingRevenueDtls per row index from 0 to NonEmptyRowCount - 1, with
        ' column 0 as trimmed text and column 1 as the amount. When the count is 0, no element is
        ' written.
        For i = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", Trim(sprPLDetails1_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", Val(sprPLDetails1_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement()
        Next i
        ' The total is read from the sheet, not summed from the detail rows above, so any
        ' agreement between them depends on the sheet's own formulas.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotAmt", Val(sprPLAccount_Sheet1.Cells(4, c).Value))
        textWriter.WriteElementString(STRVAR & "IntrstIncaseOfForeignComp", Val(sprPLAccount_Sheet1.Cells(5, c).Value))
        textWriter.WriteElementString(STRVAR & "OtherFinanceServices", Val(sprPLAccount_Sheet1.Cells(6, c).Value))
        textWriter.WriteElementString(STRVAR & "BusinessReceipts", Val(sprPLAccount_Sheet1.Cells(7, c).Value))
        ' Nested duty group fed from rows 9 to 13. It closes before TotRevenueFrmOperations so
        ' that element stays a direct child of CreditsToPL.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(9, c).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(10, c).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(11, c).Value))
        ' Cess is a literal "0" on the credit side, whereas the debit-side Cess further down reads
        ' row 107.
        textWriter.WriteElementString(STRVAR & "Cess", "0")
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(12, c).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(13, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(sprPLAccount_Sheet1.Cells(14, c).Value))
        ' Other-income group. Its fixed fields are read out of sheet order (21, 22, 17, 16, 18,
        ' 19, 20, 23, 24) because the element sequence follows the output layout. Reorder these
        ' lines only together with the target structure.
        textWriter.WriteStartElement(STRVAR & "OthIncome")

        textWriter.WriteElementString(STRVAR & "RentInc", Val(sprPLAccount_Sheet1.Cells(21, c).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", Val(sprPLAccount_Sheet1.Cells(22, c).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", Val(sprPLAccount_Sheet1.Cells(17, c).Value))
        textWriter.WriteElementString(STRVAR & "InterestInc", Val(sprPLAccount_Sheet1.Cells(16, c).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(18, c).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(19, c).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(20, c).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(23, c).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(24, c).Value))

        ' Free-form other-income rows come after the fixed fields and before MiscOthIncome, using
        ' column 0 as the nature text and column 1 as the amount, the same pattern as the revenue
        ' loop.
        For i = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", Trim(sprPLDetails2_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails2_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement()
        Next i
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(25, c).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(26, c).Value))
        ' Closes OthIncome. ClosingStockDtls that follows is a sibling inside CreditsToPL.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ClosingStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(28, c).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(29, c).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(30, c).Value))
        textWriter.WriteElementString(STRVAR & "ClosingStock", Val(sprPLAccount_Sheet1.Cells(31, c).Value))
        textWriter.WriteEndElement()
        ' Row 32 is the credit grand total. The next end call closes CreditsToPL.
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(32, c).Value))
        textWriter.WriteEndElement()
        ' Debit side: DebitsToPL and DebitPlAcnt open together. DebitPlAcnt closes after PBT, and
        ' DebitsToPL closes after TaxProvAppr.
        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        textWriter.WriteStartElement(STRVAR & "DebitPlAcnt")
        textWriter.WriteStartElement(STRVAR & "OpeningStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", Val(sprPLAccount_Sheet1.Cells(34, c).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(35, c).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(36, c).Value))
        textWriter.WriteElementString(STRVAR & "OpeningStock", Val(sprPLAccount_Sheet1.Cells(37, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprPLAccount_Sheet1.Cells(38, c).Value))
        ' DutyTaxPay wraps a second ExciseCustomsVAT group (rows 40 to 47). Both close together
        ' before Freight.
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", Val(sprPLAccount_Sheet1.Cells(40, c).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", Val(sprPLAccount_Sheet1.Cells(41, c).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", Val(sprPLAccount_Sheet1.Cells(42, c).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(43, c).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(44, c).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(45, c).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(46, c).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(47, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Freight", Val(sprPLAccount_Sheet1.Cells(48, c).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(49, c).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(50, c).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(51, c).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(52, c).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprPLAccount_Sheet1.Cells(53, c).Value))
        ' Employee compensation rows 55 to 67. The non-resident flag and amount stay inside this
        ' group.
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", Val(sprPLAccount_Sheet1.Cells(55, c).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", Val(sprPLAccount_Sheet1.Cells(56, c).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(57, c).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(58, c).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(59, c).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(60, c).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", Val(sprPLAccount_Sheet1.Cells(61, c).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(62, c).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(63, c).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(64, c).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(65, c).Value))
        ' Only cell text exactly equal to "Yes" produces "Y". Any other text, including a blank
        ' cell or a different spelling, produces "N".
        textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", IIf(sprPLAccount_Sheet1.Cells(66, c).Text = "Yes", "Y", "N"))
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(67, c).Value))
        textWriter.WriteEndElement()
        ' Insurance rows 69 to 73. Row 68, the group heading, is not read.
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprPLAccount_Sheet1.Cells(69, c).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(70, c).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(71, c).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprPLAccount_Sheet1.Cells(72, c).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(73, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(74, c).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprPLAccount_Sheet1.Cells(75, c).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprPLAccount_Sheet1.Cells(76, c).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprPLAccount_Sheet1.Cells(77, c).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(78, c).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprPLAccount_Sheet1.Cells(79, c).Value))
        ' Commission, royalty and professional groups share one three-row shape: a non-resident
        ' amount, others, and a total. They use rows 81 to 83, 85 to 87 and 89 to 91, and each
        ' heading row is skipped.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(81, c).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(82, c).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(83, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(85, c).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(86, c).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(87, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(89, c).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(90, c).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(91, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(92, c).Value))
        textWriter.WriteElementString(STRVAR & "TravelExp", Val(sprPLAccount_Sheet1.Cells(93, c).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(94, c).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(95, c).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(96, c).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(97, c).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", Val(sprPLAccount_Sheet1.Cells(98, c).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(99, c).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", Val(sprPLAccount_Sheet1.Cells(100, c).Value))
        textWriter.WriteElementString(STRVAR & "Gift", Val(sprPLAccount_Sheet1.Cells(101, c).Value))
        textWriter.WriteElementString(STRVAR & "Donation", Val(sprPLAccount_Sheet1.Cells(102, c).Value))
        ' RatesTaxesPays holds one more ExciseCustomsVAT group (rows 104 to 109). The two end
        ' calls after TotExciseCustomsVAT close both groups before AuditFee.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")

        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(104, c).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(105, c).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(106, c).Value))
        textWriter.WriteElementString(STRVAR & "Cess", Val(sprPLAccount_Sheet1.Cells(107, c).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(108, c).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(109, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "AuditFee", Val(sprPLAccount_Sheet1.Cells(110, c).Value))
        ' Other-expense detail rows come before the OtherExpenses total from row 111. With no
        ' rows, only the total is written.
        For i = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", Trim(sprPLDetails3_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails3_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement()
        Next i
        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(111, c).Value))
        ' BadDebtDtls holds one BadDebtAmtDtls per detail row, with column 0 taken as a PAN
        ' string. It is followed by rows 113 to 115, and the group is written even when the detail
        ' sheet is empty.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For i = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            textWriter.WriteElementString(STRVAR & "PAN", Trim(sprPLDetails4_Sheet1.Cells(i, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", Val(sprPLDetails4_Sheet1.Cells(i, 1).Value))
            textWriter.WriteEndElement()
        Next i
        textWriter.WriteElementString(STRVAR & "OthersWherePANNotAvlble", Val(sprPLAccount_Sheet1.Cells(113, c).Value))
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(114, c).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprPLAccount_Sheet1.Cells(115, c).Value))
        textWriter.WriteEndElement()
        ' Rows 116 to 118 follow the bad-debt group directly. PBIDTA comes from row 118 and is not
        ' computed here.
        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(116, c).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(117, c).Value))
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(118, c).Value))
        ' Interest group: rows 120 and 121 are the split and row 122 is the total.
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(120, c).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(121, c).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(122, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(123, c).Value))
        ' PBT from row 124. The following end call closes DebitPlAcnt, so TaxProvAppr becomes a
        ' sibling inside DebitsToPL.
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprPLAccount_Sheet1.Cells(124, c).Value))
        textWriter.WriteEndElement()
        ' Tax provision and appropriation rows 125 to 136. Row 130 is skipped when Appropriations
        ' opens.
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(125, c).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(126, c).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(127, c).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(128, c).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(129, c).Value))
        ' Appropriations rows 131 to 135. It closes before PartnerAccBalTrf, which stays directly
        ' under TaxProvAppr.
        textWriter.WriteStartElement(STRVAR & "Appropriations")
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(131, c).Value))
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprPLAccount_Sheet1.Cells(132, c).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprPLAccount_Sheet1.Cells(133, c).Value))
        textWriter.WriteElementString(STRVAR & "AnyOtherAppr", Val(sprPLAccount_Sheet1.Cells(134, c).Value))
        textWriter.WriteElementString(STRVAR & "TotAppropriations", Val(sprPLAccount_Sheet1.Cells(135, c).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PartnerAccBalTrf", Val(sprPLAccount_Sheet1.Cells(136, c).Value))
        ' Two end calls close TaxProvAppr and then DebitsToPL.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' NoBooksOfAccPL, rows 138 to 141, is a sibling of the credit and debit groups and is
        ' always written alongside them.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(138, c).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(139, c).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", Val(sprPLAccount_Sheet1.Cells(140, c).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprPLAccount_Sheet1.Cells(141, c).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_PL. Control then falls through to ErrHandler and exits normally.
        textWriter.WriteEndElement()
ErrHandler:
        Exit Sub
LineNoHandler:
        ' Tags the log entry with the form and method name, then reports it. Resume ErrHandler
        ' clears the error and exits, so the caller gets no exception while the writer may still
        ' hold elements left open.
        ClsError.LogError("frmITR6 - GeneratePARTA_PL")
        ClsError.ReportErrors()
        Resume ErrHandler
    End Sub

End Class
