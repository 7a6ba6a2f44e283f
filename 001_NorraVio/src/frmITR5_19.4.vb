' Writes the manufacturing account, trading account and profit-and-loss figures held in several
' spreadsheet grids and grid-backed DataTables to XML through the shared textWriter.
' GeneratePARTA_PL writes three sibling elements in a fixed order: ManufacturingAccount,
' TradingAccount and PARTA_PL. The caller must therefore have the writer open and positioned
' inside their parent element, and must close that parent afterwards. Almost every amount is read
' from column 6 of a sheet and passed through Val, so blank or non-numeric text becomes 0 before
' it is written as element text. Variable-length lists come from DataTables whose Col1, Col2…
' fields are emitted as one element per row, and an empty table writes nothing for that list.
Imports System.Data.OleDb
Imports System.Math
Imports ElvaTec

Partial Public Class frmITR5_19
    Inherits Form

    ''' <summary>
    ''' Each start element opened here is also closed here, and the nesting depends only on where
    ''' each WriteEndElement falls. Moving one WriteEndElement shifts every later element under a
    ''' different parent. The call order sets the element order, not the sheet layout, so several
    ''' rows are read out of sequence.
    ''' </summary>
    Private Sub GeneratePARTA_PL()
        'Part A Manufacturing Account
        textWriter.WriteStartElement(strVar + "ManufacturingAccount")

        'Opening Inventory deatails
        textWriter.WriteStartElement(strVar + "OpeningInventory")
        ' Val turns the cell value into a Double. For text it reads leading digits and stops at
        ' the first character it cannot parse, so an empty cell gives 0 and "1,500" gives 1. The
        ' Double is then implicitly converted to a string for WriteElementString.
        textWriter.WriteElementString(strVar + "OpngStckRawMat", Val(sprManuAc_Sheet1.Cells(1, 6).Value))
        textWriter.WriteElementString(strVar + "OpngStckWrkinPrgrs", Val(sprManuAc_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(strVar + "OpngInvntryTotal", Val(sprManuAc_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(strVar + "Purchases", Val(sprManuAc_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(strVar + "DirectWages", Val(sprManuAc_Sheet1.Cells(5, 6).Value))
        ' Sheet order and element order differ here: DirectExpenses reads row 10, while the three
        ' entries after it read rows 7 to 9. Changing the layout of either the grid or the XML
        ' needs both sides checked.
        textWriter.WriteElementString(strVar + "DirectExpenses", Val(sprManuAc_Sheet1.Cells(10, 6).Value))
        textWriter.WriteElementString(strVar + "CarriageInward", Val(sprManuAc_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(strVar + "PowerAndFuel", Val(sprManuAc_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(strVar + "OthDirectExpenses", Val(sprManuAc_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(strVar + "IndirectWages", Val(sprManuAc_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(strVar + "FactoryRentAndRates", Val(sprManuAc_Sheet1.Cells(13, 6).Value))
        textWriter.WriteElementString(strVar + "FactoryInsurance", Val(sprManuAc_Sheet1.Cells(14, 6).Value))
        textWriter.WriteElementString(strVar + "FactoryFuelAndPower", Val(sprManuAc_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(strVar + "FactoryGeneralExpenses", Val(sprManuAc_Sheet1.Cells(16, 6).Value))
        textWriter.WriteElementString(strVar + "DeprctnOfFactoryMachinery", Val(sprManuAc_Sheet1.Cells(17, 6).Value))
        ' The two totals are not computed here. Whatever the grid holds in rows 18 and 19 is
        ' written as is, so a stale total in the grid goes straight into the XML.
        textWriter.WriteElementString(strVar + "TotalFactoryOverheads", Val(sprManuAc_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(strVar + "TotalDebtsManfctrngAcc", Val(sprManuAc_Sheet1.Cells(19, 6).Value))
        ' Closes OpeningInventory. All the rows from opening stock through the factory totals sit
        ' inside it, not just the stock rows.
        textWriter.WriteEndElement()

        'Closing Inventory Details
        textWriter.WriteStartElement(strVar + "ClosingStock")
        ' Closing stock comes from rows 21 to 23, and row 20 is not read.
        textWriter.WriteElementString(strVar + "ClsngStckRawMaterial", Val(sprManuAc_Sheet1.Cells(21, 6).Value))
        textWriter.WriteElementString(strVar + "ClsngStckWrkInPrgrs", Val(sprManuAc_Sheet1.Cells(22, 6).Value))
        textWriter.WriteElementString(strVar + "ClsngStckTotal", Val(sprManuAc_Sheet1.Cells(23, 6).Value))
        textWriter.WriteEndElement()

        ' Written after ClosingStock is closed, so it sits directly inside ManufacturingAccount.
        textWriter.WriteElementString(strVar + "CostOfGoodsPrdcd", Val(sprManuAc_Sheet1.Cells(24, 6).Value))
        ' Closes ManufacturingAccount. TradingAccount, which follows, is its sibling and not its
        ' child.
        textWriter.WriteEndElement()
        'End Part A Manufacturing Account

        'Part A Trading Account
        textWriter.WriteStartElement(strVar + "TradingAccount")
        ' Trading figures come from a second grid, again from column 6. TradingAccount stays open
        ' until after GrossProfitFrmBusProf.
        textWriter.WriteElementString(strVar + "SaleOfGoods", Val(sprTrading_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(strVar + "SaleOfServices", Val(sprTrading_Sheet1.Cells(3, 6).Value))

        'Revenues from Other Operations  
        For i = 0 To dtPL_TR_OOR.Rows.Count - 1
            ' Writes one OtherOperatingRevenueDtls element per row, between SaleOfServices and
            ' OperatingRevenueTotal. With zero rows the loop body never runs and the total is
            ' still written. Col1 is written verbatim, and Col2 goes through Val, so "2500.50"
            ' becomes 2500.5 and a blank becomes 0.
            textWriter.WriteStartElement(strVar + "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(strVar + "OperatingRevenueName", dtPL_TR_OOR.Rows(i).Item("Col1").ToString())
            textWriter.WriteElementString(strVar + "OperatingRevenueAmt", Val(dtPL_TR_OOR.Rows(i).Item("Col2").ToString()))
            textWriter.WriteEndElement()
        Next
        'Revenues from Other Operations

        textWriter.WriteElementString(strVar + "OperatingRevenueTotal", Val(sprTrading_Sheet1.Cells(4, 6).Value))
        ' Like the other totals, this comes from the grid rather than from adding the items
        ' written above.
        textWriter.WriteElementString(strVar + "SalesGrossReceiptsTotal", Val(sprTrading_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(strVar + "GrossRcptFromProfession", Val(sprTrading_Sheet1.Cells(6, 6).Value))

        ' First of two ExciseCustomsVAT groups, holding rows 8 to 16. A group with the same name
        ' appears later under DutyTaxPay, so the two differ only by their parent element.
        textWriter.WriteStartElement(strVar + "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar + "UnionExciseDuty", Val(sprTrading_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(strVar + "ServiceTax", Val(sprTrading_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(strVar + "VATorSaleTax", Val(sprTrading_Sheet1.Cells(10, 6).Value))
        textWriter.WriteElementString(strVar + "CentralGoodServiceTax", Val(sprTrading_Sheet1.Cells(11, 6).Value))
        textWriter.WriteElementString(strVar + "StateGoodServiceTax", Val(sprTrading_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(strVar + "IntegratedGoodServiceTax", Val(sprTrading_Sheet1.Cells(13, 6).Value))
        textWriter.WriteElementString(strVar + "UnionTerrGoodServiceTax", Val(sprTrading_Sheet1.Cells(14, 6).Value))
        textWriter.WriteElementString(strVar + "OthDutyTaxCess", Val(sprTrading_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(strVar + "TotExciseCustomsVAT", Val(sprTrading_Sheet1.Cells(16, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "TotRevenueFrmOperations", Val(sprTrading_Sheet1.Cells(17, 6).Value))
        textWriter.WriteElementString(strVar + "ClsngStckOfFinishedStcks", Val(sprTrading_Sheet1.Cells(18, 6).Value))
        ' The element name's spelling is part of the output. Renaming it changes the XML produced.
        textWriter.WriteElementString(strVar + "TardingAccTotCred", Val(sprTrading_Sheet1.Cells(19, 6).Value))
        textWriter.WriteElementString(strVar + "OpngStckOfFinishedStcks", Val(sprTrading_Sheet1.Cells(20, 6).Value))
        ' Purchases and DirectExpenses reuse names already written under ManufacturingAccount and
        ' are told apart only by their parent. DirectExpenses again reads a later row (26) than
        ' the entries written after it (23 and 24).
        textWriter.WriteElementString(strVar + "Purchases", Val(sprTrading_Sheet1.Cells(21, 6).Value))
        textWriter.WriteElementString(strVar + "DirectExpenses", Val(sprTrading_Sheet1.Cells(26, 6).Value))
        textWriter.WriteElementString(strVar + "CarriageInward", Val(sprTrading_Sheet1.Cells(23, 6).Value))
        textWriter.WriteElementString(strVar + "PowerAndFuel", Val(sprTrading_Sheet1.Cells(24, 6).Value))

        'Other Direct Expenses
        For i = 0 To dtPL_TR_ODE.Rows.Count - 1
            ' Each row of the other-direct-expenses table becomes its own OtherDirectExpenses
            ' element with a name and a Val-converted amount. An empty table writes none.
            textWriter.WriteStartElement(strVar + "OtherDirectExpenses")
            textWriter.WriteElementString(strVar + "NatureOfDirectExpense", dtPL_TR_ODE.Rows(i).Item("Col1").ToString())
            textWriter.WriteElementString(strVar + "Amount", Val(dtPL_TR_ODE.Rows(i).Item("Col2").ToString()))
            textWriter.WriteEndElement()
        Next

        'Part A Trading Account Duty/Taxes paid from sprTrading Sheet
        textWriter.WriteStartElement(strVar + "DutyTaxPay")

        ' Second ExciseCustomsVAT group, rows 28 to 39. It has three extra leading children
        ' (CustomDuty, CounterVailDuty, SplAddDuty) that the revenue-side group lacks.
        textWriter.WriteStartElement(strVar + "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar + "CustomDuty", Val(sprTrading_Sheet1.Cells(28, 6).Value))
        textWriter.WriteElementString(strVar + "CounterVailDuty", Val(sprTrading_Sheet1.Cells(29, 6).Value))
        textWriter.WriteElementString(strVar + "SplAddDuty", Val(sprTrading_Sheet1.Cells(30, 6).Value))
        textWriter.WriteElementString(strVar + "UnionExciseDuty", Val(sprTrading_Sheet1.Cells(31, 6).Value))
        textWriter.WriteElementString(strVar + "ServiceTax", Val(sprTrading_Sheet1.Cells(32, 6).Value))
        textWriter.WriteElementString(strVar + "VATorSaleTax", Val(sprTrading_Sheet1.Cells(33, 6).Value))
        textWriter.WriteElementString(strVar + "CentralGoodServiceTax", Val(sprTrading_Sheet1.Cells(34, 6).Value))
        textWriter.WriteElementString(strVar + "StateGoodServiceTax", Val(sprTrading_Sheet1.Cells(35, 6).Value))
        textWriter.WriteElementString(strVar + "IntegratedGoodServiceTax", Val(sprTrading_Sheet1.Cells(36, 6).Value))
        textWriter.WriteElementString(strVar + "UnionTerrGoodServiceTax", Val(sprTrading_Sheet1.Cells(37, 6).Value))
        textWriter.WriteElementString(strVar + "OthDutyTaxCess", Val(sprTrading_Sheet1.Cells(38, 6).Value))
        textWriter.WriteElementString(strVar + "TotExciseCustomsVAT", Val(sprTrading_Sheet1.Cells(39, 6).Value))
        textWriter.WriteEndElement()

        ' Closes DutyTaxPay. The following GoodsCostPrdcdFrmMA therefore lands directly in
        ' TradingAccount.
        textWriter.WriteEndElement()
        'End Duty Taxes Paid
        textWriter.WriteElementString(strVar + "GoodsCostPrdcdFrmMA", Val(sprTrading_Sheet1.Cells(40, 6).Value))
        textWriter.WriteElementString(strVar + "GrossProfitFrmBusProf", Val(sprTrading_Sheet1.Cells(41, 6).Value))
        ' Closes TradingAccount, so the next element, PARTA_PL, is written as its sibling.
        textWriter.WriteEndElement()
        'End Part A Trading Account

        'Part A PL Account

        textWriter.WriteStartElement(strVar + "PARTA_PL")
        Dim j As Integer = 6
        'CREDIT SIDE OF PROFIT LOSS ACCOUNT
        textWriter.WriteStartElement(strVar + "CreditsToPL")
        ' Profit-and-loss amounts start at row 0 of their grid. Row 1 is not read, and other
        ' income begins at row 2.
        textWriter.WriteElementString(strVar + "GrossProfitTrnsfFrmTrdAcc", Val(sprPLAccount_Sheet1.Cells(0, 6).Value))
        textWriter.WriteStartElement(strVar + "OthIncome")
        textWriter.WriteElementString(strVar + "RentInc", Val(sprPLAccount_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(strVar + "Comissions", Val(sprPLAccount_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(strVar + "Dividends", Val(sprPLAccount_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(strVar + "InterestInc", Val(sprPLAccount_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(strVar + "ProfitOnSaleFixedAsset", Val(sprPLAccount_Sheet1.Cells(6, 6).Value))
        textWriter.WriteElementString(strVar + "ProfitOnInvChrSTT", Val(sprPLAccount_Sheet1.Cells(7, 6).Value))
        textWriter.WriteElementString(strVar + "ProfitOnOthInv", Val(sprPLAccount_Sheet1.Cells(8, 6).Value))
        textWriter.WriteElementString(strVar + "ProfitOnCurrFluct", Val(sprPLAccount_Sheet1.Cells(9, 6).Value))
        textWriter.WriteElementString(strVar + "ProfitOnCnvInvntryToCapAsst", Val(sprPLAccount_Sheet1.Cells(10, 6).Value))
        textWriter.WriteElementString(strVar + "ProfitOnAgriIncome", Val(sprPLAccount_Sheet1.Cells(11, 6).Value))

        'Any Other Income Include Details
        For i = 0 To dtPL_AOI.Rows.Count - 1
            ' The free-form other-income rows are inserted after the fixed income lines and before
            ' MiscOthIncome. This keeps that position in the element order regardless of how many
            ' rows there are.
            textWriter.WriteStartElement(strVar + "OtherIncDtls")
            textWriter.WriteElementString(strVar + "NatureOfIncome", dtPL_AOI.Rows(i).Item("Col1").ToString())
            textWriter.WriteElementString(strVar + "Amount", Val(dtPL_AOI.Rows(i).Item("Col2").ToString()))
            textWriter.WriteEndElement()
        Next

        textWriter.WriteElementString(strVar + "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(strVar + "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(13, 6).Value))
        textWriter.WriteEndElement()
        ' Written after OthIncome is closed, so the total is a direct child of CreditsToPL.
        textWriter.WriteElementString(strVar + "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(14, 6).Value))
        textWriter.WriteEndElement()

        'DEBIT SIDE OF PROFIT LOSS ACCOUNT
        textWriter.WriteStartElement(strVar + "DebitsToPL")
        ' DebitPlAcnt holds every expense line through PBT. TaxProvAppr is opened later as its
        ' sibling inside DebitsToPL.
        textWriter.WriteStartElement(strVar + "DebitPlAcnt")
        textWriter.WriteElementString(strVar + "Freight", Val(sprPLAccount_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(strVar + "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(16, 6).Value))
        textWriter.WriteElementString(strVar + "PowerFuel", Val(sprPLAccount_Sheet1.Cells(17, 6).Value))
        textWriter.WriteElementString(strVar + "RentExpdr", Val(sprPLAccount_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(strVar + "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(19, 6).Value))
        textWriter.WriteElementString(strVar + "RepairMach", Val(sprPLAccount_Sheet1.Cells(20, 6).Value))

        textWriter.WriteStartElement(strVar + "EmployeeComp")
        textWriter.WriteElementString(strVar + "SalsWages", Val(sprPLAccount_Sheet1.Cells(22, 6).Value))
        textWriter.WriteElementString(strVar + "Bonus", Val(sprPLAccount_Sheet1.Cells(23, 6).Value))
        textWriter.WriteElementString(strVar + "MedExpReimb", Val(sprPLAccount_Sheet1.Cells(24, 6).Value))
        textWriter.WriteElementString(strVar + "LeaveEncash", Val(sprPLAccount_Sheet1.Cells(25, 6).Value))
        textWriter.WriteElementString(strVar + "LeaveTravelBenft", Val(sprPLAccount_Sheet1.Cells(26, 6).Value))
        textWriter.WriteElementString(strVar + "ContToSuperAnnFund", Val(sprPLAccount_Sheet1.Cells(27, 6).Value))
        textWriter.WriteElementString(strVar + "ContToPF", Val(sprPLAccount_Sheet1.Cells(28, 6).Value))
        textWriter.WriteElementString(strVar + "ContToGratFund", Val(sprPLAccount_Sheet1.Cells(29, 6).Value))
        textWriter.WriteElementString(strVar + "ContToOthFund", Val(sprPLAccount_Sheet1.Cells(30, 6).Value))
        textWriter.WriteElementString(strVar + "OthEmpBenftExpdr", Val(sprPLAccount_Sheet1.Cells(31, 6).Value))
        textWriter.WriteElementString(strVar + "TotEmployeeComp", Val(sprPLAccount_Sheet1.Cells(32, 6).Value))
        ' The displayed Text must equal "Yes" exactly. Any other text, including blank or "yes",
        ' writes "N".
        If sprPLAccount_Sheet1.Cells(33, 6).Text = "Yes" Then
            textWriter.WriteElementString(strVar + "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(strVar + "AnyCompPaidToNonRes", "N")
        End If
        ' Written inside EmployeeComp after the flag, whatever the flag says.
        textWriter.WriteElementString(strVar + "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(34, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteStartElement(strVar + "Insurances")
        textWriter.WriteElementString(strVar + "MedInsur", Val(sprPLAccount_Sheet1.Cells(36, 6).Value))
        textWriter.WriteElementString(strVar + "LifeInsur", Val(sprPLAccount_Sheet1.Cells(37, 6).Value))
        textWriter.WriteElementString(strVar + "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(38, 6).Value))
        textWriter.WriteElementString(strVar + "OthInsur", Val(sprPLAccount_Sheet1.Cells(39, 6).Value))
        textWriter.WriteElementString(strVar + "TotInsurances", Val(sprPLAccount_Sheet1.Cells(40, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(41, 6).Value))
        textWriter.WriteElementString(strVar + "Entertainment", Val(sprPLAccount_Sheet1.Cells(42, 6).Value))
        textWriter.WriteElementString(strVar + "Hospitality", Val(sprPLAccount_Sheet1.Cells(43, 6).Value))
        textWriter.WriteElementString(strVar + "Conference", Val(sprPLAccount_Sheet1.Cells(44, 6).Value))
        textWriter.WriteElementString(strVar + "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(45, 6).Value))
        textWriter.WriteElementString(strVar + "Advertisement", Val(sprPLAccount_Sheet1.Cells(46, 6).Value))


        textWriter.WriteStartElement(strVar + "CommissionExpdrDtls")
        ' CommissionExpdrDtls, RoyalityDtls and ProfessionalConstDtls share the same three child
        ' names. Each takes three consecutive rows, skipping the row before each group.
        textWriter.WriteElementString(strVar + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(48, 6).Value))
        textWriter.WriteElementString(strVar + "Others", Val(sprPLAccount_Sheet1.Cells(49, 6).Value))
        textWriter.WriteElementString(strVar + "Total", Val(sprPLAccount_Sheet1.Cells(50, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(strVar + "RoyalityDtls")
        textWriter.WriteElementString(strVar + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(52, 6).Value))
        textWriter.WriteElementString(strVar + "Others", Val(sprPLAccount_Sheet1.Cells(53, 6).Value))
        textWriter.WriteElementString(strVar + "Total", Val(sprPLAccount_Sheet1.Cells(54, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(strVar + "ProfessionalConstDtls")
        textWriter.WriteElementString(strVar + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(56, 6).Value))
        textWriter.WriteElementString(strVar + "Others", Val(sprPLAccount_Sheet1.Cells(57, 6).Value))
        textWriter.WriteElementString(strVar + "Total", Val(sprPLAccount_Sheet1.Cells(58, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "HotelBoardLodge", Val(sprPLAccount_Sheet1.Cells(59, 6).Value))
        textWriter.WriteElementString(strVar + "TravelExp", Val(sprPLAccount_Sheet1.Cells(60, 6).Value))
        textWriter.WriteElementString(strVar + "ForeignTravelExp", Val(sprPLAccount_Sheet1.Cells(61, 6).Value))
        textWriter.WriteElementString(strVar + "ConveyanceExp", Val(sprPLAccount_Sheet1.Cells(62, 6).Value))
        textWriter.WriteElementString(strVar + "TelephoneExp", Val(sprPLAccount_Sheet1.Cells(63, 6).Value))
        textWriter.WriteElementString(strVar + "GuestHouseExp", Val(sprPLAccount_Sheet1.Cells(64, 6).Value))
        textWriter.WriteElementString(strVar + "ClubExp", Val(sprPLAccount_Sheet1.Cells(65, 6).Value))
        textWriter.WriteElementString(strVar + "FestivalCelebExp", Val(sprPLAccount_Sheet1.Cells(66, 6).Value))
        textWriter.WriteElementString(strVar + "Scholarship", Val(sprPLAccount_Sheet1.Cells(67, 6).Value))
        textWriter.WriteElementString(strVar + "Gift", Val(sprPLAccount_Sheet1.Cells(68, 6).Value))
        textWriter.WriteElementString(strVar + "Donation", Val(sprPLAccount_Sheet1.Cells(69, 6).Value))
        'Taxes Paid
        textWriter.WriteStartElement(strVar + "RatesTaxesPays")

        ' Expense-side duties and taxes come from rows 71 to 80. This group adds a Cess element
        ' that the trading-account groups do not have.
        textWriter.WriteStartElement(strVar + "ExciseCustomsVAT")
        textWriter.WriteElementString(strVar + "UnionExciseDuty", Val(sprPLAccount_Sheet1.Cells(71, 6).Value))
        textWriter.WriteElementString(strVar + "ServiceTax", Val(sprPLAccount_Sheet1.Cells(72, 6).Value))
        textWriter.WriteElementString(strVar + "VATorSaleTax", Val(sprPLAccount_Sheet1.Cells(73, 6).Value))
        textWriter.WriteElementString(strVar + "Cess", Val(sprPLAccount_Sheet1.Cells(74, 6).Value))
        textWriter.WriteElementString(strVar + "CentralGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(75, 6).Value))
        textWriter.WriteElementString(strVar + "StateGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(76, 6).Value))
        textWriter.WriteElementString(strVar + "IntegratedGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(77, 6).Value))
        textWriter.WriteElementString(strVar + "UnionTerrGoodServiceTax", Val(sprPLAccount_Sheet1.Cells(78, 6).Value))
        textWriter.WriteElementString(strVar + "OthDutyTaxCess", Val(sprPLAccount_Sheet1.Cells(79, 6).Value))
        textWriter.WriteElementString(strVar + "TotExciseCustomsVAT", Val(sprPLAccount_Sheet1.Cells(80, 6).Value))
        textWriter.WriteEndElement()

        ' Closes RatesTaxesPays. The audit fee and later lines return to DebitPlAcnt.
        textWriter.WriteEndElement()
        'End Taxes Paid
        textWriter.WriteElementString(strVar + "AuditFee", Val(sprPLAccount_Sheet1.Cells(81, 6).Value))
        textWriter.WriteElementString(strVar + "SalRemuneration", Val(sprPLAccount_Sheet1.Cells(82, 6).Value))

        For i = 0 To dtPL_OthEx.Rows.Count - 1
            ' Other-expense rows are written before the OtherExpenses amount taken from row 83,
            ' one element per DataTable row.
            textWriter.WriteStartElement(strVar + "OtherExpensesDtls")
            textWriter.WriteElementString(strVar + "ExpenseNature", dtPL_OthEx.Rows(i).Item("Col1").ToString())
            textWriter.WriteElementString(strVar + "Amount", Val(dtPL_OthEx.Rows(i).Item("Col2").ToString()))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(strVar + "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(83, 6).Value))
        ' BadDebtDtls holds the PAN list, then the list of parties without a PAN, then the
        ' small-amount figure and the bad-debt total, in that order.
        textWriter.WriteStartElement(strVar + "BadDebtDtls")
        For i = 0 To dtPL_BadD.Rows.Count - 1
            textWriter.WriteStartElement(strVar + "BadDebtAmtDtls")
            ' UCase upper-cases the PAN text, so "abcde1234f" is written as "ABCDE1234F".
            textWriter.WriteElementString(strVar + "PAN", UCase(dtPL_BadD.Rows(i).Item("Col1").ToString()))
            textWriter.WriteElementString(strVar + "Amount", Val(dtPL_BadD.Rows(i).Item("Col2").ToString()))
            textWriter.WriteEndElement()
        Next
        For i = 0 To dtPL_OthBadD.Rows.Count - 1
            ' Each row of this table becomes one address-bearing entry. Col1 to Col10 map to name,
            ' address parts, state, country, postal code and amount.
            textWriter.WriteStartElement(strVar + "OthersPANNotAvlblDtl")
            textWriter.WriteElementString(strVar + "Name", dtPL_OthBadD.Rows(i).Item("Col1").ToString())
            textWriter.WriteElementString(strVar + "FlatDoorBlockNumber", dtPL_OthBadD.Rows(i).Item("Col2").ToString())
            ' The building and street parts are optional. They are left out entirely when the
            ' column's text is empty, rather than written as empty elements.
            If dtPL_OthBadD.Rows(i).Item("Col3").ToString() <> "" Then
                textWriter.WriteElementString(strVar + "PremisesBuildingName", dtPL_OthBadD.Rows(i).Item("Col3").ToString())
            End If
            If dtPL_OthBadD.Rows(i).Item("Col4").ToString() <> "" Then
                textWriter.WriteElementString(strVar + "RoadStreetPostOffice", dtPL_OthBadD.Rows(i).Item("Col4").ToString())
            End If
            textWriter.WriteElementString(strVar + "AreaLocality", dtPL_OthBadD.Rows(i).Item("Col5").ToString())
            textWriter.WriteElementString(strVar + "TownCityDistrict", dtPL_OthBadD.Rows(i).Item("Col6").ToString())
            ' The state text in Col7 is passed through EncodeState, and its result is written as
            ' the StateCode.
            textWriter.WriteElementString(strVar + "StateCode", EncodeState(dtPL_OthBadD.Rows(i).Item("Col7").ToString))
            ' When Col8 contains a hyphen, the text after the first hyphen (up to any second one)
            ' is written, so "X-12" gives "12". Without a hyphen, the fixed value "91" is written.
            If dtPL_OthBadD.Rows(i).Item("Col8").ToString.Contains("-") Then
                textWriter.WriteElementString(strVar + "CountryCode", dtPL_OthBadD.Rows(i).Item("Col8").ToString.Split("-")(1))
            Else
                textWriter.WriteElementString(strVar + "CountryCode", "91")
            End If
            ' Only the exact Col7 text "State outside India" writes Col9 as ZipCode. Every other
            ' state writes it as PinCode.
            If dtPL_OthBadD.Rows(i).Item("Col7").ToString() = "State outside India" Then
                textWriter.WriteElementString(strVar + "ZipCode", dtPL_OthBadD.Rows(i).Item("Col9").ToString())
            Else
                textWriter.WriteElementString(strVar + "PinCode", dtPL_OthBadD.Rows(i).Item("Col9").ToString())
            End If

            textWriter.WriteElementString(strVar + "Amount", Val(dtPL_OthBadD.Rows(i).Item("Col10").ToString()))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(strVar + "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(86, 6).Value))
        ' Closed right after, so both this total and the one above stay inside BadDebtDtls.
        textWriter.WriteElementString(strVar + "BadDebt", Val(sprPLAccount_Sheet1.Cells(87, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(88, 6).Value))
        textWriter.WriteElementString(strVar + "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(89, 6).Value))
        textWriter.WriteElementString(strVar + "PBIDTA", Val(sprPLAccount_Sheet1.Cells(90, 6).Value))
        textWriter.WriteStartElement(strVar + "InterestExpdrtDtls")
        ' Interest details read rows 93, 94, 96, 97 and 98. Row 95 is not read.
        textWriter.WriteElementString(strVar + "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(93, 6).Value))
        textWriter.WriteElementString(strVar + "Others", Val(sprPLAccount_Sheet1.Cells(94, 6).Value))
        textWriter.WriteElementString(strVar + "ResPartners", Val(sprPLAccount_Sheet1.Cells(96, 6).Value))
        textWriter.WriteElementString(strVar + "ResOthers", Val(sprPLAccount_Sheet1.Cells(97, 6).Value))
        textWriter.WriteElementString(strVar + "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(98, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(strVar + "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(99, 6).Value))
        textWriter.WriteElementString(strVar + "PBT", Val(sprPLAccount_Sheet1.Cells(100, 6).Value))
        ' Closes DebitPlAcnt after PBT.
        textWriter.WriteEndElement()
        ' TaxProvAppr covers tax provisions, profit after tax and appropriations, and is written
        ' inside DebitsToPL.
        textWriter.WriteStartElement(strVar + "TaxProvAppr")
        textWriter.WriteElementString(strVar + "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(101, 6).Value))
        textWriter.WriteElementString(strVar + "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(102, 6).Value))
        textWriter.WriteElementString(strVar + "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(103, 6).Value))
        textWriter.WriteElementString(strVar + "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(104, 6).Value))
        textWriter.WriteElementString(strVar + "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(105, 6).Value))
        textWriter.WriteStartElement(strVar + "Appropriations")
        textWriter.WriteElementString(strVar + "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(106, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(strVar + "PartnerAccBalTrf", Val(sprPLAccount_Sheet1.Cells(107, 6).Value))
        textWriter.WriteEndElement()

        ' Closes DebitsToPL. PARTA_PL stays open, so the presumptive-income and no-books sections
        ' below become its children.
        textWriter.WriteEndElement()

        ' The business-activity grid is scanned three times, once per section code. Rows are
        ' therefore grouped by code in the output regardless of their order in the grid.
        ' NonEmptyRowCount bounds the scan, so only the populated rows are checked.
        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            ' The comparison is exact, so a row marked "44ADA" does not match "44AD" and is
            ' written only by the second scan.
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44AD" Then
                textWriter.WriteStartElement(strVar + "NatOfBus44AD")
                ' These values are passed raw, not through Val, because they are names, codes and
                ' descriptions rather than amounts.
                textWriter.WriteElementString(strVar + "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(strVar + "CodeAD", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(strVar + "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteStartElement(strVar + "PersumptiveInc44AD")
        ' The overall turnover comes from row 111 but is written before the bank and other-mode
        ' figures from rows 109 and 110.
        textWriter.WriteElementString(strVar + "GrsTrnOverOrReceipt", Val(sprPLAccount_Sheet1.Cells(111, 6).Value))
        textWriter.WriteElementString(strVar + "GrsTrnOverBank", Val(sprPLAccount_Sheet1.Cells(109, 6).Value))
        textWriter.WriteElementString(strVar + "GrsTrnOverAnyOthMode", Val(sprPLAccount_Sheet1.Cells(110, 6).Value))
        ' The total from row 115 is written before the rates from rows 113 and 114. Element order,
        ' not row order, decides the sequence.
        textWriter.WriteElementString(strVar + "TotPersumptiveInc44AD", Val(sprPLAccount_Sheet1.Cells(115, 6).Value))
        textWriter.WriteElementString(strVar + "PersumptiveInc44AD6Per", Val(sprPLAccount_Sheet1.Cells(113, 6).Value))
        textWriter.WriteElementString(strVar + "PersumptiveInc44AD8Per", Val(sprPLAccount_Sheet1.Cells(114, 6).Value))
        textWriter.WriteEndElement()

        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44ADA" Then
                textWriter.WriteStartElement(strVar + "NatOfBus44ADA")
                textWriter.WriteElementString(strVar + "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(strVar + "CodeADA", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(strVar + "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next
        textWriter.WriteStartElement(strVar + "PersumptiveInc44ADA")
        ' Gross receipt and total come from rows 117 and 118, after the 44ADA activity rows have
        ' been written.
        textWriter.WriteElementString(strVar + "GrsReceipt", Val(sprPLAccount_Sheet1.Cells(117, 6).Value))
        textWriter.WriteElementString(strVar + "TotPersumptiveInc44ADA", Val(sprPLAccount_Sheet1.Cells(118, 6).Value))
        textWriter.WriteEndElement()

        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44AE" Then
                textWriter.WriteStartElement(strVar + "NatOfBus44AE")
                textWriter.WriteElementString(strVar + "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(strVar + "CodeAE", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(strVar + "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next
        i = 0
        ' The month count is a Short, and each Val result is added and converted back implicitly.
        ' Fractions are rounded on each addition, so 0 plus "2.5" stores 2. A sum above 32767
        ' raises an overflow.
        Dim TotalNumberOfMonth As Short = 0
        Dim TotalPresumptive As Double = 0
        ' One GoodsDtlsUs44AE element per vehicle row. If the table is empty, the totals below are
        ' still written as 0.
        For i = 0 To dtPL_44AE.Rows.Count - 1
            textWriter.WriteStartElement(strVar + "GoodsDtlsUs44AE")
            textWriter.WriteElementString(strVar + "RegNumberGoodsCarriage", dtPL_44AE.Rows(i).Item("Col1").ToString())
            textWriter.WriteElementString(strVar + "OwnedLeasedHiredFlag", dtPL_44AE.Rows(i).Item("Col2").ToString())
            textWriter.WriteElementString(strVar + "TonnageCapacity", dtPL_44AE.Rows(i).Item("Col3").ToString())
            textWriter.WriteElementString(strVar + "HoldingPeriod", dtPL_44AE.Rows(i).Item("Col4").ToString())
            ' The income is written as the raw Col5 text, while the running total uses Val of the
            ' same text. Text such as "abc" is written unchanged but adds 0.
            textWriter.WriteElementString(strVar + "PresumptiveIncome", dtPL_44AE.Rows(i).Item("Col5").ToString())
            TotalPresumptive += Val(dtPL_44AE.Rows(i).Item("Col5").ToString())
            TotalNumberOfMonth += Val(dtPL_44AE.Rows(i).Item("Col4").ToString())
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(strVar + "TotalNumOfMonths", TotalNumberOfMonth.ToString())
        ' The same accumulated total is written under two element names.
        textWriter.WriteElementString(strVar + "TotalPrsumptvIncUs44EGoods", TotalPresumptive)
        textWriter.WriteElementString(strVar + "TotalPrsumptvIncGCUs44E", TotalPresumptive)
        textWriter.WriteElementString(strVar + "SalRemrtnToPartnerFirm", Val(txtSalRemrtnToPartnerFirm.Text))
        ' The partner remuneration text is subtracted from the vehicle total. A total of 60000
        ' with "15000" in the text box gives 45000, and an empty box subtracts 0.
        textWriter.WriteElementString(strVar + "TotalPrsumptvIncUs44E", TotalPresumptive - Val(txtSalRemrtnToPartnerFirm.Text))
        'Profession/Business
        'Profession/Business Inform about Specified profession
        textWriter.WriteStartElement(strVar + "NoBooksOfAccPL")

        textWriter.WriteElementString(strVar + "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(121, 6).Value))
        textWriter.WriteElementString(strVar + "GrsRcptAccPayeeOrBankMode", Val(sprPLAccount_Sheet1.Cells(122, 6).Value))
        textWriter.WriteElementString(strVar + "GrsRcptOtherMode", Val(sprPLAccount_Sheet1.Cells(123, 6).Value))
        textWriter.WriteElementString(strVar + "GrossProfit", Val(sprPLAccount_Sheet1.Cells(124, 6).Value))
        textWriter.WriteElementString(strVar + "Expenses", Val(sprPLAccount_Sheet1.Cells(125, 6).Value))
        textWriter.WriteElementString(strVar + "NetProfit", Val(sprPLAccount_Sheet1.Cells(126, 6).Value))

        ' The profession figures repeat the business layout, using the same names with a Prf
        ' suffix.
        textWriter.WriteElementString(strVar + "GrossReceiptPrf", Val(sprPLAccount_Sheet1.Cells(128, 6).Value))
        textWriter.WriteElementString(strVar + "GrsRcptAccPayeeOrBankModePrf", Val(sprPLAccount_Sheet1.Cells(129, 6).Value))
        textWriter.WriteElementString(strVar + "GrsRcptOtherModePrf", Val(sprPLAccount_Sheet1.Cells(130, 6).Value))
        textWriter.WriteElementString(strVar + "GrossProfitPrf", Val(sprPLAccount_Sheet1.Cells(131, 6).Value))
        textWriter.WriteElementString(strVar + "ExpensesPrf", Val(sprPLAccount_Sheet1.Cells(132, 6).Value))
        textWriter.WriteElementString(strVar + "NetProfitPrf", Val(sprPLAccount_Sheet1.Cells(133, 6).Value))

        textWriter.WriteElementString(strVar + "TotBusinessProfession", Val(sprPLAccount_Sheet1.Cells(134, 6).Value))
        textWriter.WriteEndElement()

        ' These four figures are written after NoBooksOfAccPL is closed, so they belong directly
        ' to PARTA_PL.
        textWriter.WriteElementString(strVar + "TurnverFrmSpecActivity", Val(sprPLAccount_Sheet1.Cells(136, 6).Value))
        textWriter.WriteElementString(strVar + "GrossProfit", Val(sprPLAccount_Sheet1.Cells(137, 6).Value))
        textWriter.WriteElementString(strVar + "Expenditure", Val(sprPLAccount_Sheet1.Cells(138, 6).Value))
        textWriter.WriteElementString(strVar + "NetIncomeFrmSpecActivity", Val(sprPLAccount_Sheet1.Cells(139, 6).Value))

        ' Closes PARTA_PL, which was opened before the credits side. This leaves the writer at the
        ' same depth it was at when the method began.
        textWriter.WriteEndElement()

    End Sub

End Class
