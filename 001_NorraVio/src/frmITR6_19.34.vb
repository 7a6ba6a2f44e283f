' Writes a manufacturing account, a trading account and a profit and loss section into XML through
' the caller's XmlTextWriter. The profit and loss section also covers other comprehensive income,
' 44AE vehicles and the no-books figures. The single method reads fixed cells from column 5 of the
' form's sheets, turns amounts into numbers with Val, and writes them in the element order the
' output needs, which is often not the sheet's row order. Repeating detail comes from DataTables
' with columns named Col1, Col2 and so on, and each table row becomes one child element. Every
' element the method opens it also closes, so the writer ends at the depth where it started.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits Form

    ''' <summary>
    ''' STRVAR is put in front of every element name, so with "p:" the first element is named
    ''' "p:ManufacturingAccountIndAS". The three top-level elements written here are siblings, so
    ''' the caller must already have a parent element open on textWriter, and it is left inside that
    ''' same parent afterwards. Amounts pass through Val, so a blank or non-numeric entry becomes 0
    ''' instead of failing, and text such as "12abc" yields 12.
    ''' </summary>
    Private Sub GeneratePARTA_PL_IAS(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String, ByVal dtBSIAS As DataTable)

        '******** ManufacturingAccountIndAS******************
        textWriter.WriteStartElement(STRVAR & "ManufacturingAccountIndAS")
        '////OpeningInventory///
        textWriter.WriteStartElement(STRVAR & "OpeningInventory")
        ' Manufacturing figures come from sprManu_Ac_Ind_Sheet1, always column 5, at fixed row
        ' positions, so inserting or moving a row in that sheet shifts every figure written below
        ' it.
        textWriter.WriteElementString(STRVAR & "OpngStckRawMat", Val(sprManu_Ac_Ind_Sheet1.Cells(1, 5).Value))
        textWriter.WriteElementString(STRVAR & "OpngStckWrkinPrgrs", Val(sprManu_Ac_Ind_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "OpngInvntryTotal", Val(sprManu_Ac_Ind_Sheet1.Cells(3, 5).Value))
        '//////////////////////////////
        textWriter.WriteElementString(STRVAR & "Purchases", Val(sprManu_Ac_Ind_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "DirectWages", Val(sprManu_Ac_Ind_Sheet1.Cells(5, 5).Value))
        ' DirectExpenses is read from row 10 but written ahead of the row 7 to 9 items; element
        ' order follows the output layout, so reordering these calls changes the XML even though
        ' the values stay the same.
        textWriter.WriteElementString(STRVAR & "DirectExpenses", Val(sprManu_Ac_Ind_Sheet1.Cells(10, 5).Value))
        textWriter.WriteElementString(STRVAR & "CarriageInward", Val(sprManu_Ac_Ind_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "PowerAndFuel", Val(sprManu_Ac_Ind_Sheet1.Cells(8, 5).Value))
        textWriter.WriteElementString(STRVAR & "OthDirectExpenses", Val(sprManu_Ac_Ind_Sheet1.Cells(9, 5).Value))
        ' Row 11 is not read; the indirect factory costs run from row 12 to the overhead total at
        ' row 18, and row 19 holds the overall debit total.
        textWriter.WriteElementString(STRVAR & "IndirectWages", Val(sprManu_Ac_Ind_Sheet1.Cells(12, 5).Value))
        textWriter.WriteElementString(STRVAR & "FactoryRentAndRates", Val(sprManu_Ac_Ind_Sheet1.Cells(13, 5).Value))
        textWriter.WriteElementString(STRVAR & "FactoryInsurance", Val(sprManu_Ac_Ind_Sheet1.Cells(14, 5).Value))
        textWriter.WriteElementString(STRVAR & "FactoryFuelAndPower", Val(sprManu_Ac_Ind_Sheet1.Cells(15, 5).Value))
        textWriter.WriteElementString(STRVAR & "FactoryGeneralExpenses", Val(sprManu_Ac_Ind_Sheet1.Cells(16, 5).Value))
        textWriter.WriteElementString(STRVAR & "DeprctnOfFactoryMachinery", Val(sprManu_Ac_Ind_Sheet1.Cells(17, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotalFactoryOverheads", Val(sprManu_Ac_Ind_Sheet1.Cells(18, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotalDebtsManfctrngAcc", Val(sprManu_Ac_Ind_Sheet1.Cells(19, 5).Value))
        ' This WriteEndElement closes OpeningInventory, the innermost open element, so every
        ' element from OpngStckRawMat through TotalDebtsManfctrngAcc is written inside it;
        ' ManufacturingAccountIndAS stays open and receives ClosingStock next.
        textWriter.WriteEndElement()
        '////////ClosingStock///////////
        textWriter.WriteStartElement(STRVAR & "ClosingStock")
        ' ClosingStock is a sibling of OpeningInventory inside ManufacturingAccountIndAS, filled
        ' from rows 21 to 23, with the total read as entered.
        textWriter.WriteElementString(STRVAR & "ClsngStckRawMaterial", Val(sprManu_Ac_Ind_Sheet1.Cells(21, 5).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckWrkInPrgrs", Val(sprManu_Ac_Ind_Sheet1.Cells(22, 5).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckTotal", Val(sprManu_Ac_Ind_Sheet1.Cells(23, 5).Value))
        textWriter.WriteEndElement()
        '///////////////////////////
        textWriter.WriteElementString(STRVAR & "CostOfGoodsPrdcd", Val(sprManu_Ac_Ind_Sheet1.Cells(24, 5).Value))
        ' Closing ManufacturingAccountIndAS here leaves CostOfGoodsPrdcd, taken as entered from
        ' row 24, as its last child; nothing in this method derives it from the opening, cost and
        ' closing figures.
        textWriter.WriteEndElement() ' ****End ManufacturingAccountIndAS

        '******** TradingAccountIndAS******************
        textWriter.WriteStartElement(STRVAR & "TradingAccountIndAS")
        ' Trading figures come from spr_Trading_Ind_Sheet1, column 5, starting at row 2; rows 0
        ' and 1 are not read.
        textWriter.WriteElementString(STRVAR & "SaleOfGoods", Val(spr_Trading_Ind_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "SaleOfServices", Val(spr_Trading_Ind_Sheet1.Cells(3, 5).Value))
        '//////////OtherOperatingRevenueDtls//////////////
        For i = 0 To dtPLIAS_TR_OOR.Rows.Count - 1
            ' One OtherOperatingRevenueDtls element is written per row of dtPLIAS_TR_OOR, with
            ' Col1 as the name text and Col2 through Val as the amount. An empty table writes
            ' none, and the output goes straight on to OperatingRevenueTotal.
            textWriter.WriteStartElement(STRVAR & "OtherOperatingRevenueDtls")
            textWriter.WriteElementString(STRVAR & "OperatingRevenueName", dtPLIAS_TR_OOR.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "OperatingRevenueAmt", Val(dtPLIAS_TR_OOR.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        '/////////////////////////////////
        textWriter.WriteElementString(STRVAR & "OperatingRevenueTotal", Val(spr_Trading_Ind_Sheet1.Cells(4, 5).Value))
        ' The revenue totals are taken as entered from rows 4 to 6; the method never adds up the
        ' detail rows, so a changed input needs its sheet total to change with it.
        textWriter.WriteElementString(STRVAR & "SalesGrossReceiptsTotal", Val(spr_Trading_Ind_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "GrossRcptFromProfession", Val(spr_Trading_Ind_Sheet1.Cells(6, 5).Value))
        '//////////////ExciseCustomsVAT////////////
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        ' This ExciseCustomsVAT block, from rows 8 to 16, sits directly under TradingAccountIndAS.
        ' Elements of the same name are also written inside DutyTaxPay and inside RatesTaxesPays,
        ' so anything that finds them in the output by name alone must tell the three apart by
        ' their parent.
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(spr_Trading_Ind_Sheet1.Cells(8, 5).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(9, 5).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(spr_Trading_Ind_Sheet1.Cells(10, 5).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(11, 5).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(12, 5).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(13, 5).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(14, 5).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(spr_Trading_Ind_Sheet1.Cells(15, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(spr_Trading_Ind_Sheet1.Cells(16, 5).Value))
        textWriter.WriteEndElement()
        '///////////////////////////////////
        textWriter.WriteElementString(STRVAR & "TotRevenueFrmOperations", Val(spr_Trading_Ind_Sheet1.Cells(17, 5).Value))
        textWriter.WriteElementString(STRVAR & "ClsngStckOfFinishedStcks", Val(spr_Trading_Ind_Sheet1.Cells(18, 5).Value))
        textWriter.WriteElementString(STRVAR & "TardingAccTotCred", Val(spr_Trading_Ind_Sheet1.Cells(19, 5).Value))
        textWriter.WriteElementString(STRVAR & "OpngStckOfFinishedStcks", Val(spr_Trading_Ind_Sheet1.Cells(20, 5).Value))
        textWriter.WriteElementString(STRVAR & "Purchases", Val(spr_Trading_Ind_Sheet1.Cells(21, 5).Value))
        ' DirectExpenses comes from row 26 yet is written before the row 23 to 25 items;
        ' TotOthDirectExpenses is row 25 and precedes the free-form OtherDirectExpenses rows.
        textWriter.WriteElementString(STRVAR & "DirectExpenses", Val(spr_Trading_Ind_Sheet1.Cells(26, 5).Value))
        textWriter.WriteElementString(STRVAR & "CarriageInward", Val(spr_Trading_Ind_Sheet1.Cells(23, 5).Value))
        textWriter.WriteElementString(STRVAR & "PowerAndFuel", Val(spr_Trading_Ind_Sheet1.Cells(24, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotOthDirectExpenses", Val(spr_Trading_Ind_Sheet1.Cells(25, 5).Value))
        '//////////OtherDirectExpenses///////////////
        For i = 0 To dtPLIAS_TR_ODE.Rows.Count - 1
            ' Each dtPLIAS_TR_ODE row becomes an OtherDirectExpenses element at the
            ' TradingAccountIndAS level, holding the nature text from Col1 and the Val of Col2.
            textWriter.WriteStartElement(STRVAR & "OtherDirectExpenses")
            textWriter.WriteElementString(STRVAR & "NatureOfDirectExpense", dtPLIAS_TR_ODE.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPLIAS_TR_ODE.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        '/////////////////////////////////////////////

        '////////////DutyTaxPay/////////////////
        textWriter.WriteStartElement(STRVAR & "DutyTaxPay")
        '//////ExciseCustomsVAT
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        ' DutyTaxPay wraps its own ExciseCustomsVAT, from rows 28 to 39, with customs,
        ' countervailing and special additional duty placed before the same tax items the sales
        ' block carries.
        textWriter.WriteElementString(STRVAR & "CustomDuty", Val(spr_Trading_Ind_Sheet1.Cells(28, 5).Value))
        textWriter.WriteElementString(STRVAR & "CounterVailDuty", Val(spr_Trading_Ind_Sheet1.Cells(29, 5).Value))
        textWriter.WriteElementString(STRVAR & "SplAddDuty", Val(spr_Trading_Ind_Sheet1.Cells(30, 5).Value))
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(spr_Trading_Ind_Sheet1.Cells(31, 5).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(32, 5).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(spr_Trading_Ind_Sheet1.Cells(33, 5).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(34, 5).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(35, 5).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(36, 5).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(spr_Trading_Ind_Sheet1.Cells(37, 5).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(spr_Trading_Ind_Sheet1.Cells(38, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(spr_Trading_Ind_Sheet1.Cells(39, 5).Value))
        ' This call and the next close ExciseCustomsVAT and then DutyTaxPay, in that order;
        ' leaving either out would nest GoodsCostPrdcdFrmMA and everything after it one level too
        ' deep.
        textWriter.WriteEndElement()
        '/////////////////////////////////////
        textWriter.WriteEndElement()
        '//////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "GoodsCostPrdcdFrmMA", Val(spr_Trading_Ind_Sheet1.Cells(40, 5).Value))
        ' Gross profit and the intraday pair come from rows 41 to 43. GoodsCostPrdcdFrmMA, just
        ' above, is read from the trading sheet's row 40 and is not copied here from the
        ' manufacturing sheet's CostOfGoodsPrdcd.
        textWriter.WriteElementString(STRVAR & "GrossProfitFrmBusProf", Val(spr_Trading_Ind_Sheet1.Cells(41, 5).Value))
        textWriter.WriteElementString(STRVAR & "IntradayTradingTurnOver", Val(spr_Trading_Ind_Sheet1.Cells(42, 5).Value))
        textWriter.WriteElementString(STRVAR & "IntradayTradingIncome", Val(spr_Trading_Ind_Sheet1.Cells(43, 5).Value))
        textWriter.WriteEndElement() ' ****End TradingAccountIndAS

        '********** PL ************************************
        textWriter.WriteStartElement(STRVAR & "PARTA_PLIndAS")
        Dim irow As Integer = 6
        '//////////////CreditsToPL//////////////////////
        textWriter.WriteStartElement(STRVAR & "CreditsToPL")
        ' Profit and loss figures come from sprIndPL_Sheet1, column 5, starting with row 0 for the
        ' gross profit carried from the trading account; row 1 is not read.
        textWriter.WriteElementString(STRVAR & "GrossProfitTrnsfFrmTrdAcc", Val(sprIndPL_Sheet1.Cells(0, 5).Value))
        '//////////////OthIncome///////////////////////
        textWriter.WriteStartElement(STRVAR & "OthIncome")
        ' OthIncome holds rows 2 to 11 first, then the free-form OtherIncDtls rows, then the misc
        ' and total cells from rows 12 and 13, in that fixed order.
        textWriter.WriteElementString(STRVAR & "RentInc", Val(sprIndPL_Sheet1.Cells(2, 5).Value))
        textWriter.WriteElementString(STRVAR & "Comissions", Val(sprIndPL_Sheet1.Cells(3, 5).Value))
        textWriter.WriteElementString(STRVAR & "Dividends", Val(sprIndPL_Sheet1.Cells(4, 5).Value))
        textWriter.WriteElementString(STRVAR & "InterestInc", Val(sprIndPL_Sheet1.Cells(5, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnSaleFixedAsset", Val(sprIndPL_Sheet1.Cells(6, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnInvChrSTT", Val(sprIndPL_Sheet1.Cells(7, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnOthInv", Val(sprIndPL_Sheet1.Cells(8, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCurrFluct", Val(sprIndPL_Sheet1.Cells(9, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnCnvInvntryToCapAsst", Val(sprIndPL_Sheet1.Cells(10, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProfitOnAgriIncome", Val(sprIndPL_Sheet1.Cells(11, 5).Value))
        '//////////////OtherIncDtls////////////////////
        For i = 0 To dtPLIAS_AOI.Rows.Count - 1
            ' dtPLIAS_AOI rows become OtherIncDtls children of OthIncome, placed between
            ' ProfitOnAgriIncome and MiscOthIncome; with no rows, nothing is written between them.
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "OthersDesc", dtPLIAS_AOI.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtPLIAS_AOI.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        '//////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "MiscOthIncome", Val(sprIndPL_Sheet1.Cells(12, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotOthIncome", Val(sprIndPL_Sheet1.Cells(13, 5).Value))
        textWriter.WriteEndElement()
        '//////////////////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "TotCreditsToPL", Val(sprIndPL_Sheet1.Cells(14, 5).Value))
        textWriter.WriteEndElement() '*****End CreditsToPL
        '///////////////////////////////////////////////
        textWriter.WriteStartElement(STRVAR & "DebitsToPL")
        ' DebitsToPL, opened just above, holds DebitPlAcnt for rows 15 to 95 and then TaxProvAppr.
        ' Rows 21, 35, 47, 51, 55, 70, 83, 84 and 90 are not read, and each detail group starts
        ' one row below one of them.
        textWriter.WriteStartElement(STRVAR & "DebitPlAcnt")
        textWriter.WriteElementString(STRVAR & "Freight", Val(sprIndPL_Sheet1.Cells(15, 5).Value))
        textWriter.WriteElementString(STRVAR & "ConsumptionOfStores", Val(sprIndPL_Sheet1.Cells(16, 5).Value))
        textWriter.WriteElementString(STRVAR & "PowerFuel", Val(sprIndPL_Sheet1.Cells(17, 5).Value))
        textWriter.WriteElementString(STRVAR & "RentExpdr", Val(sprIndPL_Sheet1.Cells(18, 5).Value))
        textWriter.WriteElementString(STRVAR & "RepairsBldg", Val(sprIndPL_Sheet1.Cells(19, 5).Value))
        textWriter.WriteElementString(STRVAR & "RepairMach", Val(sprIndPL_Sheet1.Cells(20, 5).Value))
        '//////////EmployeeComp/////////////
        textWriter.WriteStartElement(STRVAR & "EmployeeComp")
        ' The EmployeeComp pay items use rows 22 to 31, and the total comes from row 32 as entered
        ' rather than as a sum.
        textWriter.WriteElementString(STRVAR & "SalsWages", Val(sprIndPL_Sheet1.Cells(22, 5).Value))
        textWriter.WriteElementString(STRVAR & "Bonus", Val(sprIndPL_Sheet1.Cells(23, 5).Value))
        textWriter.WriteElementString(STRVAR & "MedExpReimb", Val(sprIndPL_Sheet1.Cells(24, 5).Value))
        textWriter.WriteElementString(STRVAR & "LeaveEncash", Val(sprIndPL_Sheet1.Cells(25, 5).Value))
        textWriter.WriteElementString(STRVAR & "LeaveTravelBenft", Val(sprIndPL_Sheet1.Cells(26, 5).Value))
        textWriter.WriteElementString(STRVAR & "ContToSuperAnnFund", Val(sprIndPL_Sheet1.Cells(27, 5).Value))
        textWriter.WriteElementString(STRVAR & "ContToPF", Val(sprIndPL_Sheet1.Cells(28, 5).Value))
        textWriter.WriteElementString(STRVAR & "ContToGratFund", Val(sprIndPL_Sheet1.Cells(29, 5).Value))
        textWriter.WriteElementString(STRVAR & "ContToOthFund", Val(sprIndPL_Sheet1.Cells(30, 5).Value))
        textWriter.WriteElementString(STRVAR & "OthEmpBenftExpdr", Val(sprIndPL_Sheet1.Cells(31, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotEmployeeComp", Val(sprIndPL_Sheet1.Cells(32, 5).Value))
        ' The flag uses the cell's displayed Text, not its Value, and only the exact text "Yes"
        ' gives "Y"; a blank cell, "yes" or any other text writes "N". AmtPaidToNonRes from row 34
        ' is written whatever the flag is.
        If sprIndPL_Sheet1.Cells(33, 5).Text = "Yes" Then
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "Y")
        Else
            textWriter.WriteElementString(STRVAR & "AnyCompPaidToNonRes", "N")
        End If
        textWriter.WriteElementString(STRVAR & "AmtPaidToNonRes", Val(sprIndPL_Sheet1.Cells(34, 5).Value))

        ' Closing EmployeeComp here makes the non-resident flag and amount its last two children.
        textWriter.WriteEndElement()
        '//////////////////////////////////////////
        '/////////////Insurances//////////////////////
        textWriter.WriteStartElement(STRVAR & "Insurances")
        ' Insurances uses rows 36 to 40, the last being its total as entered.
        textWriter.WriteElementString(STRVAR & "MedInsur", Val(sprIndPL_Sheet1.Cells(36, 5).Value))
        textWriter.WriteElementString(STRVAR & "LifeInsur", Val(sprIndPL_Sheet1.Cells(37, 5).Value))
        textWriter.WriteElementString(STRVAR & "KeyManInsur", Val(sprIndPL_Sheet1.Cells(38, 5).Value))
        textWriter.WriteElementString(STRVAR & "OthInsur", Val(sprIndPL_Sheet1.Cells(39, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotInsurances", Val(sprIndPL_Sheet1.Cells(40, 5).Value))
        textWriter.WriteEndElement()
        '//////////////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "StaffWelfareExp", Val(sprIndPL_Sheet1.Cells(41, 5).Value))
        textWriter.WriteElementString(STRVAR & "Entertainment", Val(sprIndPL_Sheet1.Cells(42, 5).Value))
        textWriter.WriteElementString(STRVAR & "Hospitality", Val(sprIndPL_Sheet1.Cells(43, 5).Value))
        textWriter.WriteElementString(STRVAR & "Conference", Val(sprIndPL_Sheet1.Cells(44, 5).Value))
        textWriter.WriteElementString(STRVAR & "SalePromoExp", Val(sprIndPL_Sheet1.Cells(45, 5).Value))
        textWriter.WriteElementString(STRVAR & "Advertisement", Val(sprIndPL_Sheet1.Cells(46, 5).Value))
        '///////////CommissionExpdrDtls//////////////////////////////
        textWriter.WriteStartElement(STRVAR & "CommissionExpdrDtls")
        ' CommissionExpdrDtls, RoyalityDtls and ProfessionalConstDtls share one layout: three
        ' consecutive rows give NonResOtherCompany, Others and Total. Total is read rather than
        ' summed, so its value is whatever the sheet holds.
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(48, 5).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(49, 5).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprIndPL_Sheet1.Cells(50, 5).Value))
        textWriter.WriteEndElement() '***End CommissionExpdrDtls
        '////// RoyalityDtls///////////////////
        textWriter.WriteStartElement(STRVAR & "RoyalityDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(52, 5).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(53, 5).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprIndPL_Sheet1.Cells(54, 5).Value))
        textWriter.WriteEndElement() '***End RoyalityDtls
        '//////////////////////////////////////////////
        '///////////ProfessionalConstDtls///////////////////////
        textWriter.WriteStartElement(STRVAR & "ProfessionalConstDtls")
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(56, 5).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(57, 5).Value))
        textWriter.WriteElementString(STRVAR & "Total", Val(sprIndPL_Sheet1.Cells(58, 5).Value))
        textWriter.WriteEndElement() '***End ProfessionalConstDtls
        ' ///////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "HotelBoardLodge", Val(sprIndPL_Sheet1.Cells(59, 5).Value))
        ' Rows 59 to 69 are single amounts written directly under DebitPlAcnt, between the
        ' professional fee group and RatesTaxesPays.
        textWriter.WriteElementString(STRVAR & "TravelExp", Val(sprIndPL_Sheet1.Cells(60, 5).Value))
        textWriter.WriteElementString(STRVAR & "ForeignTravelExp", Val(sprIndPL_Sheet1.Cells(61, 5).Value))
        textWriter.WriteElementString(STRVAR & "ConveyanceExp", Val(sprIndPL_Sheet1.Cells(62, 5).Value))
        textWriter.WriteElementString(STRVAR & "TelephoneExp", Val(sprIndPL_Sheet1.Cells(63, 5).Value))
        textWriter.WriteElementString(STRVAR & "GuestHouseExp", Val(sprIndPL_Sheet1.Cells(64, 5).Value))
        textWriter.WriteElementString(STRVAR & "ClubExp", Val(sprIndPL_Sheet1.Cells(65, 5).Value))
        textWriter.WriteElementString(STRVAR & "FestivalCelebExp", Val(sprIndPL_Sheet1.Cells(66, 5).Value))
        textWriter.WriteElementString(STRVAR & "Scholarship", Val(sprIndPL_Sheet1.Cells(67, 5).Value))
        textWriter.WriteElementString(STRVAR & "Gift", Val(sprIndPL_Sheet1.Cells(68, 5).Value))
        textWriter.WriteElementString(STRVAR & "Donation", Val(sprIndPL_Sheet1.Cells(69, 5).Value))
        '/////////////RatesTaxesPays///////////////////
        textWriter.WriteStartElement(STRVAR & "RatesTaxesPays")
        ' RatesTaxesPays wraps a third ExciseCustomsVAT element, from rows 71 to 80. Unlike the
        ' trading account blocks, it has a Cess entry and no customs entries, and both wrappers
        ' close before AuditFee.
        textWriter.WriteStartElement(STRVAR & "ExciseCustomsVAT")
        textWriter.WriteElementString(STRVAR & "UnionExciseDuty", Val(sprIndPL_Sheet1.Cells(71, 5).Value))
        textWriter.WriteElementString(STRVAR & "ServiceTax", Val(sprIndPL_Sheet1.Cells(72, 5).Value))
        textWriter.WriteElementString(STRVAR & "VATorSaleTax", Val(sprIndPL_Sheet1.Cells(73, 5).Value))
        textWriter.WriteElementString(STRVAR & "Cess", Val(sprIndPL_Sheet1.Cells(74, 5).Value))
        textWriter.WriteElementString(STRVAR & "CentralGoodServiceTax", Val(sprIndPL_Sheet1.Cells(75, 5).Value))
        textWriter.WriteElementString(STRVAR & "StateGoodServiceTax", Val(sprIndPL_Sheet1.Cells(76, 5).Value))
        textWriter.WriteElementString(STRVAR & "IntegratedGoodServiceTax", Val(sprIndPL_Sheet1.Cells(77, 5).Value))
        textWriter.WriteElementString(STRVAR & "UnionTerrGoodServiceTax", Val(sprIndPL_Sheet1.Cells(78, 5).Value))
        textWriter.WriteElementString(STRVAR & "OthDutyTaxCess", Val(sprIndPL_Sheet1.Cells(79, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotExciseCustomsVAT", Val(sprIndPL_Sheet1.Cells(80, 5).Value))
        textWriter.WriteEndElement() '***End ExciseCustomsVAT
        textWriter.WriteEndElement() '***End RatesTaxesPays
        textWriter.WriteElementString(STRVAR & "AuditFee", Val(sprIndPL_Sheet1.Cells(81, 5).Value))
        '//////////////////////////////////////
        For i = 0 To dtPLIAS_OthEx.Rows.Count - 1
            ' dtPLIAS_OthEx rows are written as OtherExpensesDtls ahead of the OtherExpenses total
            ' from row 82; an empty table writes only the total.
            textWriter.WriteStartElement(STRVAR & "OtherExpensesDtls")
            textWriter.WriteElementString(STRVAR & "ExpenseNature", dtPLIAS_OthEx.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPLIAS_OthEx.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        '///////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "OtherExpenses", Val(sprIndPL_Sheet1.Cells(82, 5).Value))
        '/////////////////BadDebtDtls////////////////////////////////
        textWriter.WriteStartElement(STRVAR & "BadDebtDtls")
        '///////////////////BadDebtAmtDtls////////////////////////////
        For i = 0 To dtPLIAS_BadD.Rows.Count - 1
            ' Each dtPLIAS_BadD row gives one BadDebtAmtDtls element, with Col1 upper-cased by
            ' UCase, so "abcde" is written as "ABCDE", and with Col2 through Val. These come first
            ' inside BadDebtDtls, before the entries without a PAN.
            textWriter.WriteStartElement(STRVAR & "BadDebtAmtDtls")
            textWriter.WriteElementString(STRVAR & "PAN", UCase(dtPLIAS_BadD.Rows(i)("Col1").ToString))
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPLIAS_BadD.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        '/////////////////////////////////////////////////////////////
        '///////////////////OthersPANNotAvlblDtl////////////////////////////
        For i = 0 To dtPLIAS_OthBadD.Rows.Count - 1
            ' Each dtPLIAS_OthBadD row is one OthersPANNotAvlblDtl, with name and address in Col1
            ' to Col9 and the amount in Col10. Name, FlatDoorBlockNumber, AreaLocality and
            ' TownCityDistrict are written even when blank.
            textWriter.WriteStartElement(STRVAR & "OthersPANNotAvlblDtl")
            textWriter.WriteElementString(STRVAR & "Name", dtPLIAS_OthBadD.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "FlatDoorBlockNumber", dtPLIAS_OthBadD.Rows(i)("Col2").ToString)
            ' Building name and road are the only optional address parts. When Col3 or Col4 gives
            ' an empty string (a DBNull field also does through ToString), the element is left out
            ' rather than written empty.
            If dtPLIAS_OthBadD.Rows(i)("Col3").ToString <> "" Then _
            textWriter.WriteElementString(STRVAR & "PremisesBuildingName", dtPLIAS_OthBadD.Rows(i)("Col3").ToString)
            If dtPLIAS_OthBadD.Rows(i)("Col4").ToString <> "" Then _
            textWriter.WriteElementString(STRVAR & "RoadStreetPostOffice", dtPLIAS_OthBadD.Rows(i)("Col4").ToString)
            textWriter.WriteElementString(STRVAR & "AreaLocality", dtPLIAS_OthBadD.Rows(i)("Col5").ToString)
            textWriter.WriteElementString(STRVAR & "TownCityDistrict", dtPLIAS_OthBadD.Rows(i)("Col6").ToString)
            ' StateCode is whatever EncodeState returns for the Col7 text; Col7 is also compared
            ' below to choose the postal code element.
            textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(dtPLIAS_OthBadD.Rows(i)("Col7").ToString))
            ' When Col8 contains a hyphen, the text between the first hyphen and any second one
            ' becomes the code, so "X-12" gives "12" and "A-B-C" gives "B". With no hyphen,
            ' including a blank Col8, "91" is written.
            If dtPLIAS_OthBadD.Rows(i)("Col8").ToString.Contains("-") Then
                textWriter.WriteElementString(STRVAR & "CountryCode", dtPLIAS_OthBadD.Rows(i)("Col8").ToString.Split("-")(1))
            Else
                textWriter.WriteElementString(STRVAR & "CountryCode", "91")
            End If
            ' Only the exact Col7 text "State outside India" writes Col9 as ZipCode; any other
            ' text, or a blank, writes it as PinCode. Col9 is copied as text with no length check.
            If dtPLIAS_OthBadD.Rows(i)("Col7").ToString = "State outside India" Then
                textWriter.WriteElementString(STRVAR & "ZipCode", dtPLIAS_OthBadD.Rows(i)("Col9").ToString)  '5 or 9
            Else
                textWriter.WriteElementString(STRVAR & "PinCode", dtPLIAS_OthBadD.Rows(i)("Col9").ToString)  '5 or 9
            End If
            textWriter.WriteElementString(STRVAR & "Amount", Val(dtPLIAS_OthBadD.Rows(i)("Col10").ToString))
            textWriter.WriteEndElement()
        Next
        ' Rows 85 and 86 give the small-amount figure and the overall bad debt, both read as
        ' entered; the WriteEndElement after them closes BadDebtDtls.
        textWriter.WriteElementString(STRVAR & "OthersAmtLt1Lakh", Val(sprIndPL_Sheet1.Cells(85, 5).Value))
        textWriter.WriteElementString(STRVAR & "BadDebt", Val(sprIndPL_Sheet1.Cells(86, 5).Value))
        textWriter.WriteEndElement()
        '///////////////////////////////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "ProvForBadDoubtDebt", Val(sprIndPL_Sheet1.Cells(87, 5).Value))
        ' Rows 87 to 89 follow BadDebtDtls at the DebitPlAcnt level; PBIDTA is read from the
        ' sheet, not computed from the debits above it.
        textWriter.WriteElementString(STRVAR & "OthProvisionsExpdr", Val(sprIndPL_Sheet1.Cells(88, 5).Value))
        textWriter.WriteElementString(STRVAR & "PBIDTA", Val(sprIndPL_Sheet1.Cells(89, 5).Value))
        '////////////InterestExpdrtDtls/////////////////////////
        textWriter.WriteStartElement(STRVAR & "InterestExpdrtDtls")
        ' InterestExpdrtDtls follows the same three-row layout as the commission group, from rows
        ' 91 to 93, with InterestExpdr as the group total.
        textWriter.WriteElementString(STRVAR & "NonResOtherCompany", Val(sprIndPL_Sheet1.Cells(91, 5).Value))
        textWriter.WriteElementString(STRVAR & "Others", Val(sprIndPL_Sheet1.Cells(92, 5).Value))
        textWriter.WriteElementString(STRVAR & "InterestExpdr", Val(sprIndPL_Sheet1.Cells(93, 5).Value))
        textWriter.WriteEndElement() '***End InterestExpdrtDtls
        textWriter.WriteElementString(STRVAR & "DepreciationAmort", Val(sprIndPL_Sheet1.Cells(94, 5).Value))
        '///////////////////////////////////
        textWriter.WriteElementString(STRVAR & "PBT", Val(sprIndPL_Sheet1.Cells(95, 5).Value))
        ' Closing DebitPlAcnt after PBT places TaxProvAppr beside it inside DebitsToPL rather than
        ' within it.
        textWriter.WriteEndElement() ' ***End DebitPlAcnt
        textWriter.WriteStartElement(STRVAR & "TaxProvAppr")
        ' TaxProvAppr takes rows 96 to 100 and then Appropriations from rows 102 to 107, with row
        ' 101 not read. PartnerAccBalTrf from row 108 is written after Appropriations closes.
        textWriter.WriteElementString(STRVAR & "ProvForCurrTax", Val(sprIndPL_Sheet1.Cells(96, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProvDefTax", Val(sprIndPL_Sheet1.Cells(97, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProfitAfterTax", Val(sprIndPL_Sheet1.Cells(98, 5).Value))
        textWriter.WriteElementString(STRVAR & "BalBFPrevYr", Val(sprIndPL_Sheet1.Cells(99, 5).Value))
        textWriter.WriteElementString(STRVAR & "AmtAvlAppr", Val(sprIndPL_Sheet1.Cells(100, 5).Value))
        textWriter.WriteStartElement(STRVAR & "Appropriations")
        textWriter.WriteElementString(STRVAR & "TrfToReserves", Val(sprIndPL_Sheet1.Cells(102, 5).Value))
        textWriter.WriteElementString(STRVAR & "ProposedDividend", Val(sprIndPL_Sheet1.Cells(103, 5).Value))
        textWriter.WriteElementString(STRVAR & "TaxOnDividend", Val(sprIndPL_Sheet1.Cells(104, 5).Value))
        textWriter.WriteElementString(STRVAR & "AppropriationsCSR", Val(sprIndPL_Sheet1.Cells(105, 5).Value))
        textWriter.WriteElementString(STRVAR & "AnyOtherAppr", Val(sprIndPL_Sheet1.Cells(106, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotAppropriations", Val(sprIndPL_Sheet1.Cells(107, 5).Value))
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PartnerAccBalTrf", Val(sprIndPL_Sheet1.Cells(108, 5).Value))
        textWriter.WriteEndElement() ' ***End TaxProvAppr
        ' This third close in a row ends DebitsToPL; PARTA_PLIndAS stays open for the
        ' comprehensive income, 44AE and no-books sections.
        textWriter.WriteEndElement() ' ***End DebitsToPL
        '//////////////////////////////////////////////////////
        '////////////////OtherComprnsvInc///////////////////////////
        textWriter.WriteStartElement(STRVAR & "OtherComprnsvInc")

        ' ItemsNotReclsfdPnL takes rows 110 to 114, then the free-form rows, then rows 115 to 117;
        ' row 109 is not read.
        textWriter.WriteStartElement(STRVAR & "ItemsNotReclsfdPnL")
        textWriter.WriteElementString(STRVAR & "ChangesInSurplus", Val(sprIndPL_Sheet1.Cells(110, 5).Value))
        textWriter.WriteElementString(STRVAR & "ReMesDefinedBenftPlans", Val(sprIndPL_Sheet1.Cells(111, 5).Value))
        textWriter.WriteElementString(STRVAR & "EquityOCI", Val(sprIndPL_Sheet1.Cells(112, 5).Value))
        textWriter.WriteElementString(STRVAR & "FairValFVTPl", Val(sprIndPL_Sheet1.Cells(113, 5).Value))
        textWriter.WriteElementString(STRVAR & "ShareOfOtherComprInc", Val(sprIndPL_Sheet1.Cells(114, 5).Value))
        '/////////////////////////////////////////////////
        For i = 0 To dtPLIAS_ItemsNotRecls.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            ' The lower-case "col1" and "col2" still find the Col1 and Col2 columns, because
            ' DataTable looks up column names without regard to case when no two columns differ
            ' only in case.
            textWriter.WriteElementString(STRVAR & "OthersDesc", dtPLIAS_ItemsNotRecls.Rows(i)("col1").ToString)
            textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtPLIAS_ItemsNotRecls.Rows(i)("col2").ToString))
            textWriter.WriteEndElement()
        Next
        ' OthersTotal, IncomeTaxNotPnL and TotalNotPnL from rows 115 to 117 are read as entered
        ' after the free-form rows; none of them is summed here.
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(sprIndPL_Sheet1.Cells(115, 5).Value))
        '///////////////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "IncomeTaxNotPnL", Val(sprIndPL_Sheet1.Cells(116, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotalNotPnL", Val(sprIndPL_Sheet1.Cells(117, 5).Value))
        textWriter.WriteEndElement() ' *** End ItemsNotReclsfdPnL
        '//////////////////////////////////////////////////////
        textWriter.WriteStartElement(STRVAR & "ItemsReclsfdPnL")
        ' ItemsReclsfdPnL uses rows 119 to 122, with row 118 not read, followed by its own
        ' free-form rows and totals.
        textWriter.WriteElementString(STRVAR & "ExchangeDiff", Val(sprIndPL_Sheet1.Cells(119, 5).Value))
        textWriter.WriteElementString(STRVAR & "DebtsOCI", Val(sprIndPL_Sheet1.Cells(120, 5).Value))
        textWriter.WriteElementString(STRVAR & "EffecPortionGainnLoss", Val(sprIndPL_Sheet1.Cells(121, 5).Value))
        textWriter.WriteElementString(STRVAR & "ShareOCI", Val(sprIndPL_Sheet1.Cells(122, 5).Value))
        '////////////////////////////////////////////
        For i = 0 To dtPLIAS_ItemsRecls.Rows.Count - 1
            ' dtPLIAS_ItemsRecls rows use the same OtherIncDtls layout as the non-reclassified
            ' list but are written inside ItemsReclsfdPnL.
            textWriter.WriteStartElement(STRVAR & "OtherIncDtls")
            textWriter.WriteElementString(STRVAR & "OthersDesc", dtPLIAS_ItemsRecls.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "OthersAmount", Val(dtPLIAS_ItemsRecls.Rows(i)("Col2").ToString))
            textWriter.WriteEndElement()
        Next
        textWriter.WriteElementString(STRVAR & "OthersTotal", Val(sprIndPL_Sheet1.Cells(123, 5).Value))
        textWriter.WriteElementString(STRVAR & "IncomeTaxReclsPnL", Val(sprIndPL_Sheet1.Cells(124, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotalPnL", Val(sprIndPL_Sheet1.Cells(124, 5).Value))
        textWriter.WriteEndElement() '*** End ItemsReclsfdPnL
        '/////////////////////////////////////
        textWriter.WriteElementString(STRVAR & "TotalComprIncome", Val(sprIndPL_Sheet1.Cells(125, 5).Value))
        ' TotalComprIncome, from row 125, is written after both groups close, so it is the last
        ' child of OtherComprnsvInc.
        textWriter.WriteEndElement() '** End OtherComprnsvInc
        '/////////////////////////////////////////////////////////////////////
        For i = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            ' Sheet rows are scanned from 0 to NonEmptyRowCount - 1, and only rows whose column 3
            ' text is exactly "44AE" produce a NatOfBus44AE element, in sheet order. Columns 1, 0
            ' and 2 give name, code and description, passed as the cells' Value objects and turned
            ' into text by implicit conversion.
            If sprBusinessActivity_Sheet1.Cells(i, 3).Text = "44AE" Then
                textWriter.WriteStartElement(STRVAR & "NatOfBus44AE")
                textWriter.WriteElementString(STRVAR & "NameOfBusiness", sprBusinessActivity_Sheet1.Cells(i, 1).Value)
                textWriter.WriteElementString(STRVAR & "CodeAE", sprBusinessActivity_Sheet1.Cells(i, 0).Value)
                textWriter.WriteElementString(STRVAR & "Description", sprBusinessActivity_Sheet1.Cells(i, 2).Value)
                textWriter.WriteEndElement()
            End If
        Next
        '////////////////////////////////GoodsDtlsUs44AE////////////////////////
        i = 0
        Dim NumberOfMonths As Int16 = 0
        Dim PresumptiveInc As Double = 0
        ' Each dtPLIAS_44AE row becomes a GoodsDtlsUs44AE element, and the same pass builds the
        ' two totals written after the loop.
        For i = 0 To dtPLIAS_44AE.Rows.Count - 1
            textWriter.WriteStartElement(STRVAR & "GoodsDtlsUs44AE")
            ' Col1 to Col5 are written as entered text, so a value typed with a comma or another
            ' non-digit appears as typed, even though the totals below see only what Val can read.
            textWriter.WriteElementString(STRVAR & "RegNumberGoodsCarriage", dtPLIAS_44AE.Rows(i)("Col1").ToString)
            textWriter.WriteElementString(STRVAR & "OwnedLeasedHiredFlag", dtPLIAS_44AE.Rows(i)("Col2").ToString)
            textWriter.WriteElementString(STRVAR & "TonnageCapacity", dtPLIAS_44AE.Rows(i)("Col3").ToString)
            textWriter.WriteElementString(STRVAR & "HoldingPeriod", dtPLIAS_44AE.Rows(i)("Col4").ToString)
            textWriter.WriteElementString(STRVAR & "PresumptiveIncome", dtPLIAS_44AE.Rows(i)("Col5").ToString)
            ' The running totals use Val: Col5 values "90000" and "45000" give PresumptiveInc
            ' 135000, and Col4 values "12" and "6" give NumberOfMonths 18. Val stops at the first
            ' character it cannot read, so "1,200" adds only 1.
            PresumptiveInc = PresumptiveInc + Val(dtPLIAS_44AE.Rows(i)("Col5").ToString)
            ' Val returns a Double, so the sum is narrowed to Int16 on assignment. A fractional
            ' month count is rounded to a whole number, and a total above 32767 raises an
            ' OverflowException that ends the whole write.
            NumberOfMonths = NumberOfMonths + Val(dtPLIAS_44AE.Rows(i)("Col4").ToString)
            textWriter.WriteEndElement()
        Next
        ' The totals are written once after the loop, even when dtPLIAS_44AE is empty, which gives
        ' 0 months and 0 income.
        textWriter.WriteElementString(STRVAR & "TotalNumOfMonths", NumberOfMonths.ToString)
        textWriter.WriteElementString(STRVAR & "TotalPrsumptvIncUs44EGoods", PresumptiveInc)
        ' Val of txtSalRemrtnToPartnerFirm.Text is subtracted from the goods total: with 135000
        ' above and "20000" in the box, the element is 115000. A blank box subtracts 0, and a
        ' larger amount gives a negative figure.
        textWriter.WriteElementString(STRVAR & "TotalPrsumptvIncUs44E", PresumptiveInc - Val(txtSalRemrtnToPartnerFirm.Text))

        '///////////////////////////////////////////////////////////////
        '///////////////////////////NoBooksOfAccPL////////////////////////////////
        textWriter.WriteStartElement(STRVAR & "NoBooksOfAccPL")
        ' NoBooksOfAccPL takes rows 129 to 134 for business and 136 to 141 for the matching Prf
        ' figures, with row 135 not read. TotBusinessProfession from row 142 is read rather than
        ' added from the two net profits.
        textWriter.WriteElementString(STRVAR & "GrossReceipt", Val(sprIndPL_Sheet1.Cells(129, 5).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptAccPayeeOrBankMode", Val(sprIndPL_Sheet1.Cells(130, 5).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptOtherMode", Val(sprIndPL_Sheet1.Cells(131, 5).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfit", Val(sprIndPL_Sheet1.Cells(132, 5).Value))
        textWriter.WriteElementString(STRVAR & "Expenses", Val(sprIndPL_Sheet1.Cells(133, 5).Value))
        textWriter.WriteElementString(STRVAR & "NetProfit", Val(sprIndPL_Sheet1.Cells(134, 5).Value))

        textWriter.WriteElementString(STRVAR & "GrossReceiptPrf", Val(sprIndPL_Sheet1.Cells(136, 5).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptAccPayeeOrBankModePrf", Val(sprIndPL_Sheet1.Cells(137, 5).Value))
        textWriter.WriteElementString(STRVAR & "GrsRcptOtherModePrf", Val(sprIndPL_Sheet1.Cells(138, 5).Value))
        textWriter.WriteElementString(STRVAR & "GrossProfitPrf", Val(sprIndPL_Sheet1.Cells(139, 5).Value))
        textWriter.WriteElementString(STRVAR & "ExpensesPrf", Val(sprIndPL_Sheet1.Cells(140, 5).Value))
        textWriter.WriteElementString(STRVAR & "NetProfitPrf", Val(sprIndPL_Sheet1.Cells(141, 5).Value))
        textWriter.WriteElementString(STRVAR & "TotBusinessProfession", Val(sprIndPL_Sheet1.Cells(142, 5).Value))
        textWriter.WriteEndElement() '*** End NoBooksOfAccPL
        '///////////////////////////////////////////////////////////////
        textWriter.WriteEndElement() '** End PL

    End Sub
End Class
