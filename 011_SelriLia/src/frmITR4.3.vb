' Builds the profit-and-loss section of an XML document by reading figures from fixed cells of one
' spreadsheet grid and rows of four detail grids, writing each value as an element through a
' caller-supplied XmlTextWriter. The single method in this part of the form walks the grid top to
' bottom, so element order follows grid row order. Every element it opens is closed again in the
' same method, and each element name gets the caller's prefix string in front of it. Runtime
' errors are sent to a handler that logs and reports them through ClsError and then leaves the
' method without closing anything.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Xml
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports DTrack.Win.Utility
Imports BasicFrmWork.Win.Utility
Imports Microsoft.Win32


Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' STRVAR is joined unchanged to the front of every element name; for example, a prefix "x:"
    ''' turns PARTA_PL into "x:PARTA_PL". The writer must already be positioned where a PARTA_PL
    ''' element is allowed. The method writes exactly one PARTA_PL element, holding CreditsToPL,
    ''' DebitsToPL, TaxProvAppr and NoBooksOfAccPL in that order.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Any runtime error from a cell read or a writer call jumps straight to L1, so the rest of
        ' the section is skipped rather than written in part and then continued.
        On Error GoTo L1
        Dim Dedvarloop As Integer
        Dim chkPL As Integer

        textWriter.WriteStartElement(STRVAR & "PARTA_PL")
        ' All summary figures come from column 6 of sprPLAccount_Sheet1, and only the row index
        ' selects the field. Inserting or moving a row in that grid shifts every later field, so
        ' the row numbers below must match the grid layout exactly.
        chkPL = 6 'Account

        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' VB.Val reads the leading numeric part of the cell value and returns a Double, which
        ' Option Strict Off turns into the element's string. For example, "1500abc" gives 1500,
        ' and text with no leading digits gives 0.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", VB.Val(sprPLAccount_Sheet1.Cells(3, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", VB.Val(sprPLAccount_Sheet1.Cells(4, chkPL).Value))
        ' Writes one OtherOperatingRevenueDtls element for each row from 0 to NonEmptyRowCount - 1
        ' of the first detail grid, taking the name from column 0 and the amount from column 1. If
        ' the grid reports zero rows, no such elements are written and the totals that follow are
        ' still emitted.
        For Dedvarloop = 0 To (sprPLDetails1_Sheet1.NonEmptyRowCount) - 1
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", CStr(sprPLDetails1_Sheet1.Cells(Dedvarloop, 0).Text))
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", VB.Val(sprPLDetails1_Sheet1.Cells(Dedvarloop, 1).Value))
            textWriter.WriteEndElement()
        Next Dedvarloop
        ' The total is read from the main grid and is not computed from the detail rows above, so
        ' the two can disagree if the grid holds inconsistent values.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotAmt", VB.Val(sprPLAccount_Sheet1.Cells(5, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "BusinessReceipts", VB.Val(sprPLAccount_Sheet1.Cells(6, chkPL).Value))
        ' Grid row 7 is not read; the group's figures begin at row 8. Other rows at the start of a
        ' group, such as 14, 26 and 32, are skipped the same way.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", VB.Val(sprPLAccount_Sheet1.Cells(8, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", VB.Val(sprPLAccount_Sheet1.Cells(9, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", VB.Val(sprPLAccount_Sheet1.Cells(10, chkPL).Value))
        ' Cess in this group is always written as the literal "0", whereas the Cess under
        ' RatesTaxesPays further down is read from row 106.
        textWriter.WriteElementString(STRVAR & "Cess", "0")
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", VB.Val(sprPLAccount_Sheet1.Cells(11, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", VB.Val(sprPLAccount_Sheet1.Cells(12, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", VB.Val(sprPLAccount_Sheet1.Cells(13, chkPL).Value))
        textWriter.WriteStartElement(STRVAR & "OthIncome")
        textWriter.WriteElementString(STRVAR & "RentInc", VB.Val(sprPLAccount_Sheet1.Cells(15, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", VB.Val(sprPLAccount_Sheet1.Cells(16, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", VB.Val(sprPLAccount_Sheet1.Cells(17, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "InterestInc", VB.Val(sprPLAccount_Sheet1.Cells(18, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", VB.Val(sprPLAccount_Sheet1.Cells(19, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", VB.Val(sprPLAccount_Sheet1.Cells(20, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", VB.Val(sprPLAccount_Sheet1.Cells(21, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", VB.Val(sprPLAccount_Sheet1.Cells(22, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", VB.Val(sprPLAccount_Sheet1.Cells(23, chkPL).Value))
        ' The OtherIncDtls rows come from the second detail grid and are written inside OthIncome,
        ' after the fixed profit items and before MiscOthIncome, so their position in the output
        ' depends on this call order.
        For Dedvarloop = 0 To (sprPLDetails2_Sheet1.NonEmptyRowCount) - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", CStr(sprPLDetails2_Sheet1.Cells(Dedvarloop, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", VB.Val(sprPLDetails2_Sheet1.Cells(Dedvarloop, 1).Value))
            textWriter.WriteEndElement()
        Next Dedvarloop
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", VB.Val(sprPLAccount_Sheet1.Cells(24, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", VB.Val(sprPLAccount_Sheet1.Cells(25, chkPL).Value))
        ' Closes OthIncome. ClosingStockDtls and TotCreditsToPL that follow are still inside
        ' CreditsToPL.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ClosingStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", VB.Val(sprPLAccount_Sheet1.Cells(27, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", VB.Val(sprPLAccount_Sheet1.Cells(28, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", VB.Val(sprPLAccount_Sheet1.Cells(29, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ClosingStock", VB.Val(sprPLAccount_Sheet1.Cells(30, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", VB.Val(sprPLAccount_Sheet1.Cells(31, chkPL).Value))
        ' Closes CreditsToPL. DebitsToPL is opened next as its sibling inside PARTA_PL.
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        textWriter.WriteStartElement(STRVAR & "OpeningStockDtls")
        textWriter.WriteElementString(STRVAR & "RawMaterial", VB.Val(sprPLAccount_Sheet1.Cells(33, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "WorkInProgress", VB.Val(sprPLAccount_Sheet1.Cells(34, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "FinishedGoods", VB.Val(sprPLAccount_Sheet1.Cells(35, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "OpeningStock", VB.Val(sprPLAccount_Sheet1.Cells(36, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Purchases", VB.Val(sprPLAccount_Sheet1.Cells(37, chkPL).Value))
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        ' ExciseCustomsVAT is nested inside DutyTaxPay here, so two end calls follow row 46, one
        ' for each open element.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", VB.Val(sprPLAccount_Sheet1.Cells(39, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", VB.Val(sprPLAccount_Sheet1.Cells(40, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", VB.Val(sprPLAccount_Sheet1.Cells(41, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", VB.Val(sprPLAccount_Sheet1.Cells(42, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", VB.Val(sprPLAccount_Sheet1.Cells(43, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", VB.Val(sprPLAccount_Sheet1.Cells(44, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", VB.Val(sprPLAccount_Sheet1.Cells(45, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", VB.Val(sprPLAccount_Sheet1.Cells(46, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "Freight", VB.Val(sprPLAccount_Sheet1.Cells(47, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", VB.Val(sprPLAccount_Sheet1.Cells(48, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", VB.Val(sprPLAccount_Sheet1.Cells(49, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", VB.Val(sprPLAccount_Sheet1.Cells(50, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", VB.Val(sprPLAccount_Sheet1.Cells(51, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", VB.Val(sprPLAccount_Sheet1.Cells(52, chkPL).Value))
        ' EmployeeComp covers rows 54 through 66 and also holds the yes/no flag and the amount
        ' paid to non-residents.
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", VB.Val(sprPLAccount_Sheet1.Cells(54, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", VB.Val(sprPLAccount_Sheet1.Cells(55, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", VB.Val(sprPLAccount_Sheet1.Cells(56, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", VB.Val(sprPLAccount_Sheet1.Cells(57, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", VB.Val(sprPLAccount_Sheet1.Cells(58, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", VB.Val(sprPLAccount_Sheet1.Cells(59, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", VB.Val(sprPLAccount_Sheet1.Cells(60, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", VB.Val(sprPLAccount_Sheet1.Cells(61, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", VB.Val(sprPLAccount_Sheet1.Cells(62, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", VB.Val(sprPLAccount_Sheet1.Cells(63, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", VB.Val(sprPLAccount_Sheet1.Cells(64, chkPL).Value))
        ' The flag is "Y" only when the cell text is exactly "Yes". Any other text, including
        ' "yes", "Y" or a blank cell, gives "N".
        If sprPLAccount_Sheet1.Cells(65, chkPL).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "N")
        End If
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", VB.Val(sprPLAccount_Sheet1.Cells(66, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", VB.Val(sprPLAccount_Sheet1.Cells(68, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", VB.Val(sprPLAccount_Sheet1.Cells(69, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", VB.Val(sprPLAccount_Sheet1.Cells(70, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", VB.Val(sprPLAccount_Sheet1.Cells(71, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", VB.Val(sprPLAccount_Sheet1.Cells(72, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", VB.Val(sprPLAccount_Sheet1.Cells(73, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", VB.Val(sprPLAccount_Sheet1.Cells(74, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", VB.Val(sprPLAccount_Sheet1.Cells(75, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Conference", VB.Val(sprPLAccount_Sheet1.Cells(76, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", VB.Val(sprPLAccount_Sheet1.Cells(77, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", VB.Val(sprPLAccount_Sheet1.Cells(78, chkPL).Value))
        ' CommissionExpdrDtls, RoyalityDtls and ProfessionalConstDtls share one pattern: three
        ' consecutive rows (NonResOtherCompany, Others, Total) after an unread row, at rows 80, 84
        ' and 88.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", VB.Val(sprPLAccount_Sheet1.Cells(80, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Others", VB.Val(sprPLAccount_Sheet1.Cells(81, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Total", VB.Val(sprPLAccount_Sheet1.Cells(82, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", VB.Val(sprPLAccount_Sheet1.Cells(84, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Others", VB.Val(sprPLAccount_Sheet1.Cells(85, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Total", VB.Val(sprPLAccount_Sheet1.Cells(86, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", VB.Val(sprPLAccount_Sheet1.Cells(88, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Others", VB.Val(sprPLAccount_Sheet1.Cells(89, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Total", VB.Val(sprPLAccount_Sheet1.Cells(90, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", VB.Val(sprPLAccount_Sheet1.Cells(91, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TravelExp", VB.Val(sprPLAccount_Sheet1.Cells(92, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", VB.Val(sprPLAccount_Sheet1.Cells(93, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", VB.Val(sprPLAccount_Sheet1.Cells(94, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", VB.Val(sprPLAccount_Sheet1.Cells(95, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", VB.Val(sprPLAccount_Sheet1.Cells(96, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", VB.Val(sprPLAccount_Sheet1.Cells(97, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", VB.Val(sprPLAccount_Sheet1.Cells(98, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", VB.Val(sprPLAccount_Sheet1.Cells(99, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Gift", VB.Val(sprPLAccount_Sheet1.Cells(100, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Donation", VB.Val(sprPLAccount_Sheet1.Cells(101, chkPL).Value))
        ' RatesTaxesPays wraps a second ExciseCustomsVAT group, read from rows 103 to 108, and
        ' both are closed by the two end calls after row 108.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", VB.Val(sprPLAccount_Sheet1.Cells(103, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", VB.Val(sprPLAccount_Sheet1.Cells(104, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", VB.Val(sprPLAccount_Sheet1.Cells(105, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Cess", VB.Val(sprPLAccount_Sheet1.Cells(106, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", VB.Val(sprPLAccount_Sheet1.Cells(107, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", VB.Val(sprPLAccount_Sheet1.Cells(108, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "AuditFee", VB.Val(sprPLAccount_Sheet1.Cells(109, chkPL).Value))
        ' The third detail grid supplies OtherExpensesDtls rows, taking the description from
        ' column 0 and the amount from column 1. They are written before the OtherExpenses total
        ' from row 110.
        For Dedvarloop = 0 To (sprPLDetails3_Sheet1.NonEmptyRowCount) - 1
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", CStr(sprPLDetails3_Sheet1.Cells(Dedvarloop, 0).Text))
            textWriter.WriteElementString(STRVAR & "Amount", VB.Val(sprPLDetails3_Sheet1.Cells(Dedvarloop, 1).Value))
            textWriter.WriteEndElement()
        Next Dedvarloop
        textWriter.WriteElementString(STRVAR & "OtherExpenses", VB.Val(sprPLAccount_Sheet1.Cells(110, chkPL).Value))
        ' BadDebtDtls holds one BadDebtAmtDtls per row of the fourth detail grid, followed by
        ' three totals from rows 113 to 115. Rows 111 and 112 of the main grid are not read.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For Dedvarloop = 0 To (sprPLDetails4_Sheet1.NonEmptyRowCount) - 1
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            ' The PAN element is written only when column 0 holds exactly 10 characters. For
            ' example, a 9-character entry leaves out PAN, but Amount is still written, so each
            ' detail row always produces an element.
            If Len(CStr(sprPLDetails4_Sheet1.Cells(Dedvarloop, 0).Text)) = 10 Then
                textWriter.WriteElementString(STRVAR & "PAN", CStr(sprPLDetails4_Sheet1.Cells(Dedvarloop, 0).Text))
            End If
            textWriter.WriteElementString(STRVAR & "Amount", VB.Val(sprPLDetails4_Sheet1.Cells(Dedvarloop, 1).Value))
            textWriter.WriteEndElement()
        Next Dedvarloop
        textWriter.WriteElementString(STRVAR & "OthersWherePANNotAvlble", VB.Val(sprPLAccount_Sheet1.Cells(113, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", VB.Val(sprPLAccount_Sheet1.Cells(114, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", VB.Val(sprPLAccount_Sheet1.Cells(115, chkPL).Value))
        textWriter.WriteEndElement()
        ' These rows continue DebitsToPL after BadDebtDtls is closed. PBIDTA comes from row 118
        ' and is read as stored, not computed here.
        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", VB.Val(sprPLAccount_Sheet1.Cells(116, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", VB.Val(sprPLAccount_Sheet1.Cells(117, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "PBIDTA", VB.Val(sprPLAccount_Sheet1.Cells(118, chkPL).Value))
        ' Interest expenditure uses rows 120 to 122 with the same three-row pattern as commission
        ' and royalty, but its total element is named InterestExpdr rather than Total.
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", VB.Val(sprPLAccount_Sheet1.Cells(120, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Others", VB.Val(sprPLAccount_Sheet1.Cells(121, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", VB.Val(sprPLAccount_Sheet1.Cells(122, chkPL).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DepreciationAmort", VB.Val(sprPLAccount_Sheet1.Cells(123, chkPL).Value))
        ' PBT at row 124 is the last item of DebitsToPL, and the end call after it closes that
        ' element.
        textWriter.WriteElementString(STRVAR & "PBT", VB.Val(sprPLAccount_Sheet1.Cells(124, chkPL).Value))
        textWriter.WriteEndElement()
        ' TaxProvAppr is a sibling of CreditsToPL and DebitsToPL inside PARTA_PL. It reads rows
        ' 125 to 131 in order, with no gaps.
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", VB.Val(sprPLAccount_Sheet1.Cells(125, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", VB.Val(sprPLAccount_Sheet1.Cells(126, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", VB.Val(sprPLAccount_Sheet1.Cells(127, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", VB.Val(sprPLAccount_Sheet1.Cells(128, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", VB.Val(sprPLAccount_Sheet1.Cells(129, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "TrfToReserves", VB.Val(sprPLAccount_Sheet1.Cells(130, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "ProprietorAccBalTrf", VB.Val(sprPLAccount_Sheet1.Cells(131, chkPL).Value))
        textWriter.WriteEndElement()
        ' NoBooksOfAccPL reads rows 133 to 136. Row 132 is skipped, like the other group-start
        ' rows.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR & "GrossReceipt", VB.Val(sprPLAccount_Sheet1.Cells(133, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", VB.Val(sprPLAccount_Sheet1.Cells(134, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", VB.Val(sprPLAccount_Sheet1.Cells(135, chkPL).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", VB.Val(sprPLAccount_Sheet1.Cells(136, chkPL).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_PL itself. The start and end calls in this method balance, so on a normal
        ' run the writer is left at the same depth it had on entry.
        textWriter.WriteEndElement()
' Normal completion falls through to this label, and the error handler also resumes here to leave
' the method.
L0:
        Exit Sub
' The handler logs the fixed module name and reports the error through ClsError, then Resume L0
' clears the error state and exits. Elements opened before the failure stay open on the writer, so
' the caller gets back a writer that may be nested deeper than before the call.
L1:
        Dim strMod As String
        strMod = "frmITR4 - GeneratePARTA_PL"
        ClsError.LogError(strMod)
        ClsError.ReportErrors()
        Resume L0

    End Sub


End Class
