' Builds the profit-and-loss part of an XML document by copying amounts from fixed cells of
' several spreadsheet sheets (manufacturing, trading, P&L and business-activity) and rows of
' in-memory data tables into prefixed XML elements. The single routine writes, in order, a
' ManufacturingAccount element, a TradingAccount element, then a PARTA_PL element holding credits,
' debits, tax appropriation, presumptive-income blocks and a no-books block. Amounts go through
' Val, so blank or non-numeric cells come out as 0, while names, codes and address parts are
' copied as text. Every start element is matched by an end element, so the writer ends at the same
' depth the caller left it at.
Imports System.Data.OleDb
Imports System.Xml
Imports Microsoft.Office.Interop.Word
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Emits the sections in a fixed order straight from the sheets' current contents; nothing is
    ''' validated or recomputed except the 44AE month and income totals near the end. STRVAR is
    ''' glued in front of every element name with no separator added, so any separator must already
    ''' be part of STRVAR. The caller must have an open parent element, because this routine writes
    ''' several sibling elements rather than one root.
    ''' </summary>
    Private Sub GeneratePARTA_PL(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' ManufacturingAccount wraps OpeningInventory, ClosingStock and CostOfGoodsPrdcd;
        ' OpeningInventory is closed at the first WriteEndElement below, before ClosingStock
        ' opens.
        textWriter.WriteStartElement(STRVAR & "ManufacturingAccount")
        textWriter.WriteStartElement(STRVAR & "OpeningInventory")
        ' Every amount in this routine comes from column index 6 of its sheet. Val reads only the
        ' leading numeric part of the cell's text and returns 0 for a blank cell, so "1,500"
        ' becomes 1 and an empty cell becomes "0" in the XML; the Double result is turned into a
        ' string implicitly.
        textWriter.WriteElementString(STRVAR & "OpngStckRawMat", Val(sprManuAc_Sheet1.Cells(1, 6).Value))
        textWriter.WriteElementString(STRVAR & "OpngStckWrkinPrgrs", Val(sprManuAc_Sheet1.Cells(2, 6).Value))
        ' Totals such as this one are copied from their own sheet row, not summed here, so they
        ' match the parts above only as far as the sheet keeps them in step.
        textWriter.WriteElementString(STRVAR & "OpngInvntryTotal", Val(sprManuAc_Sheet1.Cells(3, 6).Value))
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprManuAc_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(STRVAR & "DirectWages", Val(sprManuAc_Sheet1.Cells(5, 6).Value))
        ' The element order differs from the row order: DirectExpenses is read from row 10, below
        ' its component rows 7 to 9, yet written before them. Row 6 and row 11 are not read in
        ' this block.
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
        ' Closes OpeningInventory; every element from Purchases through TotalDebtsManfctrngAcc
        ' therefore sits inside it.
        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "ClosingStock")
        textWriter.WriteElementString(STRVAR & "ClsngStckRawMaterial", Val(sprManuAc_Sheet1.Cells(21, 6).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckWrkInPrgrs", Val(sprManuAc_Sheet1.Cells(22, 6).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckTotal", Val(sprManuAc_Sheet1.Cells(23, 6).Value))
        textWriter.WriteEndElement()
        ' Written after ClosingStock is closed, so CostOfGoodsPrdcd is a direct child of
        ' ManufacturingAccount; the next WriteEndElement closes ManufacturingAccount.
        textWriter.WriteElementString(STRVAR & "CostOfGoodsPrdcd", Val(sprManuAc_Sheet1.Cells(24, 6).Value))
        textWriter.WriteEndElement()

        ' TradingAccount stays open until the WriteEndElement just before PARTA_PL starts, so
        ' every trading element and the duty block below nest inside it.
        textWriter.WriteStartElement(STRVAR & "TradingAccount")
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(sprTrading_Sheet1.Cells(2, 6).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(sprTrading_Sheet1.Cells(3, 6).Value))

        ' One OtherOperatingRevenueDtls element per row of dtPL_TR_OOR; an empty table writes
        ' none. Col1 is copied as text and Col2 passes through Val, so a row of ("Scrap", "")
        ' yields an amount of 0.
        For i = 0 To dtPL_TR_OOR.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", dtPL_TR_OOR.Rows(i)("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", Val(dtPL_TR_OOR.Rows(i)("Col2").ToString()))
            textWriter.WriteEndElement()
        Next
        ' The operating-revenue total comes from sheet row 4, not from summing the table rows
        ' written just above.
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotal", Val(sprTrading_Sheet1.Cells(4, 6).Value))
        textWriter.WriteElementString(STRVAR & "SalesGrossReceiptsTotal", Val(sprTrading_Sheet1.Cells(5, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrossRcptFromProfession", Val(sprTrading_Sheet1.Cells(6, 6).Value))

        ' This ExciseCustomsVAT block sits directly under TradingAccount and reads rows 8 to 16; a
        ' second block with the same element name follows later inside DutyTaxPay and reads rows
        ' 28 to 39.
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

        ' Row 7 is skipped between the duty total (row 16) and these rows, and row 1 is never read
        ' from the trading sheet.
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(sprTrading_Sheet1.Cells(17, 6).Value))

        textWriter.WriteElementString(STRVAR & "ClsngStckOfFinishedStcks", Val(sprTrading_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(STRVAR & "TardingAccTotCred", Val(sprTrading_Sheet1.Cells(19, 6).Value))

        textWriter.WriteElementString(STRVAR & "OpngStckOfFinishedStcks", Val(sprTrading_Sheet1.Cells(20, 6).Value))
        ' Purchases, DirectExpenses, CarriageInward and PowerAndFuel reuse the manufacturing
        ' element names but read the trading sheet; as above, DirectExpenses (row 26) is written
        ' before its component rows 23 and 24, and rows 22 and 25 are not read.
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprTrading_Sheet1.Cells(21, 6).Value))
        textWriter.WriteElementString(STRVAR & "DirectExpenses", Val(sprTrading_Sheet1.Cells(26, 6).Value))
        textWriter.WriteElementString(STRVAR & "CarriageInward", Val(sprTrading_Sheet1.Cells(23, 6).Value))
        textWriter.WriteElementString(STRVAR & "PowerAndFuel", Val(sprTrading_Sheet1.Cells(24, 6).Value))

        ' Rows of dtPL_TR_ODE become OtherIncDtls elements directly under TradingAccount, with
        ' Col1 as text and Col2 through Val; nothing is written when the table is empty.
        For i = 0 To dtPL_TR_ODE.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", dtPL_TR_ODE.Rows(i)("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_TR_ODE.Rows(i)("Col2").ToString()))
            textWriter.WriteEndElement()
        Next

        ' DutyTaxPay wraps its own ExciseCustomsVAT element; the two consecutive WriteEndElement
        ' calls below close the inner block first, then DutyTaxPay.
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
        ' Closes TradingAccount, so GoodsCostPrdcdFrmMA and GrossProfitFrmBusProf are its last
        ' children.
        textWriter.WriteEndElement()


        ' PARTA_PL stays open until the final WriteEndElement of the routine, so the credit,
        ' debit, appropriation, presumptive-income and no-books blocks all nest inside it.
        textWriter.WriteStartElement(STRVAR & "PARTA_PL")
        Dim ii As Integer
        ' Running totals for the 44AE goods-carriage rows; the month total is an Int16, so a sum
        ' above 32767 throws an OverflowException when it is stored.
        Dim TotalPersumptiveIndAdAE As Double
        Dim TotalMonthsIndAdAE As Int16

        ii = 6
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' The P&L sheet is read from row 0; row 1 is not read, and the other-income amounts start
        ' at row 2.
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
        ' Rows of dtPL_AOI become OtherIncDtls elements inside OthIncome, after the fixed income
        ' rows and before MiscOthIncome.
        For i = 0 To dtPL_AOI.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "NatureOfIncome", dtPL_AOI.Rows(i)("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_AOI.Rows(i)("Col2").ToString()))
            textWriter.WriteEndElement()
        Next

        ' MiscOthIncome and TotOthIncome are sheet rows 12 and 13; the total is not recomputed
        ' from the table rows just written.
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprPLAccount_Sheet1.Cells(12, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprPLAccount_Sheet1.Cells(13, 6).Value))
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprPLAccount_Sheet1.Cells(14, 6).Value))

        ' Closes CreditsToPL; the preceding WriteEndElement closed OthIncome, so TotCreditsToPL is
        ' a direct child of CreditsToPL.
        textWriter.WriteEndElement()

        ' DebitsToPL stays open through the bad-debt, provision, interest and depreciation
        ' elements and closes just before TaxProvAppr.
        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        textWriter.WriteElementString(STRVAR & "Freight", Val(sprPLAccount_Sheet1.Cells(15, 6).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprPLAccount_Sheet1.Cells(16, 6).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprPLAccount_Sheet1.Cells(17, 6).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprPLAccount_Sheet1.Cells(18, 6).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprPLAccount_Sheet1.Cells(19, 6).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprPLAccount_Sheet1.Cells(20, 6).Value))

        ' EmployeeComp reads rows 22 to 34; row 21 is not read, just as rows 35, 47, 51, 55 and 70
        ' are skipped before the blocks that follow.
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
        ' The flag is "Y" only when the cell's displayed text equals "Yes" exactly; any other
        ' text, including a blank cell, writes "N".
        If (sprPLAccount_Sheet1.Cells(33, 6).Text = "Yes") Then
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "N")
        End If
        ' The amount is written whatever the flag is, so "N" with a blank row 34 still produces an
        ' AmtPaidToNonRes of 0.
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprPLAccount_Sheet1.Cells(34, 6).Value))
        textWriter.WriteEndElement()


        ' Insurances uses rows 36 to 40, with the total copied from row 40 rather than added up
        ' here.
        textWriter.WriteStartElement(STRVAR & "Insurances")
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprPLAccount_Sheet1.Cells(36, 6).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprPLAccount_Sheet1.Cells(37, 6).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprPLAccount_Sheet1.Cells(38, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprPLAccount_Sheet1.Cells(39, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprPLAccount_Sheet1.Cells(40, 6).Value))
        textWriter.WriteEndElement()

        ' StaffWelfareExp through Advertisement are plain children of DebitsToPL, read from
        ' consecutive rows 41 to 46.
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprPLAccount_Sheet1.Cells(41, 6).Value))

        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprPLAccount_Sheet1.Cells(42, 6).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprPLAccount_Sheet1.Cells(43, 6).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprPLAccount_Sheet1.Cells(44, 6).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprPLAccount_Sheet1.Cells(45, 6).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprPLAccount_Sheet1.Cells(46, 6).Value))

        ' The commission, royalty and professional blocks share one shape: a non-resident row, an
        ' others row and a total row, each block starting one row after the previous block's
        ' total.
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

        ' RatesTaxesPays wraps an ExciseCustomsVAT element that, unlike the trading versions,
        ' includes a Cess element from row 74; both levels close with the two WriteEndElement
        ' calls below.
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
        ' Each dtPL_OthEx row becomes an OtherExpensesDtls element written before the
        ' OtherExpenses figure from row 82, which is not the sum of those rows.
        For i = 0 To dtPL_OthEx.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", dtPL_OthEx.Rows(i)("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_OthEx.Rows(i)("Col2").ToString()))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprPLAccount_Sheet1.Cells(82, 6).Value))

        ' BadDebtDtls groups two repeated lists (by PAN, then without PAN) followed by the rows 85
        ' and 86 amounts; it closes before the provision elements.
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        For i = 0 To dtPL_BadD.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            ' The PAN text is upper-cased with UCase before writing, so "abcde1234f" is written as
            ' "ABCDE1234F".
            textWriter.WriteElementString(STRVAR & "PAN", UCase(dtPL_BadD.Rows(i)("Col1").ToString()))
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_BadD.Rows(i)("Col2").ToString()))
            textWriter.WriteEndElement()

        Next


        ' Each dtPL_OthBadD row holds ten columns: a name, address parts, a state, a country, a
        ' postal code and an amount in Col10.
        For i = 0 To dtPL_OthBadD.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OthersPANNotAvlblDtl")
            textWriter.WriteElementString(STRVAR & "Name", dtPL_OthBadD.Rows(i)("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "FlatDoorBlockNumber", dtPL_OthBadD.Rows(i)("Col2").ToString())
            ' Building name and road are optional: when Col3 or Col4 is an empty string the
            ' element is left out, whereas the other address elements are always written, even
            ' when blank.
            If dtPL_OthBadD.Rows(i)("Col3").ToString() <> "" Then
                textWriter.WriteElementString(STRVAR & "PremisesBuildingName", dtPL_OthBadD.Rows(i)("Col3").ToString())
            End If
            If dtPL_OthBadD.Rows(i)("Col4").ToString() <> "" Then
                textWriter.WriteElementString(STRVAR & "RoadStreetPostOffice", dtPL_OthBadD.Rows(i)("Col4").ToString())
            End If
            textWriter.WriteElementString(STRVAR & "AreaLocality", dtPL_OthBadD.Rows(i)("Col5").ToString())
            textWriter.WriteElementString(STRVAR & "TownCityDistrict", dtPL_OthBadD.Rows(i)("Col6").ToString())
            ' The state text from Col7 passes through EncodeState before being written as
            ' StateCode.
            textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(dtPL_OthBadD.Rows(i)("Col7").ToString()))
            ' When Col8 contains a hyphen, the country code is the text after the first hyphen:
            ' "X-12" gives "12", and "A-B-C" gives only "B".
            If dtPL_OthBadD.Rows(i)("Col8").ToString().Contains("-") Then
                textWriter.WriteElementString(STRVAR & "CountryCode", dtPL_OthBadD.Rows(i)("Col8").ToString().Split("-"c)(1))
            Else
                ' Any Col8 text without a hyphen, including an empty string, writes the fixed code
                ' "91".
                textWriter.WriteElementString(STRVAR & "CountryCode", "91")
            End If

            If dtPL_OthBadD.Rows(i)("Col9").ToString() = "State outside India" Then
                textWriter.WriteElementString(STRVAR & "ZipCode", dtPL_OthBadD.Rows(i)("Col9").ToString())
            Else
                textWriter.WriteElementString(STRVAR & "PinCode", dtPL_OthBadD.Rows(i)("Col9").ToString())
            End If
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPL_OthBadD.Rows(i)("Col10").ToString()))
            textWriter.WriteEndElement()
        Next

        ' OthersAmtLt1Lakh and BadDebt are single sheet rows 85 and 86 written after both repeated
        ' lists; rows 83 and 84 are not read.
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprPLAccount_Sheet1.Cells(85, 6).Value))

        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprPLAccount_Sheet1.Cells(86, 6).Value))

        ' Closes BadDebtDtls; the provision and PBIDTA elements that follow are back at the
        ' DebitsToPL level.
        textWriter.WriteEndElement()

        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprPLAccount_Sheet1.Cells(87, 6).Value))
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprPLAccount_Sheet1.Cells(88, 6).Value))
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprPLAccount_Sheet1.Cells(89, 6).Value))
        ' InterestExpdrtDtls takes rows 91 to 93, with row 93 written as InterestExpdr; row 90 is
        ' not read.
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprPLAccount_Sheet1.Cells(91, 6).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprPLAccount_Sheet1.Cells(92, 6).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprPLAccount_Sheet1.Cells(93, 6).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprPLAccount_Sheet1.Cells(94, 6).Value))
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprPLAccount_Sheet1.Cells(95, 6).Value))
        ' Closes DebitsToPL, so PBT from row 95 is its last child.
        textWriter.WriteEndElement()
        ' TaxProvAppr is a sibling of DebitsToPL inside PARTA_PL and reads rows 96 to 102.
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprPLAccount_Sheet1.Cells(96, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprPLAccount_Sheet1.Cells(97, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprPLAccount_Sheet1.Cells(98, 6).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprPLAccount_Sheet1.Cells(99, 6).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprPLAccount_Sheet1.Cells(100, 6).Value))
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprPLAccount_Sheet1.Cells(101, 6).Value))
        textWriter.WriteElementString(STRVAR & "ProprietorAccBalTrf", Val(sprPLAccount_Sheet1.Cells(102, 6).Value))
        textWriter.WriteEndElement()
        ' Scans the business-activity rows up to NonEmptyRowCount and keeps those whose column 3
        ' text equals "44AD" exactly, so a "44ADA" row is not picked up here; the same sheet is
        ' scanned twice more below, once for "44ADA" and once for "44AE".
        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44AD" Then
                textWriter.WriteStartElement(STRVAR & "NatOfBus44AD")
                ' Name, code and description come from the raw Value of columns 1, 0 and 2,
                ' without Val, so codes and descriptions keep their text form.
                textWriter.WriteElementString(STRVAR & "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(STRVAR & "CodeAD", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(STRVAR & "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next


        ' The 44AD block reads rows 104 to 110, and the 6Per and 8Per elements (rows 108 and 109)
        ' are written after the total from row 110; row 107 is not read.
        textWriter.WriteStartElement(STRVAR & "PersumptiveInc44AD")
        textWriter.WriteElementString(STRVAR & "GrsTrnOverOrReceipt", Val(sprPLAccount_Sheet1.Cells(106, 6).Value))
        ' For a non-resident, the breakdown is written only when at least one of rows 104, 105 or
        ' 110 is above 0; with all three at 0 or blank, just GrsTrnOverOrReceipt and a
        ' TotPersumptiveInc44AD of 0 are written.
        If cboResStatus.Text = "Non-Resident" Then
            If Val(sprPLAccount_Sheet1.Cells(104, 6).Value) > 0 Or Val(sprPLAccount_Sheet1.Cells(105, 6).Value) > 0 Or Val(sprPLAccount_Sheet1.Cells(110, 6).Value) > 0 Then
                textWriter.WriteElementString(STRVAR & "GrsTrnOverBank", Val(sprPLAccount_Sheet1.Cells(104, 6).Value))
                textWriter.WriteElementString(STRVAR & "GrsTrnOverAnyOthMode", Val(sprPLAccount_Sheet1.Cells(105, 6).Value))
                textWriter.WriteElementString(STRVAR & "TotPersumptiveInc44AD", Val(sprPLAccount_Sheet1.Cells(110, 6).Value))
                textWriter.WriteElementString(STRVAR & "PersumptiveInc44AD6Per", Val(sprPLAccount_Sheet1.Cells(108, 6).Value))
                textWriter.WriteElementString(STRVAR & "PersumptiveInc44AD8Per", Val(sprPLAccount_Sheet1.Cells(109, 6).Value))
            Else
                textWriter.WriteElementString(STRVAR & "TotPersumptiveInc44AD", Val(sprPLAccount_Sheet1.Cells(110, 6).Value))
            End If
        Else
            ' Any residential status other than the exact text "Non-Resident" always writes all
            ' five elements, zero or not.
            textWriter.WriteElementString(STRVAR & "GrsTrnOverBank", Val(sprPLAccount_Sheet1.Cells(104, 6).Value))
            textWriter.WriteElementString(STRVAR & "GrsTrnOverAnyOthMode", Val(sprPLAccount_Sheet1.Cells(105, 6).Value))
            textWriter.WriteElementString(STRVAR & "TotPersumptiveInc44AD", Val(sprPLAccount_Sheet1.Cells(110, 6).Value))
            textWriter.WriteElementString(STRVAR & "PersumptiveInc44AD6Per", Val(sprPLAccount_Sheet1.Cells(108, 6).Value))
            textWriter.WriteElementString(STRVAR & "PersumptiveInc44AD8Per", Val(sprPLAccount_Sheet1.Cells(109, 6).Value))
        End If
        textWriter.WriteEndElement()

        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44ADA" Then
                textWriter.WriteStartElement(STRVAR & "NatOfBus44ADA")
                textWriter.WriteElementString(STRVAR & "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(STRVAR & "CodeADA", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(STRVAR & "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next


        ' The 44ADA block holds only the gross receipt (row 112) and its total (row 113), with no
        ' mode-wise split.
        textWriter.WriteStartElement(STRVAR & "PersumptiveInc44ADA")
        textWriter.WriteElementString(STRVAR & "GrsReceipt", Val(sprPLAccount_Sheet1.Cells(112, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotPersumptiveInc44ADA", Val(sprPLAccount_Sheet1.Cells(113, 6).Value))
        textWriter.WriteEndElement()

        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44AE" Then
                textWriter.WriteStartElement(STRVAR & "NatOfBus44AE")
                textWriter.WriteElementString(STRVAR & "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(STRVAR & "CodeAE", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(STRVAR & "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next
        ' Both running totals are cleared just before the 44AE loop; the assignment to i has no
        ' lasting effect because the For statement sets i again.
        i = 0
        TotalPersumptiveIndAdAE = 0
        TotalMonthsIndAdAE = 0

        ' One GoodsDtlsUs44AE element per row of dtPL_44AE; columns 1 to 5 are written as text
        ' without Val, so an empty cell gives an empty element.
        For i = 0 To dtPL_44AE.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "GoodsDtlsUs44AE")
            textWriter.WriteElementString(STRVAR & "RegNumberGoodsCarriage", dtPL_44AE.Rows(i)("Col1").ToString())
            textWriter.WriteElementString(STRVAR & "OwnedLeasedHiredFlag", dtPL_44AE.Rows(i)("Col2").ToString())
            textWriter.WriteElementString(STRVAR & "TonnageCapacity", dtPL_44AE.Rows(i)("Col3").ToString())
            textWriter.WriteElementString(STRVAR & "HoldingPeriod", dtPL_44AE.Rows(i)("Col4").ToString())
            textWriter.WriteElementString(STRVAR & "PresumptiveIncome", dtPL_44AE.Rows(i)("Col5").ToString())
            ' The income total is summed through Val while the per-row element holds the raw text,
            ' so rows with "5000" and "7500" give 12500, and a blank row adds 0.
            TotalPersumptiveIndAdAE = TotalPersumptiveIndAdAE + Val(dtPL_44AE.Rows(i)("Col5").ToString())
            ' Months are summed through Val and stored back into the Int16: rows of "12" and "8"
            ' give 20, and a fractional sum such as 12.5 is rounded (to 12) when it is stored.
            TotalMonthsIndAdAE = TotalMonthsIndAdAE + Val(dtPL_44AE.Rows(i)("Col4").ToString())
            textWriter.WriteEndElement()
        Next
        ' These totals are computed in this routine rather than read from a sheet; with an empty
        ' table both are 0.
        textWriter.WriteElementString(STRVAR & "TotalNumOfMonths", TotalMonthsIndAdAE.ToString())
        ' The same Double total is written twice, under TotalPrsumptvIncUs44EGoods and
        ' TotalPrsumptvIncUs44E.
        textWriter.WriteElementString(STRVAR & "TotalPrsumptvIncUs44EGoods", TotalPersumptiveIndAdAE)
        textWriter.WriteElementString(STRVAR & "TotalPrsumptvIncUs44E", TotalPersumptiveIndAdAE)

        ' NoBooksOfAccPL reads rows 116 to 121 for the first group and rows 123 to 128 for the Prf
        ' group; row 122 is skipped, and row 129 holds the TotBusinessProfession figure.
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprPLAccount_Sheet1.Cells(116, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptAccPayeeOrBankMode", Val(sprPLAccount_Sheet1.Cells(117, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptOtherMode", Val(sprPLAccount_Sheet1.Cells(118, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(119, 6).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", Val(sprPLAccount_Sheet1.Cells(120, 6).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprPLAccount_Sheet1.Cells(121, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrossReceiptPrf", Val(sprPLAccount_Sheet1.Cells(123, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptAccPayeeOrBankModePrf", Val(sprPLAccount_Sheet1.Cells(124, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptOtherModePrf", Val(sprPLAccount_Sheet1.Cells(125, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfitPrf", Val(sprPLAccount_Sheet1.Cells(126, 6).Value))
        textWriter.WriteElementString(STRVAR & "ExpensesPrf", Val(sprPLAccount_Sheet1.Cells(127, 6).Value))
        textWriter.WriteElementString(STRVAR & "NetProfitPrf", Val(sprPLAccount_Sheet1.Cells(128, 6).Value))
        textWriter.WriteElementString(STRVAR & "TotBusinessProfession", Val(sprPLAccount_Sheet1.Cells(129, 6).Value))
        textWriter.WriteEndElement()
        ' These four elements come after NoBooksOfAccPL closes, so they are direct children of
        ' PARTA_PL, read from rows 131 to 134.
        textWriter.WriteElementString(STRVAR & "TurnverFrmSpecActivity", Val(sprPLAccount_Sheet1.Cells(131, 6).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprPLAccount_Sheet1.Cells(132, 6).Value))
        textWriter.WriteElementString(STRVAR & "Expenditure", Val(sprPLAccount_Sheet1.Cells(133, 6).Value))
        textWriter.WriteElementString(STRVAR & "NetIncomeFrmSpecActivity", Val(sprPLAccount_Sheet1.Cells(134, 6).Value))

        ' Closes PARTA_PL, which leaves the writer at the depth it had when the routine was
        ' called.
        textWriter.WriteEndElement()
    End Sub
End Class
