' Writes the manufacturing account, trading account and profit-and-loss figures of a form into an
' XML document through an XmlTextWriter the caller supplies. Most values are read from column 6 of
' three spreadsheet sheets at fixed row indices. Repeating groups come from DataTables whose
' columns are named Col1, Col2 and so on. The writer emits elements strictly in call order, so the
' output order and nesting follow the order of the Start/End calls below and not the row numbers.
' Every element name is prefixed with the string the caller passes in, so one call can write
' prefixed or unprefixed names.
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes three sibling elements at the writer's current position: ManufacturingAccount,
    ''' TradingAccount and PARTA_PL. Every start it makes is matched by an end, so on return the
    ''' writer is back at the depth it had on entry. The sheets and tables it reads must already be
    ''' filled, because nothing here validates, totals or recomputes figures except the
    ''' goods-carriage sums near the end.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Numeric cells go through Val, so an empty cell gives 0 and parsing stops at the first
        ' character that can't continue a number, for example "1,500" becomes 1. The resulting
        ' Double is converted implicitly to the string that WriteElementString needs.
        textWriter.WriteStartElement(STRVAR & "ManufacturingAccount")
        ' OpeningInventory stays open through the purchase, wage and factory overhead entries
        ' below, so they are all nested inside it rather than sitting directly under
        ' ManufacturingAccount.
        textWriter.WriteStartElement(STRVAR & "OpeningInventory")
        textWriter.WriteElementString(STRVAR & "OpngStckRawMat", Val(sprManuAc_Sheet1.Cells(1, 6).Value))
        textWriter.WriteElementString(STRVAR & "OpngStckWrkinPrgrs", Val(sprManuAc_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "OpngInvntryTotal", Val(sprManuAc_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprManuAc_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(STRVAR & "DirectWages", Val(sprManuAc_Sheet1.Cells(5, 6).Value))
        ' DirectExpenses is read from row 10, below its three parts in rows 7–9, even though it is
        ' written before them. Rows 6 and 11 are not read at all.
        textWriter.WriteElementString(STRVAR & "DirectExpenses", Val(sprManuAc_Sheet1.Cells(10, 6).Value))
        textWriter.WriteElementString(STRVAR & "CarriageInward", Val(sprManuAc_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "PowerAndFuel", Val(sprManuAc_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthDirectExpenses", Val(sprManuAc_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(STRVAR & "IndirectWages", Val(sprManuAc_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(STRVAR & "FactoryRentAndRates", Val(sprManuAc_Sheet1.Cells(13, 6).Value))
        textWriter.WriteElementString(STRVAR & "FactoryInsurance", Val(sprManuAc_Sheet1.Cells(14, 6).Value))
        textWriter.WriteElementString(STRVAR & "FactoryFuelAndPower", Val(sprManuAc_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(STRVAR & "FactoryGeneralExpenses", Val(sprManuAc_Sheet1.Cells(16, 6).Value))
        textWriter.WriteElementString(STRVAR & "DeprctnOfFactoryMachinery", Val(sprManuAc_Sheet1.Cells(17, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalFactoryOverheads", Val(sprManuAc_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotalDebtsManfctrngAcc", Val(sprManuAc_Sheet1.Cells(19, 6).Value))
        ' Closes OpeningInventory, so ClosingStock becomes its sibling under ManufacturingAccount.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ClosingStock")
        textWriter.WriteElementString(STRVAR & "ClsngStckRawMaterial", Val(sprManuAc_Sheet1.Cells(21, 6).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckWrkInPrgrs", Val(sprManuAc_Sheet1.Cells(22, 6).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckTotal", Val(sprManuAc_Sheet1.Cells(23, 6).Value))
        textWriter.WriteEndElement()
        ' CostOfGoodsPrdcd is written after ClosingStock closes, so it sits directly under
        ' ManufacturingAccount. The next end closes that account.
        textWriter.WriteElementString(STRVAR & "CostOfGoodsPrdcd", Val(sprManuAc_Sheet1.Cells(24, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "TradingAccount")
        ' Trading figures come from sprTrading_Sheet1, again from column 6. Rows 0 and 1 are not
        ' read.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(sprTrading_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(sprTrading_Sheet1.Cells(3, 6).Value))
        ' Each row of dtPL_TR_OOR adds one OtherOperatingRevenueDtls group, with Col1 written as
        ' it stands and Col2 passed through Val. An empty table writes no group. The total that
        ' follows is read from the sheet, not summed from these rows.
        For i = 0 To dtPL_TR_OOR.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", dtPL_TR_OOR.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", Val(dtPL_TR_OOR.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotal", Val(sprTrading_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(STRVAR & "SalesGrossReceiptsTotal", Val(sprTrading_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrossRcptFromProfession", Val(sprTrading_Sheet1.Cells(6, 6).Value))
        ' This first ExciseCustomsVAT group closes right after its total. A second group with the
        ' same name appears further on inside DutyTaxPay.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprTrading_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprTrading_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprTrading_Sheet1.Cells(10, 6).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprTrading_Sheet1.Cells(11, 6).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprTrading_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprTrading_Sheet1.Cells(13, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprTrading_Sheet1.Cells(14, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprTrading_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprTrading_Sheet1.Cells(16, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(sprTrading_Sheet1.Cells(17, 6).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckOfFinishedStcks", Val(sprTrading_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(STRVAR & "TardingAccTotCred", Val(sprTrading_Sheet1.Cells(19, 6).Value))
        textWriter.WriteElementString(STRVAR & "OpngStckOfFinishedStcks", Val(sprTrading_Sheet1.Cells(20, 6).Value))
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprTrading_Sheet1.Cells(21, 6).Value))
        ' As in the manufacturing account, DirectExpenses comes from row 26, after its parts in
        ' rows 23–25, and row 22 is skipped.
        textWriter.WriteElementString(STRVAR & "DirectExpenses", Val(sprTrading_Sheet1.Cells(26, 6).Value))
        textWriter.WriteElementString(STRVAR & "CarriageInward", Val(sprTrading_Sheet1.Cells(23, 6).Value))
        textWriter.WriteElementString(STRVAR & "PowerAndFuel", Val(sprTrading_Sheet1.Cells(24, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotOthDirectExpenses", Val(sprTrading_Sheet1.Cells(25, 6).Value))
        ' The detail rows of dtPL_TR_ODE are written after the TotOthDirectExpenses figure. That
        ' figure is taken from the sheet and is not compared with the rows.
        For i = 0 To dtPL_TR_ODE.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherDirectExpenses")
            textWriter.WriteElementString(STRVAR & "NatureOfDirectExpense", dtPL_TR_ODE.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_TR_ODE.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        ' DutyTaxPay wraps the second ExciseCustomsVAT group. The two consecutive ends after its
        ' total close both, so GoodsCostPrdcdFrmMA lands directly under TradingAccount.
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "CustomDuty", Val(sprTrading_Sheet1.Cells(28, 6).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", Val(sprTrading_Sheet1.Cells(29, 6).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", Val(sprTrading_Sheet1.Cells(30, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprTrading_Sheet1.Cells(31, 6).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprTrading_Sheet1.Cells(32, 6).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprTrading_Sheet1.Cells(33, 6).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprTrading_Sheet1.Cells(34, 6).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprTrading_Sheet1.Cells(35, 6).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprTrading_Sheet1.Cells(36, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprTrading_Sheet1.Cells(37, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprTrading_Sheet1.Cells(38, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprTrading_Sheet1.Cells(39, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "GoodsCostPrdcdFrmMA", Val(sprTrading_Sheet1.Cells(40, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfitFrmBusProf", Val(sprTrading_Sheet1.Cells(41, 6).Value))
        textWriter.WriteElementString(STRVAR & "IntradayTradingTurnOver", Val(sprTrading_Sheet1.Cells(42, 6).Value))
        textWriter.WriteElementString(STRVAR & "IntradayTradingIncome", Val(sprTrading_Sheet1.Cells(43, 6).Value))
        ' Closes TradingAccount, making PARTA_PL the next sibling.
        textWriter.WriteEndElement()

        ' PARTA_PL holds CreditsToPL and DebitsToPL, and after them the 44AE entries and
        ' NoBooksOfAccPL. It is closed only by the method's final end.
        textWriter.WriteStartElement(STRVAR & "PARTA_PL")
        ' Col holds the same column 6 used as a literal elsewhere, but only the Appropriations
        ' reads use it. Changing it moves just those six cells.
        Dim Col As Integer = 6
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' Gross profit is read from row 0, and row 1 is skipped before the other-income rows that
        ' start at row 2.
        textWriter.WriteElementString(STRVAR & "GrossProfitTrnsfFrmTrdAcc", Val(sprPLAccount_Sheet1.Cells(0, 6).Value))
        textWriter.WriteStartElement(STRVAR & "OthIncome")
        textWriter.WriteElementString(STRVAR & "RentInc", Val(sprPLAccount_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", Val(sprPLAccount_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", Val(sprPLAccount_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(STRVAR & "InterestInc", Val(sprPLAccount_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCnvInvntryToCapAsst", Val(sprPLAccount_Sheet1.Cells(10, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(11, 6).Value))
        ' Free-form income rows from dtPL_AOI are written inside OthIncome, between
        ' ProfitOnAgriIncome and MiscOthIncome, with Col2 passed through Val.
        For i = 0 To dtPL_AOI.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", dtPL_AOI.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_AOI.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(13, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(14, 6).Value))
        ' This end closes CreditsToPL, so TotCreditsToPL is its last child.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        ' DebitPlAcnt stays open across every expense block until PBT. TaxProvAppr opens only
        ' after it closes, while DebitsToPL is still open.
        textWriter.WriteStartElement(STRVAR & "DebitPlAcnt")
        textWriter.WriteElementString(STRVAR & "Freight", Val(sprPLAccount_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(16, 6).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(17, 6).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(19, 6).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprPLAccount_Sheet1.Cells(20, 6).Value))
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        textWriter.WriteElementString(STRVAR & "SalsWages", Val(sprPLAccount_Sheet1.Cells(22, 6).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", Val(sprPLAccount_Sheet1.Cells(23, 6).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(24, 6).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(25, 6).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(26, 6).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(27, 6).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", Val(sprPLAccount_Sheet1.Cells(28, 6).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(29, 6).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(30, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(31, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(32, 6).Value))
        ' Only the exact displayed text "Yes" gives "Y". A blank cell or any other text, including
        ' "yes", gives "N". This check reads .Text rather than .Value, unlike the numeric cells.
        If sprPLAccount_Sheet1.Cells(33, 6).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "N")
        End If
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(34, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprPLAccount_Sheet1.Cells(36, 6).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(37, 6).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(38, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprPLAccount_Sheet1.Cells(39, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(40, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(41, 6).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprPLAccount_Sheet1.Cells(42, 6).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprPLAccount_Sheet1.Cells(43, 6).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprPLAccount_Sheet1.Cells(44, 6).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(45, 6).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprPLAccount_Sheet1.Cells(46, 6).Value))

        ' The commission, royalty and professional-fee blocks each read three consecutive rows, a
        ' non-resident figure, others and a total. Rows 47, 51 and 55 before each block are not
        ' read.
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(48, 6).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(49, 6).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(50, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(52, 6).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(53, 6).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(54, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(56, 6).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(57, 6).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprPLAccount_Sheet1.Cells(58, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(59, 6).Value))
        textWriter.WriteElementString(STRVAR & "TravelExp", Val(sprPLAccount_Sheet1.Cells(60, 6).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(61, 6).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(62, 6).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(63, 6).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(64, 6).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", Val(sprPLAccount_Sheet1.Cells(65, 6).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(66, 6).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", Val(sprPLAccount_Sheet1.Cells(67, 6).Value))
        textWriter.WriteElementString(STRVAR & "Gift", Val(sprPLAccount_Sheet1.Cells(68, 6).Value))
        textWriter.WriteElementString(STRVAR & "Donation", Val(sprPLAccount_Sheet1.Cells(69, 6).Value))
        ' RatesTaxesPays wraps a third ExciseCustomsVAT group. The double end after its total
        ' closes both, leaving AuditFee directly under DebitPlAcnt.
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(71, 6).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprPLAccount_Sheet1.Cells(72, 6).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(73, 6).Value))
        textWriter.WriteElementString(STRVAR & "Cess", Val(sprPLAccount_Sheet1.Cells(74, 6).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(75, 6).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(76, 6).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(77, 6).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(78, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(79, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(80, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "AuditFee", Val(sprPLAccount_Sheet1.Cells(81, 6).Value))
        ' The rows of dtPL_OthEx are written before the OtherExpenses figure from row 82. The
        ' figure is not derived from them.
        For i = 0 To dtPL_OthEx.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", dtPL_OthEx.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_OthEx.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(82, 6).Value))
        ' BadDebtDtls contains, in this order, the rows with a PAN, then the rows without one,
        ' then two figures from rows 85 and 86. Rows 83 and 84 are not read.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For i = 0 To dtPL_BadD.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            ' The PAN text is upper-cased before writing, for example "abcde1234f" becomes
            ' "ABCDE1234F". The amount goes through Val.
            textWriter.WriteElementString(STRVAR & "PAN", UCase(dtPL_BadD.Rows(i)("Col1").ToString))
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_BadD.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        ' Each row of dtPL_OthBadD writes a name, an address and an amount. Only Col3 and Col4 are
        ' optional and are left out entirely when empty. Every other field is written even when
        ' blank.
        For i = 0 To dtPL_OthBadD.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OthersPANNotAvlblDtl")
            textWriter.WriteElementString(STRVAR & "Name", dtPL_OthBadD.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "FlatDoorBlockNumber", dtPL_OthBadD.Rows(i)("Col2").ToString)
            If dtPL_OthBadD.Rows(i)("Col3").ToString <> "" Then
                textWriter.WriteElementString(STRVAR & "PremisesBuildingName", dtPL_OthBadD.Rows(i)("Col3").ToString)
            End If
            If dtPL_OthBadD.Rows(i)("Col4").ToString <> "" Then
                textWriter.WriteElementString(STRVAR & "RoadStreetPostOffice", dtPL_OthBadD.Rows(i)("Col4").ToString)
            End If
            textWriter.WriteElementString(STRVAR & "AreaLocality", dtPL_OthBadD.Rows(i)("Col5").ToString)
            textWriter.WriteElementString(STRVAR & "TownCityDistrict", dtPL_OthBadD.Rows(i)("Col6").ToString)
            ' Col7 is turned into the state code by EncodeState. The same Col7 is compared again
            ' below in its raw form to choose between a zip code and a pin code.
            textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(dtPL_OthBadD.Rows(i)("Col7").ToString))
            ' The country code is the text after the first hyphen, so "Name-44" gives "44". With
            ' several hyphens only the second segment is taken, so "A-B-C" gives "B". A value with
            ' no hyphen, including an empty one, is written as "91".
            If dtPL_OthBadD.Rows(i)("Col8").ToString.Contains("-") = True Then
                textWriter.WriteElementString(STRVAR & "CountryCode", dtPL_OthBadD.Rows(i)("Col8").ToString.Split("-"c)(1))
            Else
                textWriter.WriteElementString(STRVAR & "CountryCode", "91")
            End If
            ' Only the exact text "State outside India" writes Col9 as ZipCode. Every other state
            ' value writes the same Col9 as PinCode.
            If dtPL_OthBadD.Rows(i)("Col7").ToString = "State outside India" Then
                textWriter.WriteElementString(STRVAR & "ZipCode", dtPL_OthBadD.Rows(i)("Col9").ToString)
            Else
                textWriter.WriteElementString(STRVAR & "PinCode", dtPL_OthBadD.Rows(i)("Col9").ToString)
            End If
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_OthBadD.Rows(i)("Col10").ToString))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(85, 6).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprPLAccount_Sheet1.Cells(86, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(87, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(88, 6).Value))
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(89, 6).Value))
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(91, 6).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(92, 6).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(93, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(94, 6).Value))
        ' PBT is the last child of DebitPlAcnt. The end that follows closes DebitPlAcnt, not
        ' DebitsToPL.
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprPLAccount_Sheet1.Cells(95, 6).Value))
        textWriter.WriteEndElement()
        ' TaxProvAppr is opened while DebitsToPL is still open, so it ends up nested inside
        ' DebitsToPL. The two ends after PartnerAccBalTrf close TaxProvAppr and then DebitsToPL,
        ' which leaves PARTA_PL open for the entries that follow.
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(96, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(97, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(98, 6).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(99, 6).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(100, 6).Value))
        textWriter.WriteStartElement(STRVAR & "Appropriations")
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(102, Col).Value))
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprPLAccount_Sheet1.Cells(103, Col).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprPLAccount_Sheet1.Cells(104, Col).Value))
        textWriter.WriteElementString(STRVAR & "AppropriationsCSR", Val(sprPLAccount_Sheet1.Cells(105, Col).Value))
        textWriter.WriteElementString(STRVAR & "AnyOtherAppr", Val(sprPLAccount_Sheet1.Cells(106, Col).Value))
        textWriter.WriteElementString(STRVAR & "TotAppropriations", Val(sprPLAccount_Sheet1.Cells(107, Col).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PartnerAccBalTrf", Val(sprPLAccount_Sheet1.Cells(108, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
        ' Scans rows 0 to NonEmptyRowCount − 1 of the business-activity sheet. Each row whose
        ' column 3 text is exactly "44AE" writes its column 1 name, column 0 code and column 2
        ' description as raw cell values, without Val.
        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44AE" Then
                textWriter.WriteStartElement(STRVAR & "NatOfBus44AE")
                textWriter.WriteElementString(STRVAR & "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(STRVAR & "CodeAE", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(STRVAR & "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next
        i = 0
        Dim tot As Double = 0
        Dim totmonth As Int16 = 0
        ' Each goods-carriage row is written as plain text. Its holding period (Col4) and
        ' presumptive income (Col5) are also added into the running totals through Val.
        For i = 0 To dtPL_44AE.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "GoodsDtlsUs44AE")
            textWriter.WriteElementString(STRVAR & "RegNumberGoodsCarriage", dtPL_44AE.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "OwnedLeasedHiredFlag", dtPL_44AE.Rows(i)("Col2").ToString)
            textWriter.WriteElementString(STRVAR & "TonnageCapacity", dtPL_44AE.Rows(i)("Col3").ToString)
            textWriter.WriteElementString(STRVAR & "HoldingPeriod", dtPL_44AE.Rows(i)("Col4").ToString)
            ' PresumptiveIncome is written as the raw text while tot adds Val of the same text. A
            ' cell holding "1,500" therefore appears as "1,500" in the output but adds only 1 to
            ' the total.
            textWriter.WriteElementString(STRVAR & "PresumptiveIncome", dtPL_44AE.Rows(i)("Col5").ToString)

            tot = tot + Val(dtPL_44AE.Rows(i)("Col5").ToString)
            ' totmonth is an Int16, so each Double sum is rounded on assignment with banker's
            ' rounding (19.5 becomes 20, 18.5 becomes 18). A sum above 32767 raises an
            ' OverflowException.
            totmonth = totmonth + Val(dtPL_44AE.Rows(i)("Col4").ToString)
            textWriter.WriteEndElement()
        Next

        ' With an empty dtPL_44AE, both totals are written as "0".
        textWriter.WriteElementString(STRVAR & "TotalNumOfMonths", totmonth.ToString)
        textWriter.WriteElementString(STRVAR & "TotalPrsumptvIncUs44EGoods", tot)
        ' The last total subtracts Val of the partner remuneration text box from tot. For example,
        ' rows of 5000 and 7500 give tot 12500, and a box holding "2000" gives 10500. An empty box
        ' subtracts 0, and a box larger than tot yields a negative figure.
        textWriter.WriteElementString(STRVAR & "TotalPrsumptvIncUs44E", tot - Val(txtSalRemrtnToPartnerFirm.Text))


        ' The no-books gross receipt and net profit come from rows 111 and 112. Rows 109 and 110
        ' are not read.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(111, 6).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprPLAccount_Sheet1.Cells(112, 6).Value))
        textWriter.WriteEndElement()
        ' Closes PARTA_PL, which balances the start made before CreditsToPL.
        textWriter.WriteEndElement()
    End Sub
End Class
