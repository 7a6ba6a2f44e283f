' Saves the profit and loss figures for one assessee and financial year by replacing their
' FinIASPL row. The click handler deletes the stored row matching intAssesseeNo and strFY, then
' runs a select with the same key to get the table's column layout. It fills one new DataRow from
' column 6 of three grids: the manufacturing, trading and profit and loss sheets. The select text
' left in StrSql is passed to UpdateDataSet with the filled table, so the two must stay in step.
' Each grid row is tied to one table column by a fixed row number, so any change to a sheet's
' layout must be made in this mapping too.
Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports System.Data.OleDb

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click deletes and then writes the row again, so saving twice for the same assessee and
    ''' FY leaves one row, not two. Whatever the grids show at the moment of the click replaces what
    ''' was stored before.
    ''' </summary>
    Private Sub btnSavePl_19_Click(sender As Object, e As EventArgs) Handles btnSavePl_19.Click
        Dim i As Short
        ' Every value below is read from grid column 6 on all three sheets, so changing this one
        ' number moves the whole save to another column.
        i = 6
        ' The key values are joined into the SQL as quoted text. The delete and the select use the
        ' same two conditions, so the new row replaces exactly what was removed. If the conditions
        ' drift apart, old rows could remain beside the new one.
        StrSql = "Delete from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        RunSql(StrSql)
        ' This select runs after the delete, so it serves for its column layout. NewRow takes its
        ' schema from the returned table. StrSql keeps this text for the UpdateDataSet call at the
        ' end, so StrSql must not be reassigned in between.
        StrSql = "Select * from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        Dim plds As DataTable = GetTable(StrSql)
        Dim Pr As DataRow = plds.NewRow
        ' Pr!Name is shorthand for Pr("Name"), the DataRow string indexer. A name that is not a
        ' column of the returned table throws ArgumentException when the line runs, not when the
        ' code compiles. Both key fields are stored as strings.
        Pr!AssesseeNo = intAssesseeNo.ToString
        Pr!FY = strFY.ToString
        ' Val turns each cell into a Double. An empty cell gives 0, "1500" gives 1500, and parsing
        ' stops at the first character that cannot be part of a number, so "12abc" gives 12.
        ' Manufacturing sheet rows 1, 2, 4, 5, 7 to 9, 12 to 17, 21 and 22 are saved. Rows 3, 6,
        ' 10, 11 and 18 to 20 are not read here.
        Pr!OpeningStock = Val(sprManu_Ac_Ind_Sheet1.Cells(1, i).Value)
        Pr!OpeningStockWorkInProgress = Val(sprManu_Ac_Ind_Sheet1.Cells(2, i).Value)
        Pr!manu_Purchase = Val(sprManu_Ac_Ind_Sheet1.Cells(4, i).Value)
        Pr!manu_DirectWages = Val(sprManu_Ac_Ind_Sheet1.Cells(5, i).Value)
        Pr!manu_Carriageinward = Val(sprManu_Ac_Ind_Sheet1.Cells(7, i).Value)
        Pr!manu_Power = Val(sprManu_Ac_Ind_Sheet1.Cells(8, i).Value)
        Pr!manu_OtherDirect = Val(sprManu_Ac_Ind_Sheet1.Cells(9, i).Value)
        Pr!manu_Indirectwages = Val(sprManu_Ac_Ind_Sheet1.Cells(12, i).Value)
        Pr!manu_FactoryRent = Val(sprManu_Ac_Ind_Sheet1.Cells(13, i).Value)
        Pr!manu_FactoryInsu = Val(sprManu_Ac_Ind_Sheet1.Cells(14, i).Value)
        Pr!manu_FactoryFuel = Val(sprManu_Ac_Ind_Sheet1.Cells(15, i).Value)
        Pr!manu_FactoryGen = Val(sprManu_Ac_Ind_Sheet1.Cells(16, i).Value)
        Pr!manu_Depreciation = Val(sprManu_Ac_Ind_Sheet1.Cells(17, i).Value)
        Pr!ClosingStock = Val(sprManu_Ac_Ind_Sheet1.Cells(21, i).Value)
        Pr!ClosingStockWorkInProgress = Val(sprManu_Ac_Ind_Sheet1.Cells(22, i).Value)

        ' The trading sheet starts its mapping at row 2. Rows 1, 5, 7, 16, 17, 19, 22, 26, 27 and
        ' 39 to 41 are not read, so the values in those rows are never stored.
        Pr!GrossReceiptSales = Val(spr_Trading_Ind_Sheet1.Cells(2, i).Value)
        Pr!GrossReceiptService = Val(spr_Trading_Ind_Sheet1.Cells(3, i).Value)
        Pr!GrossReceiptRevenue = Val(spr_Trading_Ind_Sheet1.Cells(4, i).Value)
        Pr!GrossReceiptFinancial = Val(spr_Trading_Ind_Sheet1.Cells(6, i).Value)
        Pr!UnionExciseDuties = Val(spr_Trading_Ind_Sheet1.Cells(8, i).Value)
        Pr!ServiceTax = Val(spr_Trading_Ind_Sheet1.Cells(9, i).Value)
        Pr!VAT = Val(spr_Trading_Ind_Sheet1.Cells(10, i).Value)
        Pr!CGST = Val(spr_Trading_Ind_Sheet1.Cells(11, i).Value)
        Pr!SGST = Val(spr_Trading_Ind_Sheet1.Cells(12, i).Value)
        Pr!IGST = Val(spr_Trading_Ind_Sheet1.Cells(13, i).Value)
        Pr!UGST = Val(spr_Trading_Ind_Sheet1.Cells(14, i).Value)
        Pr!AnyOtherDuty = Val(spr_Trading_Ind_Sheet1.Cells(15, i).Value)
        ' Closing stock of finished goods comes from row 18, which is above opening stock in row
        ' 20. The order of the sheet, not the order of the table's columns, decides these row
        ' numbers.
        Pr!ClosingStockFinishedGood = Val(spr_Trading_Ind_Sheet1.Cells(18, i).Value)
        Pr!OpeningStockFinishedGood = Val(spr_Trading_Ind_Sheet1.Cells(20, i).Value)
        Pr!Purchases = Val(spr_Trading_Ind_Sheet1.Cells(21, i).Value)
        Pr!tra_Carriageinward = Val(spr_Trading_Ind_Sheet1.Cells(23, i).Value)
        Pr!tra_power = Val(spr_Trading_Ind_Sheet1.Cells(24, i).Value)
        Pr!tra_otherExpe = Val(spr_Trading_Ind_Sheet1.Cells(25, i).Value)
        Pr!CustomDuty = Val(spr_Trading_Ind_Sheet1.Cells(28, i).Value)
        Pr!CounterVailingDuty = Val(spr_Trading_Ind_Sheet1.Cells(29, i).Value)
        Pr!SpecialAdditionalDuty = Val(spr_Trading_Ind_Sheet1.Cells(30, i).Value)
        Pr!UnionExciseDutyOnPurchase = Val(spr_Trading_Ind_Sheet1.Cells(31, i).Value)
        Pr!ServiceTaxOnPurchase = Val(spr_Trading_Ind_Sheet1.Cells(32, i).Value)
        Pr!VATOnPurchase = Val(spr_Trading_Ind_Sheet1.Cells(33, i).Value)
        Pr!CGSTOnPurchase = Val(spr_Trading_Ind_Sheet1.Cells(34, i).Value)
        Pr!SGSTOnPurchase = Val(spr_Trading_Ind_Sheet1.Cells(35, i).Value)
        Pr!IGSTOnPurchase = Val(spr_Trading_Ind_Sheet1.Cells(36, i).Value)
        Pr!UGSTOnPurchase = Val(spr_Trading_Ind_Sheet1.Cells(37, i).Value)
        Pr!AnyOtherTaxPaid = Val(spr_Trading_Ind_Sheet1.Cells(38, i).Value)
        ' The intraday figures sit in rows 42 and 43, after the gap from row 39 to 41. They are
        ' the last trading sheet values saved.
        Pr!IntraDayTurnover = Val(spr_Trading_Ind_Sheet1.Cells(42, i).Value)
        Pr!IntraDayIncome = Val(spr_Trading_Ind_Sheet1.Cells(43, i).Value)

        ' The profit and loss sheet maps rows 2 to 141 with gaps. Rows such as 13, 14, 21, 32, 33,
        ' 35, 40, 47, 50, 51, 54, 55, 58, 70, 80, 86, 89, 90 and 93 are not read.
        Pr!Rent = Val(sprPLComp_19_Sheet1.Cells(2, i).Value)
        Pr!CommissionOthIncome = Val(sprPLComp_19_Sheet1.Cells(3, i).Value)
        Pr!Dividend = Val(sprPLComp_19_Sheet1.Cells(4, i).Value)
        Pr!Interest = Val(sprPLComp_19_Sheet1.Cells(5, i).Value)
        Pr!ProfitOnSaleOfFixedAsset = Val(sprPLComp_19_Sheet1.Cells(6, i).Value)
        Pr!ProfitOnSaleOnInvest = Val(sprPLComp_19_Sheet1.Cells(7, i).Value)
        Pr!ProfitOnSaleOfOtherInvestment = Val(sprPLComp_19_Sheet1.Cells(8, i).Value)
        Pr!ProfitOnCurrencyFluctuation = Val(sprPLComp_19_Sheet1.Cells(9, i).Value)
        Pr!Inv_FMV = Val(sprPLComp_19_Sheet1.Cells(10, i).Value)
        Pr!AgricultureIncome = Val(sprPLComp_19_Sheet1.Cells(11, i).Value)
        Pr!AnyOtherIncome = Val(sprPLComp_19_Sheet1.Cells(12, i).Value)
        Pr!Freight = Val(sprPLComp_19_Sheet1.Cells(15, i).Value)
        Pr!Consumption = Val(sprPLComp_19_Sheet1.Cells(16, i).Value)
        Pr!PowerAndFuel = Val(sprPLComp_19_Sheet1.Cells(17, i).Value)
        ' Rents (row 18) is a different column from Rent (row 2) read earlier. The two names
        ' differ only by the final s, so keep them apart when editing.
        Pr!Rents = Val(sprPLComp_19_Sheet1.Cells(18, i).Value)
        Pr!RepairsToBuilding = Val(sprPLComp_19_Sheet1.Cells(19, i).Value)
        Pr!RepairsToMachinery = Val(sprPLComp_19_Sheet1.Cells(20, i).Value)
        Pr!SalaryAndWages = Val(sprPLComp_19_Sheet1.Cells(22, i).Value)
        Pr!Bonus = Val(sprPLComp_19_Sheet1.Cells(23, i).Value)
        Pr!Reimbursement = Val(sprPLComp_19_Sheet1.Cells(24, i).Value)
        Pr!LeaveEncashment = Val(sprPLComp_19_Sheet1.Cells(25, i).Value)
        Pr!LeaveTravelBenefit = Val(sprPLComp_19_Sheet1.Cells(26, i).Value)
        Pr!ContributionToSuperAnnuation = Val(sprPLComp_19_Sheet1.Cells(27, i).Value)
        Pr!ContributionToRecgPF = Val(sprPLComp_19_Sheet1.Cells(28, i).Value)
        Pr!ContributionToGradutyFund = Val(sprPLComp_19_Sheet1.Cells(29, i).Value)
        Pr!ContributionToOtherFund = Val(sprPLComp_19_Sheet1.Cells(30, i).Value)
        Pr!AnyOtherBenefit = Val(sprPLComp_19_Sheet1.Cells(31, i).Value)
        Pr!FBTPaid = Val(sprPLComp_19_Sheet1.Cells(34, i).Value)
        Pr!MedicalInsurance = Val(sprPLComp_19_Sheet1.Cells(36, i).Value)
        Pr!LIP = Val(sprPLComp_19_Sheet1.Cells(37, i).Value)
        Pr!KeyMansInsurance = Val(sprPLComp_19_Sheet1.Cells(38, i).Value)
        Pr!OtherInsurance = Val(sprPLComp_19_Sheet1.Cells(39, i).Value)
        Pr!WorkExpences = Val(sprPLComp_19_Sheet1.Cells(41, i).Value)
        Pr!Entertainment = Val(sprPLComp_19_Sheet1.Cells(42, i).Value)
        Pr!Hospitality = Val(sprPLComp_19_Sheet1.Cells(43, i).Value)
        Pr!Conference = Val(sprPLComp_19_Sheet1.Cells(44, i).Value)
        Pr!SalesAndPromotion = Val(sprPLComp_19_Sheet1.Cells(45, i).Value)
        Pr!Advertisement = Val(sprPLComp_19_Sheet1.Cells(46, i).Value)
        Pr!Commission = Val(sprPLComp_19_Sheet1.Cells(48, i).Value)
        Pr!CommissionOthers = Val(sprPLComp_19_Sheet1.Cells(49, i).Value)
        Pr!RoyaltyNonResident = Val(sprPLComp_19_Sheet1.Cells(52, i).Value)
        Pr!RoyaltyOthers = Val(sprPLComp_19_Sheet1.Cells(53, i).Value)
        Pr!ProfessionalNonResident = Val(sprPLComp_19_Sheet1.Cells(56, i).Value)
        Pr!ProfessionalOthers = Val(sprPLComp_19_Sheet1.Cells(57, i).Value)
        Pr!HotelBoarding = Val(sprPLComp_19_Sheet1.Cells(59, i).Value)
        Pr!TravelingExpences = Val(sprPLComp_19_Sheet1.Cells(60, i).Value)
        Pr!TravelingExpencesInclude = Val(sprPLComp_19_Sheet1.Cells(61, i).Value)
        Pr!ConveyanceExpences = Val(sprPLComp_19_Sheet1.Cells(62, i).Value)
        Pr!TelephoneExpences = Val(sprPLComp_19_Sheet1.Cells(63, i).Value)
        Pr!GuestHouseExpences = Val(sprPLComp_19_Sheet1.Cells(64, i).Value)
        Pr!ClubExpences = Val(sprPLComp_19_Sheet1.Cells(65, i).Value)
        Pr!FestivalCelebrationExpences = Val(sprPLComp_19_Sheet1.Cells(66, i).Value)
        Pr!ScholarShip = Val(sprPLComp_19_Sheet1.Cells(67, i).Value)
        Pr!Gift = Val(sprPLComp_19_Sheet1.Cells(68, i).Value)
        Pr!Donation = Val(sprPLComp_19_Sheet1.Cells(69, i).Value)
        Pr!UnionExciseDutyTaxPaid = Val(sprPLComp_19_Sheet1.Cells(71, i).Value)
        Pr!ServiceTaxPaid = Val(sprPLComp_19_Sheet1.Cells(72, i).Value)
        Pr!VATPaid = Val(sprPLComp_19_Sheet1.Cells(73, i).Value)
        Pr!CessPaid = Val(sprPLComp_19_Sheet1.Cells(74, i).Value)
        Pr!CGSTPaid = Val(sprPLComp_19_Sheet1.Cells(75, i).Value)
        Pr!SGSTPaid = Val(sprPLComp_19_Sheet1.Cells(76, i).Value)
        Pr!IGSTPaid = Val(sprPLComp_19_Sheet1.Cells(77, i).Value)
        Pr!UGSTPaid = Val(sprPLComp_19_Sheet1.Cells(78, i).Value)
        Pr!AnyOtherRatePaid = Val(sprPLComp_19_Sheet1.Cells(79, i).Value)
        Pr!AuditFee = Val(sprPLComp_19_Sheet1.Cells(81, i).Value)
        Pr!OtherExpences = Val(sprPLComp_19_Sheet1.Cells(82, i).Value)
        Pr!BadDebts = Val(sprPLComp_19_Sheet1.Cells(83, i).Value)
        ' Three bad-debt values come from the three rows 83 to 85. They are stored as entered, and
        ' nothing here checks that they add up to each other.
        Pr!BadDebtsMoreThanLakh = Val(sprPLComp_19_Sheet1.Cells(84, i).Value)
        Pr!BadDebtsLessThanLakh = Val(sprPLComp_19_Sheet1.Cells(85, i).Value)
        Pr!ProvisionForBadDebts = Val(sprPLComp_19_Sheet1.Cells(87, i).Value)
        Pr!OtherProvision = Val(sprPLComp_19_Sheet1.Cells(88, i).Value)
        Pr!InterestAmount = Val(sprPLComp_19_Sheet1.Cells(91, i).Value)
        Pr!InterestOthers = Val(sprPLComp_19_Sheet1.Cells(92, i).Value)
        Pr!DepreciationAmount = Val(sprPLComp_19_Sheet1.Cells(94, i).Value)
        ' Totals such as ProfitBeforeTax and ProfitAfterTax are copied as the grid shows them.
        ' Nothing in this handler computes them again, so the sheet must already hold current
        ' totals when Save is clicked.
        Pr!ProfitBeforeTax = Val(sprPLComp_19_Sheet1.Cells(95, i).Value)
        Pr!ProvisionForCurrentTax = Val(sprPLComp_19_Sheet1.Cells(96, i).Value)
        Pr!ProfitForDeferredTax = Val(sprPLComp_19_Sheet1.Cells(97, i).Value)
        Pr!ProfitAfterTax = Val(sprPLComp_19_Sheet1.Cells(98, i).Value)
        Pr!BalanceBFFromPreviousYear = Val(sprPLComp_19_Sheet1.Cells(99, i).Value)
        Pr!TransferToReserveSurplus = Val(sprPLComp_19_Sheet1.Cells(102, i).Value)
        Pr!Proposeddividend = Val(sprPLComp_19_Sheet1.Cells(103, i).Value)
        Pr!taxondividend = Val(sprPLComp_19_Sheet1.Cells(104, i).Value)
        Pr!taxondividendearlyyrs = Val(sprPLComp_19_Sheet1.Cells(105, i).Value)
        Pr!AnyOtherApp = Val(sprPLComp_19_Sheet1.Cells(106, i).Value)
        ' The comprehensive income values come from rows 110 to 116 and 119 to 124. Rows 117 and
        ' 118 are not read, and the second block uses the suffix 2 to keep its column names
        ' distinct.
        Pr!ComprehensiveSurplus = Val(sprPLComp_19_Sheet1.Cells(110, i).Value)
        Pr!ComprehensiveRemeasurement = Val(sprPLComp_19_Sheet1.Cells(111, i).Value)
        Pr!ComprehensiveEquity = Val(sprPLComp_19_Sheet1.Cells(112, i).Value)
        Pr!ComprehensiveFairValue = Val(sprPLComp_19_Sheet1.Cells(113, i).Value)
        Pr!ComprehensiveShare = Val(sprPLComp_19_Sheet1.Cells(114, i).Value)
        Pr!ComprehensiveOtherExpenses = Val(sprPLComp_19_Sheet1.Cells(115, i).Value)
        Pr!ComprehensiveIncomeTax = Val(sprPLComp_19_Sheet1.Cells(116, i).Value)
        Pr!ComprehensiveExchange = Val(sprPLComp_19_Sheet1.Cells(119, i).Value)
        Pr!ComprehensiveDebit = Val(sprPLComp_19_Sheet1.Cells(120, i).Value)
        Pr!ComprehensiveEffective = Val(sprPLComp_19_Sheet1.Cells(121, i).Value)
        Pr!ComprehensiveOCIShare = Val(sprPLComp_19_Sheet1.Cells(122, i).Value)
        Pr!ComprehensiveOtherExpenses2 = Val(sprPLComp_19_Sheet1.Cells(123, i).Value)
        Pr!ComprehensiveIncomeTax2 = Val(sprPLComp_19_Sheet1.Cells(124, i).Value)
        ' The gross receipt and profession figures at the end of the sheet run from row 127 to row
        ' 141. This is the last block copied into the row.
        Pr!GrossReceiptInterest = Val(sprPLComp_19_Sheet1.Cells(127, i).Value)
        Pr!RegularBookGrossReceipt = Val(sprPLComp_19_Sheet1.Cells(129, i).Value)
        Pr!GrossReceiptsAcc = Val(sprPLComp_19_Sheet1.Cells(130, i).Value)
        Pr!GrossReceiptsOth = Val(sprPLComp_19_Sheet1.Cells(131, i).Value)
        Pr!RegularBookGrossProfit = Val(sprPLComp_19_Sheet1.Cells(132, i).Value)
        Pr!RegularBookExpenses = Val(sprPLComp_19_Sheet1.Cells(133, i).Value)
        Pr!RegularBookNetProfit = Val(sprPLComp_19_Sheet1.Cells(134, i).Value)
        Pr!PL_profe_gr_ac = Val(sprPLComp_19_Sheet1.Cells(137, i).Value)
        Pr!GrossReceiptsProfession = Val(sprPLComp_19_Sheet1.Cells(138, i).Value)
        Pr!GrossProfitProfession = Val(sprPLComp_19_Sheet1.Cells(139, i).Value)
        Pr!ExpencesPYProfession = Val(sprPLComp_19_Sheet1.Cells(140, i).Value)
        Pr!NetProfitPYProfession = Val(sprPLComp_19_Sheet1.Cells(141, i).Value)
        ' NewRow only creates a detached row. Adding it puts the row into the table and marks it
        ' as Added, so the save that follows can see it as a change.
        plds.Rows.Add(Pr)
        ' The select text still held in StrSql goes in with the table that holds the single new
        ' row.
        UpdateDataSet(StrSql, plds)
        ' The table is disposed here because nothing else refers to it after the save.
        plds.Dispose()
        ' The message includes the FY that was just written, so the user can check which year was
        ' saved.
        ShowMessage("Profit & Loss Account for FY " & strFY & " Saved Successfully")
    End Sub

End Class
