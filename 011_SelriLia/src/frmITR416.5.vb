' Builds the profit-and-loss part of an XML document from the form's spreadsheet controls, writing
' through an XmlTextWriter that the caller creates and leaves positioned where the PARTA_PL
' element belongs. Fixed amounts come from column 6 of sprPLAccount_Sheet1 at hard-coded row
' numbers. Variable-length lists come from four detail sheets, sprPLDetails1 to sprPLDetails4, and
' are written as repeated child elements between those fixed amounts. Every element name is STRVAR
' followed by a fixed tag, so the caller controls the name prefix for the whole subtree. On any
' runtime error the method logs and reports through ClsError and returns, leaving open whatever
' elements had been started at that point.
Imports System.Data.OleDb
Imports System.Xml
Imports System.IO
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The writer is passed ByRef, but the method only writes to it and never reassigns it. The
    ''' output's element order is exactly the order of these calls, so moving a line moves the
    ''' element in the XML. Each WriteStartElement is matched by a later WriteEndElement, and
    ''' changing the nesting means keeping those pairs balanced.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error from here to L0 jumps to L1, including a failed cell read or a writer
        ' call made in an invalid state. Nothing already written is rolled back.
        On Error GoTo L1
        ' Shared loop index for all four detail-sheet loops. Each loop resets it from 0, so the
        ' loops do not affect one another.
        Dim I As Integer

        textWriter.WriteStartElement(STRVAR + "PARTA_PL")
        Dim C As Integer
        ' Column 6 of sprPLAccount_Sheet1 holds every fixed amount read below. Only the row number
        ' changes from line to line, and rows not listed here, such as 7, 14 and 26, are never
        ' read.
        C = 6
        textWriter.WriteStartElement(STRVAR + "CreditsToPL")
        ' Val turns the cell value into a Double using only its leading numeric part. For example,
        ' "1500.50" gives 1500.5, "12,500" gives 12 because the comma ends parsing, and an empty
        ' or non-numeric cell gives 0. The Double is then converted to text for the element.
        textWriter.WriteElementString(STRVAR + "SaleOfGoods", Val(sprPLAccount_Sheet1.Cells(3, C).Value))
        textWriter.WriteElementString(STRVAR + "SaleOfServices", Val(sprPLAccount_Sheet1.Cells(4, C).Value))
        ' Writes one OtherOperatingRevenueDtls element per row, from row 0 through
        ' NonEmptyRowCount - 1. The loop assumes the list starts at row 0. When the sheet is empty
        ' the count is 0, the loop runs from 0 to -1, and no detail element is written.
        For I = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR + "OtherOperatingRevenueDtls")
            ' The name is written from the cell's displayed Text without conversion, while the
            ' amount in column 1 goes through Val.
            textWriter.WriteElementString(STRVAR + "OperatingRevenueName", sprPLDetails1_Sheet1.Cells(I, 0).Text)
            textWriter.WriteElementString(STRVAR + "OperatingRevenueAmt", Val(sprPLDetails1_Sheet1.Cells(I, 1).Value))
            textWriter.WriteEndElement()
        Next
        ' The total is written after the detail list, so in the output all detail elements come
        ' before OperatingRevenueTotAmt. The total is read from the account sheet and is not
        ' summed from the detail rows.
        textWriter.WriteElementString(STRVAR + "OperatingRevenueTotAmt", Val(sprPLAccount_Sheet1.Cells(5, C).Value))
        textWriter.WriteElementString(STRVAR + "BusinessReceipts", Val(sprPLAccount_Sheet1.Cells(6, C).Value))
        textWriter.WriteStartElement(STRVAR + "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR + "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(8, C).Value))
        textWriter.WriteElementString(STRVAR + "ServiceTax", Val(sprPLAccount_Sheet1.Cells(9, C).Value))
        textWriter.WriteElementString(STRVAR + "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(10, C).Value))
        textWriter.WriteElementString(STRVAR + "Cess", "0")
        textWriter.WriteElementString(STRVAR + "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(11, C).Value))
        textWriter.WriteElementString(STRVAR + "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(12, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "TotRevenueFrmOperations", Val(sprPLAccount_Sheet1.Cells(13, C).Value))
        textWriter.WriteStartElement(STRVAR + "OthIncome")
        textWriter.WriteElementString(STRVAR + "RentInc", Val(sprPLAccount_Sheet1.Cells(15, C).Value))
        textWriter.WriteElementString(STRVAR + "Comissions", Val(sprPLAccount_Sheet1.Cells(16, C).Value))
        textWriter.WriteElementString(STRVAR + "Dividends", Val(sprPLAccount_Sheet1.Cells(17, C).Value))
        textWriter.WriteElementString(STRVAR + "InterestInc", Val(sprPLAccount_Sheet1.Cells(18, C).Value))
        textWriter.WriteElementString(STRVAR + "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(19, C).Value))
        textWriter.WriteElementString(STRVAR + "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(20, C).Value))
        textWriter.WriteElementString(STRVAR + "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(21, C).Value))
        textWriter.WriteElementString(STRVAR + "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(22, C).Value))
        textWriter.WriteElementString(STRVAR + "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(23, C).Value))
        ' Same pattern as the first detail loop, using sprPLDetails2. Column 0 gives the nature as
        ' text and column 1 gives the amount through Val.
        For I = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR + "OtherIncDtls")
            textWriter.WriteElementString(STRVAR + "NatureOfIncome", sprPLDetails2_Sheet1.Cells(I, 0).Text)
            textWriter.WriteElementString(STRVAR + "Amount", Val(sprPLDetails2_Sheet1.Cells(I, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR + "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(24, C).Value))
        textWriter.WriteElementString(STRVAR + "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(25, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR + "ClosingStockDtls")
        textWriter.WriteElementString(STRVAR + "RawMaterial", Val(sprPLAccount_Sheet1.Cells(27, C).Value))
        textWriter.WriteElementString(STRVAR + "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(28, C).Value))
        textWriter.WriteElementString(STRVAR + "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(29, C).Value))
        textWriter.WriteElementString(STRVAR + "ClosingStock", Val(sprPLAccount_Sheet1.Cells(30, C).Value))
        textWriter.WriteEndElement()
        ' TotCreditsToPL sits directly inside CreditsToPL, after the closing-stock group, and
        ' comes from row 31.
        textWriter.WriteElementString(STRVAR + "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(31, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR + "DebitsToPL")
        textWriter.WriteStartElement(STRVAR + "OpeningStockDtls")
        textWriter.WriteElementString(STRVAR + "RawMaterial", Val(sprPLAccount_Sheet1.Cells(33, C).Value))
        textWriter.WriteElementString(STRVAR + "WorkInProgress", Val(sprPLAccount_Sheet1.Cells(34, C).Value))
        textWriter.WriteElementString(STRVAR + "FinishedGoods", Val(sprPLAccount_Sheet1.Cells(35, C).Value))
        textWriter.WriteElementString(STRVAR + "OpeningStock", Val(sprPLAccount_Sheet1.Cells(36, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "Purchases", Val(sprPLAccount_Sheet1.Cells(37, C).Value))
        textWriter.WriteStartElement(STRVAR + "DutyTaxPay")
        textWriter.WriteStartElement(STRVAR + "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR + "CustomDuty", Val(sprPLAccount_Sheet1.Cells(39, C).Value))
        textWriter.WriteElementString(STRVAR + "CounterVailDuty", Val(sprPLAccount_Sheet1.Cells(40, C).Value))
        textWriter.WriteElementString(STRVAR + "SplAddDuty", Val(sprPLAccount_Sheet1.Cells(41, C).Value))
        textWriter.WriteElementString(STRVAR + "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(42, C).Value))
        textWriter.WriteElementString(STRVAR + "ServiceTax", Val(sprPLAccount_Sheet1.Cells(43, C).Value))
        textWriter.WriteElementString(STRVAR + "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(44, C).Value))
        textWriter.WriteElementString(STRVAR + "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(45, C).Value))
        textWriter.WriteElementString(STRVAR + "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(46, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "Freight", Val(sprPLAccount_Sheet1.Cells(47, C).Value))
        textWriter.WriteElementString(STRVAR + "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(48, C).Value))
        textWriter.WriteElementString(STRVAR + "PowerFuel", Val(sprPLAccount_Sheet1.Cells(49, C).Value))
        textWriter.WriteElementString(STRVAR + "RentExpdr", Val(sprPLAccount_Sheet1.Cells(50, C).Value))
        textWriter.WriteElementString(STRVAR + "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(51, C).Value))
        textWriter.WriteElementString(STRVAR + "RepairMach", Val(sprPLAccount_Sheet1.Cells(52, C).Value))
        textWriter.WriteStartElement(STRVAR + "EmployeeComp")
        textWriter.WriteElementString(STRVAR + "SalsWages", Val(sprPLAccount_Sheet1.Cells(54, C).Value))
        textWriter.WriteElementString(STRVAR + "Bonus", Val(sprPLAccount_Sheet1.Cells(55, C).Value))
        textWriter.WriteElementString(STRVAR + "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(56, C).Value))
        textWriter.WriteElementString(STRVAR + "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(57, C).Value))
        textWriter.WriteElementString(STRVAR + "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(58, C).Value))
        textWriter.WriteElementString(STRVAR + "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(59, C).Value))
        textWriter.WriteElementString(STRVAR + "ContToPF", Val(sprPLAccount_Sheet1.Cells(60, C).Value))
        textWriter.WriteElementString(STRVAR + "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(61, C).Value))
        textWriter.WriteElementString(STRVAR + "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(62, C).Value))
        textWriter.WriteElementString(STRVAR + "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(63, C).Value))
        textWriter.WriteElementString(STRVAR + "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(64, C).Value))
        ' Only the exact text "Yes" in row 65 produces "Y". Any other text, including an empty
        ' cell, produces "N". Row 66's amount is written either way.
        If sprPLAccount_Sheet1.Cells(65, C).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR + "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(STRVAR + "AnyCompPaidToNonRes", "N")
        End If
        textWriter.WriteElementString(STRVAR + "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(66, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR + "Insurances")
        textWriter.WriteElementString(STRVAR + "MedInsur", Val(sprPLAccount_Sheet1.Cells(68, C).Value))
        textWriter.WriteElementString(STRVAR + "LifeInsur", Val(sprPLAccount_Sheet1.Cells(69, C).Value))
        textWriter.WriteElementString(STRVAR + "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(70, C).Value))
        textWriter.WriteElementString(STRVAR + "OthInsur", Val(sprPLAccount_Sheet1.Cells(71, C).Value))
        textWriter.WriteElementString(STRVAR + "TotInsurances", Val(sprPLAccount_Sheet1.Cells(72, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(73, C).Value))
        textWriter.WriteElementString(STRVAR + "Entertainment", Val(sprPLAccount_Sheet1.Cells(74, C).Value))
        textWriter.WriteElementString(STRVAR + "Hospitality", Val(sprPLAccount_Sheet1.Cells(75, C).Value))
        textWriter.WriteElementString(STRVAR + "Conference", Val(sprPLAccount_Sheet1.Cells(76, C).Value))
        textWriter.WriteElementString(STRVAR + "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(77, C).Value))
        textWriter.WriteElementString(STRVAR + "Advertisement", Val(sprPLAccount_Sheet1.Cells(78, C).Value))
        ' The commission, royalty and professional groups each read three consecutive rows with
        ' the same layout: NonResOtherCompany, Others and Total. For example, commission uses rows
        ' 80 to 82, royalty 84 to 86 and professional 88 to 90.
        textWriter.WriteStartElement(STRVAR + "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(80, C).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprPLAccount_Sheet1.Cells(81, C).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprPLAccount_Sheet1.Cells(82, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR + "RoyalityDtls")
        textWriter.WriteElementString(STRVAR + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(84, C).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprPLAccount_Sheet1.Cells(85, C).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprPLAccount_Sheet1.Cells(86, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR + "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(88, C).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprPLAccount_Sheet1.Cells(89, C).Value))
        textWriter.WriteElementString(STRVAR + "Total", Val(sprPLAccount_Sheet1.Cells(90, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(91, C).Value))
        textWriter.WriteElementString(STRVAR + "TravelExp", Val(sprPLAccount_Sheet1.Cells(92, C).Value))
        textWriter.WriteElementString(STRVAR + "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(93, C).Value))
        textWriter.WriteElementString(STRVAR + "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(94, C).Value))
        textWriter.WriteElementString(STRVAR + "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(95, C).Value))
        textWriter.WriteElementString(STRVAR + "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(96, C).Value))
        textWriter.WriteElementString(STRVAR + "ClubExp", Val(sprPLAccount_Sheet1.Cells(97, C).Value))
        textWriter.WriteElementString(STRVAR + "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(98, C).Value))
        textWriter.WriteElementString(STRVAR + "Scholarship", Val(sprPLAccount_Sheet1.Cells(99, C).Value))
        textWriter.WriteElementString(STRVAR + "Gift", Val(sprPLAccount_Sheet1.Cells(100, C).Value))
        textWriter.WriteElementString(STRVAR + "Donation", Val(sprPLAccount_Sheet1.Cells(101, C).Value))
        textWriter.WriteStartElement(STRVAR + "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR + "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR + "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(103, C).Value))
        textWriter.WriteElementString(STRVAR + "ServiceTax", Val(sprPLAccount_Sheet1.Cells(104, C).Value))
        textWriter.WriteElementString(STRVAR + "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(105, C).Value))
        textWriter.WriteElementString(STRVAR + "Cess", Val(sprPLAccount_Sheet1.Cells(106, C).Value))
        textWriter.WriteElementString(STRVAR + "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(107, C).Value))
        textWriter.WriteElementString(STRVAR + "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(108, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "AuditFee", Val(sprPLAccount_Sheet1.Cells(109, C).Value))
        ' OtherExpensesDtls rows from sprPLDetails3 are written before the OtherExpenses total
        ' from row 110, in the same order as the earlier detail lists.
        For I = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR + "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR + "ExpenseNature", sprPLDetails3_Sheet1.Cells(I, 0).Text)
            textWriter.WriteElementString(STRVAR + "Amount", Val(sprPLDetails3_Sheet1.Cells(I, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR + "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(110, C).Value))
        textWriter.WriteStartElement(STRVAR + "BadDebtDtls")
        For I = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR + "BadDebtAmtDtls")
            ' The PAN element is written only when the cell text is exactly 10 characters long. A
            ' row with a shorter, longer or empty value still gets its Amount, but inside a
            ' BadDebtAmtDtls element that has no PAN child.
            If Len(sprPLDetails4_Sheet1.Cells(I, 0).Text) = 10 Then
                textWriter.WriteElementString(STRVAR + "PAN", sprPLDetails4_Sheet1.Cells(I, 0).Text)
            End If
            textWriter.WriteElementString(STRVAR + "Amount", Val(sprPLDetails4_Sheet1.Cells(I, 1).Value))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR + "OthersWherePANNotAvlble", Val(sprPLAccount_Sheet1.Cells(113, C).Value))
        textWriter.WriteElementString(STRVAR + "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(114, C).Value))
        textWriter.WriteElementString(STRVAR + "BadDebt", Val(sprPLAccount_Sheet1.Cells(115, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(116, C).Value))
        textWriter.WriteElementString(STRVAR + "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(117, C).Value))
        ' PBIDTA is copied from row 118 rather than computed here. Like every other total in this
        ' method, it is only as current as the sheet's own values when this runs.
        textWriter.WriteElementString(STRVAR + "PBIDTA", Val(sprPLAccount_Sheet1.Cells(118, C).Value))
        ' InterestExpdrtDtls follows the same three-row layout as the commission group, using rows
        ' 120 to 122. Here the third element is named InterestExpdr instead of Total.
        textWriter.WriteStartElement(STRVAR + "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(120, C).Value))
        textWriter.WriteElementString(STRVAR + "Others", Val(sprPLAccount_Sheet1.Cells(121, C).Value))
        textWriter.WriteElementString(STRVAR + "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(122, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR + "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(123, C).Value))
        textWriter.WriteElementString(STRVAR + "PBT", Val(sprPLAccount_Sheet1.Cells(124, C).Value))
        ' Closes DebitsToPL. TaxProvAppr and NoBooksOfAccPL that follow are siblings of
        ' CreditsToPL and DebitsToPL inside PARTA_PL.
        textWriter.WriteEndElement()
        ' The appropriation rows run contiguously from 125 to 131, with no skipped rows between
        ' them.
        textWriter.WriteStartElement(STRVAR + "TaxProvAppr")
        textWriter.WriteElementString(STRVAR + "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(125, C).Value))
        textWriter.WriteElementString(STRVAR + "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(126, C).Value))
        textWriter.WriteElementString(STRVAR + "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(127, C).Value))
        textWriter.WriteElementString(STRVAR + "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(128, C).Value))
        textWriter.WriteElementString(STRVAR + "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(129, C).Value))
        textWriter.WriteElementString(STRVAR + "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(130, C).Value))
        textWriter.WriteElementString(STRVAR + "ProprietorAccBalTrf", Val(sprPLAccount_Sheet1.Cells(131, C).Value))
        textWriter.WriteEndElement()
        ' NoBooksOfAccPL reads rows 133 to 136 and is written unconditionally, alongside the
        ' book-based figures above.
        textWriter.WriteStartElement(STRVAR + "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR + "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(133, C).Value))
        textWriter.WriteElementString(STRVAR + "GrossProfit", Val(sprPLAccount_Sheet1.Cells(134, C).Value))
        textWriter.WriteElementString(STRVAR + "Expenses", Val(sprPLAccount_Sheet1.Cells(135, C).Value))
        textWriter.WriteElementString(STRVAR + "NetProfit", Val(sprPLAccount_Sheet1.Cells(136, C).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
' Normal exit point, also reached after error handling through Resume L0.
L0:
        Exit Sub
' Error handler. It logs the error with this method's name and reports it, and the caller is not
' told that the XML is incomplete.
L1:
        Call ClsError.LogError("frmITR416 - GeneratePARTA_PL")
        ClsError.ReportErrors()
        ' Resume L0 clears the error state and jumps to Exit Sub, so control returns to the caller
        ' normally even after a failure.
        Resume L0
    End Sub
End Class
