' Builds the PARTA_PL section of an XML document by copying profit-and-loss figures from the
' form's grids into an XmlTextWriter supplied by the caller. GeneratePARTA_PL reads fixed row
' positions in column 6 of sprPLAccount_Sheet1. For itemised lists it walks sprPLDetails1 through
' sprPLDetails4 row by row, so the grid layouts and the XML element order are bound together and
' must change together. Every numeric cell passes through Val and CStr, so blank or non-numeric
' cells are written as 0 and do not raise an error. The caller must pass a writer positioned where
' PARTA_PL belongs, and every element name gets the STRVAR text joined in front of it.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml
Imports System.Data.OleDb
Imports System.Resources
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Writes one PARTA_PL element whose children are CreditsToPL, DebitsToPL, TaxProvAppr and
    ''' NoBooksOfAccPL, in that order. Start and end calls are paired block by block. A new element
    ''' must go between its block's WriteStartElement and the matching WriteEndElement, or the
    ''' nesting of everything after it shifts by one level. The writer is passed ByRef and written
    ''' in place, so the output lands wherever the caller's writer currently stands.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error, such as a cell index outside a grid, jumps to PARTA_PL_Err and the
        ' routine returns without raising. Elements opened before the failure stay open in the
        ' writer, and the caller gets no signal that the section is incomplete.
        On Error GoTo PARTA_PL_Err
        ' One loop counter is shared by all four detail-grid loops; each For statement resets it
        ' to 0.
        Dim i As Integer
        Dim colIndex As Integer
        ' STRVAR is concatenated in front of each local name, so every element in this section
        ' carries the same prefix chosen by the caller.
        textWriter.WriteStartElement(STRVAR & "PARTA_PL")
        ' Every summary figure comes from column 6 of sprPLAccount_Sheet1, addressed by fixed row
        ' indices. Inserting or removing a row in that grid would shift every mapping after it.
        colIndex = 6
        'Credits to P&L
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' Val reads the leading number of the cell value and ignores anything after it, so an
        ' empty or non-numeric cell yields 0. CStr then turns the Double back into text; for
        ' example, a cell holding 1250.50 is written as 1250.5.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", CStr(Val(sprPLAccount_Sheet1.Cells(3, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", CStr(Val(sprPLAccount_Sheet1.Cells(4, colIndex).Value)))

        ' Operating revenue items come from sprPLDetails1, rows 0 through NonEmptyRowCount-1, with
        ' column 0 as the name and column 1 as the amount. If the count is 3, rows 0, 1 and 2 each
        ' become one OtherOperatingRevenueDtls element. If it is 0, the loop body never runs and
        ' only the total below is written.
        For i = 0 To sprPLDetails1_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            ' Names are written as trimmed display text and not passed through Val, so they keep
            ' what the user typed; XmlTextWriter escapes markup characters inside element text.
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", sprPLDetails1_Sheet1.Cells(i, 0).Text.Trim)
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", CStr(Val(sprPLDetails1_Sheet1.Cells(i, 1).Value)))
            textWriter.WriteEndElement()
        Next i
        ' The total comes from row 5 of the main grid and is not summed from the item rows above,
        ' so nothing here keeps the two in agreement.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotAmt", CStr(Val(sprPLAccount_Sheet1.Cells(5, colIndex).Value)))

        textWriter.WriteElementString(STRVAR & "BusinessReceipts", CStr(Val(sprPLAccount_Sheet1.Cells(6, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "GrossFromProfession", CStr(Val(sprPLAccount_Sheet1.Cells(7, colIndex).Value)))
        ' Row 8 is not read; this block's tax figures start at row 9 and run through row 17.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", CStr(Val(sprPLAccount_Sheet1.Cells(9, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(10, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", CStr(Val(sprPLAccount_Sheet1.Cells(11, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(12, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(13, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(14, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(15, colIndex).Value)))
        ' Cess is written as a constant 0 with no cell read, unlike the Cess under RatesTaxesPays
        ' further down, which comes from row 115.
        textWriter.WriteElementString(STRVAR & "Cess", CStr(0))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", CStr(Val(sprPLAccount_Sheet1.Cells(16, colIndex).Value)))
        ' Written as entered on row 17; the routine does not check it against rows 9 through 16.
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", CStr(Val(sprPLAccount_Sheet1.Cells(17, colIndex).Value)))
        textWriter.WriteEndElement()

        ' Row 18 is emitted directly under CreditsToPL, after ExciseCustomsVAT has been closed.
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", CStr(Val(sprPLAccount_Sheet1.Cells(18, colIndex).Value)))

        ' OthIncome wraps rows 20 to 30 plus the sprPLDetails2 item list, and closes at the
        ' WriteEndElement after TotOthIncome.
        textWriter.WriteStartElement(STRVAR & "OthIncome")

        textWriter.WriteElementString(STRVAR & "RentInc", CStr(Val(sprPLAccount_Sheet1.Cells(20, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Comissions", CStr(Val(sprPLAccount_Sheet1.Cells(21, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Dividends", CStr(Val(sprPLAccount_Sheet1.Cells(22, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "InterestInc", CStr(Val(sprPLAccount_Sheet1.Cells(23, colIndex).Value)))

        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", CStr(Val(sprPLAccount_Sheet1.Cells(24, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", CStr(Val(sprPLAccount_Sheet1.Cells(25, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", CStr(Val(sprPLAccount_Sheet1.Cells(26, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", CStr(Val(sprPLAccount_Sheet1.Cells(27, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", CStr(Val(sprPLAccount_Sheet1.Cells(28, colIndex).Value)))
        ' The row walk is the same as for the revenue list, here over sprPLDetails2. Each row
        ' becomes an OtherIncDtls element with a trimmed nature and a Val'd amount.
        For i = 0 To sprPLDetails2_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", sprPLDetails2_Sheet1.Cells(i, 0).Text.Trim)
            textWriter.WriteElementString(STRVAR & "Amount", CStr(Val(sprPLDetails2_Sheet1.Cells(i, 1).Value)))
            textWriter.WriteEndElement()
        Next i
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", CStr(Val(sprPLAccount_Sheet1.Cells(29, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", CStr(Val(sprPLAccount_Sheet1.Cells(30, colIndex).Value)))
        textWriter.WriteEndElement()

        ' Closing stock reads rows 32 to 35; row 31 is not read.
        textWriter.WriteStartElement(STRVAR & "ClosingStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", CStr(Val(sprPLAccount_Sheet1.Cells(32, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", CStr(Val(sprPLAccount_Sheet1.Cells(33, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", CStr(Val(sprPLAccount_Sheet1.Cells(34, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ClosingStock", CStr(Val(sprPLAccount_Sheet1.Cells(35, colIndex).Value)))
        textWriter.WriteEndElement()

        ' Row 36 is written as entered and is not recomputed from the figures above.
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", CStr(Val(sprPLAccount_Sheet1.Cells(36, colIndex).Value)))
        textWriter.WriteEndElement() ' End of Credits to P&L

        'Debits to P&L
        textWriter.WriteStartElement(STRVAR & "DebitsToPL")

        ' Opening stock uses the same child names as the closing stock block, read from rows 38 to
        ' 41.
        textWriter.WriteStartElement(STRVAR & "OpeningStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", CStr(Val(sprPLAccount_Sheet1.Cells(38, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", CStr(Val(sprPLAccount_Sheet1.Cells(39, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", CStr(Val(sprPLAccount_Sheet1.Cells(40, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "OpeningStock", CStr(Val(sprPLAccount_Sheet1.Cells(41, colIndex).Value)))
        textWriter.WriteEndElement()

        ' Purchases on row 42 sits directly under DebitsToPL, between the stock block and
        ' DutyTaxPay.
        textWriter.WriteElementString(STRVAR & "Purchases", CStr(Val(sprPLAccount_Sheet1.Cells(42, colIndex).Value)))
        ' DutyTaxPay holds a nested ExciseCustomsVAT, which reads rows 44 to 55. Both elements
        ' stay open until the two WriteEndElement calls after TotExciseCustomsVAT.
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", CStr(Val(sprPLAccount_Sheet1.Cells(44, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", CStr(Val(sprPLAccount_Sheet1.Cells(45, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", CStr(Val(sprPLAccount_Sheet1.Cells(46, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", CStr(Val(sprPLAccount_Sheet1.Cells(47, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(48, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", CStr(Val(sprPLAccount_Sheet1.Cells(49, colIndex).Value)))


        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(50, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(51, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(52, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(53, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", CStr(Val(sprPLAccount_Sheet1.Cells(54, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", CStr(Val(sprPLAccount_Sheet1.Cells(55, colIndex).Value)))
        ' The first call closes ExciseCustomsVAT and the second closes DutyTaxPay. Dropping either
        ' one would nest Freight and every later debit one level too deep.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "Freight", CStr(Val(sprPLAccount_Sheet1.Cells(56, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", CStr(Val(sprPLAccount_Sheet1.Cells(57, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "PowerFuel", CStr(Val(sprPLAccount_Sheet1.Cells(58, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "RentExpdr", CStr(Val(sprPLAccount_Sheet1.Cells(59, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", CStr(Val(sprPLAccount_Sheet1.Cells(60, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "RepairMach", CStr(Val(sprPLAccount_Sheet1.Cells(61, colIndex).Value)))

        ' EmployeeComp reads rows 63 to 75 and also holds the non-resident flag and amount. Row 62
        ' is not read.
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", CStr(Val(sprPLAccount_Sheet1.Cells(63, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Bonus", CStr(Val(sprPLAccount_Sheet1.Cells(64, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", CStr(Val(sprPLAccount_Sheet1.Cells(65, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", CStr(Val(sprPLAccount_Sheet1.Cells(66, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", CStr(Val(sprPLAccount_Sheet1.Cells(67, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", CStr(Val(sprPLAccount_Sheet1.Cells(68, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ContToPF", CStr(Val(sprPLAccount_Sheet1.Cells(69, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", CStr(Val(sprPLAccount_Sheet1.Cells(70, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", CStr(Val(sprPLAccount_Sheet1.Cells(71, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", CStr(Val(sprPLAccount_Sheet1.Cells(72, colIndex).Value)))


        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", CStr(Val(sprPLAccount_Sheet1.Cells(73, colIndex).Value)))
        ' The display text is compared exactly with "Yes" using the default binary comparison. Any
        ' other text, including a blank cell or "yes", writes N.
        If sprPLAccount_Sheet1.Cells(74, colIndex).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "N")
        End If

        ' The amount is written whatever the flag says, so a figure on row 75 still appears
        ' alongside N.
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", CStr(Val(sprPLAccount_Sheet1.Cells(75, colIndex).Value)))
        ' Closes EmployeeComp.
        textWriter.WriteEndElement()

        ' Insurance lines come from rows 77 to 81; row 76 is not read.
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", CStr(Val(sprPLAccount_Sheet1.Cells(77, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "LifeInsur", CStr(Val(sprPLAccount_Sheet1.Cells(78, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", CStr(Val(sprPLAccount_Sheet1.Cells(79, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "OthInsur", CStr(Val(sprPLAccount_Sheet1.Cells(80, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "TotInsurances", CStr(Val(sprPLAccount_Sheet1.Cells(81, colIndex).Value)))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", CStr(Val(sprPLAccount_Sheet1.Cells(82, colIndex).Value)))

        textWriter.WriteElementString(STRVAR & "Entertainment", CStr(Val(sprPLAccount_Sheet1.Cells(83, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Hospitality", CStr(Val(sprPLAccount_Sheet1.Cells(84, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Conference", CStr(Val(sprPLAccount_Sheet1.Cells(85, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", CStr(Val(sprPLAccount_Sheet1.Cells(86, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Advertisement", CStr(Val(sprPLAccount_Sheet1.Cells(87, colIndex).Value)))

        ' CommissionExpdrDtls, RoyalityDtls and ProfessionalConstDtls share one pattern: three
        ' consecutive rows for the non-resident amount, others and total, each block starting one
        ' row after the previous block's total.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", CStr(Val(sprPLAccount_Sheet1.Cells(89, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Others", CStr(Val(sprPLAccount_Sheet1.Cells(90, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Total", CStr(Val(sprPLAccount_Sheet1.Cells(91, colIndex).Value)))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", CStr(Val(sprPLAccount_Sheet1.Cells(93, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Others", CStr(Val(sprPLAccount_Sheet1.Cells(94, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Total", CStr(Val(sprPLAccount_Sheet1.Cells(95, colIndex).Value)))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", CStr(Val(sprPLAccount_Sheet1.Cells(97, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Others", CStr(Val(sprPLAccount_Sheet1.Cells(98, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Total", CStr(Val(sprPLAccount_Sheet1.Cells(99, colIndex).Value)))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", CStr(Val(sprPLAccount_Sheet1.Cells(100, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "TravelExp", CStr(Val(sprPLAccount_Sheet1.Cells(101, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", CStr(Val(sprPLAccount_Sheet1.Cells(102, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", CStr(Val(sprPLAccount_Sheet1.Cells(103, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", CStr(Val(sprPLAccount_Sheet1.Cells(104, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", CStr(Val(sprPLAccount_Sheet1.Cells(105, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ClubExp", CStr(Val(sprPLAccount_Sheet1.Cells(106, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", CStr(Val(sprPLAccount_Sheet1.Cells(107, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Scholarship", CStr(Val(sprPLAccount_Sheet1.Cells(108, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Gift", CStr(Val(sprPLAccount_Sheet1.Cells(109, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Donation", CStr(Val(sprPLAccount_Sheet1.Cells(110, colIndex).Value)))
        ' RatesTaxesPays wraps a nested ExciseCustomsVAT, and the two are closed in
        ' inner-then-outer order by the paired WriteEndElement calls after TotExciseCustomsVAT.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", CStr(Val(sprPLAccount_Sheet1.Cells(112, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(113, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", CStr(Val(sprPLAccount_Sheet1.Cells(114, colIndex).Value)))
        ' Rows 116 to 119 are written before row 115, which supplies Cess below. The XML order
        ' follows the sequence of these calls, not the row order of the grid.
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(116, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(117, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(118, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", CStr(Val(sprPLAccount_Sheet1.Cells(119, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Cess", CStr(Val(sprPLAccount_Sheet1.Cells(115, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", CStr(Val(sprPLAccount_Sheet1.Cells(120, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", CStr(Val(sprPLAccount_Sheet1.Cells(121, colIndex).Value)))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' AuditFee on row 122 is written after RatesTaxesPays closes, so it sits directly under
        ' DebitsToPL.
        textWriter.WriteElementString(STRVAR & "AuditFee", CStr(Val(sprPLAccount_Sheet1.Cells(122, colIndex).Value)))
        ' Other expense items come from sprPLDetails3 and use the same row walk as the revenue and
        ' income lists.
        For i = 0 To sprPLDetails3_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", sprPLDetails3_Sheet1.Cells(i, 0).Text.Trim)
            textWriter.WriteElementString(STRVAR & "Amount", CStr(Val(sprPLDetails3_Sheet1.Cells(i, 1).Value)))
            textWriter.WriteEndElement()
        Next i

        ' Row 123 holds the total and is written after the item elements.
        textWriter.WriteElementString(STRVAR & "OtherExpenses", CStr(Val(sprPLAccount_Sheet1.Cells(123, colIndex).Value)))


        ' BadDebtDtls wraps the sprPLDetails4 items and rows 126 to 128; rows 124 and 125 are not
        ' read.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")

        For i = 0 To sprPLDetails4_Sheet1.NonEmptyRowCount - 1
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            ' PAN is written only when the untrimmed cell text is exactly 10 characters long;
            ' otherwise the item carries just its Amount. Len counts surrounding spaces, so
            ' padding affects this check even though the value written is trimmed.
            If Len(sprPLDetails4_Sheet1.Cells(i, 0).Text) = 10 Then
                textWriter.WriteElementString(STRVAR & "PAN", sprPLDetails4_Sheet1.Cells(i, 0).Text.Trim)
            End If
            textWriter.WriteElementString(STRVAR & "Amount", CStr(Val(sprPLDetails4_Sheet1.Cells(i, 1).Value)))
            textWriter.WriteEndElement()
        Next i
        ' These two remainder figures and the BadDebt total come from fixed rows and are not
        ' derived from the item list above.
        textWriter.WriteElementString(STRVAR & "OthersWherePANNotAvlble", CStr(Val(sprPLAccount_Sheet1.Cells(126, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", CStr(Val(sprPLAccount_Sheet1.Cells(127, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "BadDebt", CStr(Val(sprPLAccount_Sheet1.Cells(128, colIndex).Value)))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", CStr(Val(sprPLAccount_Sheet1.Cells(129, colIndex).Value)))


        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", CStr(Val(sprPLAccount_Sheet1.Cells(130, colIndex).Value)))


        ' PBIDTA on row 131 is taken as entered, like every other subtotal in this routine.
        textWriter.WriteElementString(STRVAR & "PBIDTA", CStr(Val(sprPLAccount_Sheet1.Cells(131, colIndex).Value)))

        ' The interest block follows the same three-row pattern as the commission block, using
        ' rows 133 to 135.
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", CStr(Val(sprPLAccount_Sheet1.Cells(133, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "Others", CStr(Val(sprPLAccount_Sheet1.Cells(134, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", CStr(Val(sprPLAccount_Sheet1.Cells(135, colIndex).Value)))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "DepreciationAmort", CStr(Val(sprPLAccount_Sheet1.Cells(136, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "PBT", CStr(Val(sprPLAccount_Sheet1.Cells(137, colIndex).Value)))
        ' Closes DebitsToPL. TaxProvAppr and NoBooksOfAccPL follow as siblings of CreditsToPL and
        ' DebitsToPL inside PARTA_PL.
        textWriter.WriteEndElement()
        ' TaxProvAppr reads rows 138 to 144 in sequence with no gaps.
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")

        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", CStr(Val(sprPLAccount_Sheet1.Cells(138, colIndex).Value)))

        textWriter.WriteElementString(STRVAR & "ProvDefTax", CStr(Val(sprPLAccount_Sheet1.Cells(139, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", CStr(Val(sprPLAccount_Sheet1.Cells(140, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", CStr(Val(sprPLAccount_Sheet1.Cells(141, colIndex).Value)))
        ' Row 142 is written as entered; the routine does not derive it from profit after tax and
        ' the balance brought forward.
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", CStr(Val(sprPLAccount_Sheet1.Cells(142, colIndex).Value)))

        textWriter.WriteElementString(STRVAR & "TrfToReserves", CStr(Val(sprPLAccount_Sheet1.Cells(143, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ProprietorAccBalTrf", CStr(Val(sprPLAccount_Sheet1.Cells(144, colIndex).Value)))
        textWriter.WriteEndElement()


        ' NoBooksOfAccPL reads rows 147 to 152, skips row 153, then reads rows 154 to 158.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR & "GrossReceipt", CStr(Val(sprPLAccount_Sheet1.Cells(147, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "GrsRcptAccPayeeOrBankMode", CStr(Val(sprPLAccount_Sheet1.Cells(148, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "GrsRcptOtherMode", CStr(Val(sprPLAccount_Sheet1.Cells(149, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "GrossProfit", CStr(Val(sprPLAccount_Sheet1.Cells(150, colIndex).Value)))

        textWriter.WriteElementString(STRVAR & "Expenses", CStr(Val(sprPLAccount_Sheet1.Cells(151, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "NetProfit", CStr(Val(sprPLAccount_Sheet1.Cells(152, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "GrossReceiptPrf", CStr(Val(sprPLAccount_Sheet1.Cells(154, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "GrossProfitPrf", CStr(Val(sprPLAccount_Sheet1.Cells(155, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "ExpensesPrf", CStr(Val(sprPLAccount_Sheet1.Cells(156, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "NetProfitPrf", CStr(Val(sprPLAccount_Sheet1.Cells(157, colIndex).Value)))
        textWriter.WriteElementString(STRVAR & "TotBusinessProfession", CStr(Val(sprPLAccount_Sheet1.Cells(158, colIndex).Value)))
        textWriter.WriteEndElement()

        textWriter.WriteEndElement() ' End of main Part A-PL

        ' Keeps normal completion from running on into the error label below.
        Exit Sub
PARTA_PL_Err:

    End Sub

End Class
